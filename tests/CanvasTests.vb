''' <summary>
''' The canvas jobs: open, frame, move and resize, undo, auto trimming, tilt, centre lines.
''' </summary>
Public Class CanvasTests
    Inherits ProgramTest

    <Test>
    Public Sub OpenedPictureIsFittedAndClearsTheFrame()
        OpenPicture(400, 300)
        Drag(10, 10, 70, 50)
        Dim box As Size = DirectCast(Canvas, MainCanvasBase).pbxMain.ClientSize
        OpenPicture(800, 200)
        ' The second picture replaces the first: the scale is refitted to 800×200 in the same box,
        ' and the frame and undo history from the earlier drag are gone.
        Assert.That(Canvas._scale, [Is].EqualTo(Math.Min(box.Width / 800, box.Height / 200)).Within(0.000001))
        Assert.That(Canvas.cond, [Is].EqualTo(DragCondition.DragNone))
        Assert.That(Canvas.UndoText, [Is].Null)
        Assert.That(Form.Text, Does.EndWith("pic800x200.png"))
    End Sub

    <Test>
    Public Sub DraggedFrameKeepsTheRatioAndShowsThePreview()
        OpenPicture(400, 300)
        Drag(10, 10, 70, 50)
        ' 3 wide and 4 high: the 60 pixels across give 80 down
        Assert.That(Frame(), [Is].EqualTo(New Rectangle(10, 10, 60, 80)))
        Assert.That(Canvas.cond, [Is].EqualTo(DragCondition.DragOK))
        Assert.That(Form.picPreview.Image, [Is].Not.Null)
        Assert.That(Form.mnuSave.Enabled, [Is].True)
        ' dragging up and left from the press point, the longer side (down the picture) wins
        Drag(200, 200, 190, 100)
        ' w 10 is below 100 × 0.75, so w becomes 75; anchored at the press point and growing left
        ' and up, the frame starts at (200 - 75, 200 - 100).
        Assert.That(Frame(), [Is].EqualTo(New Rectangle(125, 100, 75, 100)))
    End Sub

    <Test>
    Public Sub FrameMovesAndResizesWithinThePictureOnlyWithTheLimit()
        OpenPicture(400, 300)
        Drag(10, 10, 70, 50)
        Click(40, 50)
        Assert.That(Frame(), [Is].EqualTo(New Rectangle(10, 10, 60, 80)), "a click leaves the frame")
        Drag(40, 50, 0, 40)
        ' The move gives x 10 + 0 - 40 = -30 and y 10 + 40 - 50 = 0, and the limit clamps x to 0.
        Assert.That(Frame(), [Is].EqualTo(New Rectangle(0, 0, 60, 80)), "kept on the picture")
        Canvas.MovingLimit = False
        Drag(30, 40, 10, 20)
        ' From (0,0), pressing inside at (30,40) and moving by (-20,-20) now leaves the frame
        ' partly off the picture.
        Assert.That(Frame(), [Is].EqualTo(New Rectangle(-20, -20, 60, 80)))
        ' the bottom-right handle: 3 pixels off its centre still hits it
        Drag(43, 63, 70, 100)
        ' The corner (40,60) is pressed 3 off on both axes; anchored at (-20,-20), the mouse at
        ' (70,100) gives 90 × 120, which is already 3:4.
        Assert.That(Frame(), [Is].EqualTo(New Rectangle(-20, -20, 90, 120)))
        ' the top edge handle keeps the bottom and the horizontal centre
        Drag(25, -20, 25, 40)
        ' Pressed at the top midpoint (25,-20), the bottom midpoint (25,100) is kept: d = 40 - 100
        ' = -60 gives height 60 and width 45 centred on x 25, so x = 3.
        Assert.That(Frame(), [Is].EqualTo(New Rectangle(3, 40, 45, 60)))
    End Sub

    <Test>
    Public Sub UndoAndRedoStepThroughMovesAndResizes()
        OpenPicture(400, 300)
        Drag(10, 10, 70, 50)
        Drag(40, 50, 60, 60)
        Drag(90, 100, 120, 140)
        Assert.That(Canvas.UndoText, [Is].EqualTo("選択範囲のサイズ変更"))
        Canvas.Undo()
        ' The second drag moved the frame by (20,10) to (30,20), and the third grew it from the
        ' corner (90,100); undo returns to the moved frame.
        Assert.That(Frame(), [Is].EqualTo(New Rectangle(30, 20, 60, 80)))
        Assert.That(Canvas.UndoText, [Is].EqualTo("選択範囲の移動"))
        Canvas.Undo()
        Assert.That(Frame(), [Is].EqualTo(New Rectangle(10, 10, 60, 80)))
        Canvas.Redo()
        Canvas.Redo()
        Assert.That(Frame(), [Is].EqualTo(New Rectangle(30, 20, 90, 120)))
        ' Two redos replay the move and the resize, leaving the redo stack empty.
        Assert.That(Canvas.RedoText, [Is].Null)
    End Sub

    <Test>
    Public Sub AutoTrimmingBuildsTheFrameFromThreeClicks()
        draritro.trimde.My.MySettings.Default.AutoTop = 10
        draritro.trimde.My.MySettings.Default.AutoFace = 50
        OpenPicture(400, 300)
        Form.mnuAutoTrim.PerformClick()
        Click(200, 50)
        Click(200, 50)
        Click(200, 40)
        Assert.That(Canvas.cond, [Is].EqualTo(DragCondition.ContextualMenuAutoTrimming), "a chin above the head is ignored")
        ' With the head at y 50 and the chin at y 130, the height is 2 × 80 = 160. The width 160 ×
        ' 0.75 = 120 centred on x 200 gives x 140, and 160 / 10 = 16 above the head gives y 34.
        Click(200, 130)
        ' head to chin 80 is half the frame's height 160; a tenth of it is left above the head
        Assert.That(Frame(), [Is].EqualTo(New Rectangle(140, 34, 120, 160)))
        Assert.That(Canvas.cond, [Is].EqualTo(DragCondition.DragOK))
        Assert.That(Canvas.UndoText, [Is].EqualTo("オートトリミング"))
    End Sub

    <Test>
    Public Sub AutoTrimmingThatSticksOutIsUndoneWithTheLimitAndKeptWithout()
        OpenPicture(400, 300)
        Drag(10, 10, 70, 50)
        ' past the bottom of the picture as shown, though still on the canvas
        Dim shown As Integer = CInt(300 * Canvas._scale)
        Form.mnuAutoTrim.PerformClick()
        Click(200, 50)
        Click(200, shown - 50)
        OnMessageBox()
        Click(200, shown - 10)
        ' The frame past the shown picture is refused with one message, and the earlier frame
        ' comes back from the undo record.
        Assert.That(Messages, Has.Count.EqualTo(1))
        Assert.That(Frame(), [Is].EqualTo(New Rectangle(10, 10, 60, 80)))
        Assert.That(Canvas.cond, [Is].EqualTo(DragCondition.DragOK))

        Canvas.MovingLimit = False
        Form.mnuAutoTrim.PerformClick()
        Click(5, 50)
        Click(5, 60)
        OnMessageBox()
        Click(5, 120)
        ' Without the limit, the frame centred on x 5 is kept even though it runs past the left
        ' edge.
        Assert.That(Frame().X, [Is].LessThan(0))
        Assert.That(Canvas.UndoText, [Is].EqualTo("オートトリミング"))
    End Sub

    <Test>
    Public Sub RightClickCancelsAutoTrimmingAfterAsking()
        OpenPicture(400, 300)
        Drag(10, 10, 70, 50)
        Form.mnuAutoTrim.PerformClick()
        Click(200, 50)
        ' The first prompt is answered Cancel, so auto trimming goes on; the second right-click,
        ' answered by default, ends it and restores the earlier frame.
        OnMessageBox(1, DialogResult.Cancel)
        Click(200, 80, MouseButtons.Right)
        Assert.That(Canvas.cond, [Is].EqualTo(DragCondition.ContextualMenuAutoTrimming))
        OnMessageBox()
        Click(200, 80, MouseButtons.Right)
        Assert.That(Canvas.cond, [Is].EqualTo(DragCondition.DragOK))
        Assert.That(Canvas.clickCond, [Is].EqualTo(ClickCondition.ClickNone))
        Assert.That(Frame(), [Is].EqualTo(New Rectangle(10, 10, 60, 80)))
    End Sub

    ''' <summary>
    ''' (False, 10, -10) has line angle -45, so the turn is 45 clockwise, and (False, -10, 10) gives
    ''' -135, folded to 45. For vertical lines, 90 + 45 = 135 folds to -45, and 90 + 135 = 225 folds
    ''' to 45.
    ''' </summary>
    <TestCase(False, 10, -10, True)>
    <TestCase(False, -10, 10, True)>
    <TestCase(True, 10, -10, False)>
    <TestCase(True, -10, -10, True)>
    Public Sub TiltTurnsTheLineLevelOrUpright(ByVal vertical As Boolean, ByVal dx As Integer, ByVal dy As Integer, ByVal clockwise As Boolean)
        ' Left half blue, right half red. Turning it 45 degrees clockwise brings the red half
        ' below the centre, anticlockwise above it. A line drawn either way gives the same turn.
        OpenPicture(60, 60)
        Canvas.InitialColor = Color.White
        If vertical Then
            Canvas.TiltImageV(New Point(20, 20), New Point(20 + dx, 20 + dy))
        Else
            Canvas.TiltImage(New Point(20, 20), New Point(20 + dx, 20 + dy))
        End If
        Dim bmp As Bitmap = Canvas._inputBitmap
        Assert.That(bmp.Size, [Is].EqualTo(New Size(60, 60)))
        Assert.That(bmp.GetPixel(30, If(clockwise, 45, 15)).ToArgb(), [Is].EqualTo(Color.Red.ToArgb()))
        Assert.That(bmp.GetPixel(30, If(clockwise, 15, 45)).ToArgb(), [Is].EqualTo(Color.Blue.ToArgb()))
        ' The rotated square no longer covers the corner, which shows InitialColor.
        Assert.That(bmp.GetPixel(1, 1).ToArgb(), [Is].EqualTo(Color.White.ToArgb()), "uncovered corner")
    End Sub

    <Test>
    Public Sub UnregisteredTiltIsShownThenRolledBack()
        OpenPicture(60, 60)
        Drag(5, 5, 20, 20)
        Form.mnuTiltH.PerformClick()
        Click(10, 10)
        Mouse("MouseMove", 30, 20)
        OnMessageBox()
        Click(30, 20)
        Assert.That(Messages, Has.Count.EqualTo(1))
        Assert.That(Messages(0), Does.Contain("傾き補正(水平)"))
        ' Red still on the right and blue at the lower left show the picture back in its unrotated
        ' state.
        Assert.That(Canvas._inputBitmap.GetPixel(40, 5).ToArgb(), [Is].EqualTo(Color.Red.ToArgb()))
        Assert.That(Canvas._inputBitmap.GetPixel(20, 55).ToArgb(), [Is].EqualTo(Color.Blue.ToArgb()))
        ' The rollback leaves no redo entry behind.
        Assert.That(Canvas.RedoText, [Is].Null)
        Assert.That(Canvas.cond, [Is].EqualTo(DragCondition.DragOK))
    End Sub

    <Test>
    Public Sub CentreLineTogglesAreKeptAndDrawn()
        OpenPicture(400, 300, Color.White)
        Drag(10, 10, 70, 50)
        Form.mnuCenterLineH.PerformClick()
        Assert.That(draritro.trimde.My.MySettings.Default.CenterLineH, [Is].True)
        Assert.That(Canvas._drawHCenter, [Is].True)
        Dim box As PictureBox = DirectCast(Canvas, MainCanvasBase).pbxMain
        Using bmp As New Bitmap(box.Width, box.Height)
            box.DrawToBitmap(bmp, New Rectangle(0, 0, box.Width, box.Height))
            ' The frame spans x 10 to 70, so its horizontal centre line is the column x 40; the
            ' row y 50 at its vertical centre stays free of red.
            Assert.That(bmp.GetPixel(40, 30).ToArgb(), [Is].EqualTo(Color.Red.ToArgb()))
            Assert.That(bmp.GetPixel(30, 50).ToArgb(), [Is].Not.EqualTo(Color.Red.ToArgb()))
        End Using
        Form.mnuCenterLineH.PerformClick()
        Assert.That(draritro.trimde.My.MySettings.Default.CenterLineH, [Is].False)
    End Sub

End Class
