''' <summary>
''' The Admin login, Restart IRIS and Beep.
''' </summary>
Public Class AdminTests
    ''' <summary>
    ''' Admin mode must show only its own prompt, reveal the admin controls, disable the menu item
    ''' and fill the admin fields from the unit. GroupBox1 and GroupBox6 sit on other tab pages, and
    ''' a WinForms control reports Visible as False while its parent is hidden, so each page is
    ''' selected before its box is checked.
    ''' </summary>
    <Fact>
    Sub AdminLogin_withTheRightPasswordShowsTheAdminFields()
        Using unit As New Unit()
            Dim f As Form1 = unit.Form
            unit.Admin()
            Assert.Equal({"Switch to Admin mode"}, unit.Said)
            Assert.True(f.Button2.Visible)
            Assert.True(f.Button4.Visible)
            Assert.True(f.TextBox1.Visible)
            f.Tab_control.SelectedTab = f.TabPage2
            Assert.True(f.GroupBox1.Visible)
            f.Tab_control.SelectedTab = f.TabPage5
            Assert.True(f.GroupBox6.Visible)
            Assert.False(f.AdminToolStripMenuItem.Enabled)
            Assert.Equal("1001", f.TextBox1.Text)
            Assert.Equal("secret", f.TextBox3.Text)
            Assert.Equal("server1.example.com", f.TextBox12.Text)
            Assert.True(f.CheckBox1.Checked)
            Assert.False(f.CheckBox2.Checked)
        End Using
    End Sub

    <Fact>
    Sub AdminLogin_withAWrongOrNoPassword()
        Using unit As New Unit()
            Dim f As Form1 = unit.Form
            unit.Answer("OK", "guess")
            unit.Answer("OK")
            f.AdminToolStripMenuItem.PerformClick()
            Assert.Equal({"Switch to Admin mode", "Wrong password."}, unit.Said)
            Assert.False(f.Button2.Visible)
            Assert.True(f.AdminToolStripMenuItem.Enabled)
            ' The Buffer object is kept so that Assert.Same can show a cancelled login leaves it
            ' in place. With the Said count at 3, the cancelled prompt is the only new message.
            Dim buffer As Object = unit.Field("Buffer")
            unit.Answer("Cancel")
            f.AdminToolStripMenuItem.PerformClick()
            Assert.Same(buffer, unit.Field("Buffer"))
            Assert.Equal(3, unit.Said.Count)
        End Using
    End Sub

    <Fact>
    Sub RestartIris_rebootsTheUnitAndReadsItAgain()
        Using unit As New Unit()
            Dim f As Form1 = unit.Form
            unit.Admin()
            ' The uptime shown after login is kept so it can be compared with the value read after
            ' the restart.
            Dim uptime As Integer = CInt(f.Label39.Text)
            unit.Answer("OK")
            f.Button2.PerformClick()
            Assert.Equal("IRIS is rebooted.", unit.Said.Last())
            Assert.Equal("Restart IRIS", f.Button2.Text)
            Assert.True(f.Button1.Enabled)
            Assert.True(CInt(f.Label39.Text) < uptime + 5)
            ' Restarting leaves admin mode: the admin button hides, the menu item is enabled
            ' again, and TextBox5 shows the setting read back from the unit.
            Assert.False(f.Button2.Visible)
            Assert.True(f.AdminToolStripMenuItem.Enabled)
            Assert.Equal("internet", f.TextBox5.Text)
            ' The boot message is the unit's second line, so one read attempt misses it.
            unit.Admin()
            unit.Field("setGetDTWait") = 1
            unit.Answer("OK")
            f.Button2.PerformClick()
            Assert.Equal("An error occured!", unit.Said.Last())
        End Using
    End Sub

    <Fact>
    Sub Beep_sendsBeep()
        Using unit As New Unit()
            unit.Admin()
            unit.Form.Button4.PerformClick()
            Assert.Equal({"+OK" & vbCr}, unit.Field("Buffer"))
        End Using
    End Sub
End Class
