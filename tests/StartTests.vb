''' <summary>
''' Start, the port list, connect, disconnect, a lost port, refresh and exit; then the rules of
''' what connect shows (modifyValues, UnixToTime).
''' </summary>
Public Class StartTests
    <Fact>
    Sub Start_coversTheTabsAndDisablesTheMenus()
        Using unit As New Unit(connect:=False)
            Dim f As Form1 = unit.Form
            Assert.False(f.Tab_control.Enabled)
            ' PictureBox1 sits at the tab control's top and spans the full form width, covering
            ' the tabs until a connection is made.
            Assert.Equal(f.Tab_control.Top, f.PictureBox1.Top)
            Assert.Equal(f.Width, f.PictureBox1.Width)
            Assert.False(f.ConfigToolStripMenuItem.Enabled)
            Assert.False(f.WriteToIRISToolStripMenuItem1.Enabled)
            Assert.False(f.AdminToolStripMenuItem.Enabled)
            Assert.False(f.OpenToolStripMenuItem.Enabled)
            Assert.False(f.SaveToolStripMenuItem.Enabled)
            Dim objects As Form1.Pairs() = unit.Field("Objects")
            ' Objects must hold 67 pairs, each with a non-null obj, so a control missing from the
            ' form shows up here.
            Assert.Equal(67, objects.Length)
            Assert.All(objects, Sub(p) Assert.NotNull(p.obj))
        End Using
        ' My.Application's non-public OnCreateMainForm is invoked by reflection, the step the
        ' application framework runs at start-up. MainForm must then be a Form1, and Using
        ' disposes that extra form.
        Dim application As Object = IRIS___configurator.My.MyProject.Application
        Dim flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        application.GetType().GetMethod("OnCreateMainForm", flags).Invoke(application, Nothing)
        Using main As Form = application.GetType().GetProperty("MainForm", flags).GetValue(application)
            Assert.IsType(Of Form1)(main)
        End Using
    End Sub

    <Fact>
    Sub ListPorts_showsTheUnitsPort()
        Using unit As New Unit(connect:=False)
            ' Raise calls the protected OnClick, as a user's click on the list would. After that,
            ' the unit's port must be among the items.
            Unit.Raise(unit.Form.ComboBox1, "OnClick", EventArgs.Empty)
            Assert.Contains(Unit.Port, unit.Form.ComboBox1.Items.Cast(Of String))
        End Using
    End Sub

    <Fact>
    Sub Connect_fillsTheTabsFromTheUnit()
        Using unit As New Unit()
            Dim f As Form1 = unit.Form
            Assert.Equal("Disconnect", f.Button1.Text)
            Assert.True(f.Tab_control.Enabled)
            Assert.Equal("2.1.4", f.Label74.Text)
            Assert.Equal("HW21:BT2:GPS1", f.Label35.Text)
            Assert.Equal("internet", f.TextBox5.Text)
            Assert.Equal("GPS", f.Label38.Text)
            Assert.Equal("Mounted", f.Label40.Text)
            ' The expected text is built with ToString in the current culture, so the decimal
            ' separator matches whatever the form writes.
            Assert.Equal(12.345.ToString() & " V", f.Label98.Text)
            Assert.Equal("Yes", f.Label84.Text)
            ' Label37 must parse as a date within 30 seconds of now, which allows for a slow
            ' connect.
            Assert.True(Math.Abs((Date.Parse(f.Label37.Text) - Date.Now).TotalSeconds) < 30)
            Assert.Contains(f.TabPage4, f.Tab_control.TabPages.Cast(Of TabPage))
            ' The LEDs are read from DI_PIC6 down to DI_PIC1. Each counts as lit when pixel (1,1)
            ' equals that of led_on, so the first character of "101001" belongs to DI_PIC6.
            Dim leds() As PictureBox = {f.DI_PIC6, f.DI_PIC5, f.DI_PIC4, f.DI_PIC3, f.DI_PIC2, f.DI_PIC1}
            Dim lit As String = String.Concat(leds.Select(Function(p) If(CType(p.Image, Bitmap).GetPixel(1, 1) = IRIS___configurator.My.Resources.led_on.GetPixel(1, 1), "1", "0")))
            Assert.Equal("101001", lit)
            Assert.True(f.Timer1.Enabled)
            ' No modal box may appear during a normal connect.
            Assert.Empty(unit.Said)
        End Using
    End Sub

    <Fact>
    Sub Connect_toNoPortShowsTheErrorAndStaysConnect()
        Using unit As New Unit(connect:=False)
            ' With no port chosen, Connect shows exactly one box. The queued OK closes it, and the
            ' form stays unconnected.
            unit.Answer("OK")
            unit.Form.Button1.PerformClick()
            Assert.Single(unit.Said)
            Assert.Equal("Connect", unit.Form.Button1.Text)
            Assert.False(unit.Form.Tab_control.Enabled)
        End Using
    End Sub

    <Fact>
    Sub Disconnect_asksBeforeLosingChangesThenClosesThePort()
        Using unit As New Unit()
            Dim f As Form1 = unit.Form
            f.TextBox5.Text = "changed"
            ' Editing TextBox5 makes Disconnect warn first. Cancel keeps the connection, and the
            ' next OK lets it go through.
            unit.Answer("Cancel")
            f.Button1.PerformClick()
            Assert.Equal({"The unsaved settings will be lost."}, unit.Said)
            Assert.Equal("Disconnect", f.Button1.Text)
            unit.Answer("OK")
            f.Button1.PerformClick()
            Assert.Equal("Connect", f.Button1.Text)
            ' Disconnect must close COM_PORT, disable the tabs and stop Timer1.
            Assert.False(CType(unit.Field("COM_PORT"), IO.Ports.SerialPort).IsOpen)
            Assert.False(f.Tab_control.Enabled)
            Assert.False(f.Timer1.Enabled)
        End Using
    End Sub

    <Fact>
    Sub PortLost_leadsToDisconnect()
        Using unit As New Unit()
            ' The port is closed behind the form's back. Wait then pumps messages so the form's
            ' timer can run and notice the loss.
            CType(unit.Field("COM_PORT"), IO.Ports.SerialPort).Close()
            Unit.Wait(1500)
            Assert.Equal("Connect", unit.Form.Button1.Text)
            Assert.False(unit.Form.Tab_control.Enabled)
        End Using
    End Sub

    <Fact>
    Sub Refresh_readsTheUnitAgain()
        Using unit As New Unit()
            ' Uptime is read first, and the sleep of over a second lets it grow. The refresh must
            ' also throw away the TextBox5 edit.
            Dim uptime As Integer = CInt(unit.Form.Label39.Text)
            unit.Form.TextBox5.Text = "changed"
            Threading.Thread.Sleep(1100)
            unit.Form.ConfigToolStripMenuItem.PerformClick()
            Assert.True(CInt(unit.Form.Label39.Text) > uptime)
            Assert.Equal("internet", unit.Form.TextBox5.Text)
        End Using
    End Sub

    <Fact>
    Sub Exit_asksBeforeLosingChangesThenClosesThePort()
        Using unit As New Unit()
            Dim f As Form1 = unit.Form
            f.TextBox5.Text = "changed"
            unit.Answer("Cancel")
            f.ExitToolStripMenuItem.PerformClick()
            Assert.Equal({"The unsaved settings will be lost."}, unit.Said)
            Assert.True(f.Visible)
            ' Restoring the original text leaves nothing unsaved, so the second Exit shows no new
            ' box and closes at once.
            f.TextBox5.Text = "internet"
            f.ExitToolStripMenuItem.PerformClick()
            Assert.Single(unit.Said)
            Assert.False(CType(unit.Field("COM_PORT"), IO.Ports.SerialPort).IsOpen)
            ' Or evaluates both sides, and either a disposed form or a hidden one counts as
            ' closed.
            Assert.True(f.IsDisposed Or Not f.Visible)
        End Using
    End Sub

    <Fact>
    Sub ModifyValues_showsCodesTextsAndVolts()
        Using unit As New Unit(connect:=False)
            ' modifyValues rewrites raw values in place, as the test expects: code 1 becomes GSM,
            ' 4105 becomes 4.105 V in the current culture, and false becomes Unmounted.
            unit.SetConfigs("time_source", "1", "configured", "True", "modem.is_roaming", "true", "voltage.battery", "4105", "sd_card.mounted", "false")
            unit.Form.modifyValues()
            Assert.Equal("GSM", unit.Config("time_source"))
            Assert.Equal("Not configured", unit.Config("configured"))
            Assert.Equal("Yes", unit.Config("modem.is_roaming"))
            Assert.Equal(4.105.ToString() & " V", unit.Config("voltage.battery"))
            Assert.Equal("Unmounted", unit.Config("sd_card.mounted"))
            ' A time_source code with no text, such as 7, is left unchanged.
            unit.SetConfigs("time_source", "7")
            unit.Form.modifyValues()
            Assert.Equal("7", unit.Config("time_source"))
        End Using
    End Sub

    <Fact>
    Sub UnixToTime_addsNoHourInSummer()
        ' TZ is saved and restored in Finally. ClearCachedData after each change makes
        ' TimeZoneInfo read the zone again.
        Dim zone As String = Environment.GetEnvironmentVariable("TZ")
        Try
            Environment.SetEnvironmentVariable("TZ", "Europe/Budapest")
            TimeZoneInfo.ClearCachedData()
            ' In summer in this zone, the expected Date equals the UTC clock time of the
            ' timestamp, so UnixToTime must add no extra hour.
            Using unit As New Unit(connect:=False)
                ' 2026-07-13 12:00 UTC
                Assert.Equal(New Date(2026, 7, 13, 12, 0, 0), unit.Form.UnixToTime("1783944000"))
            End Using
        Finally
            Environment.SetEnvironmentVariable("TZ", zone)
            TimeZoneInfo.ClearCachedData()
        End Try
    End Sub
End Class
