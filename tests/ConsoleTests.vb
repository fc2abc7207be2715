''' <summary>
''' The Console tab.
''' </summary>
Public Class ConsoleTests
    ''' <summary>
    ''' Enter sends the typed line and clears the box. The log holds each reply line, split on CRLF
    ''' or LF, with a trailing empty entry after the last line break.
    ''' </summary>
    <Fact>
    Sub Console_showsTheReplyKeepsTheHistoryAndClears()
        Using unit As New Unit()
            Dim f As Form1 = unit.Form
            f.Tab_control.SelectedTab = f.TabPage3
            For Each command As String In {"fwversion", "bogus"}
                f.TextBox20.Text = command
                Unit.Raise(f.TextBox20, "OnKeyPress", New KeyPressEventArgs(ChrW(Keys.Enter)))
            Next
            Assert.Equal("", f.TextBox20.Text)
            Assert.Equal({"fwversion = ""2.1.4-466"";", "+OK", "+ERROR unknown command", ""}, f.RichTextBox1.Text.Split({vbCrLf, vbLf}, StringSplitOptions.None))
            Unit.Raise(f.TextBox20, "OnKeyDown", New KeyEventArgs(Keys.Up))
            Assert.Equal("bogus", f.TextBox20.Text)
            ' Up stops at the oldest command, so the third Up still gives fwversion.
            Unit.Raise(f.TextBox20, "OnKeyDown", New KeyEventArgs(Keys.Up))
            Unit.Raise(f.TextBox20, "OnKeyDown", New KeyEventArgs(Keys.Up))
            Assert.Equal("fwversion", f.TextBox20.Text)
            ' Down past the newest command gives an empty box, and further Downs keep it empty.
            Unit.Raise(f.TextBox20, "OnKeyDown", New KeyEventArgs(Keys.Down))
            Unit.Raise(f.TextBox20, "OnKeyDown", New KeyEventArgs(Keys.Down))
            Unit.Raise(f.TextBox20, "OnKeyDown", New KeyEventArgs(Keys.Down))
            Assert.Equal("", f.TextBox20.Text)
            ' Clicking Label46 clears the log.
            Unit.Raise(f.Label46, "OnClick", EventArgs.Empty)
            Assert.Equal("", f.RichTextBox1.Text)
        End Using
    End Sub
End Class
