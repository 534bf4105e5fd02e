Imports System.IO
Imports System.Threading

' One Form1 for the whole run, made and run by the program's own start (My.Application's Main)
' on a thread of its own that pumps its messages, against the board's stand-in that
' stubs/start.sh starts. The tests reach the form through Invoke, as the owner of its thread.
Public Class Tester

    Public Shared ReadOnly FormType As Type = GetType(WindowsApplication1.Form1)
    Public Shared ReadOnly Settings As Object = FormType.Assembly.GetType("WindowsApplication1.My.MySettings").GetProperty("Default").GetValue(Nothing)
    Public ReadOnly Form As Form

    Public Sub New()
        ' The runner moves to the tests' folder: back to run/, where COM1 and COM2 are.
        Environment.CurrentDirectory = Environment.GetEnvironmentVariable("PWD")
        Settings("BoardAddress") = "127.0.0.2"
        Dim ui As New Thread(Sub() FormType.Assembly.EntryPoint.Invoke(Nothing, {New String() {}})) With {.IsBackground = True}
        ui.SetApartmentState(ApartmentState.STA)
        ui.Start()
        WaitFor(Function() Application.OpenForms.Count > 0 AndAlso Application.OpenForms(0).IsHandleCreated)
        Form = Application.OpenForms(0)
        WaitFor(Function() Text("TextBox_MsgLine") = "Polling OK")
    End Sub

    Public Shared Function WaitFor(condition As Func(Of Boolean), Optional seconds As Integer = 20) As Boolean
        Dim until = DateTime.Now.AddSeconds(seconds)
        Do Until condition()
            If DateTime.Now > until Then Return False
            Thread.Sleep(100)
        Loop
        Return True
    End Function

    Public Shared Function Member(name As String) As MemberInfo
        Return FormType.GetMember(name, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static Or BindingFlags.Instance)(0)
    End Function

    Public Shared Function Field(name As String) As Object
        Return CType(Member(name), FieldInfo).GetValue(Nothing)
    End Function

    Public Shared Sub SetField(name As String, value As Object)
        CType(Member(name), FieldInfo).SetValue(Nothing, value)
    End Sub

    Public Function CallForm(name As String, ParamArray args() As Object) As Object
        Return CType(Member(name), MethodInfo).Invoke(Form, args)
    End Function

    Public Function OnUi(Of T)(f As Func(Of T)) As T
        Return Form.Invoke(f)
    End Function

    Public Sub OnUi(a As Action)
        Form.Invoke(a)
    End Sub

    Public Function Ctl(name As String) As Control
        Return Form.Controls.Find(name, True)(0)
    End Function

    Public Function Text(name As String) As String
        Return OnUi(Function() Ctl(name).Text)
    End Function

    Public Sub SetText(name As String, value As String)
        OnUi(Sub() Ctl(name).Text = value)
    End Sub

    Public Function Green(name As String) As Boolean
        Return OnUi(Function() Ctl(name).BackColor = Color.LightGreen)
    End Function

    ' Clicks a button as a user does (nothing happens where it is hidden or disabled) and returns
    ' the message line as the click's handler leaves it.
    Public Function Click(name As String) As String
        Return OnUi(Function()
                        CType(Ctl(name), Button).PerformClick()
                        Return Ctl("TextBox_MsgLine").Text
                    End Function)
    End Function

    ' Raises Click on a button that the form keeps hidden.
    Public Function Press(name As String) As String
        Return OnUi(Function()
                        GetType(Button).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Ctl(name), {EventArgs.Empty})
                        Return Ctl("TextBox_MsgLine").Text
                    End Function)
    End Function

    Public Sub ClickForm(x As Integer, y As Integer)
        OnUi(Sub() GetType(Form).GetMethod("OnMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Form, {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)}))
    End Sub

    ' Runs f on the form's thread with the command slot held, so that no poll touches rcvData.
    Public Function Holding(Of T)(f As Func(Of T)) As T
        Return OnUi(Function()
                        CallForm("Wait_Com_Idle")
                        SetField("intCmdSt", 4)
                        Try
                            Return f()
                        Finally
                            SetField("intCmdSt", 0)
                        End Try
                    End Function)
    End Function

    ' Picks a port name in the Setting tab's list (ComboBox1: COM1's port, ComboBox2: COM2's).
    Public Sub PickPort(combo As String, name As String)
        OnUi(Sub()
                 Dim box = CType(Ctl(combo), ComboBox)
                 If Not box.Items.Contains(name) Then box.Items.Add(name)
                 box.SelectedItem = name
             End Sub)
    End Sub

End Class

<CollectionDefinition("Tester")>
Public Class TesterCollection
    Implements ICollectionFixture(Of Tester)
End Class

' The far end of a serial line that a test plays itself: a socat pty pair linked at the given name
' for the program, whose other end is read here and answered by Reply.
Public Class FarEnd
    Implements IDisposable

    Private ReadOnly Socat As Process
    Private ReadOnly Port As FileStream
    Private ReadOnly Links() As String
    Public Reply As Func(Of Byte(), Byte()) = Function(data) Nothing
    Public Log As Byte() = {}

    Public Sub New(link As String)
        Dim far = Path.Combine(Path.GetTempPath(), "far" & link.Replace("/", "_"))
        Links = {link, far}
        Array.ForEach(Links, AddressOf File.Delete)
        Socat = Process.Start("socat", $"pty,link={link},raw,echo=0 pty,link={far},raw,echo=0")
        Tester.WaitFor(Function() File.Exists(link) AndAlso File.Exists(far))
        Port = New FileStream(far, FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite, 1)
        Dim serve As New Thread(AddressOf Answer) With {.IsBackground = True}
        serve.Start()
    End Sub

    Private Sub Answer()
        Dim chunk(4095) As Byte
        Try
            Do
                Dim n = Port.Read(chunk, 0, chunk.Length)
                Dim data = chunk.Take(n).ToArray()
                Log = Log.Concat(data).ToArray()
                data = Reply(data)
                If data IsNot Nothing Then
                    Port.Write(data, 0, data.Length)
                    Port.Flush()
                End If
            Loop
        Catch
        End Try
    End Sub

    ' The command byte of the first frame in data, or 0.
    Public Shared Function Command(data() As Byte) As Byte
        Dim at = Array.IndexOf(data, CByte(&H2))
        Return If(at >= 0 AndAlso at + 1 < data.Length, data(at + 1), 0)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Socat.Kill()
        Socat.WaitForExit()
        Array.ForEach(Links, AddressOf File.Delete)
    End Sub

End Class
