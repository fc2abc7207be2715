' Holds the settings logic of Form1. It binds device configuration names to form controls, tracks
' which controls differ from the values read from the device, and writes changed values back over
' the serial console. configPairs fills Objects, which dif, difAll, setDT_DI and writeToIRIS then
' search by name, and Configs holds the device values they compare against. A control's background
' colour is its change state: difColor marks an edit, wrongColor a failed length check, and
' validColor or checkValidColor a match. Serial replies pass through wait4Response into Buffer,
' where lastCommand, lastAck, numberInBuffer and the console box read them.
Imports System.IO.Ports
Partial Public Class Form1

    ''' <summary>
    ''' Maps a configuration name to the access level "admin", "system" or "everyone". Any name not
    ''' listed, including runtime values such as "uptime", yields an empty string.
    ''' </summary>
    Public Function whatIsMyAccess(ByVal confValName As String) As String
        Select Case confValName
            Case "console.sudo_pwd"
                Return "admin"
            Case "system.module_id"
                Return "admin"
            Case "system.module_pwd"
                Return "admin"
            Case "netcon.admin_hash"
                Return "admin"
            Case "modem.server1"
                Return "admin"
            Case "modem.server2"
                Return "admin"
            Case "modem.server3"
                Return "admin"
            Case "modem.port1"
                Return "admin"
            Case "modem.port2"
                Return "admin"
            Case "modem.port3"
                Return "admin"
            Case "modem.smspin"
                Return "admin"
            Case "modem.update_server"
                Return "admin"
            Case "modem.update_port"
                Return "admin"
            Case "system.update_state"
                Return "system"
            Case "system.update_fwname"
                Return "system"
            Case "system.update_chunks"
                Return "system"
            Case "system.update_reset"
                Return "system"
            Case "async.di_mask"
                Return "system"
            Case "system.version"
                Return "system"
            Case "system.revision"
                Return "system"
            Case "system.buildhash"
                Return "system"
            Case "system.hwrev"
                Return "system"
            Case "system.manudate"
                Return "system"
            Case "system.serial_number"
                Return "system"
            Case "bluetooth.address"
                Return "system"
            Case "bluetooth.device"
                Return "everyone"
            Case "bluetooth.name"
                Return "everyone"
            Case "bluetooth.pin"
                Return "everyone"
            Case "modem.pin1"
                Return "everyone"
            Case "modem.pin2"
                Return "everyone"
            Case "modem.puk1"
                Return "everyone"
            Case "modem.puk2"
                Return "everyone"
            Case "modem.apn_name"
                Return "everyone"
            Case "modem.apn_user"
                Return "everyone"
            Case "modem.apn_pwd"
                Return "everyone"

            Case Else
                Return ""
        End Select

    End Function

    ''' <summary>
    ''' Returns Source without its first bits characters, built one character at a time; for
    ''' example, bits 2 and "dt10" give "10". A Nothing source, or bits at or past the length, gives
    ''' an empty string.
    ''' </summary>
    Public Function stringElejerolVag(ByVal bits As Integer, ByVal Source As String) As String
        Dim rslt As String = ""
        If Source Is Nothing Then Return ""
        If bits >= Source.Length Then Return ""

        For i As Integer = bits To Source.Length - 1

            rslt = rslt + Source.Chars(i)

        Next

        Return rslt
    End Function
    ''' <summary>
    ''' Returns Source without its last bits characters; for example, bits 1 and "abc" + vbCr give
    ''' "abc". When bits equals or exceeds the length, the loop bound drops below zero and the
    ''' result is empty.
    ''' </summary>
    Public Function stringVegerolVag(ByVal bits As Integer, ByVal Source As String) As String
        Dim rslt As String = ""

        For i As Integer = 0 To Source.Length - bits - 1

            rslt = rslt + Source.Chars(i)

        Next

        Return rslt
    End Function

    ''' <summary>
    ''' Strips every leading and trailing character found in c, like a trim over a character set.
    ''' For vbCr + "OK" + vbCr with c = vbCr, the result is "OK".
    ''' </summary>
    Public Function charCut(ByVal Source As String, ByVal c As String) As String
        If Source Is Nothing Or Source = "" Then Return ""
        Dim Sourc As String = Source
        Dim [char] As Boolean
        Dim i, k As Integer
        i = 0
        k = 0
        ' Counts leading matches in k. The scan stops at the first character not in c, or at the
        ' end when every character matches, in which case the cut below empties the string.
        Do
            [char] = False
            For n As Integer = 0 To c.Length - 1
                If Source.Chars(i) = c.Chars(n) Then
                    [char] = True
                    k = k + 1
                End If
            Next
            i = i + 1
        Loop Until [char] = False Or i >= Source.Length

        Sourc = stringElejerolVag(k, Sourc)

        [char] = False
        ' The trailing pass scans the original Source from its end, but the cut applies to the
        ' already left-trimmed copy. When everything matched, cutting the empty copy still yields
        ' empty.
        i = Source.Length - 1
        k = 0
        Do
            [char] = False
            For n As Integer = 0 To c.Length - 1
                If Source.Chars(i) = c.Chars(n) Then
                    [char] = True
                    k = k + 1

                End If
            Next
            i = i - 1
        Loop Until [char] = False Or i < 0
        Sourc = stringVegerolVag(k, Sourc)
        Return Sourc
    End Function
    ''' <summary>
    ''' Returns the first line of the latest response as stored by wait4Response.
    ''' </summary>
    Public Function lastCommand() As String
        Return Buffer(0)
    End Function

    ''' <summary>
    ''' Returns the final line of the latest response, which is the line checked for "+OK", "+ERROR"
    ''' or "+COM" after a command.
    ''' </summary>
    Public Function lastAck() As String
        Return Buffer(Buffer.Length - 1)
    End Function

    ''' <summary>
    ''' True means the caller may proceed: either nothing is marked changed, or the user accepted
    ''' losing the changes with OK. Since difAll returns False while disconnected, no prompt appears
    ''' in that state.
    ''' </summary>
    Public Function unOrSave() As Boolean
        Dim r As Boolean = Not difAll()

        If r = False Then
            r = (MsgBox("The unsaved settings will be lost.", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok)
        End If

        Return r
    End Function

    ''' <summary>
    ''' Reads lines from COM_PORT into Buffer and returns how many were stored. Normally it stops at
    ''' the first line that benneVan_e matches with "+OK" or "+ERROR". With waitTimeout True it
    ''' keeps reading until a read throws.
    ''' </summary>
    Public Function wait4Response(Optional ByVal waitTimeout As Boolean = False) As Integer

        Dim i As Integer = 0
        Dim si As Integer = 0
        ' Buffer is reset to one slot holding Nothing, so after zero lines it still has length 1,
        ' and lastCommand and lastAck both return that slot.
        ReDim Buffer(0)
        Dim act As String = ""
        Do
            Try
                act = COM_PORT.ReadLine
                ReDim Preserve Buffer(si)
                Buffer(si) = act
                si = si + 1
            Catch

                ' Any exception from ReadLine, such as the port's read timeout, ends the loop
                ' through this sentinel. A line that literally reads TIMEOUT from the device stops
                ' it as well.
                act = "TIMEOUT"

            End Try
        Loop Until (act = "TIMEOUT") Or ((benneVan_e(act, "+OK") Or benneVan_e(act, "+ERROR")) And waitTimeout = False)
        Return si
    End Function

    ''' <summary>
    ''' Turns a decimal coordinate string into a Double by dropping the dot and dividing by ten
    ''' million, so "47.1234567" becomes 471234567 and then 47.1234567. The input must contain a
    ''' dot, and the scale is right only when the fraction has exactly seven digits.
    ''' </summary>
    Function latLonToDouble(ByVal latOrLon As String) As Double
        Dim jo() As String = Split(latOrLon, ".")
        Dim j As Integer = CInt(jo(0) + jo(1))
        Return (j / 10000000)

    End Function

    ''' <summary>
    ''' Formats lat when asked for "latitude" and lon for any other argument.
    ''' </summary>
    Function latLonToString(ByVal latOrLon As String) As String
        Dim str As String = ""
        If latOrLon = "latitude" Then
            str = lat.ToString(Globalization.CultureInfo.InvariantCulture)
        Else
            str = lon.ToString(Globalization.CultureInfo.InvariantCulture)
        End If

        ' Written with a dot, whatever the culture.
        Return str
    End Function

    ''' <summary>
    ''' Keeps sending a bare carriage return for as long as the final reply line matches "+COM". The
    ''' loop ends only if sendCommand refreshes Buffer, since lastAck reads from it.
    ''' </summary>
    Public Sub consoleFix()
        Do
            sendCommand(vbCr, False, False, False)
        Loop While benneVan_e(lastAck, "+COM")
    End Sub
    ''' <summary>
    ''' Linear search that returns the index of the first element whose name equals Name, or -1. The
    ''' array needs at least one element, because Array(0) is read before any bound check. The loop
    ''' halts at the last index, so it never runs past the end.
    ''' </summary>
    Function indexByName(ByVal Name As String, ByVal Array() As Config_var) As Integer
        Dim i As Integer = 0
        Do Until Array(i).name = Name Or i >= Array.Length - 1
            i = i + 1
        Loop
        ' This check is needed because the loop also stops at the last element when nothing
        ' matches.
        If Not Array(i).name = Name Then i = -1
        Return i
    End Function

    ''' <summary>
    ''' Performs the same search over a Pairs array such as Objects.
    ''' </summary>
    Function indexByName(ByVal Name As String, ByVal Array() As Pairs) As Integer
        Dim i As Integer = 0
        Do Until Array(i).name = Name Or i >= Array.Length - 1
            i = i + 1
        Loop
        If Not Array(i).name = Name Then i = -1
        Return i
    End Function
    ''' <summary>
    ''' Registers each configuration or status name with the control that shows it. TextBoxes and
    ''' CheckBoxes take part in change tracking, while Labels only display values. It must run
    ''' before dif, difAll or writeToIRIS, which look controls up in Objects.
    ''' </summary>
    Public Sub configPairs()
        addPair("system.version", Label32)
        addPair("system.serial_number", Label73)
        addPair("system.revision", Label33)
        addPair("system.buildhash", Label34)
        addPair("system.hwrev", Label35)
        addPair("system.manudate", Label36)
        addPair("system.module_id", TextBox1)
        addPair("system.module_pwd", TextBox2)
        addPair("console.sudo_pwd", TextBox3)
        addPair("time", Label37)
        addPair("time_source", Label38)
        addPair("uptime", Label39)
        addPair("sd_card.mounted", Label40)
        addPair("reset_cause", Label41)
        addPair("configured", Label42)
        addPair("voltage.battery", Label97)
        addPair("voltage.external", Label98)
        addPair("modem.has_gsm", Label84)
        addPair("modem.is_roaming", Label85)
        addPair("modem.tx", Label89)
        addPair("modem.rx", Label90)
        addPair("modem.tx_roaming", Label91)
        addPair("modem.rx_roaming", Label92)
        addPair("modem.ip", Label87)
        addPair("modem.sms_sent", Label93)
        addPair("modem.tcp_enabled", Label88)
        addPair("modem.connected_to", Label86)
        addPair("modem.apn_name", TextBox5)
        addPair("modem.apn_user", TextBox6)
        addPair("modem.apn_pwd", TextBox7)
        addPair("modem.pin1", TextBox8)
        addPair("modem.pin2", TextBox9)
        addPair("modem.puk1", TextBox10)
        addPair("modem.puk2", TextBox11)
        addPair("modem.server1", TextBox12)
        addPair("modem.server2", TextBox13)
        addPair("modem.server3", TextBox14)
        addPair("modem.port1", TextBox15)
        addPair("modem.port2", TextBox16)
        addPair("modem.port3", TextBox17)
        addPair("modem.smspin", TextBox18)
        addPair("modem.update_server", TextBox19)
        addPair("modem.update_port", TextBox24)
        addPair("bluetooth.address", Label52)
        addPair("bluetooth.device", TextBox21)
        addPair("bluetooth.name", TextBox22)
        addPair("bluetooth.pin", TextBox23)
        addPair("bluetooth_connected", Label53)
        addPair("bluetooth_conn_dev_add", Label54)
        addPair("sats", Label64)
        addPair("longitude", Label65)
        addPair("latitude", Label66)
        addPair("altitude", Label67)
        addPair("speed", Label68)
        addPair("course", Label69)
        addPair("hdop", Label70)
        addPair("di1.generate_async", CheckBox1)
        addPair("di2.generate_async", CheckBox2)
        addPair("di3.generate_async", CheckBox3)
        addPair("di4.generate_async", CheckBox4)
        addPair("di5.generate_async", CheckBox5)
        addPair("di6.generate_async", CheckBox6)
        addPair("dt10.enabled", CheckBox7)
        addPair("ibutton.serial_number_1", TextBox25)
        addPair("ibutton.serial_number_2", TextBox26)
        addPair("ibutton.serial_number_3", TextBox27)
        addPair("ibutton.serial_number_4", TextBox28)
    End Sub
    Public Sub addPair(ByVal name_ As String, ByVal obj_ As Object)
        ct = ct + 1
        ' Appends one name/control pair at index ct after incrementing it, growing Objects by one
        ' slot. Running configPairs twice would register every pair again.
        ReDim Preserve Objects(ct)
        Objects(ct).name = name_
        Objects(ct).obj = obj_

    End Sub

    ''' <summary>
    ''' Returns the index of the first Buffer line that benneVan_e matches with s, or -1 when none
    ''' does.
    ''' </summary>
    Function numberInBuffer(ByVal s As String) As Integer
        Dim n As Integer = -1
        Dim i As Integer = 0
        Do While n = -1 And i < Buffer.Length
            If benneVan_e(Buffer(i), s) Then n = i
            i = i + 1
        Loop
        Return n
    End Function

    ''' <summary>
    ''' Each editable box passes length limits to dif. Boxes called without a limit only get change
    ''' tracking. Those given 0, 4, 8, or 4 and 8 for TextBox23, are also checked by PinPuk and
    ''' coloured.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

        dif(sender, 0)

    End Sub


    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        dif(sender)
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        dif(sender)
    End Sub


    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        dif(sender)
    End Sub

    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        dif(sender)
    End Sub

    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged
        dif(sender)
    End Sub

    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged
        dif(sender, 4)
    End Sub

    Private Sub TextBox9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.TextChanged
        dif(sender, 4)
    End Sub

    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged
        dif(sender, 8)
    End Sub

    Private Sub TextBox11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11.TextChanged
        dif(sender, 8)
    End Sub

    Private Sub TextBox12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12.TextChanged
        dif(sender)
    End Sub

    Private Sub TextBox13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox13.TextChanged
        dif(sender)
    End Sub

    Private Sub TextBox14_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox14.TextChanged
        dif(sender)
    End Sub

    Private Sub TextBox15_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox15.TextChanged
        dif(sender, 0)
    End Sub

    Private Sub TextBox16_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox16.TextChanged
        dif(sender, 0)
    End Sub

    Private Sub TextBox17_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox17.TextChanged
        dif(sender, 0)
    End Sub

    Private Sub TextBox19_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox19.TextChanged
        dif(sender)
    End Sub

    Private Sub TextBox18_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox18.TextChanged
        dif(sender, 4)
    End Sub

    Private Sub TextBox21_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox21.TextChanged
        dif(sender)
    End Sub

    Private Sub TextBox22_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox22.TextChanged
        dif(sender)
    End Sub

    Private Sub TextBox23_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox23.TextChanged
        dif(sender, 4, 8)
    End Sub

    Private Sub TextBox24_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox24.TextChanged
        dif(sender, 0)
    End Sub
    ''' <summary>
    ''' Recolours one control and returns whether any control on the form is marked changed. When
    ''' length1 is zero or above, PinPuk first chooses between wrongColor and validColor. After
    ''' that, the control's value is compared with its Configs entry.
    ''' </summary>
    Public Function dif(ByVal sender As Object, Optional ByVal length1 As Integer = -1, Optional ByVal length2 As Integer = -1, Optional ByVal type As String = "") As Boolean
        If length1 >= 0 Then
            If Not PinPuk(sender, length1, length2, "") Then
                sender.backcolor = wrongColor
            Else
                sender.backcolor = validColor
            End If
        End If

        Dim s As Integer = -1
        Dim b As Boolean = False
        Dim isDif As Boolean = False
        ' Finds the sender's Objects slot by name among TextBoxes and CheckBoxes. The loop has no
        ' bound, so the sender must have been registered by configPairs.
        Do Until b = True
            s = s + 1
            If TypeOf (Objects(s).obj) Is TextBox Or TypeOf (Objects(s).obj) Is CheckBox Then

                If Objects(s).obj.name = sender.name Then b = True
            End If

        Loop

        Dim se_ As Integer
        If TypeOf (Objects(s).obj) Is CheckBox Then

            ' A checkbox counts as checked on the device only when the stored value is exactly
            ' "true". If the name is missing from Configs, ch stays False.
            Dim ch As Boolean
            se_ = indexByName(Objects(s).name, Configs)
            If se_ >= 0 Then
                If Configs(se_).val = "true" Then
                    ch = True
                Else
                    ch = False
                End If

            End If

            If ch <> sender.checked Then
                sender.backcolor = difColor
                isDif = True
            Else
                sender.backcolor = checkValidColor
            End If

        Else

            se_ = indexByName(Objects(s).name, Configs)
            If se_ >= 0 Then
                If Configs(se_).val <> sender.text Then
                    ' An edit does not overwrite wrongColor from the length check, so an invalid
                    ' value stays marked wrong rather than changed.
                    If sender.backcolor <> wrongColor Then
                        sender.backcolor = difColor
                        isDif = True
                    End If
                Else
                    sender.backcolor = validColor
                End If
            Else
                ' A control with no Configs entry is treated as unchanged.
                sender.backcolor = validColor
            End If

        End If
        ' The local result is replaced by the form-wide one, so the return value covers all
        ' controls, not only sender.
        isDif = difAll()

        Return isDif


    End Function

    ''' <summary>
    ''' Scans every editable control for difColor and wrongColor and stops early once both are seen.
    ''' It then writes the status line in Label47: the correction message, the save message, or both
    ''' joined by " / ". It returns whether any control is marked changed.
    ''' </summary>
    Public Function difAll() As Boolean


        ' While disconnected it returns False at once and leaves Label47 untouched.
        If Not CONNECTED Then Return False
        Dim i As Integer
        Dim rb As Boolean = False
        Dim wc As Boolean = False

        i = 0
        Do While i <= Objects.Length - 1 And Not (rb And wc)
            If TypeOf (Objects(i).obj) Is TextBox Or TypeOf (Objects(i).obj) Is CheckBox Then
                If Objects(i).obj.backcolor = difColor Then
                    rb = True

                Else
                    If Objects(i).obj.backcolor = wrongColor Then
                        wc = True
                    End If
                End If
            End If
            i = i + 1
        Loop
        Label47.Text = ""
        If wc Then Label47.Text = messageToCorrect
        If rb Then
            If wc Then Label47.Text = Label47.Text + " / "
            Label47.Text = Label47.Text + messageToSave
        End If

        Return rb
    End Function

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns the value for FormClosing's Cancel. True keeps the form open when the user declines
    ''' to drop unsaved changes; otherwise an open serial connection is closed first.
    ''' </summary>
    Public Function form_exit() As Boolean
        Dim cancel_shutdown As Boolean = True


        If unOrSave() Then
            cancel_shutdown = False
            If CONNECTED Then COM_disconnect(COM_PORT)
        End If
        Return cancel_shutdown
    End Function

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        e.Cancel = form_exit()
    End Sub

    ''' <summary>
    ''' On Enter, records the line in the command history and sends it. It then echoes every reply
    ''' line into RichTextBox1, with carriage returns trimmed by charCut.
    ''' </summary>
    Private Sub TextBox20_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox20.KeyPress


        If e.KeyChar = ChrW(Keys.Enter) Then
            cp = 0
            ' Commands grows by one until it reaches maxCommands; after that, the oldest entry
            ' falls off the end during the shift.
            If Commands.Length < maxCommands Then ReDim Preserve Commands(Commands.Length)

            ' Shifts the history toward higher indices so index 1 holds the newest command; index
            ' 0 is not touched here. With maxCommands 3 and history ("", "a", "b"), entering "c"
            ' gives ("", "c", "a").
            For i As Integer = Commands.Length - 1 To 2 Step -1

                Commands(i) = Commands(i - 1)
            Next

            Commands(1) = TextBox20.Text

            sendCommand(TextBox20.Text, True, False, True)

            For n As Integer = 0 To Buffer.Length - 1
                RichTextBox1.AppendText(charCut(Buffer(n), vbCr) + vbCrLf)
            Next
            TextBox20.Text = ""
        End If
    End Sub

    Private Sub Label46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label46.Click
        RichTextBox1.Clear()
    End Sub

    ''' <summary>
    ''' Up moves cp toward older entries and Down toward newer ones, clamped to 0 and the last
    ''' index. Since cp is 0 after each send, the first Up recalls Commands(1), the newest.
    ''' </summary>
    Private Sub TextBox20_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox20.KeyDown
        If e.KeyCode = Keys.Up Then

            If cp < Commands.Length - 1 Then cp = cp + 1
            TextBox20.Text = Commands(cp)
        End If
        If e.KeyCode = Keys.Down Then

            If cp > 0 Then cp = cp - 1
            TextBox20.Text = Commands(cp)

        End If
    End Sub

    ''' <summary>
    ''' Keeps the console box scrolled to its caret whenever its text changes.
    ''' </summary>
    Private Sub RichTextBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles RichTextBox1.TextChanged
        RichTextBox1.ScrollToCaret()
    End Sub

    ''' <summary>
    ''' Sends enable or disable commands for changed CheckBoxes whose config name benneVan_e matches
    ''' with type. Each command is type, then "enable " or "disable ", then the channel number.
    ''' </summary>
    Public Sub setDT_DI(ByVal type As String)
        Dim i As Integer
        Dim sp() As String
        Dim si, ind As Integer
        For i = 0 To Configs.Length - 1
            If benneVan_e(type, Configs(i).name) Then
                ind = indexByName(Configs(i).name, Objects)
                If ind >= 0 Then


                    If Objects(ind).obj.backcolor = difColor Then
                        sp = Split(Configs(i).name, ".")
                        ' The number is the first name segment minus its two-letter prefix:
                        ' "dt10.enabled" gives "dt10", then 10.
                        si = CInt(stringElejerolVag(2, sp(0)))
                        If Objects(ind).obj.Checked Then
                            sendCommand(type & "enable " + si.ToString, False, False, False)
                        Else
                            sendCommand(type & "disable " + si.ToString, False, False, False)
                        End If
                        ' A reply of either "+OK" or "+ERROR" clears the changed mark; only a
                        ' missing acknowledgement leaves it set.
                        If benneVan_e(lastAck, "+OK") Or benneVan_e(lastAck, "+ERROR") Then
                            Objects(ind).obj.backcolor = checkValidColor


                        End If
                    End If
                End If

            End If
        Next
    End Sub

    ''' <summary>
    ''' Sends each changed TextBox value as "set name value", then the changed di and dt checkboxes
    ''' for admins, and finally calls refreshAll(False). Nothing is sent while
    ''' firstPlaceOfWrongDatas reports a control holding invalid data.
    ''' </summary>
    Public Sub writeToIRIS()
        Dim v_ As String
        If firstPlaceOfWrongDatas() >= 0 Then
            MsgBox(messageToCorrect)
        Else

            ' Tab_control and Button1 stay disabled during the transfer, so no edit or second
            ' write can start midway.
            Tab_control.Enabled = False
            Button1.Enabled = False
            Dim i, ind As Integer
            For i = 0 To Objects.Length - 1
                If TypeOf (Objects(i).obj) Is TextBox And Objects(i).obj.backcolor = difColor Then
                    ind = indexByName(Objects(i).name, Configs)

                    If ind >= 0 Then
                        ' Configs takes the new text before the device answers. After a rejected
                        ' set, the cache therefore holds the new value while the box stays marked
                        ' changed.
                        Configs(ind).val = Objects(i).obj.text
                        v_ = Configs(ind).val
                        ' An empty value is sent as a pair of double quotes, so the set command
                        ' still carries a value argument.
                        If v_ = "" Then v_ = ControlChars.Quote + ControlChars.Quote
                        sendCommand("set " + Configs(ind).name + " " + v_, False, ImAdmin, False)

                        If benneVan_e(lastAck, "+OK") Then
                            Objects(i).obj.backcolor = validColor
                            ' A new sudo password is stored in consolePassword once the device
                            ' accepts it.
                            If Objects(i).name = "console.sudo_pwd" Then consolePassword = Objects(i).obj.text
                        End If
                    End If
                End If


            Next
            ' Checkbox changes are sent only when ImAdmin is set.
            If ImAdmin Then
                setDT_DI("di")
                setDT_DI("dt")
            End If
            refreshAll(False)

            Tab_control.Enabled = True
            Button1.Enabled = True

        End If
    End Sub

End Class
