Public Class StartTests
    <Fact>
    Sub Start_coversTheTabsAndDisablesTheMenus()
        Using unit As New Unit(connect:=False)
            Dim f As Form1 = unit.Form
            Assert.False(f.Tab_control.Enabled)
            Assert.Equal(f.Tab_control.Top, f.PictureBox1.Top)
            Assert.Equal(f.Width, f.PictureBox1.Width)
            Assert.False(f.ConfigToolStripMenuItem.Enabled)
            Assert.False(f.WriteToIRISToolStripMenuItem1.Enabled)
            Assert.False(f.AdminToolStripMenuItem.Enabled)
            Assert.False(f.OpenToolStripMenuItem.Enabled)
            Assert.False(f.SaveToolStripMenuItem.Enabled)
            Dim objects As Form1.Pairs() = unit.Field("Objects")
            Assert.Equal(67, objects.Length)
            Assert.All(objects, Sub(p) Assert.NotNull(p.obj))
        End Using
    End Sub

    <Fact>
    Sub Connect_fillsTheTabsFromTheUnit()
        Using unit As New Unit()
            Dim f As Form1 = unit.Form
            Assert.Equal("Disconnect", f.Button1.Text)
            Assert.Equal("2.1.4", f.Label74.Text)
            Assert.Equal("HW21:BT2:GPS1", f.Label35.Text)
            Assert.Equal("GPS", f.Label38.Text)
            Assert.Equal("12.345 V", f.Label98.Text)
            Assert.Equal("Yes", f.Label84.Text)
            Assert.Contains(f.TabPage4, f.Tab_control.TabPages.Cast(Of TabPage))
            Assert.Equal(IRIS___configurator.My.Resources.led_on.GetPixel(1, 1), CType(f.DI_PIC6.Image, Bitmap).GetPixel(1, 1))
        End Using
    End Sub
End Class
