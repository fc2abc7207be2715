' Reads and shows the settings and status of an IRIS device over a serial port. The user picks a
' port and connect opens it at 115200 baud. refreshAll then clears Configs, re-sends sudo when
' admin, and loads the version and all stats. Each command in this code is written through
' sendCommand, and getStats parses the reply Buffer into name/value/access entries in Configs.
' modifyValues turns raw values into display text, and kitoltes copies them into the controls
' listed in Objects. ImAdmin and consolePassword are shared across calls, and clearDisplay and
' loadDisplay hide and reveal the same set of controls.
Imports System.Threading
Partial Public Class Form1

    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load
        init()
    End Sub

    ''' <summary>
    ''' clearDisplay runs before configPairs, so the form starts with the cover picture over the
    ''' tabs and the admin controls hidden.
    ''' </summary>
    Sub init()
        GoogleControl1.Dock = DockStyle.Fill
        Commands(0) = ""
        clearDisplay()
        configPairs()
    End Sub

    Private Sub ComboBox1_Click(sender As Object, e As EventArgs) Handles ComboBox1.Click
        ' The list is rebuilt on every click, so ports plugged in after start-up appear without
        ' restarting.
        ComboBox1.Items.Clear()
        For i As Integer = 0 To My.Computer.Ports.SerialPortNames.Count - 1
            ComboBox1.Items.Add(My.Computer.Ports.SerialPortNames(i))
        Next
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The button caption doubles as the connection state: connect leaves it as "Disconnect"
        ' only on success and puts it back to "Connect" on failure.
        If Button1.Text = "Connect" Then
            connect()
        Else
            disconnect()
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' unOrSave must return True before the reboot starts; when it returns False nothing is
        ' sent.
        If unOrSave() Then
            Button1.Enabled = False
            Button2.Text = "Wait!"
            ImAdmin = False
            If reboot_Iris(setGetDTWait) = True Then
                MsgBox("IRIS is rebooted.", MsgBoxStyle.Information)
                Button2.Text = "Restart IRIS"
            Else
                MsgBox("An error occured!", MsgBoxStyle.Critical)
            End If
            Button1.Enabled = True
        End If
    End Sub

    Sub connect()
        Button1.Text = "Connecting"
        ' COM_PORT is passed ByRef, so a successful open replaces the form's port object that
        ' later reads and writes use.
        If COM_connect(COM_PORT, ComboBox1.SelectedItem, 115200) = True Then
            CONNECTED = True
            Button1.Text = "Reading from IRIS"
            ' mode is False only when versionDif returns a negative value; zero and positive
            ' results both set it True.
            If versionDif(VersionBorder, IRIS_Version) < 0 Then
                mode = False
            Else
                mode = True
            End If
            ' Timer1 is started only after the first full refresh, and disconnect stops it, so it
            ' never runs while the port is closed.
            refreshAll(False)
            googleInit()
            Tab_control.SelectTab(0)
            Button1.Text = "Disconnect"
            ComboBox1.Enabled = False
            Timer1.Start()

        Else
            Button1.Text = "Connect"
        End If
    End Sub

    Function COM_connect(ByRef COM As IO.Ports.SerialPort, ByVal COM_PORT_NUMBER As String, ByVal BAUD As Integer) As Boolean
        Label47.Text = "Connecting..."

        Try
            COM = My.Computer.Ports.OpenSerialPort(COM_PORT_NUMBER)
            COM.BaudRate = BAUD
            ' The 500 ms read timeout is what makes each ReadLine in reboot_Iris give up and count
            ' as one failed try.
            COM.ReadTimeout = 500
        Catch ex As Exception
            MsgBox(ex.Message)

            ' On failure the exception text is shown and the port is not assigned, so the caller
            ' resets the button.
            Return False
        End Try
        Label47.Text = ""

        Return True
    End Function

    Sub disconnect()
        ' Like the restart button, disconnect does nothing unless unOrSave returns True.
        If unOrSave() Then
            COM_disconnect(COM_PORT)
            clearDisplay()
            ImAdmin = False
            CONNECTED = False
            Label74.Text = " "
            Button1.Text = "Connect"
            ComboBox1.Enabled = True
            Timer1.Stop()
        End If
    End Sub

    Sub COM_disconnect(ByVal COM As IO.Ports.SerialPort)
        COM.Close()
    End Sub

    ''' <summary>
    ''' timeout counts read attempts, not milliseconds. Each failed ReadLine waits up to 500 ms, so
    ''' the default 100 tries plus the two 3-second sleeps can block the calling thread for about 56
    ''' seconds.
    ''' </summary>
    Function reboot_Iris(Optional timeout As Integer = 100) As Boolean
        clearDisplay()
        Dim value As String = ""
        Dim toIn As Integer = 0

        sendCommand("reboot 1")
        Thread.Sleep(3000)
        Do
            toIn = toIn + 1

            Try
                ' Read timeouts throw and are swallowed here; value then keeps the last line
                ' actually read.
                value = COM_PORT.ReadLine
            Catch
            End Try

        Loop While benneVan_e(value, "+LOG Disabled (0)") = False And toIn < timeout
        Thread.Sleep(3000)
        ImAdmin = False

        refreshAll(False)
        ' Success means the last line read begins with the log-disabled notice, tested with the
        ' same prefix comparison as the loop.
        Return benneVan_e(value, "+LOG Disabled (0)")
    End Function

    Private Sub TextBox4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox4.KeyPress
        ' Any key resets the box to validColor, so a wrong-password red stays only until the user
        ' types again.
        sender.BackColor = validColor
        If e.KeyChar = vbCr Then
            If switchToAdmin(sender.text) = False Then
                sender.BackColor = wrongColor
            End If
        End If
    End Sub

    Function sudo(ByVal password As String)
        ' fixTheConsole is passed but sud is left False, so this call does not reach back into
        ' sudo.
        sendCommand("sudo " + password, True)
        ' lastAck only has to begin with "+OK" for the login to count as successful.
        If benneVan_e(lastAck, "+OK") Then
            ImAdmin = True
            Return True
        Else
            Return False
        End If
    End Function

    Function switchToAdmin(ByVal password As String) As Boolean
        If sudo(password) Then
            consolePassword = TextBox4.Text
            ' holdDifConf is True here, so fields the user has edited or marked wrong survive the
            ' refresh that follows the login.
            refreshAll(True)
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Values are replaced in place, so this must run once per fresh read. A second pass would see
    ''' "Yes" rather than "true" and turn it into "No".
    ''' </summary>
    Sub modifyValues()
        Dim index As Integer = indexByName("time_source", Configs)
        If index >= 0 Then
            Configs(index).val = time_sources(Configs(index).val)
        End If

        index = indexByName("sd_card.mounted", Configs)
        If index >= 0 Then
            Configs(index).val = IRISboolToString(Configs(index).val, "Mounted", "Unmounted")
        End If

        index = indexByName("configured", Configs)
        If index >= 0 Then
            Configs(index).val = IRISboolToString(Configs(index).val, "Configured", "Not configured")
        End If

        index = indexByName("time", Configs)
        If index >= 0 Then
            ' A raw "3600" becomes 1970-01-01 01:00 UTC. The difference between local and UTC time
            ' is then added to give local time.
            Configs(index).val = (UnixToTime(Configs(index).val) + (Date.Now - Date.UtcNow)).ToString
        End If

        index = indexByName("modem.has_gsm", Configs)
        If index >= 0 Then
            Configs(index).val = IRISboolToString(Configs(index).val, "Yes", "No")
        End If

        index = indexByName("modem.tcp_enabled", Configs)
        If index >= 0 Then
            Configs(index).val = IRISboolToString(Configs(index).val, "Yes", "No")
        End If

        index = indexByName("modem.is_roaming", Configs)
        If index >= 0 Then
            Configs(index).val = IRISboolToString(Configs(index).val, "Yes", "No")
        End If

        index = indexByName("voltage.battery", Configs)
        If index >= 0 Then
            ' Values are millivolts: "12345" becomes 12.345 and then "12.345 V", with the decimal
            ' separator taken from the current culture.
            Configs(index).val = convertVoltage(Configs(index).val) & " V"
        End If

        index = indexByName("voltage.external", Configs)
        If index >= 0 Then
            Configs(index).val = convertVoltage(Configs(index).val) & " V"
        End If
    End Sub

    ''' <summary>
    ''' The string from Configs is converted to Integer implicitly, so a non-numeric value throws
    ''' here.
    ''' </summary>
    Function convertVoltage(ByVal val As Integer) As Double
        Return val / 1000.0
    End Function

    Function IRISboolToString(ByVal val As String, ByVal t As String, ByVal f As String) As String
        ' Only the exact lowercase "true" maps to t; every other value, including "True" or empty,
        ' gives f.
        If val = "true" Then
            Return t
        Else
            Return f
        End If
    End Function

    Function time_sources(ByVal val As Integer) As String
        ' For example, "2" gives "SERVER", and an unknown code such as 7 is shown as "7".
        Select Case val
            Case 0
                Return "NONE"
            Case 1
                Return "GSM"
            Case 2
                Return "SERVER"
            Case 3
                Return "GPS"
            Case Else
                Return val.ToString
        End Select
    End Function

    Function UnixToTime(ByVal strUnixTime As String) As DateTime
        ' Val gives 0 for non-numeric text, so bad input yields the epoch instead of an error.
        ' The local offset, daylight saving time included, is added once, by modifyValues.
        Return DateAdd(DateInterval.Second, Val(strUnixTime), New DateTime(1970, 1, 1))
    End Function

    Sub getAllstat()
        ' Several commands are sent in one line separated by semicolons; admins also request the
        ' two list commands.
        Dim s As String = "get;constat;gpsstat;genstat"
        If ImAdmin = True Then
            s = s + ";dilist;dtlist"
        End If

        getStats(s, "everyone")

        ' The sudo password is read from the device itself, before modifyValues runs, and is
        ' reused by later sudo calls.
        Dim index As Integer = indexByName("console.sudo_pwd", Configs)
        If index >= 0 Then
            consolePassword = Configs(index).val
        End If

        modifyValues()
    End Sub

    Sub getGPSStat()
        ' Entries added by this call get gpsStatRing as their access value instead of one chosen
        ' by whatIsMyAccess.
        getStats("gpsstat", gpsStatRing)
        lat = getLatLon("latitude")
        lon = getLatLon("longitude")
    End Sub

    Sub getStats(ByVal command As String, Optional ByVal access As String = "")
        ' A negative result from sendCommand means the read failed, and Configs is left unchanged.
        If sendCommand(command, True, ImAdmin, True) < 0 Then
        Else
            Dim index As Integer
            Dim errorValue As String = ""

            For i As Integer = 0 To Buffer.Length - 1
                ' Lines beginning with "+" are acknowledgements and are skipped, as are blank
                ' lines; the rest are read as name=value pairs.
                If Not (benneVan_e(Buffer(i), "+")) And Not (Buffer(i) = "") Then

                    Dim datas() As String = Split(stringVegerolVag(3, Buffer(i)), "=")
                    Dim name As String = charCut(datas(0), " ")
                    Dim value As String = charCut(datas(1), ControlChars.Quote + "; ")

                    If Not IsNothing(name) Then
                        index = indexByName(name, Configs)
                        If index >= 0 Then
                            ' A name that already exists has its value overwritten and keeps the
                            ' access it was first given.
                            Configs(index).val = value
                        Else
                            ' Configs is grown one slot at a time. Because refreshAll leaves one
                            ' empty slot at index 0 with confVarCount 0, the first new name fills
                            ' that slot instead of growing the array.
                            ReDim Preserve Configs(confVarCount)
                            Configs(confVarCount).name = name
                            Configs(confVarCount).val = value
                            If access = "" Then
                                Configs(confVarCount).acc = whatIsMyAccess(Configs(confVarCount).name)
                            Else
                                Configs(confVarCount).acc = access
                            End If
                            confVarCount = confVarCount + 1

                        End If
                    End If
                End If
            Next

            If errorValue = "TIMEOUT" Then
                MsgBox("READ ERROR!", MsgBoxStyle.Critical)
                Thread.Sleep(3000)
            End If
        End If
    End Sub

    Function sendCommand(ByVal Command As String, Optional ByVal fixTheConsole As Boolean = False, Optional ByVal sud As Boolean = False, Optional ByVal waitTimeout As Boolean = False) As Integer
        Dim retries As Integer = 0

        ' With sud set, a sudo round-trip is sent first, so admin-only reads work even after the
        ' device has dropped the privilege.
        If sud Then
            sudo(consolePassword)
        End If

        If fixTheConsole Then
            consoleFix()
        End If

        If CONNECTED Then
            ' A "k" and a bare carriage return go ahead of the command on every send. When not
            ' connected nothing is written and 0 is returned.
            COM_PORT.Write("k")
            COM_PORT.Write(vbCr)
            COM_PORT.Write(Command + vbCr)
            retries = wait4Response(waitTimeout)
        End If

        Return retries
    End Function

    Private Sub ConfigToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConfigToolStripMenuItem.Click
        refreshAll(False)
        googleInit()
    End Sub

    ''' <summary>
    ''' Compares only the first min(len r, len s) characters, so either string being a prefix of the
    ''' other counts as a match. For example, "+OK 1" against "+OK" gives True, and "+" against
    ''' "+OK" also gives True. An empty r always gives False.
    ''' </summary>
    Function benneVan_e(ByVal r As String, ByVal s As String) As Boolean 'r: full string s: search string
        If r Is Nothing Or s Is Nothing Then
            Return False
        End If

        benneVan_e = True
        Dim n As Integer
        If s.Length < r.Length Then
            n = s.Length
        Else
            n = r.Length
        End If
        Dim i As Integer = 0
        If (r.Length < 1) Then
            benneVan_e = False
        End If
        While (i < n) And benneVan_e
            If (s(i) <> r(i)) Then
                benneVan_e = False
            End If

            i = i + 1
        End While
    End Function

    'INIT:
    Sub refreshAll(ByVal holdDifConf As Boolean)
        ' Configs is reset to a single empty entry before any read, so values from an earlier
        ' session or login level don't carry over.
        ReDim Configs(0)
        confVarCount = 0

        ' Privilege is renewed before the reads, so getAllstat's admin-only list commands are
        ' allowed.
        If ImAdmin Then
            sudo(consolePassword)
        End If

        ' The version is read before the stats, and loadDisplay shows it in Label74.
        IRIS_Version = getIRIS_Version()

        getAllstat()

        loadDisplay(holdDifConf)
    End Sub

    Sub loadDisplay(ByVal holdDifConf As Boolean)
        Label74.Text = IRIS_Version
        kitoltes(holdDifConf)

        If macskazasGomb Then
            Button3.Enabled = Not (ImAdmin)
            Button3.Visible = True
        End If

        ' The cover picture shrinks to an 80 by 50 box in the corner; clearDisplay stretches it
        ' back over the tabs.
        PictureBox1.Left = 555
        PictureBox1.Top = 25
        PictureBox1.Height = 50
        PictureBox1.Width = 80

        Tab_control.Enabled = True
        ConfigToolStripMenuItem.Enabled = True 'Config
        WriteToIRISToolStripMenuItem1.Enabled = True
        OpenToolStripMenuItem.Enabled = True
        SaveToolStripMenuItem.Enabled = True
        AdminToolStripMenuItem.Enabled = Not (ImAdmin)

        Label1.Visible = True
        Label2.Visible = True
        Label3.Visible = True
        Label4.Visible = True
        Label5.Visible = True
        Label6.Visible = True
        Label32.Visible = True
        Label33.Visible = True
        Label34.Visible = True
        Label35.Visible = True
        Label36.Visible = True
        Label43.Visible = True
        Label72.Visible = True
        Label73.Visible = True

        If macskazasGomb Then
            TextBox4.Visible = True
        End If
        GroupBox2.Visible = True

        ' Admin-only controls are revealed only here; the non-admin path never hides them, and it
        ' relies on clearDisplay having done that.
        If ImAdmin Then
            Button2.Visible = True
            Label7.Visible = True
            Label8.Visible = True
            Label9.Visible = True
            TextBox1.Visible = True
            TextBox2.Visible = True
            TextBox3.Visible = True
            TextBox4.Enabled = False 'Admin Pass
            Button4.Visible = True


            GroupBox2.Visible = True
        End If
        Panel2.Visible = True

        GroupBox8.Visible = True

        If ImAdmin Then
            GroupBox1.Visible = True
        End If

        If ImAdmin Then
            GroupBox3.Visible = True
        End If

        ' BT_TabPage keeps the Bluetooth tab from being added twice. clearDisplay removes the tab
        ' and resets the flag.
        If BTDevice() And BT_TabPage = False Then
            Tab_control.TabPages.Add(TabPage4)
            BT_TabPage = True
        End If

        GroupBox5.Visible = True

        If ImAdmin Then
            GroupBox6.Visible = True
            GroupBox7.Visible = True
        End If
    End Sub

    Sub clearDisplay()
        If macskazasGomb Then
            Button3.Visible = False
        End If
        ComboBox1.Text = ""
        ComboBox1.SelectedItem = Nothing
        PictureBox1.Left = 0
        PictureBox1.Top = Tab_control.Top
        ' The cover spans the full form width and the tab control's height plus 18 pixels, and is
        ' brought to the front so it hides the tab contents.
        PictureBox1.Height = (Tab_control.Height + 18)
        PictureBox1.Width = Me.Width
        PictureBox1.BringToFront()
        Button2.Visible = False
        Button4.Visible = False
        Tab_control.Enabled = False
        ConfigToolStripMenuItem.Enabled = False 'Config
        WriteToIRISToolStripMenuItem1.Enabled = False
        OpenToolStripMenuItem.Enabled = False
        SaveToolStripMenuItem.Enabled = False
        AdminToolStripMenuItem.Enabled = False
        TextBox1.Visible = False
        TextBox2.Visible = False
        TextBox3.Visible = False
        TextBox4.Enabled = True
        GroupBox2.Visible = False
        Label1.Visible = False
        Label2.Visible = False
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = False
        Label32.Visible = False
        Label33.Visible = False
        Label34.Visible = False
        Label35.Visible = False
        Label36.Visible = False
        Label43.Visible = False
        Label72.Visible = False
        Label73.Visible = False
        TextBox4.Visible = False
        TextBox4.Text = ""
        DI_PIC1.Image = Nothing
        DI_PIC2.Image = Nothing
        DI_PIC3.Image = Nothing
        DI_PIC4.Image = Nothing
        DI_PIC5.Image = Nothing
        DI_PIC6.Image = Nothing
        Panel2.Visible = False
        GroupBox8.Visible = False
        GroupBox1.Visible = False
        RichTextBox1.Clear()
        GroupBox3.Visible = False
        ' Removing TabPage4 when it is not present is allowed by TabPages.Remove, so this runs
        ' safely on first start-up too.
        Tab_control.TabPages.Remove(TabPage4)
        BT_TabPage = False
        GroupBox5.Visible = False
        GroupBox6.Visible = False
        GroupBox7.Visible = False
    End Sub

    Sub clearObjects()
        ' Nothing is done when Objects is empty or its first entry has no control, which is the
        ' state before the pairs are set up.
        If Objects.Length <= 0 Then
        Else
            If Objects(0).obj Is Nothing Then
            Else
                For i As Integer = 0 To Objects.Length - 1
                    If TypeOf Objects(i).obj Is Label Then
                        Objects(i).obj.text = "na."
                    ElseIf TypeOf Objects(i).obj Is TextBox Then
                        Objects(i).obj.text = ""
                    ElseIf TypeOf Objects(i).obj Is CheckBox Then
                        Objects(i).obj.checked = False
                    End If
                Next
            End If
        End If

    End Sub

    Sub kitoltes(ByVal holdDifConf As Boolean)
        Dim i As Integer
        Dim index As Integer

        For i = 0 To Objects.Length - 1
            index = indexByName(Objects(i).name, Configs)
            If index >= 0 Then
                ' Entries whose access is "admin" are shown only while ImAdmin is set. For
                ' non-admins those controls keep whatever they held before.
                If (Configs(index).acc = "admin" And ImAdmin) Or (Not Configs(index).acc = "admin") Then
                    ' With holdDifConf, a control painted wrongColor or difColor keeps the user's
                    ' value and its colour; otherwise the device value overwrites it.
                    If Not (holdDifConf = True And (Objects(i).obj.backcolor = wrongColor Or Objects(i).obj.backcolor = difColor)) Then
                        If TypeOf Objects(i).obj Is CheckBox Then
                            If Configs(index).val = "true" Then
                                Objects(i).obj.checked = True
                            Else
                                Objects(i).obj.checked = False
                            End If
                            Objects(i).obj.backColor = checkValidColor
                        Else
                            Objects(i).obj.text = Configs(index).val
                            If TypeOf Objects(i).obj Is TextBox Then
                                Objects(i).obj.backColor = validColor
                            End If
                        End If
                    End If
                End If
            Else
                ' A name the device did not report gives an unchecked box or "na.", so stale
                ' values from a previous read are not left showing.
                If TypeOf Objects(i).obj Is CheckBox Then
                    Objects(i).obj.checked = False
                Else
                    Objects(i).obj.text = "na."
                End If
            End If
        Next

        DI_Stat()
        ' DI_Stat and difAll run after every control has been filled, so they see the final
        ' values.
        difAll()
    End Sub

    Sub DI_Stat()
        ' The pictures are listed in reverse, so character 0 of the string drives DI_PIC6. For
        ' example, "100000" lights DI_PIC6 and turns the other five off.
        Dim PICarray() As PictureBox = {DI_PIC6, DI_PIC5, DI_PIC4, DI_PIC3, DI_PIC2, DI_PIC1}

        Dim index As Integer = indexByName("digital_input", Configs)

        If index >= 0 Then
            Dim Str As String = Configs(index).val

            For i As Integer = 0 To Str.Length - 1
                ' Only "0" means off; any other character, not just "1", shows the lit image.
                If Str(i) = "0" Then
                    PICarray(i).Image = My.Resources.led_off
                Else
                    PICarray(i).Image = My.Resources.led_on
                End If
                PICarray(i).Visible = True
            Next
        Else
            ' When the device reports no digital_input, all six indicators are hidden rather than
            ' shown as off.
            For i As Integer = 0 To PICarray.Length - 1
                PICarray(i).Visible = False
            Next
        End If
    End Sub

End Class
