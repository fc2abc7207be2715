' Stand-in for the IRIS unit, a device that is not rebuilt here. It opens a pseudo-terminal, links
' its end under the path given as the first argument (for example /dev/ttyUSB77, so that the
' configurator lists it as a serial port) and answers the unit's serial console as the
' configurator uses it, from the values in iris-unit.txt (or the file given as the second
' argument). It keeps what set and the enable commands change until it stops.
Imports System.Runtime.InteropServices
Imports System.Threading

Module IRISunit
    Private Const O_RDWR As Integer = 2
    Private Const O_NOCTTY As Integer = &H100

    <DllImport("libc", SetLastError:=True)> Private Function posix_openpt(flags As Integer) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function grantpt(fd As Integer) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function unlockpt(fd As Integer) As Integer
    End Function
    <DllImport("libc")> Private Function ptsname(fd As Integer) As IntPtr
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function open(path As String, flags As Integer) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function tcgetattr(fd As Integer, termios() As Byte) As Integer
    End Function
    <DllImport("libc")> Private Sub cfmakeraw(termios() As Byte)
    End Sub
    <DllImport("libc", SetLastError:=True)> Private Function tcsetattr(fd As Integer, action As Integer, termios() As Byte) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function symlink(target As String, link As String) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function read(fd As Integer, buffer() As Byte, count As IntPtr) As IntPtr
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function write(fd As Integer, buffer() As Byte, count As IntPtr) As IntPtr
    End Function

    ''' <summary>
    ''' Every value in file order: {listing, name, value}. The listing "get*" marks an admin setting.
    ''' </summary>
    Private ReadOnly values As New List(Of String())
    Private admin As Boolean
    Private started As Date = Date.UtcNow
    Private master As Integer

    Sub Main(args() As String)
        Dim file As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "iris-unit.txt")
        If args.Length > 1 Then file = args(1)
        For Each line As String In IO.File.ReadAllLines(file)
            If line.Trim() <> "" And Not line.StartsWith("#") Then
                Dim f() As String = line.Split(New Char() {" "c}, 3)
                values.Add(New String() {f(0), f(1), If(f.Length > 2, f(2), "")})
            End If
        Next

        master = posix_openpt(O_RDWR Or O_NOCTTY)
        Check(master)
        Check(grantpt(master))
        Check(unlockpt(master))
        Dim slaveName As String = Marshal.PtrToStringAnsi(ptsname(master))
        ' The slave end stays open here too, so the line lives on while the configurator is away.
        Dim slave As Integer = open(slaveName, O_RDWR Or O_NOCTTY)
        Check(slave)
        Dim termios(255) As Byte
        Check(tcgetattr(slave, termios))
        cfmakeraw(termios)
        Check(tcsetattr(slave, 0, termios))
        IO.File.Delete(args(0))
        Check(symlink(slaveName, args(0)))
        Console.WriteLine("IRIS stand-in on " & args(0) & " (" & slaveName & ")")

        Dim command As New Text.StringBuilder
        Dim buffer(255) As Byte
        Do
            Dim n As Integer = read(master, buffer, New IntPtr(buffer.Length)).ToInt32()
            Check(n)
            For i As Integer = 0 To n - 1
                If buffer(i) = 13 Or buffer(i) = 10 Then
                    Answer(command.ToString())
                    command.Clear()
                Else
                    command.Append(ChrW(buffer(i)))
                End If
            Next
        Loop
    End Sub

    Private Sub Check(result As Integer)
        If result < 0 Then Throw New ComponentModel.Win32Exception(Marshal.GetLastWin32Error())
    End Sub

    Private Sub Send(line As String)
        Dim bytes() As Byte = Text.Encoding.ASCII.GetBytes(line & vbCrLf)
        write(master, bytes, New IntPtr(bytes.Length))
    End Sub

    Private Function Find(name As String) As String()
        Return values.Find(Function(v) v(1) = name)
    End Function

    ''' <summary>
    ''' Sends the value lines of one listing; get holds the admin settings only after a good sudo.
    ''' </summary>
    Private Sub List(listing As String)
        For Each v As String() In values
            If v(0) = listing Or (listing = "get" And v(0) = "get*" And admin) Then
                Dim value As String = v(2)
                If v(1) = "time" Then value = CLng((Date.UtcNow - New Date(1970, 1, 1)).TotalSeconds).ToString()
                If v(1) = "uptime" Then value = CLng((Date.UtcNow - started).TotalSeconds).ToString()
                Send(v(1) & " = """ & value & """;")
            End If
        Next
    End Sub

    ''' <summary>
    ''' Answers one command line. "k" and empty lines get no answer.
    ''' </summary>
    Private Sub Answer(command As String)
        Dim words() As String = command.Split(New Char() {" "c}, 2)
        Dim argument As String = If(words.Length > 1, words(1), "")
        Select Case words(0)
            Case "", "k"
            Case "fwversion", "gpsstat"
                List(words(0))
                Send("+OK")
            Case "beep"
                Send("+OK")
            Case "sudo"
                If argument = Find("console.sudo_pwd")(2) Then
                    admin = True
                    Send("+OK")
                Else
                    Send("+ERROR wrong password")
                End If
            Case "set"
                Dim nameValue() As String = argument.Split(New Char() {" "c}, 2)
                Dim v() As String = Find(nameValue(0))
                If v Is Nothing OrElse Not v(0).StartsWith("get") Then
                    Send("+ERROR unknown setting")
                ElseIf v(0) = "get*" And Not admin Then
                    Send("+ERROR access denied")
                Else
                    v(2) = If(nameValue.Length > 1, nameValue(1), "")
                    If v(2) = """""" Then v(2) = ""
                    Send("+OK")
                End If
            Case "dienable", "didisable", "dtenable", "dtdisable"
                Dim v() As String = Find(words(0).Substring(0, 2) & argument & If(words(0).StartsWith("di"), ".generate_async", ".enabled"))
                If Not admin Then
                    Send("+ERROR access denied")
                ElseIf v Is Nothing Then
                    Send("+ERROR no such input")
                Else
                    v(2) = If(words(0).EndsWith("disable"), "false", "true")
                    Send("+OK")
                End If
            Case "reboot"
                Send("+OK")
                Thread.Sleep(1000)
                admin = False
                started = Date.UtcNow
                Send("IRIS starting, firmware " & Find("fwversion")(2))
                Send("+LOG Disabled (0)")
            Case Else
                If command.StartsWith("get") Then
                    For Each listing As String In command.Split(";"c)
                        If listing = "get" Or listing = "constat" Or listing = "gpsstat" Or listing = "genstat" Or (admin And (listing = "dilist" Or listing = "dtlist")) Then
                            List(listing)
                            Send("+OK")
                        Else
                            Send("+ERROR unknown listing " & listing)
                        End If
                    Next
                Else
                    Send("+ERROR unknown command")
                End If
        End Select
    End Sub
End Module
