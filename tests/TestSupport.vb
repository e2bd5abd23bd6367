Imports System.Reflection

<Assembly: Apartment(Threading.ApartmentState.STA)>

''' <summary>
''' Keeps the program's files (ApplicationData/trimde) in a folder of the test run's own.
''' </summary>
<SetUpFixture>
Public Class TestRun

    Friend Shared ConfigFolder As String = IO.Path.Combine(IO.Path.GetTempPath(), "trimde-tests-" & Process.GetCurrentProcess().Id)

    <OneTimeSetUp>
    Public Sub UseOwnConfigFolder()
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", ConfigFolder)
    End Sub

    <OneTimeTearDown>
    Public Sub RemoveConfigFolder()
        If IO.Directory.Exists(ConfigFolder) Then IO.Directory.Delete(ConfigFolder, True)
    End Sub

End Class

''' <summary>
''' The program's main window (My.Forms.MainForm, which MainCanvas reaches), its canvas, pictures
''' made for the test, mouse input on the canvas and answers to the dialogs that a step opens.
''' </summary>
Public MustInherit Class ProgramTest

    Protected Form As MainForm
    Protected Canvas As MainCanvas
    Protected Messages As New List(Of String)

    <SetUp>
    Public Sub StartProgram()
        Dim trimde As String = IO.Path.Combine(TestRun.ConfigFolder, "trimde")
        If IO.Directory.Exists(trimde) Then IO.Directory.Delete(trimde, True)
        draritro.trimde.My.MySettings.Default.Reset()
        draritro.trimde.My.MySettings.Default.VersionCheck = False
        Form = draritro.trimde.My.MyProject.Forms.MainForm
        If Not Form.Visible Then Form.Show()
        Canvas = Form.MainCanvas
        Canvas.Settings = CommonMethods.LoadDefault()
        Canvas.MovingLimit = True
        Canvas.ellipseClip = False
        Canvas.smoothingClip = False
        Messages.Clear()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' A picture of the given size, left half blue and right half red, saved as PNG and opened
    ''' as the user opens one.
    ''' </summary>
    Protected Function OpenPicture(ByVal width As Integer, ByVal height As Integer, Optional ByVal fill As Color = Nothing) As String
        Dim file As String = IO.Path.Combine(TestRun.ConfigFolder, "pic" & width & "x" & height & ".png")
        IO.Directory.CreateDirectory(TestRun.ConfigFolder)
        Using bmp As New Bitmap(width, height), g As Graphics = Graphics.FromImage(bmp)
            g.Clear(If(fill.IsEmpty, Color.Blue, fill))
            If fill.IsEmpty Then g.FillRectangle(Brushes.Red, width \ 2, 0, width - width \ 2, height)
            bmp.Save(file, Imaging.ImageFormat.Png)
        End Using
        Form.OpenPicture(file)
        Return file
    End Function

    Protected Sub Mouse(ByVal what As String, ByVal x As Integer, ByVal y As Integer, Optional ByVal button As MouseButtons = MouseButtons.Left)
        Dim box As PictureBox = DirectCast(Canvas, MainCanvasBase).pbxMain
        GetType(Control).GetMethod("On" & what, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(box, {New MouseEventArgs(button, 1, x, y, 0)})
    End Sub

    Protected Sub Drag(ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer)
        Mouse("MouseDown", x1, y1)
        Mouse("MouseMove", (x1 + x2) \ 2, (y1 + y2) \ 2)
        Mouse("MouseMove", x2, y2)
        Mouse("MouseUp", x2, y2)
    End Sub

    Protected Sub Click(ByVal x As Integer, ByVal y As Integer, Optional ByVal button As MouseButtons = MouseButtons.Left)
        Mouse("MouseDown", x, y, button)
        Mouse("MouseUp", x, y, button)
    End Sub

    Protected Function Frame() As Rectangle
        Return Rectangle.FromLTRB(Canvas.sPoint.X, Canvas.sPoint.Y, Canvas.ePoint.X, Canvas.ePoint.Y)
    End Function

    ''' <summary>
    ''' Runs answer on the dialog of type T as soon as it is shown.
    ''' </summary>
    Protected Sub OnDialog(Of T As Form)(ByVal answer As Action(Of T))
        OnForm(Function(f) TypeOf f Is T, Sub(f) answer(DirectCast(f, T)))
    End Sub

    ''' <summary>
    ''' Answers every message box with OK (count of them: times) and keeps its text in Messages.
    ''' </summary>
    Protected Sub OnMessageBox(Optional ByVal times As Integer = 1, Optional ByVal result As DialogResult = DialogResult.OK)
        OnForm(Function(f) f.GetType().Name = "MessageBoxForm",
               Sub(f)
                   Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                   Messages.Add(If(IsNothing(text), f.Text, CStr(text.GetValue(f))))
                   f.DialogResult = result
                   If times > 1 Then OnMessageBox(times - 1, result)
               End Sub)
    End Sub

    Private Sub OnForm(ByVal match As Func(Of Form, Boolean), ByVal answer As Action(Of Form))
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms
                    If f.Visible AndAlso match(f) Then
                        timer.Dispose()
                        answer(f)
                        Return
                    End If
                Next
            End Sub
        timer.Start()
    End Sub

End Class
