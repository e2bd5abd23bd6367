Imports System.Reflection

''' <summary>
''' The main window's jobs: start, save, the dialogs, the version check and adding a function.
''' </summary>
Public Class MainFormTests
    Inherits ProgramTest

    ''' <summary>
    ''' Returns the shared MySettings.Default, the same object that StartProgram resets before each
    ''' test, so values a test writes here are the ones the form reads.
    ''' </summary>
    Private ReadOnly Property Settings As draritro.trimde.My.MySettings
        Get
            Return draritro.trimde.My.MySettings.Default
        End Get
    End Property

    <Test>
    Public Sub StartShowsMenuCanvasAndPreview()
        ' Checks the state just after StartProgram: five top-level menus, and the default 3:4
        ' photo size that LoadDefault gives when the trimde folder has been deleted.
        Assert.That(Form.MainMenuStrip.Items.Count, [Is].EqualTo(5))
        Assert.That(Canvas.Settings.PhotoSize, [Is].EqualTo(New Size(3, 4)))
        Assert.That(Canvas.PreviewPictureBox, [Is].SameAs(Form.picPreview))
    End Sub

    <Test>
    Public Sub SaveWritesTheCropAsJpegAtTheChosenQualityAndSize()
        ' Builds a noisy picture so that JPEG size depends strongly on quality. The seed of 1
        ' makes the same pixels each run, and the Or sets the alpha byte so each of the 20001
        ' pixels is opaque.
        Dim noise As String = IO.Path.Combine(TestRun.ConfigFolder, "noise.png")
        Dim random As New Random(1)
        Using bmp As New Bitmap(400, 300)
            For i As Integer = 0 To 20000
                bmp.SetPixel(random.Next(400), random.Next(300), Color.FromArgb(random.Next(&H1000000) Or &HFF000000))
            Next
            bmp.Save(noise, Imaging.ImageFormat.Png)
        End Using
        Form.OpenPicture(noise)
        ' The drag is 60 wide, and at the 3:4 ratio the frame becomes 60 by 80 on the canvas.
        Drag(10, 10, 70, 50)
        Dim file As String = IO.Path.Combine(TestRun.ConfigFolder, "out.jpg")
        Form.SaveImage(file)
        Using img As Image = Image.FromFile(file)
            Assert.That(img.RawFormat.Guid, [Is].EqualTo(Imaging.ImageFormat.Jpeg.Guid))
            ' The saved size is the frame divided by the canvas scale, so it is measured in
            ' picture pixels rather than screen pixels.
            Assert.That(img.Size, [Is].EqualTo(New Size(CInt(60 / Canvas._scale), CInt(80 / Canvas._scale))))
        End Using
        ' OutputQuality is stored as a string. Saving the same crop again at "5" must give a
        ' smaller file than the default quality did.
        Dim fine As Long = New IO.FileInfo(file).Length
        Settings.OutputQuality = "5"
        Form.SaveImage(file)
        Assert.That(New IO.FileInfo(file).Length, [Is].LessThan(fine))

        ' With a fixed width of 300, the 3:4 ratio gives a height of 400, whatever the frame's
        ' size.
        Canvas.Settings.FixedSizeFlag = True
        Canvas.Settings.FixedSizeWidth = 300
        Form.SaveImage(file)
        Using img As Image = Image.FromFile(file)
            Assert.That(img.Size, [Is].EqualTo(New Size(300, 400)))
        End Using
        ' After a save, OutputFolder holds the folder the file went to.
        Assert.That(Settings.OutputFolder, [Is].EqualTo(TestRun.ConfigFolder))
    End Sub

    <Test>
    Public Sub SaveDefaultsToThePicturesFolderOrTheLastOneAndAddsTheText()
        ' The picture is written as pic40x30.png in ConfigFolder.
        Dim picture As String = OpenPicture(40, 30)
        Settings.OutputFolder = "/somewhere"
        ' While OutputSetting is on, the picture's own folder wins over OutputFolder. Once it is
        ' False, the stored folder is used.
        Assert.That(Form.DefaultFolder(), [Is].EqualTo(IO.Path.GetDirectoryName(picture)))
        Settings.OutputSetting = False
        Assert.That(Form.DefaultFolder(), [Is].EqualTo("/somewhere"))
        ' FnameText is added after the name by default, and the FnameIchi value "前に" moves it in
        ' front. The extension is .jpg even though the picture is a .png.
        Settings.FnameText = "_s"
        Assert.That(Form.DefaultFileName(), [Is].EqualTo("pic40x30_s.jpg"))
        Settings.FnameIchi = "前に"
        Assert.That(Form.DefaultFileName(), [Is].EqualTo("_spic40x30.jpg"))
    End Sub

    <Test>
    Public Sub EllipseAndSoftEdgeShapeTheSavedCrop()
        ' A plain lime picture on a white InitialColor background, so any pixel outside the shape
        ' reads as white.
        OpenPicture(400, 300, Color.Lime)
        Canvas.InitialColor = Color.White
        Drag(10, 10, 70, 50)
        ' Turns the ellipse on. Corner pixel (1,1) lies outside the ellipse and takes the
        ' background, while the centre keeps the picture.
        Form.mnuEllipse.PerformClick()
        Using bmp As Bitmap = Canvas.CreateImage
            Assert.That(bmp.GetPixel(1, 1).ToArgb(), [Is].EqualTo(Color.White.ToArgb()))
            Assert.That(bmp.GetPixel(bmp.Width \ 2, bmp.Height \ 2).ToArgb(), [Is].EqualTo(Color.Lime.ToArgb()))
        End Using
        ' The ellipse is turned off again, so only the soft edge is tested. Lime has R = 0 and
        ' white has R = 255, so R above 100 at the left edge means a blend toward the background,
        ' and R below 20 at the centre means it is untouched.
        Form.mnuEllipse.PerformClick()
        Form.mnuSmoothing.PerformClick()
        Using bmp As Bitmap = Canvas.CreateImage
            Assert.That(bmp.GetPixel(1, bmp.Height \ 2).R, [Is].GreaterThan(100), "the edge fades to the background")
            Assert.That(bmp.GetPixel(bmp.Width \ 2, bmp.Height \ 2).R, [Is].LessThan(20))
        End Using
        ' Clicked again so the menu check ends as it began. StartProgram resets the canvas flags
        ' but not the menu items.
        Form.mnuSmoothing.PerformClick()
    End Sub

    <Test>
    Public Sub CreateImageWithoutAFrameTellsToSelectOne()
        OpenPicture(40, 30)
        Assert.That(Function() Canvas.CreateImage, Throws.Exception.With.Message.Contains("選択範囲"))
        ' nor is saving offered, also after a cancelled auto trimming or an undone frame
        Form.mnuAutoTrim.PerformClick()
        ' Answers with OK the message box that this auto-trim and right-click sequence raises.
        OnMessageBox()
        Click(20, 20, MouseButtons.Right)
        Assert.That(Form.mnuSave.Enabled, [Is].False)
        Drag(5, 5, 20, 20)
        Assert.That(Form.mnuSave.Enabled, [Is].True)
        ' The Edit menu is opened first, as a user would, before Undo. Undoing the only frame must
        ' disable Save again.
        Form.mnuEdit.ShowDropDown()
        Form.mnuUndo.PerformClick()
        Assert.That(Form.mnuSave.Enabled, [Is].False)
    End Sub

    <Test>
    Public Sub AutoTrimmingRatiosAreStoredOnOkOnly()
        ' OnDialog starts polling before the menu click that shows the dialog, so the answer runs
        ' while the dialog is up. 13 is the default AutoTop.
        OnDialog(Of AutoTrimForm)(Sub(f)
                                      Assert.That(f.nudTop.Value, [Is].EqualTo(13))
                                      f.nudTop.Value = 15
                                      f.nudFace.Value = 55
                                      f.btnOK.PerformClick()
                                  End Sub)
        Form.mnuSettingAuto.PerformClick()
        Assert.That(Settings.AutoTop, [Is].EqualTo(15))
        Assert.That(Settings.AutoFace, [Is].EqualTo(55))
        ' Cancel must leave the 15 stored by the earlier OK.
        OnDialog(Of AutoTrimForm)(Sub(f)
                                      f.nudTop.Value = 1
                                      f.btnCancel.PerformClick()
                                  End Sub)
        Form.mnuSettingAuto.PerformClick()
        Assert.That(Settings.AutoTop, [Is].EqualTo(15))
    End Sub

    <Test>
    Public Sub RatioChosenInTheDialogDrivesTheCanvasAndIsSaved()
        ' a size that is no number is refused, and nothing is changed
        OnDialog(Of SettingForm)(Sub(f)
                                     ' Armed inside the dialog's answer, because the refusal
                                     ' message appears while the dialog is still open. Finally
                                     ' cancels the dialog even if the OK click throws, so the
                                     ' dialog always closes and the test cannot wait on it
                                     ' forever.
                                     OnMessageBox()
                                     f.SizeSelector1.ListView1.FindItemWithText("スクエア").Selected = True
                                     f.tbxFixedWidth.Text = "abc"
                                     Try
                                         f.btnOK.PerformClick()
                                     Finally
                                         f.btnCancel.PerformClick()
                                     End Try
                                 End Sub)
        Form.mnuSettingRatio.PerformClick()
        ' Exactly one refusal, and the square preset that was picked was not applied.
        Assert.That(Messages, Has.Count.EqualTo(1))
        Assert.That(Canvas.Settings.PhotoSizeSet.Name, [Is].Not.EqualTo("スクエア"))
        OnDialog(Of SettingForm)(Sub(f)
                                     Dim list As ListView = f.SizeSelector1.ListView1
                                     list.FindItemWithText("スクエア").Selected = True
                                     ' Fixed size by height, 500. The reopened dialog and the
                                     ' saved settings below check this.
                                     f.cbxFixedSize.Checked = True
                                     f.rdbFixedHeight.Checked = True
                                     f.tbxFixedHeight.Text = "500"
                                     f.btnOK.PerformClick()
                                 End Sub)
        Form.mnuSettingRatio.PerformClick()
        ' reopened, the stored direction is chosen and only its box can be typed in
        Dim shown As Boolean() = Nothing
        OnDialog(Of SettingForm)(Sub(f)
                                     ' The state is read while the dialog is shown and asserted
                                     ' after it has closed.
                                     shown = {f.rdbFixedHeight.Checked, f.tbxFixedHeight.Enabled, f.tbxFixedWidth.Enabled}
                                     f.btnCancel.PerformClick()
                                 End Sub)
        Form.mnuSettingRatio.PerformClick()
        Assert.That(shown, [Is].EqualTo({True, True, False}))
        Assert.That(Canvas.Settings.PhotoSizeSet.Name, [Is].EqualTo("スクエア"))
        OpenPicture(400, 300)
        Drag(10, 10, 70, 50)
        ' At the square ratio, the same 60-wide drag gives a 60 by 60 frame, built from sPoint and
        ' ePoint.
        Assert.That(Frame(), [Is].EqualTo(New Rectangle(10, 10, 60, 60)))
        ' LoadDefault reads from disk, so these checks prove that OK also saved the settings, not
        ' just changed them in memory. A FixedSizeDirection of False matches the height button.
        Dim saved As Settings = CommonMethods.LoadDefault()
        Assert.That(saved.PhotoSizeSet.Name, [Is].EqualTo("スクエア"))
        Assert.That(saved.PhotoSize, [Is].EqualTo(New Size(1, 1)))
        Assert.That(saved.FixedSizeFlag, [Is].True)
        Assert.That(saved.FixedSizeDirection, [Is].False)
        Assert.That(saved.FixedSizeHeight, [Is].EqualTo(500))
    End Sub

    <Test>
    Public Sub OptionsReachTheCanvasOnOk()
        ' Panel1's colour is the chosen background, and OK must pass it and the moving limit to
        ' both the canvas and the settings.
        OnDialog(Of OptionSettingForm)(Sub(f)
                                           f.rdbNoMovingLimit.Checked = True
                                           f.Panel1.BackColor = Color.Red
                                           f.btnOK.PerformClick()
                                       End Sub)
        Form.mnuOption.PerformClick()
        Assert.That(Canvas.MovingLimit, [Is].False)
        Assert.That(Canvas.InitialColor.ToArgb(), [Is].EqualTo(Color.Red.ToArgb()))
        Assert.That(Settings.MovingLimit, [Is].False)
    End Sub

    <Test>
    Public Sub VersionIsComparedWithThePublishedOne()
        Assert.That(MainForm.IsNewerVersion("1.0.1"), [Is].True)
        Assert.That(MainForm.IsNewerVersion("1.0.0.0"), [Is].False)
        Assert.That(MainForm.IsNewerVersion("0.9.9"), [Is].False)
    End Sub

    <Test>
    Public Sub StartUpCheckTellsOfANewerVersionOnlyWhenOn()
        ' The published version is a local file reached through a file URI, so the check needs no
        ' network.
        Dim published As String = IO.Path.Combine(TestRun.ConfigFolder, "version.xml")
        IO.File.WriteAllText(published, "<trimde><version>9.0.0</version></trimde>")
        Settings.VersionURL = New Uri(published).AbsoluteUri
        ' OnShown is protected, so it is called by reflection to rerun the start-up check on the
        ' form that is already shown.
        Dim shown As MethodInfo = GetType(Form).GetMethod("OnShown", BindingFlags.Instance Or BindingFlags.NonPublic)
        shown.Invoke(Form, {EventArgs.Empty})
        ' StartProgram turns VersionCheck off, so no message appears here.
        Assert.That(Messages, [Is].Empty, "the check is off")
        Settings.VersionCheck = True
        OnMessageBox()
        shown.Invoke(Form, {EventArgs.Empty})
        Assert.That(Messages, Has.Count.EqualTo(1))
        Assert.That(Messages(0), Does.Contain("9.0.0"))
        ' With the file gone the check fails, and the failure shows in the status label rather
        ' than as a message box.
        IO.File.Delete(published)
        shown.Invoke(Form, {EventArgs.Empty})
        Assert.That(Form.lblStatus.Text, [Is].EqualTo("最新バージョンを確認できませんでした。"))
    End Sub

    <Test>
    Public Sub EveryKeyIsRefusedAndNoFunctionIsAdded()
        OnDialog(Of GradeupForm)(Sub(f)
                                     OnMessageBox(3)
                                     f.btnAccept.PerformClick()
                                     f.tbxCode.Text = "abc+DEF"
                                     f.btnAccept.PerformClick()
                                     ' The list of added functions stays at its "nothing added"
                                     ' text, and no tilt code is stored.
                                     Assert.That(f.txtRegistedFunctions.Text, [Is].EqualTo("追加されている機能はありません。"))
                                     f.btnClose.PerformClick()
                                 End Sub)
        Form.mnuGradeup.PerformClick()
        Assert.That(Messages, [Is].EqualTo({"ライセンスキーを入力してください。", "無効なライセンスキーです。【ABC】", "無効なライセンスキーです。【DEF】"}))
        Assert.That(Form.TiltEnabled(), [Is].False)
        Assert.That(CommonMethods.LoadRegistInfo().TiltCode, [Is].Null)
    End Sub

    <Test>
    Public Sub TiltIsEnabledOnlyByTheRegisteredCode()
        ' An unexpired trial code alone must not enable tilt.
        Dim info As New RegistInfo With {.TrialTiltCode = "ABC", .TrialTiltLimitDate = Now.AddDays(30)}
        ' m_registInfo is private, so it is replaced by reflection.
        GetType(MainForm).GetField("m_registInfo", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(Form, info)
        Assert.That(Form.TiltEnabled(), [Is].False, "a trial key that the decoder refuses")
        ' Only MainForm.CodeTilt enables tilt, and it then shows up among the registered
        ' functions.
        info.TiltCode = "TILT"
        Assert.That(Form.TiltEnabled(), [Is].False)
        info.TiltCode = MainForm.CodeTilt
        Assert.That(Form.TiltEnabled(), [Is].True)
        Assert.That(Form.RegistedFunctions(), Does.Contain(MainForm.NameTilt))
        ' The form is shared by every test, so a fresh RegistInfo is put back.
        GetType(MainForm).GetField("m_registInfo", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(Form, New RegistInfo)
    End Sub

    <Test>
    Public Sub SettingsAreKeptFromOneRunToTheNext()
        ' The program's own closing and shutdown save them, and its start takes them up again.
        Dim original As Rectangle = Form.Bounds
        ' Sets a window position and size and turns both centre lines on, then saves them the way
        ' the program does.
        Form.Bounds = New Rectangle(50, 60, 900, 650)
        Form.mnuCenterLineH.PerformClick()
        Form.mnuCenterLineV.PerformClick()
        ' The closing handler is called directly so the shared form stays open.
        Form.GetType().GetMethod("OnFormClosing", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Form, {New FormClosingEventArgs(CloseReason.UserClosing, False)})
        Dim app As Object = draritro.trimde.My.MyProject.Application
        ' OnShutdown is called on the My application object by reflection.
        app.GetType().GetMethod("OnShutdown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(app, Nothing)
        ' Turns the lines off and puts the window back, so what follows can only come from the
        ' stored settings.
        Form.mnuCenterLineH.PerformClick()
        Form.mnuCenterLineV.PerformClick()
        Form.Bounds = original
        ' Reload drops the values held in memory and rereads the stored ones, and OnLoad applies
        ' them to the form.
        Settings.Reload()
        Form.GetType().GetMethod("OnLoad", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Form, {EventArgs.Empty})
        Assert.That({Form.mnuCenterLineH.Checked, Form.mnuCenterLineV.Checked}, [Is].EqualTo({True, True}))
        Assert.That(Form.Bounds, [Is].EqualTo(New Rectangle(50, 60, 900, 650)))
        ' Restores the lines, the bounds and the settings for later tests.
        Form.mnuCenterLineH.PerformClick()
        Form.mnuCenterLineV.PerformClick()
        Form.Bounds = original
        Settings.Reset()
    End Sub

End Class
