''' <summary>
''' Main window that ties the menus to the trimming canvas and keeps the user's choices in
''' My.Settings. Opening a file hands it to MainCanvas.OpenImage and resets the title and menus.
''' Save stays disabled until the canvas reports a new or moved region, and then writes
''' MainCanvas.CreateImage as JPEG under a folder and name built from settings. Auto trimming and
''' tilt correction are started only by setting the canvas's cond and clickCond and a status hint.
''' Window bounds are restored on load and stored on closing, TiltEnabled reads the registration
''' info, and the published version is checked after the window is shown.
''' </summary>
Public Class MainForm

    Public Const AppTitle As String = "trimde"

    ''' <summary>
    ''' 傾き補正機能の登録コード。キーの入力は大文字にしてから比べられ、XML は NUL を持てないので、
    ''' 入力からも RegistInfo.xml からもこの値にはならない。
    ''' </summary>
    Public Const CodeTilt As String = "tilt" & vbNullChar
    Public Const NameTilt As String = "傾き補正機能"

    Private m_registInfo As RegistInfo
    Private m_fileName As String

    ''' <summary>
    ''' このプログラムのバージョン（アセンブリのファイルバージョン）
    ''' </summary>
    Public Shared ReadOnly Property Version() As Reflection.AssemblyFileVersionAttribute
        Get
            Return CType(Attribute.GetCustomAttribute(GetType(MainForm).Assembly, GetType(Reflection.AssemblyFileVersionAttribute)), Reflection.AssemblyFileVersionAttribute)
        End Get
    End Property

    Public Shared ReadOnly Property Copyright() As String
        Get
            Return CType(Attribute.GetCustomAttribute(GetType(MainForm).Assembly, GetType(Reflection.AssemblyCopyrightAttribute)), Reflection.AssemblyCopyrightAttribute).Copyright
        End Get
    End Property

    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = AppTitle
        m_registInfo = LoadRegistInfo()
        ' Checked is set before ApplySettings; if a value changes, CheckedChanged already writes
        ' the same setting back and applies it, and the explicit call covers the unchanged case.
        mnuCenterLineH.Checked = My.Settings.CenterLineH
        mnuCenterLineV.Checked = My.Settings.CenterLineV
        ApplySettings()
        ' Bounds come first, so a window restored as maximised still returns to the saved normal
        ' size.
        Me.Bounds = New Rectangle(My.Settings.WindowLeft, My.Settings.WindowTop, My.Settings.WindowWidth, My.Settings.WindowHeight)
        Me.WindowState = My.Settings.WindowState
    End Sub

    ''' <summary>
    ''' ウィンドウの状態と位置・大きさ（最大化のときは元の大きさ）を残す。最小化のときは状態を変えない。
    ''' </summary>
    Private Sub MainForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' RestoreBounds holds the normal size when the window is maximised or minimised, so a
        ' maximised window stores its normal size, not the screen's.
        Dim r As Rectangle = If(Me.WindowState = FormWindowState.Normal, Me.Bounds, Me.RestoreBounds)
        If Me.WindowState <> FormWindowState.Minimized Then My.Settings.WindowState = Me.WindowState
        My.Settings.WindowLeft = r.Left
        My.Settings.WindowTop = r.Top
        My.Settings.WindowWidth = r.Width
        My.Settings.WindowHeight = r.Height
    End Sub

    Private Sub MainForm_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Runs once the window is visible, so the result message appears over it.
        If My.Settings.VersionCheck Then CheckVersion()
    End Sub

    ''' <summary>
    ''' My.Settings の値をキャンバスに渡す
    ''' </summary>
    Private Sub ApplySettings()
        MainCanvas.InitialColor = My.Settings.BackColor
        MainCanvas.MovingLimit = My.Settings.MovingLimit
        MainCanvas._drawHCenter = My.Settings.CenterLineH
        MainCanvas._drawVCenter = My.Settings.CenterLineV
        ' Giving the canvas the preview box lets undo and redo refresh the preview themselves;
        ' Invalidate(True) repaints the child controls too.
        MainCanvas.PreviewPictureBox = picPreview
        MainCanvas.Invalidate(True)
    End Sub

    ''' <summary>
    ''' ステータスラインに表示する。alert が True（中断・失敗）なら赤で表示する。
    ''' </summary>
    Public Sub StatusMessage(ByVal text As String, ByVal alert As Boolean)
        lblStatus.Text = text
        lblStatus.ForeColor = If(alert, Color.Red, SystemColors.ControlText)
    End Sub

#Region "ファイル"
    Private Sub mnuOpen_Click(sender As Object, e As EventArgs) Handles mnuOpen.Click
        If OpenFileDialog1.ShowDialog(Me) <> DialogResult.OK Then Return
        Try
            OpenPicture(OpenFileDialog1.FileName)
        Catch ex As Exception
            ' If OpenImage throws, the title, file name and menus set after it in OpenPicture stay
            ' as they were.
            MsgBox("画像を開けませんでした。" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, AppTitle)
        End Try
    End Sub

    Friend Sub OpenPicture(ByVal fileName As String)
        MainCanvas.OpenImage(fileName)
        m_fileName = fileName
        Me.Text = AppTitle & " - " & IO.Path.GetFileName(m_fileName)
        picPreview.Image = Nothing
        ' The newly opened picture has no frame, so Save waits for the region events, while auto
        ' trimming and tilt need only an image.
        mnuSave.Enabled = False
        mnuAutoTrim.Enabled = True
        mnuTiltH.Enabled = True
        mnuTiltV.Enabled = True
        StatusMessage("", False)
    End Sub

    Private Sub mnuSave_Click(sender As Object, e As EventArgs) Handles mnuSave.Click
        SaveFileDialog1.InitialDirectory = DefaultFolder()
        SaveFileDialog1.FileName = DefaultFileName()
        If SaveFileDialog1.ShowDialog(Me) <> DialogResult.OK Then Return
        Try
            SaveImage(SaveFileDialog1.FileName)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, AppTitle)
        End Try
    End Sub

    ''' <summary>
    ''' 保存するときの既定フォルダ：開いた画像のフォルダ（OutputSetting が True）か、前回保存したフォルダ
    ''' </summary>
    Friend Function DefaultFolder() As String
        If My.Settings.OutputSetting Then Return IO.Path.GetDirectoryName(m_fileName)
        Return My.Settings.OutputFolder
    End Function

    ''' <summary>
    ''' 保存するときの既定のファイル名：元のファイル名の後（または前）に FnameText を付ける
    ''' </summary>
    Friend Function DefaultFileName() As String
        Dim name As String = IO.Path.GetFileNameWithoutExtension(m_fileName)
        ' Only the exact value 前に puts FnameText first, and any other value appends it: with
        ' FnameText _t, photo.png gives photo_t.jpg or _tphoto.jpg.
        If My.Settings.FnameIchi = "前に" Then
            Return My.Settings.FnameText & name & ".jpg"
        End If
        Return name & My.Settings.FnameText & ".jpg"
    End Function

    ''' <summary>
    ''' 選択範囲を加工した画像を OutputQuality の JPEG で保存する
    ''' </summary>
    Friend Sub SaveImage(ByVal fileName As String)
        Using bmp As Bitmap = MainCanvas.CreateImage
            ' Picks the JPEG encoder by its format GUID; CLng passes the quality as a Long, the
            ' type the JPEG Quality parameter takes.
            Dim codec As Imaging.ImageCodecInfo = Array.Find(Imaging.ImageCodecInfo.GetImageEncoders(), Function(c) c.FormatID = Imaging.ImageFormat.Jpeg.Guid)
            Using params As New Imaging.EncoderParameters(1)
                params.Param(0) = New Imaging.EncoderParameter(Imaging.Encoder.Quality, CLng(My.Settings.OutputQuality))
                bmp.Save(fileName, codec, params)
            End Using
        End Using
        ' Reached only after a successful save, so a failed save leaves the remembered folder
        ' unchanged.
        My.Settings.OutputFolder = IO.Path.GetDirectoryName(fileName)
        StatusMessage("保存しました。" & fileName, False)
    End Sub

    Private Sub mnuExit_Click(sender As Object, e As EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub
#End Region

#Region "編集"
    Private Sub mnuEdit_DropDownOpening(sender As Object, e As EventArgs) Handles mnuEdit.DropDownOpening
        ' Rebuilt each time the menu opens so the labels follow the stacks, e.g. 元に戻す(&U) -
        ' 選択範囲の移動; with an empty stack the bare label shows and the item is disabled.
        mnuUndo.Text = "元に戻す(&U)" & If(IsNothing(MainCanvas.UndoText), "", " - " & MainCanvas.UndoText)
        mnuUndo.Enabled = Not IsNothing(MainCanvas.UndoText)
        mnuRedo.Text = "やり直し(&R)" & If(IsNothing(MainCanvas.RedoText), "", " - " & MainCanvas.RedoText)
        mnuRedo.Enabled = Not IsNothing(MainCanvas.RedoText)
    End Sub

    Private Sub mnuUndo_Click(sender As Object, e As EventArgs) Handles mnuUndo.Click
        MainCanvas.Undo()
        ' Restore has already put PreviewImage into picPreview, which is Nothing once there is no
        ' frame, so Save follows whether a frame exists.
        mnuSave.Enabled = picPreview.Image IsNot Nothing
    End Sub

    Private Sub mnuRedo_Click(sender As Object, e As EventArgs) Handles mnuRedo.Click
        MainCanvas.Redo()
        mnuSave.Enabled = picPreview.Image IsNot Nothing
    End Sub
#End Region

#Region "トリミング"
    Private Sub mnuAutoTrim_Click(sender As Object, e As EventArgs) Handles mnuAutoTrim.Click
        ' 適用できなかったとき MainCanvas がこの記録まで戻す
        MainCanvas.InsertUndoStack("オートトリミング", False, RotateFlipType.RotateNoneFlipNone)
        MainCanvas.cond = cmnlib.DragCondition.ContextualMenuAutoTrimming
        MainCanvas.clickCond = cmnlib.ClickCondition.AutoTrimHead
        StatusMessage("[オートトリミング] 顔の中心を決定してください。", False)
        MainCanvas.Invalidate(True)
    End Sub

    Private Sub mnuTilt_Click(sender As Object, e As EventArgs) Handles mnuTiltH.Click, mnuTiltV.Click
        ' One handler serves both items; the sender picks the orientation, and both then wait for
        ' the start-point click.
        If sender Is mnuTiltH Then
            MainCanvas.cond = cmnlib.DragCondition.ContextualMenuRollTrimmingHorizontal
            StatusMessage("[傾き補正(水平)] 始点を決定してください。", False)
        Else
            MainCanvas.cond = cmnlib.DragCondition.ContextualMenuRollTrimmingVertical
            StatusMessage("[傾き補正(垂直)] 始点を決定してください。", False)
        End If
        ' In Tilt2nd the canvas's MouseMove draws the red line from pFirst to the mouse.
        MainCanvas.clickCond = cmnlib.ClickCondition.Tilt1st
        MainCanvas.Invalidate(True)
    End Sub

    Private Sub mnuEllipse_CheckedChanged(sender As Object, e As EventArgs) Handles mnuEllipse.CheckedChanged
        MainCanvas.ellipseClip = mnuEllipse.Checked
        MainCanvas.Invalidate(True)
    End Sub

    Private Sub mnuSmoothing_CheckedChanged(sender As Object, e As EventArgs) Handles mnuSmoothing.CheckedChanged
        MainCanvas.smoothingClip = mnuSmoothing.Checked
    End Sub

    Private Sub mnuCenterLine_CheckedChanged(sender As Object, e As EventArgs) Handles mnuCenterLineH.CheckedChanged, mnuCenterLineV.CheckedChanged
        ' Only the setting of the item that fired is written; ApplySettings then passes both
        ' settings to the canvas.
        If sender Is mnuCenterLineH Then My.Settings.CenterLineH = mnuCenterLineH.Checked Else My.Settings.CenterLineV = mnuCenterLineV.Checked
        ApplySettings()
    End Sub

    Private Sub MainCanvas_SelectedRegionChanged() Handles MainCanvas.SelectedRegionCreated, MainCanvas.SelectedRegionMoved
        ' Both region events come here: the preview is rebuilt from the current frame and Save
        ' becomes available.
        picPreview.Image = MainCanvas.PreviewImage()
        mnuSave.Enabled = True
    End Sub
#End Region

#Region "設定"
    Private Sub mnuSettingRatio_Click(sender As Object, e As EventArgs) Handles mnuSettingRatio.Click
        Using frm As New SettingForm(MainCanvas.Settings)
            frm.ShowDialog(Me)
        End Using
        MainCanvas.Invalidate(True)
    End Sub

    Private Sub mnuSettingAuto_Click(sender As Object, e As EventArgs) Handles mnuSettingAuto.Click
        Using frm As New AutoTrimForm
            If frm.ShowDialog(Me) = DialogResult.OK Then
                ' The values are stored only when the dialog ends with OK.
                My.Settings.AutoTop = CInt(frm.nudTop.Value)
                My.Settings.AutoFace = CInt(frm.nudFace.Value)
            End If
        End Using
    End Sub

    Private Sub mnuOption_Click(sender As Object, e As EventArgs) Handles mnuOption.Click
        Using frm As New OptionSettingForm
            If frm.ShowDialog(Me) = DialogResult.OK Then ApplySettings()
        End Using
    End Sub
#End Region

#Region "ヘルプ・機能の追加"
    Private Sub mnuVersion_Click(sender As Object, e As EventArgs) Handles mnuVersion.Click
        Using frm As New VersionForm
            frm.ShowDialog(Me)
        End Using
    End Sub

    Private Sub mnuGradeup_Click(sender As Object, e As EventArgs) Handles mnuGradeup.Click
        Using frm As New GradeupForm(m_registInfo)
            frm.ShowDialog(Me)
            ' Read inside Using while the form still exists; the result is saved below whether or
            ' not anything changed.
            m_registInfo = frm.GetRegistInfo
        End Using
        SaveRegistInfo(m_registInfo)
    End Sub

    ''' <summary>
    ''' 傾き補正機能が使えるか：登録済みか、試用期限内
    ''' </summary>
    Public Function TiltEnabled() As Boolean
        ' OrElse skips the trial check when the permanent code matches.
        Return m_registInfo.TiltCode = CodeTilt OrElse TrialTiltEnabled()
    End Function

    Private Function TrialTiltEnabled() As Boolean
        Dim decoder As New cmnlib.KeyDecoder()
        ' All four conditions must hold; Now.Date drops the time of day, so the limit day itself
        ' still counts.
        Return decoder.DecordKey(m_registInfo.TrialTiltCode) AndAlso decoder.App = 1 AndAlso decoder.Opt = 0 AndAlso Now.Date <= m_registInfo.TrialTiltLimitDate
    End Function

    ''' <summary>
    ''' 追加されている機能の一覧（GradeupForm に表示する）
    ''' </summary>
    Public Function RegistedFunctions() As String
        ' A registered code takes precedence over a trial, so only one line is returned.
        If m_registInfo.TiltCode = CodeTilt Then Return "【" & NameTilt & "】"
        If TrialTiltEnabled() Then
            Dim d As DateTime = m_registInfo.TrialTiltLimitDate
            ' Year, month and day are joined with slashes, without zero padding.
            Return "【" & NameTilt & "】　(試用期限：" & d.Year & "/" & d.Month & "/" & d.Day & ")"
        End If
        Return "追加されている機能はありません。"
    End Function
#End Region

#Region "バージョンチェック"
    ''' <summary>
    ''' 公開されているバージョンがこのバージョンより新しいか
    ''' </summary>
    Friend Shared Function IsNewerVersion(ByVal published As String) As Boolean
        ' System.Version compares numerically part by part, so 1.10 is newer than 1.9; a malformed
        ' string throws, and CheckVersion catches it.
        Return New System.Version(published) > New System.Version(Version.Version)
    End Function

    ''' <summary>
    ''' VersionURL の &lt;version&gt; を読み、新しいバージョンがあれば知らせる
    ''' </summary>
    Private Sub CheckVersion()
        Dim published As String
        Dim newer As Boolean
        Try
            Dim doc As New Xml.XmlDocument()
            doc.Load(My.Settings.VersionURL)
            ' Takes the first version element anywhere in the document; if there is none, reading
            ' InnerText of Nothing throws and the catch reports it.
            published = doc.SelectSingleNode("//version").InnerText.Trim()
            newer = IsNewerVersion(published)
        Catch ex As Exception
            ' The failure is shown without the alert colour and ends the check.
            StatusMessage("最新バージョンを確認できませんでした。", False)
            Return
        End Try
        If newer Then
            MsgBox("新しいバージョン（" & published & "）が公開されています。" & vbCrLf & My.Settings.URL & " から入手できます。", MsgBoxStyle.Information, AppTitle)
        End If
    End Sub
#End Region

End Class
