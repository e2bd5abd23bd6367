''' <summary>
''' Holds the crop frame drawn over a photo and turns it into the finished output image. The frame
''' is kept in display coordinates in sPoint and ePoint. Paint draws it over the scaled picture, and
''' CreateImage divides it by _scale to cut the matching region out of _inputBitmap. Mouse-up
''' handling is a state machine driven by cond and clickCond: ordinary drags commit a moved or
''' resized frame and push undo entries, auto-trim collects three clicks, and the two tilt modes
''' collect two points before calling TiltImage or TiltImageV. Settings must be assigned first, as
''' Load does, because CreateImage and auto-trim both read _localsettings.
''' </summary>
Public Class MainCanvas
    Inherits cmnlib.MainCanvasBase

#Region "プロパティ"
    ''' <summary>
    ''' 設定情報
    ''' </summary>
    ''' <value>設定情報</value>
    Protected _localsettings As Settings

    ''' <summary>
    ''' Typed settings for this canvas; setting it also stores the same object in the base class so
    ''' both levels read one configuration.
    ''' </summary>
    Public Property Settings As Settings
        Get
            Return _localsettings
        End Get
        Set(value As Settings)
            ' Both assignments are needed: code here reads _localsettings, while the base class
            ' reads _settings.
            _localsettings = value
            MyBase._settings = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' 最終加工処理を行う
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property CreateImage As Bitmap
        Get
            ' These three are declared outside the Try so the Finally block can dispose whichever
            ' of them was created before any failure.
            Dim dstGraphic As Graphics = Nothing
            Dim gp As Drawing2D.GraphicsPath = Nothing
            Dim pgbr As Drawing2D.PathGradientBrush = Nothing
            Try
                ' ----------------- 事前確認 ----------------- 
                If cond = cmnlib.DragCondition.DragNone Then
                    ' With no frame there is no source rectangle to cut, so the caller gets an
                    ' exception carrying a message it can show to the user.
                    Throw New Exception("選択範囲が選択されていない可能性があります。" & vbCrLf & "もう一度、範囲を選択してみてください。")
                End If
                ' ----------------- 事前処理 ----------------- 
                Dim rect As Rectangle    ' 画像サイズ
                ' The frame lives in display pixels, so each value is divided by _scale to get
                ' source-bitmap pixels. For example, sPoint (100,50), ePoint (300,350) and _scale
                ' 0.5 give the source rectangle (200,100) with size 400x600.
                rect = New Rectangle(CInt(sPoint.X / _scale), CInt(sPoint.Y / _scale), CInt((ePoint.X - sPoint.X) / _scale), CInt((ePoint.Y - sPoint.Y) / _scale))

                ' Bitmapインスタンス生成
                Dim dstImage As Bitmap = Nothing
                ' A fixed output size takes priority over the frame size; the frame's pixels are
                ' stretched into it by the DrawImage call below.
                If _localsettings.FixedSizeFlag Then
                    '幅・高さ固定
                    Dim imgWidth As Integer = _localsettings.FixedSizeWidth
                    Dim imgHeight As Integer = _localsettings.FixedSizeHeight
                    If _localsettings.FixedSizeDirection = True Then
                        ' With the direction flag set, width is the fixed value and height follows
                        ' from PhotoRatio: width 300 and ratio 0.75 give height 400.
                        imgHeight = CInt(imgWidth / _localsettings.PhotoRatio)
                    Else
                        ' Otherwise height is fixed and width follows from it: height 400 and
                        ' ratio 0.75 give width 300.
                        imgWidth = CInt(imgHeight * _localsettings.PhotoRatio)
                    End If
                    dstImage = New Bitmap(imgWidth, imgHeight)
                Else
                    ' Without a fixed size, the output is exactly the source rectangle's size, so
                    ' the crop is one-to-one.
                    dstImage = New Bitmap(rect.Width, rect.Height)
                End If
                ' Graphicsインタンス生成
                ' インスタンス設定
                dstGraphic = Graphics.FromImage(dstImage)
                ' Bitmapクリア (指定色(不透明)で塗りつぶし)
                dstGraphic.Clear(InitialColor)

                ' ----------------- オートトリミング（楕円形の場合） ----------------- 
                gp = New Drawing2D.GraphicsPath
                If ellipseClip = True Then
                    ' The ellipse fills the whole bitmap. Clipping to it leaves the corners in
                    ' InitialColor, because the Clear above already painted them.
                    gp.AddEllipse(dstGraphic.VisibleClipBounds)
                    Dim clipRegion As Region = New Region(gp)
                    dstGraphic.Clip = clipRegion
                Else
                    ' For a rectangular crop the path is only built for the smoothing brush below;
                    ' no clip is set.
                    gp.AddRectangle(dstGraphic.VisibleClipBounds)
                End If

                ' ----------------- トリミング ----------------- 
                ' 描画
                ' 描画関数
                dstGraphic.DrawImage(_inputBitmap, dstGraphic.VisibleClipBounds, rect, GraphicsUnit.Pixel)

                ' ----------------- ぼかし ----------------- 
                If smoothingClip = True Then
                    ' The brush is built from the same path, ellipse or rectangle, so the fade
                    ' follows the crop's outline.
                    pgbr = New Drawing2D.PathGradientBrush(gp)
                    ' The colour runs from transparent at the centre to InitialColor at the edge,
                    ' so the picture fades into the background colour near the border.
                    pgbr.SurroundColors = New Color() {InitialColor}
                    pgbr.CenterColor = Color.Transparent
                    ' FocusScales sets how much of the shape around the centre stays fully
                    ' transparent; only the band outside that inner area gets the fade.
                    pgbr.FocusScales = New PointF(smoothingFocusScale, smoothingFocusScale)
                    ' The fill is clipped like everything else here, so for an ellipse only the
                    ' inside of the ellipse is faded.
                    dstGraphic.FillRectangle(pgbr, dstGraphic.VisibleClipBounds)
                End If

                ' This branch uses the same size formula as the one used to create dstImage, then
                ' redraws the image into a new bitmap with high-quality interpolation.
                If _localsettings.FixedSizeFlag Then
                    '幅・高さ固定
                    Dim imgWidth As Integer = _localsettings.FixedSizeWidth
                    ' Recomputed with the same rules as above, so reImage has the same size as
                    ' dstImage.
                    Dim imgHeight As Integer = _localsettings.FixedSizeHeight
                    If _localsettings.FixedSizeDirection = True Then
                        imgHeight = CInt(imgWidth / _localsettings.PhotoRatio)
                    Else
                        imgWidth = CInt(imgHeight * _localsettings.PhotoRatio)
                    End If
                    ' Bitmapインスタンス生成
                    Dim reImage As New Bitmap(imgWidth, imgHeight)

                    ' ----------------- リサイズ ----------------- 
                    Dim graph As Graphics
                    ' A separate Graphics object is used for reImage; the one for dstImage is
                    ' disposed below, together with its bitmap.
                    graph = Graphics.FromImage(reImage)
                    graph.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.High
                    graph.DrawImage(dstImage, 0, 0, imgWidth, imgHeight)
                    graph.Dispose()
                    dstGraphic.Dispose()
                    ' dstImage is no longer needed once it has been copied, because reImage is
                    ' what gets returned.
                    dstImage.Dispose()

                    ' ----------------- EXIF保存 ----------------- 
                    If IsNothing(MyBase.PropertyItems) = False Then
                        ' Metadata from the loaded photo is copied only when the user setting asks
                        ' for it and the base class holds property items.
                        If My.Settings.CopyExif Then
                            For Each pitem As System.Drawing.Imaging.PropertyItem In MyBase.PropertyItems
                                ' Every property item is copied except the one with Id &H501B.
                                If pitem.Id <> &H501B Then
                                    reImage.SetPropertyItem(pitem)
                                End If
                            Next
                        End If
                    End If
                    ' The caller owns the returned bitmap and must dispose it.
                    Return reImage
                Else
                    ' ----------------- EXIF保存 ----------------- 
                    If IsNothing(MyBase.PropertyItems) = False Then
                        If My.Settings.CopyExif Then
                            For Each pitem As System.Drawing.Imaging.PropertyItem In MyBase.PropertyItems
                                If pitem.Id <> &H501B Then
                                    dstImage.SetPropertyItem(pitem)
                                End If
                            Next
                        End If
                    End If
                    ' As in the fixed-size branch, the caller owns this bitmap.
                    Return dstImage
                End If

                ' メモリ開放
            Catch ex As Exception
                ' The exception is rethrown as it is; the Catch exists only so that Finally still
                ' runs the cleanup.
                Throw
            Finally
                ' dstGraphic may already have been disposed in the fixed-size branch; the Finally
                ' disposes it again on every path.
                If IsNothing(dstGraphic) = False Then
                    dstGraphic.Dispose()
                End If
                If IsNothing(gp) = False Then
                    gp.Dispose()
                End If
                If IsNothing(pgbr) = False Then
                    pgbr.Dispose()
                End If
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Commits whatever the current mode has collected when a mouse button is released. The left
    ''' button advances the mode's steps; the right button offers to cancel an auto-trim or tilt
    ''' mode.
    ''' </summary>
    Private Sub pbxMain_MouseUp(ByVal sender As System.Object, _
                                ByVal e As System.Windows.Forms.MouseEventArgs) _
                                    Handles pbxMain.MouseUp
        ' These receive the frame corners from GetNewPoints in the plain drag branch.
        Dim finalpoint1, finalpoint2 As Point
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Auto-trim takes three left clicks, tracked in clickCond: the first gives the
            ' horizontal centre, the second gives the head line, and the third gives the chin
            ' line.
            If cond = cmnlib.DragCondition.ContextualMenuAutoTrimming Then
                ' 頭の頂点を決定
                If clickCond = cmnlib.ClickCondition.AutoTrimHead Then
                    ' The message is shown before the state moves on, so it prompts for the next
                    ' click.
                    MainForm.StatusMessage("[オートトリミング] 頭の頂点を決定してください。", False)
                    ' Only X is kept from this click; it becomes the horizontal centre of the
                    ' frame.
                    xCenter = e.Location.X
                    clickCond = cmnlib.ClickCondition.AutoTrimChin
                    pbxMain.Invalidate()
                    Exit Sub
                End If
                If clickCond = cmnlib.ClickCondition.AutoTrimChin Then
                    MainForm.StatusMessage("[オートトリミング] あごの頂点を決定してください。", False)
                    ' Only Y is kept; it is the head line that the frame's top offset is measured
                    ' from.
                    yHead = e.Location.Y
                    clickCond = cmnlib.ClickCondition.AutoTrimOK
                    pbxMain.Invalidate()
                    Exit Sub
                End If
                If clickCond = cmnlib.ClickCondition.AutoTrimOK Then
                    ' A chin click at or above the head line is ignored and the state stays
                    ' AutoTrimOK, so the user can click again. This also keeps headToChin
                    ' positive.
                    If yHead < e.Location.Y Then
                        MainForm.StatusMessage("[オートトリミング] オートトリミングを適用しました。", False)
                        ' 処理を確定
                        yChin = e.Location.Y

                        clickCond = cmnlib.ClickCondition.ClickNone
                        Dim headToChin As Integer
                        headToChin = yChin - yHead
                        ' AutoFace sets the frame height from the head-to-chin span: a span of 200
                        ' with AutoFace 50 gives faceSize 200 / 50 * 100 = 400.
                        Dim faceSize As Integer = CInt(headToChin / My.Settings.AutoFace * 100)
                        ' The half-width keeps the frame at PhotoSize's proportions: faceSize 400
                        ' with PhotoSize 30x40 gives 400 / 40 * 30 / 2 = 150.
                        Dim xoffset As Integer = CInt(faceSize / _localsettings.PhotoSize.Height * _localsettings.PhotoSize.Width / 2)
                        ' This is the space left above the head, equal to faceSize * AutoTop /
                        ' 100: a span of 200, AutoFace 50 and AutoTop 10 give 40.
                        Dim voffset As Integer = CInt(headToChin / My.Settings.AutoFace * My.Settings.AutoTop)

                        ' Continuing the example with a head line at Y 100: the frame runs from
                        ' (xCenter-150, 60) to (xCenter+150, 460), which is 300x400 and matches
                        ' 30x40.
                        sPoint = New Point(xCenter - xoffset, yHead - voffset)
                        ePoint = New Point(xCenter + xoffset, yHead - voffset + faceSize)

                        ' The bounds check uses the picture as shown, as the moving limit does. With
                        ' MovingLimit the attempt is undone; otherwise the frame is kept even
                        ' though it sticks out.
                        If sPoint.X < 0 OrElse sPoint.Y < 0 OrElse ePoint.X > LimitWidth OrElse ePoint.Y > LimitHeight Then
                            ' With MovingLimit the frame must stay inside the picture, so the
                            ' attempt is rolled back with Undo and the mode returns to an ordinary
                            ' selection.
                            If MovingLimit = True Then
                                MsgBox("選択される範囲が画像の外側にはみ出しているため、オートトリミングが適用できませんでした。", MsgBoxStyle.Exclamation, MainForm.AppTitle)
                                MyBase.Undo()
                                cond = cmnlib.DragCondition.DragOK
                                MainForm.StatusMessage("[オートトリミング] オートトリミングが適用できませんでした。", True)
                            Else
                                MsgBox("オートトリミングを適用しましたが、選択範囲が画像の外側にはみ出しています。", MsgBoxStyle.Exclamation, MainForm.AppTitle)
                                cond = cmnlib.DragCondition.DragOK
                                ' The out-of-bounds frame is still announced as a new selection,
                                ' the same as a frame that fits.
                                RaiseEvent SelectedRegionCreated()
                            End If
                        Else
                            cond = cmnlib.DragCondition.DragOK
                            RaiseEvent SelectedRegionCreated()
                        End If
                        ' 再描画
                        pbxMain.Invalidate()
                        ' Exit Sub stops the later selection-commit code in this handler from
                        ' running for auto-trim clicks.
                        Exit Sub
                    End If
                End If
            ElseIf cond = cmnlib.DragCondition.ContextualMenuRollTrimmingHorizontal Then

                ' 水平回転の２点目を決定
                If clickCond = cmnlib.ClickCondition.Tilt1st Then
                    ' The first click only stores the line's start point; the status message
                    ' prompts for the end point.
                    MainForm.StatusMessage("[傾き補正(水平)] 終点を決定してください。（赤いラインが両眼に対して平行になるように）", False)
                    pFirst = e.Location
                    clickCond = cmnlib.ClickCondition.Tilt2nd
                    pbxMain.Invalidate()
                    Exit Sub
                End If
                If clickCond = cmnlib.ClickCondition.Tilt2nd Then
                    ' A second click on the same point gives no direction and is ignored, so the
                    ' mode keeps waiting for a different point.
                    If pFirst <> e.Location Then
                        MainForm.StatusMessage("[傾き補正(水平)] 顔の傾きを補正しました。", False)
                        ' 処理を確定
                        pSecond = e.Location
                        ' The state is reset before TiltImage runs, so the canvas is back in
                        ' normal selection mode whatever the tilt outcome is.
                        clickCond = cmnlib.ClickCondition.ClickNone
                        cond = cmnlib.DragCondition.DragOK
                        ' 再描画
                        pbxMain.Invalidate()

                        ' The two points define the line that should become horizontal; the
                        ' rotation is done in TiltImage.
                        TiltImage(pFirst, pSecond)

                        ' When the main form reports tilt as unavailable, the preview is
                        ' refreshed, the user is told, and the tilt is rolled back. RedoClear
                        ' stops the rolled-back step from being redone.
                        If My.Forms.MainForm.TiltEnabled() = False Then
                            My.Forms.MainForm.picPreview.Image = PreviewImage()
                            System.Windows.Forms.MessageBox.Show("[傾き補正(水平)]の適用前に戻ります。", "傾き補正機能（お試し）", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
                            MyBase.Undo()
                            MyBase.RedoClear()
                            MainForm.StatusMessage("", False)

                        End If
                        Exit Sub
                    End If
                End If

            ElseIf cond = cmnlib.DragCondition.ContextualMenuRollTrimmingVertical Then

                ' 傾き補正(垂直) の２点目を決定
                If clickCond = cmnlib.ClickCondition.Tilt1st Then
                    ' Same two-step flow as the horizontal tilt, but the line marks the face's
                    ' centre line.
                    MainForm.StatusMessage("[傾き補正(垂直)] 終点を決定してください。（赤いラインが顔の中心線に平行になるように）", False)
                    pFirst = e.Location
                    clickCond = cmnlib.ClickCondition.Tilt2nd
                    pbxMain.Invalidate()
                    Exit Sub
                End If
                If clickCond = cmnlib.ClickCondition.Tilt2nd Then
                    ' As in the horizontal case, two identical points are ignored.
                    If pFirst <> e.Location Then
                        MainForm.StatusMessage("[傾き補正(垂直)] 顔の傾きを補正しました。", False)
                        ' 処理を確定
                        pSecond = e.Location
                        clickCond = cmnlib.ClickCondition.ClickNone
                        cond = cmnlib.DragCondition.DragOK
                        ' 再描画
                        pbxMain.Invalidate()

                        ' The rotation for a vertical reference line is done in TiltImageV.
                        TiltImageV(pFirst, pSecond)

                        ' Same rollback as the horizontal tilt when the main form reports tilt as
                        ' unavailable.
                        If My.Forms.MainForm.TiltEnabled() = False Then
                            My.Forms.MainForm.picPreview.Image = PreviewImage()
                            System.Windows.Forms.MessageBox.Show("[傾き補正(垂直)]の適用前に戻ります。", "傾き補正機能（お試し）", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
                            MyBase.Undo()
                            MyBase.RedoClear()
                            MainForm.StatusMessage("", False)
                        End If
                        Exit Sub
                    End If
                End If

            Else
                ' Ordinary drag handling: with no frame yet nothing is committed; any other state
                ' commits the dragged frame.
                Select Case cond
                    Case cmnlib.DragCondition.DragNone
                    Case Else
                        ' 矩形範囲の作成（選択）の処理を行う

                        pbxMain.Refresh()

                        ' The base class supplies the final corners for the drag that just ended.
                        ' Its cond is then checked to choose the undo label.
                        MyBase.GetNewPoints(finalpoint1, finalpoint2)

                        ' A move and a resize each get their own undo entry. Other drag states
                        ' commit the frame without pushing one.
                        Select Case MyBase.cond
                            Case cmnlib.DragCondition.DragMove
                                cond = cmnlib.DragCondition.DragOK
                                MyBase.InsertUndoStack("選択範囲の移動", False, RotateFlipType.RotateNoneFlipNone)
                            Case cmnlib.DragCondition.DragUp, cmnlib.DragCondition.DragBottom, cmnlib.DragCondition.DragLeft, cmnlib.DragCondition.DragRight, _
                                cmnlib.DragCondition.DragUpLeft, cmnlib.DragCondition.DragUpRight, cmnlib.DragCondition.DragBottomLeft, cmnlib.DragCondition.DragBottomRight
                                cond = cmnlib.DragCondition.DragOK
                                MyBase.InsertUndoStack("選択範囲のサイズ変更", False, RotateFlipType.RotateNoneFlipNone)
                        End Select

                        sPoint = finalpoint1
                        ePoint = finalpoint2
                        ' Every completed drag ends in DragOK, which is the state Paint needs to
                        ' draw the frame and handles.
                        cond = cmnlib.DragCondition.DragOK
                        ' The preview box is refreshed from the committed frame right away.
                        MyBase.PreviewPictureBox.Image = MyBase.PreviewImage()
                        pbxMain.Invalidate()
                        Exit Sub
                End Select
            End If

        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            ' A right click cancels only after confirmation. The existing frame is kept and,
            ' if there is one, reported as the current selection.
            If cond = cmnlib.DragCondition.ContextualMenuAutoTrimming Then
                ' 処理を中断する
                If MessageBox.Show("処理を中断してもよろしいですか？", "オートトリミング", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                    MainForm.StatusMessage("[オートトリミング] 処理を中断しました。", True)
                    clickCond = cmnlib.ClickCondition.ClickNone
                    cond = cmnlib.DragCondition.DragOK
                    ' A new selection is announced only when the frame has non-zero size; sPoint
                    ' equal to ePoint means there is no frame.
                    If sPoint <> ePoint Then RaiseEvent SelectedRegionCreated()
                    ' 再描画
                    pbxMain.Invalidate()
                End If
            ElseIf cond = cmnlib.DragCondition.ContextualMenuRollTrimmingHorizontal Then
                ' 水平回転の処理を中断する
                If MessageBox.Show("処理を中断してもよろしいですか？", "傾き補正(水平)", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                    MainForm.StatusMessage("[傾き補正(水平)] 処理を中断しました。", True)
                    clickCond = cmnlib.ClickCondition.ClickNone
                    cond = cmnlib.DragCondition.DragOK
                    If sPoint <> ePoint Then RaiseEvent SelectedRegionCreated()
                    ' 再描画
                    pbxMain.Invalidate()
                End If
            ElseIf cond = cmnlib.DragCondition.ContextualMenuRollTrimmingVertical Then
                ' 回転の処理を中断する
                If MessageBox.Show("処理を中断してもよろしいですか？", "傾き補正(垂直)", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                    MainForm.StatusMessage("[傾き補正(垂直)] 処理を中断しました。", True)
                    clickCond = cmnlib.ClickCondition.ClickNone
                    cond = cmnlib.DragCondition.DragOK
                    If sPoint <> ePoint Then RaiseEvent SelectedRegionCreated()
                    ' 再描画
                    pbxMain.Invalidate()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Raised when a frame has been committed: after auto-trim, after a cancelled mode that left a
    ''' frame, and when the base class reports RegionCreated.
    ''' </summary>
    Public Event SelectedRegionCreated()
    Public Event SelectedRegionDeleted()
    ''' <summary>
    ''' Relayed from the base class's RegionMoved event.
    ''' </summary>
    Public Event SelectedRegionMoved()

    ''' <summary>
    ''' Draws the scaled picture and, once a frame is committed, the dimmed outside area, the dashed
    ''' frame, the guide lines and eight drag handles.
    ''' </summary>
    Private Sub pbxMain_Paint(ByVal sender As System.Object, _
                              ByVal e As System.Windows.Forms.PaintEventArgs) _
                                Handles pbxMain.Paint
        Dim mousePen As Pen
        Dim b As SolidBrush
        Dim mouseCenter As Point

        ' 再描画（キャプチャ部分の拡大）
        If IsNothing(_inputBitmap) = False Then
            e.Graphics.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.High
            ' The small display copy is stretched to the full image size times _scale, so display
            ' coordinates are source pixels multiplied by _scale.
            e.Graphics.DrawImage(_inputMiniBitmap, 0, 0, Convert.ToSingle(_scale * _inputBitmap.Width), Convert.ToSingle(_scale * _inputBitmap.Height))

            If cond = cmnlib.DragCondition.DragOK Then
                ' カーソル用ペン
                mousePen = New Pen(Color.Navy, MyBase.DragLineWidth)
                ' Black at alpha &H80 darkens everything outside the frame to about half
                ' brightness.
                b = New SolidBrush(Color.FromArgb(&H80, 0, 0, 0))
                ' 選択範囲外半透明塗りつぶし
                e.Graphics.FillRectangle(b, New RectangleF(0, 0, Convert.ToSingle(_inputBitmap.Width * _scale), sPoint.Y))
                ' The four strips are the bands above and below the frame across the full width,
                ' then the left and right pieces between them. The +1 keeps the frame's own edge
                ' pixels undimmed.
                e.Graphics.FillRectangle(b, New RectangleF(0, ePoint.Y + 1, Convert.ToSingle(_inputBitmap.Width * _scale), Convert.ToSingle(_inputBitmap.Height * _scale - (ePoint.Y + 1))))
                e.Graphics.FillRectangle(b, New RectangleF(0, sPoint.Y, sPoint.X, ePoint.Y + 1 - sPoint.Y))
                e.Graphics.FillRectangle(b, New RectangleF(ePoint.X + 1, sPoint.Y, Convert.ToSingle(_inputBitmap.Width * _scale - (ePoint.X + 1)), ePoint.Y + 1 - sPoint.Y))
                ' カーソル矩形の描画（点線）
                mousePen.DashStyle = Drawing2D.DashStyle.Dash
                e.Graphics.DrawRectangle(mousePen, sPoint.X, sPoint.Y, ePoint.X - sPoint.X, ePoint.Y - sPoint.Y)
                If ellipseClip = True Then
                    ' In ellipse mode the ellipse is drawn inside the dashed rectangle, giving the
                    ' same outline CreateImage clips to.
                    e.Graphics.DrawEllipse(mousePen, sPoint.X, sPoint.Y, ePoint.X - sPoint.X, ePoint.Y - sPoint.Y)
                End If

                mousePen.DashStyle = Drawing2D.DashStyle.Dot
                ' The midpoint positions the guide lines and the handles on the edge midpoints.
                mouseCenter = New Point(CInt((sPoint.X + ePoint.X) / 2), CInt((sPoint.Y + ePoint.Y) / 2))
                ' _drawHCenter draws the vertical line through the midpoint's X.
                If _drawHCenter = True Then
                    ' 中央ラインの描画（上部）
                    e.Graphics.DrawLine(Pens.Red, mouseCenter.X, sPoint.Y, mouseCenter.X, ePoint.Y)
                End If
                ' _drawVCenter draws the horizontal line through the midpoint's Y.
                If _drawVCenter = True Then
                    ' 中央ラインの描画（背面）
                    e.Graphics.DrawLine(Pens.Red, sPoint.X, mouseCenter.Y, ePoint.X, mouseCenter.Y)
                End If
                ' Each handle is a square of side 2 * DragAreaWidth + 1 centred on a corner or
                ' edge midpoint. For example, DragAreaWidth 3 gives a 7x7 square starting 3 pixels
                ' before the point.
                e.Graphics.FillRectangle(Brushes.White, mouseCenter.X - DragAreaWidth, sPoint.Y - DragAreaWidth, DragAreaWidth * 2 + 1, DragAreaWidth * 2 + 1)
                e.Graphics.FillRectangle(Brushes.White, sPoint.X - DragAreaWidth, mouseCenter.Y - DragAreaWidth, DragAreaWidth * 2 + 1, DragAreaWidth * 2 + 1)
                e.Graphics.FillRectangle(Brushes.White, sPoint.X - DragAreaWidth, sPoint.Y - DragAreaWidth, DragAreaWidth * 2 + 1, DragAreaWidth * 2 + 1)
                e.Graphics.FillRectangle(Brushes.White, sPoint.X - DragAreaWidth, ePoint.Y - DragAreaWidth, DragAreaWidth * 2 + 1, DragAreaWidth * 2 + 1)
                e.Graphics.FillRectangle(Brushes.White, mouseCenter.X - DragAreaWidth, ePoint.Y - DragAreaWidth, DragAreaWidth * 2 + 1, DragAreaWidth * 2 + 1)
                e.Graphics.FillRectangle(Brushes.White, ePoint.X - DragAreaWidth, mouseCenter.Y - DragAreaWidth, DragAreaWidth * 2 + 1, DragAreaWidth * 2 + 1)
                e.Graphics.FillRectangle(Brushes.White, ePoint.X - DragAreaWidth, ePoint.Y - DragAreaWidth, DragAreaWidth * 2 + 1, DragAreaWidth * 2 + 1)
                e.Graphics.FillRectangle(Brushes.White, ePoint.X - DragAreaWidth, sPoint.Y - DragAreaWidth, DragAreaWidth * 2 + 1, DragAreaWidth * 2 + 1)

                ' Handle outlines are drawn solid at width 1 over the white squares, whatever
                ' DragLineWidth is.
                mousePen.DashStyle = Drawing2D.DashStyle.Solid
                mousePen.Width = 1
                e.Graphics.DrawRectangle(mousePen, mouseCenter.X - DragAreaWidth, sPoint.Y - DragAreaWidth, DragAreaWidth * 2 + 1, DragAreaWidth * 2 + 1)
                e.Graphics.DrawRectangle(mousePen, sPoint.X - DragAreaWidth, mouseCenter.Y - DragAreaWidth, DragAreaWidth * 2 + 1, DragAreaWidth * 2 + 1)
                e.Graphics.DrawRectangle(mousePen, sPoint.X - DragAreaWidth, sPoint.Y - DragAreaWidth, DragAreaWidth * 2 + 1, DragAreaWidth * 2 + 1)
                e.Graphics.DrawRectangle(mousePen, sPoint.X - DragAreaWidth, ePoint.Y - DragAreaWidth, DragAreaWidth * 2 + 1, DragAreaWidth * 2 + 1)
                e.Graphics.DrawRectangle(mousePen, mouseCenter.X - DragAreaWidth, ePoint.Y - DragAreaWidth, DragAreaWidth * 2 + 1, DragAreaWidth * 2 + 1)
                e.Graphics.DrawRectangle(mousePen, ePoint.X - DragAreaWidth, mouseCenter.Y - DragAreaWidth, DragAreaWidth * 2 + 1, DragAreaWidth * 2 + 1)
                e.Graphics.DrawRectangle(mousePen, ePoint.X - DragAreaWidth, ePoint.Y - DragAreaWidth, DragAreaWidth * 2 + 1, DragAreaWidth * 2 + 1)
                e.Graphics.DrawRectangle(mousePen, ePoint.X - DragAreaWidth, sPoint.Y - DragAreaWidth, DragAreaWidth * 2 + 1, DragAreaWidth * 2 + 1)

                ' The pen and brush are created on every paint while a frame is committed, so both
                ' are released here.
                b.Dispose()
                mousePen.Dispose()
            End If

        End If
    End Sub

    Protected Sub MainCanvas_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Assigning through the property fills both _localsettings and the base class's _settings
        ' before any drawing or cropping needs them.
        Settings = CommonMethods.LoadDefault()
    End Sub

    ''' <summary>
    ''' 範囲確定を行う
    ''' </summary>
    Private Sub MainCanvas_RegionCreated() Handles MyBase.RegionCreated
        ' Passes the base class's RegionCreated event on to this control's listeners.
        RaiseEvent SelectedRegionCreated()
    End Sub

    ''' <summary>
    ''' 範囲移動を行う
    ''' </summary>
    Private Sub MainCanvas_RegionMoved() Handles MyBase.RegionMoved
        ' Passes the base class's RegionMoved event on to this control's listeners.
        RaiseEvent SelectedRegionMoved()
    End Sub

End Class
