' Partial Form1 code handles the configuration tool's menus and buttons: it saves and loads
' settings files, switches to admin mode, shows the device's position on Google Maps, finds
' invalid fields and reads and compares the device firmware version. Configs holds the device
' settings as name, value and access level. Objects maps those same names to the form's controls.
' Both arrays are matched by name through indexByName. Open pushes file values into the controls,
' while SaveAs writes the stored Configs values, not the control text. Writing to the device runs
' only after difAll returns true, and consoleFix always runs before writeToIRIS.
Partial Public Class Form1

    Private COM_PORT As IO.Ports.SerialPort
    ''' <summary>
    ''' Device settings looked up by name; an acc of "admin" makes SaveAs skip the entry unless
    ''' ImAdmin is set.
    ''' </summary>
    Private Configs() As Config_var
    ''' <summary>
    ''' Name-to-control pairs; obj is used late-bound (.text, .checked, .focus), so it must be a
    ''' control that has these members.
    ''' </summary>
    Private Objects() As Pairs
    Private ImAdmin As Boolean
    Private mode As Boolean
    Private consolePassword As String
    ''' <summary>
    ''' SaveAs joins name and value with this separator and Open splits on it; Open keeps only the
    ''' text between the first and second separator, so a value containing ";" loads shortened.
    ''' </summary>
    Private seperator As String = ";"
    ''' <summary>
    ''' Response lines searched by numberInBuffer; getIRIS_Version reads the fwversion line from
    ''' here.
    ''' </summary>
    Private Buffer() As String
    ''' <summary>
    ''' firstPlaceOfWrongDatas finds invalid fields by comparing BackColor with this exact colour.
    ''' </summary>
    Private wrongColor As System.Drawing.Color = Color.Red
    Private lat As Double
    Private lon As Double
    Private GoogleControl1 As New GoogleControl(16, 0, 0)
    Private validColor As System.Drawing.Color = Color.White
    Private checkValidColor As System.Drawing.Color = Color.Transparent
    Private difColor As System.Drawing.Color = Color.Yellow
    Private messageToCorrect As String = "Correct the red fields!"
    Private messageToSave As String = "Write the yellow fields to IRIS!"
    Private CONNECTED As Boolean
    Private IRIS_Version As String = ""
    Private VersionBorder As String = "1.0.0"
    Private BT_TabPage As Boolean
    Private gpsStatRing As String = "everyone"
    ''' <summary>
    ''' Debug switch that shows Button3 and TextBox4. It stays off; admin login goes through the
    ''' Admin menu.
    ''' </summary>
    Private macskazasGomb As Boolean = False
    ''' <summary>
    ''' Console history length.
    ''' </summary>
    Private maxCommands As Integer = 50
    ''' <summary>
    ''' Read attempts reboot_Iris waits for the boot message.
    ''' </summary>
    Private setGetDTWait As Integer = 100
    Private Commands(0) As String
    Private cp As Integer
    Private ct As Integer = -1
    Private confVarCount As Integer

    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog

    Public Structure Config_var
        Dim name As String
        Dim val As String
        Dim acc As String
    End Structure

    Public Structure Pairs
        Dim name As String
        Dim obj As Object
    End Structure

    ''' <summary>
    ''' Walks the tab pages in order, checking each page's direct controls and, for a GroupBox, its
    ''' direct children only; deeper nesting is not searched. The "&lt; 0" test keeps the first red
    ''' control found. That control's tab is then selected and the control focused. Returns the tab
    ''' index, or -1 when nothing is red.
    ''' </summary>
    Public Function firstPlaceOfWrongDatas() As Integer
        Dim firstPlaceOfWrongDatas_ As Integer = -1
        Dim firstObj As Object = Nothing
        For i As Integer = 0 To Tab_control.TabPages.Count - 1
            For j As Integer = 0 To Tab_control.TabPages(i).Controls.Count - 1
                If Tab_control.TabPages(i).Controls(j).BackColor = wrongColor And firstPlaceOfWrongDatas_ < 0 Then
                    firstPlaceOfWrongDatas_ = i
                    firstObj = Tab_control.TabPages(i).Controls(j)
                End If
                If TypeOf Tab_control.TabPages(i).Controls(j) Is GroupBox Then
                    For k As Integer = 0 To Tab_control.TabPages(i).Controls(j).Controls.Count - 1
                        If Tab_control.TabPages(i).Controls(j).Controls(k).BackColor = wrongColor And firstPlaceOfWrongDatas_ < 0 Then
                            firstPlaceOfWrongDatas_ = i
                            firstObj = Tab_control.TabPages(i).Controls(j).Controls(k)
                        End If
                    Next
                End If
            Next
        Next
        If firstPlaceOfWrongDatas_ >= 0 Then
            Tab_control.SelectTab(firstPlaceOfWrongDatas_)
            firstObj.focus()
        End If
        firstPlaceOfWrongDatas = firstPlaceOfWrongDatas_
    End Function

    Private Sub WriteToIRISToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WriteToIRISToolStripMenuItem1.Click
        ' Nothing is sent unless difAll returns true.
        If (difAll()) Then
            consoleFix()
            writeToIRIS()
        End If
    End Sub

    ''' <summary>
    ''' Writes one "name;value" line per Objects entry that is a TextBox or CheckBox and has a
    ''' Configs entry of the same name. The value comes from Configs, so unwritten edits in the
    ''' controls are not saved.
    ''' </summary>
    Public Sub SaveAs()
        Dim fn As String = ""

        SaveFileDialog1.FileName = "IRIS"
        If (SaveFileDialog1.ShowDialog() = DialogResult.OK) Then
            fn = SaveFileDialog1.FileName
            ' FileMode.Create replaces an existing file of that name.
            Dim FAStr As New IO.FileStream(fn, IO.FileMode.Create, IO.FileAccess.Write)
            ' Encoding.Default is also used by Open, so files round-trip in the same code page.
            Dim SWr As New IO.StreamWriter(FAStr, System.Text.Encoding.Default)
            Dim par_ As Integer
            Dim conf_ As Integer

            For par_ = 0 To Objects.Length - 1
                If (TypeOf (Objects(par_).obj) Is TextBox) Or (TypeOf (Objects(par_).obj) Is CheckBox) Then
                    conf_ = indexByName(Objects(par_).name, Configs)
                    If (conf_ >= 0) Then
                        ' And binds tighter than Or here: admin entries are written only when
                        ' ImAdmin is set, and all other entries always.
                        If ((Configs(conf_).acc = "admin") And (ImAdmin) Or (Not (Configs(conf_).acc = "admin"))) Then
                            SWr.Write(Configs(conf_).name)
                            SWr.Write(seperator)
                            SWr.WriteLine(Configs(conf_).val)
                        End If
                    End If
                End If
            Next
            ' Closing the writer flushes it and closes the FileStream under it.
            SWr.Close()
        End If

    End Sub

    Public Sub Open()
        Dim fn As String = ""

        OpenFileDialog1.FileName = "*.base"
        If (OpenFileDialog1.ShowDialog() = DialogResult.OK) Then
            fn = OpenFileDialog1.FileName
        End If

        ' A cancelled dialog leaves fn empty, so no file is read.
        If (fn <> "") Then
            Dim FAStr As New IO.FileStream(fn, IO.FileMode.Open, IO.FileAccess.Read)
            Dim SR As New IO.StreamReader(FAStr, System.Text.Encoding.Default)
            Dim line_() As String
            Dim par_ As Integer

            Do While Not SR.EndOfStream()
                ' A line without the separator is skipped. Files from SaveAs use ";" between name
                ' and value.
                line_ = Split(SR.ReadLine, seperator)
                ' Names with no matching control are ignored.
                par_ = indexByName(line_(0), Objects)
                If (par_ >= 0) And line_.Length > 1 Then
                    If TypeOf (Objects(par_).obj) Is CheckBox Then
                        ' Only the exact text "true" checks the box; any other value, including an
                        ' empty one, unchecks it.
                        If (line_(1) = "true") Then
                            Objects(par_).obj.checked = True
                        Else
                            Objects(par_).obj.checked = False
                        End If
                    Else
                        ' Setting text raises the control's TextChanged handler, so loaded values
                        ' go through the same dif calls as typed ones.
                        Objects(par_).obj.text = line_(1)
                    End If

                End If
            Loop
            SR.Close()
        End If
    End Sub

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        SaveAs()
    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        ' Open runs only when unOrSave returns true.
        If (unOrSave()) Then
            Open()
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        sendCommand("beep", False, False, False)
    End Sub

    ''' <summary>
    ''' Splits the system.hwrev value on ":" and returns true as soon as a part starts with "B" then
    ''' "T". For example, "A1:BT2" gives "A1" and "BT2", so the result is true. If there is no such
    ''' setting, the result is false.
    ''' </summary>
    Public Function BTDevice() As Boolean
        Dim BTDevice_ As Boolean = False
        Dim i As Integer
        Dim hwVers As String = ""

        i = indexByName("system.hwrev", Configs)
        If (i >= 0) Then
            hwVers = Configs(i).val
            Dim str As String
            Dim rev() As String = Split(hwVers, ":")
            Dim j As Integer = 0
            Do While (j < rev.Length) And Not BTDevice_
                str = rev(j)
                If (str(0) = "B") And (str(1) = "T") Then
                    BTDevice_ = True
                End If
                j += 1
            Loop
        Else
            BTDevice_ = False
        End If
        BTDevice = BTDevice_
    End Function

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim lat_str As String = latLonToString("latitude")
        Dim lon_str As String = latLonToString("longitude")
        Dim url As String = "https://www.google.com/maps?T=m&q="
        ' The query is "latitude+longitude" as formatted by latLonToString.
        url &= lat_str + "+" + lon_str
        System.Diagnostics.Process.Start(url)
    End Sub

    ''' <summary>
    ''' Copies the lat and lon fields into the map control. The control is added only while Panel1
    ''' is empty, so repeated calls reuse it; its position is updated on each call.
    ''' </summary>
    Sub googleInit()
        GoogleControl1.setLat(lat)
        GoogleControl1.setLon(lon)
        If (Panel1.Controls.Count = 0) Then Panel1.Controls.Add(GoogleControl1)
        GoogleControl1.setPosition(lat, lon)
    End Sub

    Function getLatLon(latOrLon As String) As Double
        Dim tmp As Integer
        Dim val As String = "0.0"

        tmp = indexByName(latOrLon, Configs)
        If tmp >= 0 Then
            ' The stored value is passed through stringVegerolVag(4, …) and then
            ' stringElejerolVag(3, …) before conversion. A missing key converts "0.0" instead.
            val = stringElejerolVag(3, stringVegerolVag(4, Configs(tmp).val))
        End If
        Return latLonToDouble(val)
    End Function

    ''' <summary>
    ''' Reads sender.text late-bound. "hexa" upper-cases the text and accepts 0-9 and A-F; any other
    ''' type accepts digits only. The first bad character returns False. The length must then equal
    ''' length1 or length2, and length1 = 0 accepts any length. For example, "1a2b" with length1 16
    ''' and "hexa" has valid characters but length 4, so the result is False. The default length2 of
    ''' -1 never matches.
    ''' </summary>
    Function PinPuk(sender As Object, length1 As Integer, Optional length2 As Integer = -1, Optional type As String = "") As Boolean
        Dim PinPuk_ As Boolean = False
        Dim seged As String
        Dim seged_length As Integer
        seged = sender.text
        seged_length = seged.Length

        If (type = "hexa") Then
            seged = seged.ToUpper()
            For i As Integer = 1 To seged_length
                Dim character As Char = seged(i - 1)
                Dim code As Integer = Asc(seged(i - 1))
                ' Codes 48 to 57 are the characters '0' to '9'.
                If ((code >= 48 And code <= 57) Or (character = "A") Or (character = "B") Or (character = "C") Or (character = "D") Or (character = "E") Or (character = "F")) Then
                Else
                    Return False
                End If
            Next
        Else
            For i As Integer = 1 To seged_length
                Dim code As Integer = Asc(seged(i - 1))
                If (code < 48 Or code > 57) Then
                    Return False
                End If
            Next
        End If

        If ((seged_length = length1) Or (seged_length = length2) Or (length1 = 0)) Then PinPuk_ = True
        Return PinPuk_
    End Function

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' The button stays hidden while GPS status, the map and the display load, so it cannot be
        ' clicked again during the sequence.
        Button6.Visible = False
        getGPSStat()
        googleInit()
        loadDisplay(True)
        Button6.Visible = True
    End Sub

    Function getIRIS_Version() As String
        Dim getIRIS_Version_ As String = ""
        sendCommand("fwversion", True, False, False)
        ' The buffer is read only when benneVan_e finds "+OK" in lastAck(); otherwise the result
        ' stays "".
        If (benneVan_e(lastAck(), "+OK")) Then
            Dim i As Integer = numberInBuffer("fwversion")
            If (i >= 0) Then
                getIRIS_Version_ = Buffer(i)
                ' The text after the first "=" goes through charCut with space and double quote,
                ' and the part before the first "-" is kept. If charCut yields "1.2.3-abc", the
                ' result is "1.2.3".
                Dim tmp() As String = Split(getIRIS_Version_, "=")
                Dim tmp_() As String = Split(charCut(tmp(1), " """), "-")
                getIRIS_Version_ = tmp_(0)
            End If
        End If
        getIRIS_Version = getIRIS_Version_
    End Function

    ''' <summary>
    ''' Each component, counted from the last component of ver1, is weighted by 1, 10, 100 and so
    ''' on, and the result is ver2 minus ver1. For ver1 "1.0.0" and ver2 "1.2.3" the result is 3·1 +
    ''' 2·10 + 0·100 = 23, so a positive value means ver2 is higher. An empty ver2 returns -1.
    ''' </summary>
    Function versionDif(ver1 As String, ver2 As String) As Integer
        If (ver2 = "") Then
            Return -1
        End If
        Dim vdif As Integer = 0
        Dim vs As Integer = 1
        Dim vers() As String = Split(ver1, ".")
        Dim vers2() As String = Split(ver2, ".")
        Dim i As Integer
        For i = vers.Length - 1 To 0 Step -1
            vdif += CInt(vers2(i)) * vs
            vdif -= CInt(vers(i)) * vs
            vs *= 10
        Next
        versionDif = vdif
    End Function

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' The check boxes pass -1 lengths and no type, unlike the hex text boxes further down.
        dif(sender, -1, -1, "")
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        dif(sender, -1, -1, "")
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        dif(sender, -1, -1, "")
    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        dif(sender, -1, -1, "")
    End Sub

    Private Sub CheckBox5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged
        dif(sender, -1, -1, "")
    End Sub

    Private Sub CheckBox6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox6.CheckedChanged
        dif(sender, -1, -1, "")
    End Sub

    Private Sub Label73_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label73.TextChanged
        Label43.Text = Label73.Text
    End Sub

    Private Sub CheckBox7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox7.CheckedChanged
        dif(sender, -1, -1, "")
    End Sub

    Private Sub SendAMailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendAMailToolStripMenuItem.Click
        System.Diagnostics.Process.Start("mailto:support@vendor.example?subject=Feedback")
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        sudo("YOUR_SUDO_PASSWORD")
        ' consolePassword is taken from TextBox4 after sudo has run, and refreshAll(True) then
        ' reloads the form.
        consolePassword = TextBox4.Text
        refreshAll(True)
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        MsgBox("Revision: " & version.revision & vbCrLf & "Commit date: " & version.commit_date & vbCrLf & "Build date: " & version.build_date & vbCrLf & "Local mod flag: " & version.local_mod_flag, MsgBoxStyle.Information)
    End Sub

    Private Sub AdminToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdminToolStripMenuItem.Click
        Dim pass As String = InputBox("Write the sudo password!", "Switch to Admin mode")
        ' InputBox returns "" both for Cancel and for empty input, so either leaves the mode
        ' unchanged without a message.
        If (pass = "") Then
            Exit Sub
        Else
            If Not switchToAdmin(pass) Then
                MsgBox("Wrong password.")
            End If
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' COM_PORT must be assigned before the timer runs; a port found closed on any tick
        ' triggers disconnect.
        If Not (COM_PORT.IsOpen) Then
            disconnect()
        End If
    End Sub

    Private Sub TextBox25_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox25.TextChanged
        ' These four boxes pass length 16 and "hexa", the pair for which PinPuk accepts exactly
        ' sixteen characters of 0-9 or A-F.
        dif(sender, 16, -1, "hexa")
    End Sub

    Private Sub TextBox26_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox26.TextChanged
        dif(sender, 16, -1, "hexa")
    End Sub

    Private Sub TextBox27_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox27.TextChanged
        dif(sender, 16, -1, "hexa")
    End Sub

    Private Sub TextBox28_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox28.TextChanged
        dif(sender, 16, -1, "hexa")
    End Sub
End Class
