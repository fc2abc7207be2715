Imports System.Reflection
Imports System.Threading

''' <summary>
''' Form1 made and shown as the program makes it, beside a fresh stand-in unit on its own port.
''' Modal boxes are answered from a timer, in the order the test queues the answers.
''' </summary>
Friend NotInheritable Class Unit
    Implements IDisposable

    Public Const Port As String = "/dev/ttyUSB78"
    Public ReadOnly Form As Form1
    ''' <summary>
    ''' What each modal box said, in order; a box with no answer queued is closed and noted too.
    ''' </summary>
    Public ReadOnly Said As New List(Of String)
    Private ReadOnly stub As Process
    Private ReadOnly answers As New Queue(Of String())
    Private ReadOnly answered As New List(Of Form)
    Private WithEvents boxWatch As New Windows.Forms.Timer With {.Interval = 50}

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
        boxWatch.Start()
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
    ''' Logs in through the Admin menu with the stand-in's sudo password.
    ''' </summary>
    Public Sub Admin(Optional password As String = "secret")
        Answer("OK", password)
        Form.AdminToolStripMenuItem.PerformClick()
    End Sub

    ''' <summary>
    ''' Queues the answer to the next modal box: the text, if any, typed into its text box, then
    ''' the button pressed.
    ''' </summary>
    Public Sub Answer(button As String, Optional typed As String = Nothing)
        answers.Enqueue({button, typed})
    End Sub

    Private Sub boxWatch_Tick(sender As Object, e As EventArgs) Handles boxWatch.Tick
        For Each box As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If box.Modal And Not answered.Contains(box) Then
                answered.Add(box)
                Dim message As FieldInfo = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Said.Add(If(message Is Nothing, box.Text, message.GetValue(box)))
                If answers.Count = 0 Then
                    box.Close()
                    Return
                End If
                Dim reply() As String = answers.Dequeue()
                For Each c As Control In Controls(box)
                    If reply(1) IsNot Nothing And (TypeOf c Is TextBox Or (TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown)) Then c.Text = reply(1)
                Next
                Controls(box).OfType(Of Button)().First(Function(b) b.Text = reply(0)).PerformClick()
            End If
        Next
    End Sub

    Private Shared Function Controls(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) Controls(c).Concat({c}))
    End Function

    ''' <summary>
    ''' Raises a control's event as a user's action does, through its protected On... method.
    ''' </summary>
    Public Shared Sub Raise(target As Object, method As String, e As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
    End Sub

    ''' <summary>
    ''' Lets the form's timers and events run for a while.
    ''' </summary>
    Public Shared Sub Wait(milliseconds As Integer)
        Dim until As Date = Date.Now.AddMilliseconds(milliseconds)
        Do While Date.Now < until
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>
    ''' A private field of Form1, read or written.
    ''' </summary>
    Public Property Field(name As String) As Object
        Get
            Return GetType(Form1).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Form)
        End Get
        Set(value As Object)
            GetType(Form1).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(Form, value)
        End Set
    End Property

    ''' <summary>
    ''' Puts these name/value pairs in place of what Form1 read from the unit.
    ''' </summary>
    Public Sub SetConfigs(ParamArray pairs() As String)
        Dim configs(pairs.Length \ 2 - 1) As Form1.Config_var
        For i As Integer = 0 To configs.Length - 1
            configs(i).name = pairs(2 * i)
            configs(i).val = pairs(2 * i + 1)
        Next
        Field("Configs") = configs
        Field("confVarCount") = configs.Length
    End Sub

    ''' <summary>
    ''' Form1's reading of what it holds under this name, Nothing when it holds none.
    ''' </summary>
    Public Function Config(name As String) As String
        Return CType(Field("Configs"), Form1.Config_var()).Where(Function(c) c.name = name).Select(Function(c) c.val).FirstOrDefault()
    End Function

    Private Shared address As String

    ''' <summary>
    ''' Runs the action with Process.Start(address) recorded instead of carried out, and returns
    ''' the address. (Mono 6.8 on Linux finds xdg-open but never runs it.)
    ''' </summary>
    Public Shared Function Opened(action As Action) As String
        Dim start As MethodInfo = GetType(Process).GetMethod("Start", {GetType(String)})
        Dim harmony As New HarmonyLib.Harmony("IRISconfigurator.Tests")
        harmony.Patch(start, prefix:=New HarmonyLib.HarmonyMethod(GetType(Unit).GetMethod("RecordStart", BindingFlags.NonPublic Or BindingFlags.Static)))
        Try
            address = Nothing
            action()
            Return address
        Finally
            harmony.UnpatchAll(harmony.Id)
        End Try
    End Function

    Private Shared Function RecordStart(fileName As String) As Boolean
        address = fileName
        Return False
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        boxWatch.Dispose()
        stub.Kill()
        stub.WaitForExit()
        IO.File.Delete(Port)
        Form.Dispose()
    End Sub
End Class
