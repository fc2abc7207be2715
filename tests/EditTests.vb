''' <summary>
''' Editing and checking fields, Write to IRIS, Save as and Open; then the rules they rest on
''' (PinPuk, dif and difAll, setDT_DI).
''' </summary>
Public Class EditTests
    <Fact>
    Sub Edit_marksChangedAndWrongFields()
        Using unit As New Unit()
            Dim f As Form1 = unit.Form
            ' TextBox8 was loaded as 1234. A non-digit turns it red, another valid value turns it
            ' yellow as a pending change, and going back to 1234 turns it white and clears the
            ' status text.
            f.TextBox8.Text = "12a4"
            Assert.Equal(Color.Red, f.TextBox8.BackColor)
            Assert.Equal("Correct the red fields!", f.Label47.Text)
            f.TextBox8.Text = "4321"
            Assert.Equal(Color.Yellow, f.TextBox8.BackColor)
            Assert.Equal("Write the yellow fields to IRIS!", f.Label47.Text)
            f.TextBox8.Text = "1234"
            Assert.Equal(Color.White, f.TextBox8.BackColor)
            Assert.Equal("", f.Label47.Text)
            ' CheckBox7 was loaded unchecked, so checking it marks a change.
            f.CheckBox7.Checked = True
            Assert.Equal(Color.Yellow, f.CheckBox7.BackColor)
        End Using
    End Sub

    <Fact>
    Sub WriteToIris_setsTheChangedFieldsAndBoxesOnTheUnit()
        Using unit As New Unit()
            Dim f As Form1 = unit.Form
            unit.Admin()
            f.TextBox5.Text = "apn.example"
            f.TextBox6.Text = ""
            f.CheckBox2.Checked = True
            f.WriteToIRISToolStripMenuItem1.PerformClick()
            ' The only message is the admin prompt, so writing shows none. Afterwards the written
            ' values are the new baseline, shown white or transparent, and the tab control is
            ' enabled again.
            Assert.Single(unit.Said)
            Assert.Equal("apn.example", f.TextBox5.Text)
            Assert.Equal("", f.TextBox6.Text)
            Assert.Equal(Color.White, f.TextBox5.BackColor)
            Assert.True(f.CheckBox2.Checked)
            Assert.Equal(Color.Transparent, f.CheckBox2.BackColor)
            Assert.True(f.Tab_control.Enabled)
        End Using
    End Sub

    <Fact>
    Sub WriteToIris_withAWrongFieldShowsItAndSendsNothing()
        Using unit As New Unit()
            Dim f As Form1 = unit.Form
            f.TextBox5.Text = "apn.example"
            ' One invalid field blocks the whole write: the message is shown and its tab page is
            ' selected, and rereading the configuration shows that TextBox5 was never sent.
            f.TextBox25.Text = "not hexa"
            unit.Answer("OK")
            f.WriteToIRISToolStripMenuItem1.PerformClick()
            Assert.Equal({"Correct the red fields!"}, unit.Said)
            Assert.Same(f.TabPage7, f.Tab_control.SelectedTab)
            f.ConfigToolStripMenuItem.PerformClick()
            Assert.Equal("internet", f.TextBox5.Text)
        End Using
    End Sub

    <Fact>
    Sub SaveAs_writesTheBoundSettings()
        ' The file has a unique name in the temporary folder and is deleted in Finally, even when
        ' an assertion fails.
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".base")
        Try
            Using unit As New Unit()
                unit.Answer("Save", file)
                unit.Form.SaveToolStripMenuItem.PerformClick()
                Dim lines() As String = IO.File.ReadAllLines(file)
                ' Lines are name;value pairs, and the sudo password and system.version must not be
                ' saved.
                Assert.Contains("modem.apn_name;internet", lines)
                Assert.Contains("ibutton.serial_number_4;0F0E0D0C0B0A0908", lines)
                Assert.DoesNotContain(lines, Function(l) l.StartsWith("console.sudo_pwd") Or l.StartsWith("system.version"))
            End Using
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Sub Open_readsAFileIntoTheFieldsAsChanges()
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".base")
        Try
            IO.File.WriteAllLines(file, {"modem.apn_name;from.file", "dt10.enabled;true", "modem.pin1;1234"})
            Using unit As New Unit()
                Dim f As Form1 = unit.Form
                ' An edited field makes Open warn first. Cancelling that warning loads nothing, so
                ' the warning is the only message.
                f.TextBox6.Text = "changed"
                unit.Answer("Cancel")
                f.OpenToolStripMenuItem.PerformClick()
                Assert.Equal({"The unsaved settings will be lost."}, unit.Said)
                unit.Answer("OK")
                unit.Answer("Open", file)
                f.OpenToolStripMenuItem.PerformClick()
                ' Loaded values count as changes against the unit, so TextBox5 turns yellow. The
                ' file's modem.pin1 equals the unit's 1234, so TextBox8 stays white.
                Assert.Equal("from.file", f.TextBox5.Text)
                Assert.Equal(Color.Yellow, f.TextBox5.BackColor)
                Assert.True(f.CheckBox7.Checked)
                Assert.Equal(Color.White, f.TextBox8.BackColor)
            End Using
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Sub PinPuk_checksDigitsHexaAndLengths()
        Using unit As New Unit(connect:=False)
            Dim f As Form1 = unit.Form
            Dim box As New TextBox With {.Text = "1234"}
            ' Traced cases: 1234 passes length 4 and fails 8 alone, but passes with 4 as the
            ' alternative, and length 0 accepts it. 12a4 fails as digits. The hexa mode takes
            ' either letter case but rejects G. An empty box passes length 0 and fails 4.
            Assert.True(f.PinPuk(box, 4))
            Assert.False(f.PinPuk(box, 8))
            Assert.True(f.PinPuk(box, 8, 4))
            Assert.True(f.PinPuk(box, 0))
            box.Text = "12a4"
            Assert.False(f.PinPuk(box, 4))
            box.Text = "00ff00FF00ff00FF"
            Assert.True(f.PinPuk(box, 16, -1, "hexa"))
            box.Text = "00ff00FF00ff00FG"
            Assert.False(f.PinPuk(box, 16, -1, "hexa"))
            box.Text = ""
            Assert.True(f.PinPuk(box, 0))
            Assert.False(f.PinPuk(box, 4))
        End Using
    End Sub

    <Fact>
    Sub DifAll_joinsBothMessagesAndIsQuietWhileDisconnected()
        Using unit As New Unit()
            Dim f As Form1 = unit.Form
            f.TextBox5.Text = "changed"
            f.TextBox9.Text = "x"
            ' A red field and a yellow field give both messages, red first, joined by a slash.
            ' difAll then returns True, but it returns False once CONNECTED is cleared, with the
            ' same edits still in place.
            Assert.Equal("Correct the red fields! / Write the yellow fields to IRIS!", f.Label47.Text)
            Assert.True(f.difAll())
            unit.Field("CONNECTED") = False
            Assert.False(f.difAll())
        End Using
    End Sub

    <Fact>
    Sub SetDtDi_sendsDisableOrEnableForTheChangedBoxesOnly()
        Using unit As New Unit()
            Dim f As Form1 = unit.Form
            unit.Admin()
            ' CheckBox1 was loaded checked and CheckBox7 unchecked, and only these two are
            ' flipped. After setDT_DI for both kinds, the reread shows them stored on the unit,
            ' while CheckBox2 and CheckBox3 keep their values.
            f.CheckBox1.Checked = False
            f.CheckBox7.Checked = True
            f.setDT_DI("di")
            f.setDT_DI("dt")
            Assert.Equal(Color.Transparent, f.CheckBox7.BackColor)
            f.ConfigToolStripMenuItem.PerformClick()
            Assert.False(f.CheckBox1.Checked)
            Assert.False(f.CheckBox2.Checked)
            Assert.True(f.CheckBox3.Checked)
            Assert.True(f.CheckBox7.Checked)
        End Using
    End Sub
End Class
