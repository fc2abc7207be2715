Imports System.Reflection
Imports System.Threading

''' <summary>
''' Form1 made and shown as the program makes it, beside a fresh stand-in unit on its own port.
''' </summary>
Friend NotInheritable Class Unit
    Implements IDisposable

    Public Const Port As String = "/dev/ttyUSB78"
    Public ReadOnly Form As Form1
    Private ReadOnly stub As Process

    ''' <summary>
    ''' Starts the stand-in unit and shows Form1; connects to the unit as a user does unless told not to.
    ''' </summary>
    Public Sub New(Optional connect As Boolean = True)
        IO.File.Delete(Port)
        stub = Process.Start(New ProcessStartInfo("mono", IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "IRISunit.exe") & " " & Port) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim until As Date = Date.Now.AddSeconds(30)
        Do Until IO.File.Exists(Port) Or Date.Now > until
            Thread.Sleep(50)
        Loop
        Form = New Form1()
        Form.Show()
        If connect Then Me.Connect()
    End Sub

    ''' <summary>
    ''' Opens the Port list, picks the stand-in's port and presses Connect.
    ''' </summary>
    Public Sub Connect()
        Raise(Form.ComboBox1, "OnClick", EventArgs.Empty)
        Form.ComboBox1.SelectedItem = Port
        Form.Button1.PerformClick()
    End Sub

    ''' <summary>
    ''' Raises a control's event as a user's action does, through its protected On... method.
    ''' </summary>
    Public Shared Sub Raise(target As Object, method As String, e As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
    End Sub

    ''' <summary>
    ''' A private field of Form1.
    ''' </summary>
    Public Function Field(name As String) As Object
        Return GetType(Form1).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Form)
    End Function

    ''' <summary>
    ''' Answers the next modal box as a user would: types the text, if any, into its text box and
    ''' presses the button. The list it returns gets what the box said once it has been answered.
    ''' </summary>
    Public Shared Function Answer(button As String, Optional typed As String = Nothing) As List(Of String)
        Dim said As New List(Of String)
        Dim timer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each box As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                    If box.Modal Then
                        timer.Stop()
                        Dim text As FieldInfo = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                        said.Add(If(text Is Nothing, box.Text, text.GetValue(box)))
                        For Each c As Control In Controls(box)
                            If typed IsNot Nothing And (TypeOf c Is TextBox Or TypeOf c Is ComboBox) Then c.Text = typed
                        Next
                        For Each c As Control In Controls(box)
                            If TypeOf c Is Button And c.Text = button Then CType(c, Button).PerformClick()
                        Next
                    End If
                Next
            End Sub
        timer.Start()
        Return said
    End Function

    Private Shared Function Controls(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) Controls(c).Concat({c}))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        stub.Kill()
        stub.WaitForExit()
        Form.Dispose()
    End Sub
End Class
