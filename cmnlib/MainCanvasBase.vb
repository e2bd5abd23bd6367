''' <summary>
''' 画像と選択範囲（トリミング枠）を持つキャンバスの基本クラス。
''' 枠は表示座標（pbxMain 上の位置）で持ち、_scale で元画像の座標に換算する。
''' マウスの押下・移動はここで扱い、マウスを離したときの確定は派生クラスが行う。
''' </summary>
Public Class MainCanvasBase
	Inherits UserControl

	''' <summary>
	''' Raised on release after a drag that began outside the frame or with no frame. sPoint and
	''' ePoint still hold the old frame then, and GetNewPoints gives the new one.
	''' </summary>
	Public Event RegionCreated()
	''' <summary>
	''' Raised on release after a handle or move drag; a press released without any movement raises
	''' neither event.
	''' </summary>
	Public Event RegionMoved()

	Protected Friend WithEvents pbxMain As PictureBox

#Region "状態"
	Protected Friend _settings As SettingsBase
	''' <summary>
	''' Mode shared by the mouse handlers and GetNewPoints; a drag copies its kind here on the first
	''' move, and it stays after release.
	''' </summary>
	Public cond As DragCondition = DragCondition.DragNone
	Public clickCond As ClickCondition = ClickCondition.ClickNone
	''' <summary>
	''' Frame corners in display coordinates; HitTest only finds the inside when sPoint is the
	''' top-left and ePoint the bottom-right.
	''' </summary>
	Public sPoint As Point
	Public ePoint As Point
	Public pFirst As Point
	Public pSecond As Point
	Public xCenter As Integer
	Public yHead As Integer
	Public yChin As Integer

	''' <summary>
	''' 表示の 1 ピクセルあたりの元画像のピクセル数の逆数（表示サイズ / 元画像サイズ）
	''' </summary>
	Protected Friend _scale As Double = 1
	Protected Friend _inputBitmap As Bitmap
	Protected _inputMiniBitmap As Bitmap
	Public PropertyItems As Imaging.PropertyItem()
#End Region

#Region "設定"
	Public InitialColor As Color = Color.White
	Public MovingLimit As Boolean = True
	Public ellipseClip As Boolean = False
	Public smoothingClip As Boolean = False
	Public smoothingFocusScale As Single = 0.7F
	Public _drawHCenter As Boolean = False
	Public _drawVCenter As Boolean = False
	Public DragLineWidth As Single = 1
	''' <summary>
	''' Half-size of each handle zone in display pixels: with 3, a press up to 3 pixels off a handle
	''' centre on both axes hits it.
	''' </summary>
	Public DragAreaWidth As Integer = 3
	Public PreviewPictureBox As PictureBox
#End Region

	' 押したときに始まるドラッグ（押していなければ DragNone）、動かし始めたドラッグ、その位置
	Private _pressCond As DragCondition = DragCondition.DragNone
	Private _dragCond As DragCondition = DragCondition.DragNone
	Private _pressPoint As Point
	Private _movePoint As Point

	''' <summary>
	''' One history step holds the frame, the mode and, only for steps that change the picture, a
	''' full copy of the image; Text is the menu label.
	''' </summary>
	Private Class UndoEntry
		Public Text As String
		Public SPoint As Point
		Public EPoint As Point
		Public Cond As DragCondition
		Public Image As Bitmap
	End Class

	Private _undoStack As New Stack(Of UndoEntry)
	Private _redoStack As New Stack(Of UndoEntry)

	Public Sub New()
		pbxMain = New PictureBox()
		pbxMain.Dock = DockStyle.Fill
		Controls.Add(pbxMain)
	End Sub

	''' <summary>
	''' 画像を開き、キャンバスに収まる倍率で表示する。選択範囲と元に戻す履歴は消える。
	''' </summary>
	Public Sub OpenImage(ByVal fileName As String)
		Using fs As New IO.FileStream(fileName, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Image.FromStream(fs)
			' Computed before SetImage, which sizes the display copy with it: 800×200 in a 600×450
			' box gives min(0.75, 2.25) = 0.75.
			_scale = Math.Min(pbxMain.ClientSize.Width / img.Width, pbxMain.ClientSize.Height / img.Height)
			PropertyItems = Array.FindAll(img.PropertyItems, AddressOf CanCopy)
			' The Bitmap copy is made while the stream is open, so it stays usable after Using
			' disposes the stream and the decoded image.
			SetImage(New Bitmap(img))
		End Using
		' A new picture drops the frame and both histories, whose coordinates and images belong to
		' the old one.
		cond = DragCondition.DragNone
		clickCond = ClickCondition.ClickNone
		sPoint = Point.Empty
		ePoint = Point.Empty
		_undoStack.Clear()
		RedoClear()
		pbxMain.Invalidate()
	End Sub

	''' <summary>
	''' 新しい Bitmap に付けられる項目か。Mono の libgdiplus はメモリ上の Bitmap に付けられない。
	''' </summary>
	Private Shared Function CanCopy(ByVal item As Imaging.PropertyItem) As Boolean
		' Any exception from SetPropertyItem counts as not copyable; the probe is disposed either
		' way.
		Using probe As New Bitmap(1, 1)
			Try
				probe.SetPropertyItem(item)
				Return True
			Catch ex As Exception
				Return False
			End Try
		End Using
	End Function

	Private Sub SetImage(ByVal bmp As Bitmap)
		_inputBitmap = bmp
		' Math.Max keeps each side at least 1, since a Bitmap cannot have a zero side; 400×300 at
		' 0.75 gives 300×225.
		_inputMiniBitmap = New Bitmap(bmp, Math.Max(1, CInt(bmp.Width * _scale)), Math.Max(1, CInt(bmp.Height * _scale)))
	End Sub

#Region "範囲選択"
	Private Sub pbxMain_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbxMain.MouseDown
		If e.Button <> MouseButtons.Left OrElse IsNothing(_inputBitmap) Then Return
		' Other modes leave _pressCond at DragNone, as MouseUp resets it, so modes started from
		' the menu start no drag.
		If cond = DragCondition.DragOK Then
			_pressCond = HitTest(e.Location)
		ElseIf cond = DragCondition.DragNone Then
			_pressCond = DragCondition.DragNew
		End If
		_pressPoint = e.Location
		_movePoint = e.Location
	End Sub

	Private Sub pbxMain_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbxMain.MouseMove
		If clickCond = ClickCondition.Tilt2nd Then
			' 傾き補正の始点からマウスの位置まで赤いラインを引く
			pbxMain.Refresh()
			Using g As Graphics = pbxMain.CreateGraphics()
				g.DrawLine(Pens.Red, pFirst, e.Location)
			End Using
			Return
		End If
		' No drag without a left press, nor while the mouse sits exactly on the press point.
		If _pressCond = DragCondition.DragNone OrElse e.Location = _pressPoint Then Return

		' 動かし始めたときに初めてドラッグになる（動かさないクリックは枠を変えない）
		_movePoint = e.Location
		_dragCond = _pressCond
		' cond takes the drag's kind so GetNewPoints computes that drag; the dashed outline below
		' is drawn only on screen and goes at the next repaint.
		cond = _pressCond
		Dim p1, p2 As Point
		GetNewPoints(p1, p2)
		pbxMain.Refresh()
		Using g As Graphics = pbxMain.CreateGraphics(), dashPen As New Pen(Color.Navy, DragLineWidth)
			dashPen.DashStyle = Drawing2D.DashStyle.Dash
			g.DrawRectangle(dashPen, p1.X, p1.Y, p2.X - p1.X, p2.Y - p1.Y)
		End Using
	End Sub

	Private Sub pbxMain_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbxMain.MouseUp
		If e.Button <> MouseButtons.Left Then Return
		Dim dragged As DragCondition = _dragCond
		_pressCond = DragCondition.DragNone
		_dragCond = DragCondition.DragNone
		If dragged = DragCondition.DragNew Then
			RaiseEvent RegionCreated()
		ElseIf dragged <> DragCondition.DragNone Then
			RaiseEvent RegionMoved()
		End If
	End Sub

	''' <summary>
	''' 押した位置が枠のどこか：8 つのハンドル（中心から DragAreaWidth 以内）、枠の内側（移動）、外側（新しい枠）
	''' </summary>
	Private Function HitTest(ByVal p As Point) As DragCondition
		Dim xs() As Integer = {sPoint.X, CInt((sPoint.X + ePoint.X) / 2), ePoint.X}
		Dim ys() As Integer = {sPoint.Y, CInt((sPoint.Y + ePoint.Y) / 2), ePoint.Y}
		Dim grips(,) As DragCondition = {
			{DragCondition.DragUpLeft, DragCondition.DragUp, DragCondition.DragUpRight},
			{DragCondition.DragLeft, DragCondition.DragNone, DragCondition.DragRight},
			{DragCondition.DragBottomLeft, DragCondition.DragBottom, DragCondition.DragBottomRight}}
		' Rows run top to bottom and columns left to right, so where zones overlap on a small
		' frame the earlier handle wins.
		For row As Integer = 0 To 2
			For col As Integer = 0 To 2
				If grips(row, col) <> DragCondition.DragNone AndAlso Math.Abs(p.X - xs(col)) <= DragAreaWidth AndAlso Math.Abs(p.Y - ys(row)) <= DragAreaWidth Then
					Return grips(row, col)
				End If
			Next
		Next
		' The comparisons are strict, so a point on the outline but outside every handle zone
		' starts a new frame.
		If p.X > sPoint.X AndAlso p.X < ePoint.X AndAlso p.Y > sPoint.Y AndAlso p.Y < ePoint.Y Then
			Return DragCondition.DragMove
		End If
		Return DragCondition.DragNew
	End Function

	''' <summary>
	''' ドラッグで到達した枠の左上と右下。sPoint / ePoint はドラッグ前の枠のまま。
	''' </summary>
	Public Sub GetNewPoints(ByRef p1 As Point, ByRef p2 As Point)
		Dim cx As Integer = CInt((sPoint.X + ePoint.X) / 2)
		Dim cy As Integer = CInt((sPoint.Y + ePoint.Y) / 2)
		Dim r As Rectangle
		Select Case cond
			Case DragCondition.DragNew
				Dim a As Point = _pressPoint
				' With the limit, the starting corner is clamped into the shown picture;
				' CornerRect then caps the extent.
				If MovingLimit Then a = New Point(Math.Max(0, Math.Min(a.X, LimitWidth)), Math.Max(0, Math.Min(a.Y, LimitHeight)))
				r = CornerRect(a, _movePoint)
			Case DragCondition.DragUpLeft
				r = CornerRect(ePoint, _movePoint)
			Case DragCondition.DragUpRight
				r = CornerRect(New Point(sPoint.X, ePoint.Y), _movePoint)
			Case DragCondition.DragBottomLeft
				r = CornerRect(New Point(ePoint.X, sPoint.Y), _movePoint)
			Case DragCondition.DragBottomRight
				r = CornerRect(sPoint, _movePoint)
			Case DragCondition.DragUp
				' Edge drags anchor the opposite edge's midpoint: frame (-20,-20)-(70,100) dragged
				' from the top to y 40 gives a = (25,100) and d = -60.
				r = EdgeRect(New Point(cx, ePoint.Y), _movePoint.Y - ePoint.Y, True)
			Case DragCondition.DragBottom
				r = EdgeRect(New Point(cx, sPoint.Y), _movePoint.Y - sPoint.Y, True)
			Case DragCondition.DragLeft
				r = EdgeRect(New Point(ePoint.X, cy), _movePoint.X - ePoint.X, False)
			Case DragCondition.DragRight
				r = EdgeRect(New Point(sPoint.X, cy), _movePoint.X - sPoint.X, False)
			Case DragCondition.DragMove
				' Shifts by the mouse offset at a fixed size: a frame at (10,10) moved from
				' (40,50) to (0,40) gives x -30 and y 0.
				Dim x As Integer = sPoint.X + _movePoint.X - _pressPoint.X
				Dim y As Integer = sPoint.Y + _movePoint.Y - _pressPoint.Y
				If MovingLimit Then
					' Keeps the whole frame on the picture, so x -30 becomes 0; a frame wider than
					' the picture ends at 0, because Max is applied last.
					x = Math.Max(0, Math.Min(x, LimitWidth - (ePoint.X - sPoint.X)))
					y = Math.Max(0, Math.Min(y, LimitHeight - (ePoint.Y - sPoint.Y)))
				End If
				r = New Rectangle(x, y, ePoint.X - sPoint.X, ePoint.Y - sPoint.Y)
			' DragOK and the menu modes return the current frame unchanged.
			Case Else
				r = Rectangle.FromLTRB(sPoint.X, sPoint.Y, ePoint.X, ePoint.Y)
		End Select
		p1 = r.Location
		p2 = New Point(r.Right, r.Bottom)
	End Sub

	Protected ReadOnly Property LimitWidth() As Integer
		Get
			' Needs an image loaded; 400 wide at 0.75 gives 300.
			Return CInt(_inputBitmap.Width * _scale)
		End Get
	End Property

	Protected ReadOnly Property LimitHeight() As Integer
		Get
			Return CInt(_inputBitmap.Height * _scale)
		End Get
	End Property

	''' <summary>
	''' 角 a を固定し、マウス p の側へ比率を保って広げた枠。長い方の辺がマウスに合う。
	''' </summary>
	Private Function CornerRect(ByVal a As Point, ByVal p As Point) As Rectangle
		Dim ratio As Double = _settings.PhotoRatio
		Dim w As Double = Math.Abs(p.X - a.X)
		Dim h As Double = Math.Abs(p.Y - a.Y)
		' Whichever side needs the larger frame decides: press (200,200), mouse (190,100) and
		' ratio 0.75 give w 10 < 75, so w becomes 75 and h stays 100.
		If w < h * ratio Then w = h * ratio Else h = w / ratio
		If MovingLimit Then
			' Room from a toward the mouse, never below 0; capping w and then h keeps both inside
			' while the ratio stays intact.
			Dim maxW As Double = Math.Max(0, If(p.X >= a.X, LimitWidth - a.X, a.X))
			Dim maxH As Double = Math.Max(0, If(p.Y >= a.Y, LimitHeight - a.Y, a.Y))
			If w > maxW Then w = maxW : h = w / ratio
			If h > maxH Then h = maxH : w = h * ratio
		End If
		' Grows from a toward the mouse: left of and above a, the frame starts at (200 - 75, 200 -
		' 100) = (125,100).
		Return New Rectangle(If(p.X >= a.X, a.X, a.X - CInt(w)), If(p.Y >= a.Y, a.Y, a.Y - CInt(h)), CInt(w), CInt(h))
	End Function

	''' <summary>
	''' 辺の中点 a を固定し、d だけ縦（vertical）または横へ伸ばした枠。もう一方の辺は比率に合わせ、中点を中心にする。
	''' </summary>
	Private Function EdgeRect(ByVal a As Point, ByVal d As Integer, ByVal vertical As Boolean) As Rectangle
		Dim ratio As Double = _settings.PhotoRatio
		Dim len As Double = Math.Abs(d)
		If MovingLimit Then
			If vertical Then
				' Capped by room in the drag direction and by room to centre the other side on a:
				' at a.X 40, width ≤ 80, so len ≤ 106.7 at ratio 0.75.
				len = Math.Min(len, If(d >= 0, LimitHeight - a.Y, a.Y))
				len = Math.Min(len, 2 * Math.Min(a.X, LimitWidth - a.X) / ratio)
			Else
				len = Math.Min(len, If(d >= 0, LimitWidth - a.X, a.X))
				len = Math.Min(len, 2 * Math.Min(a.Y, LimitHeight - a.Y) * ratio)
			End If
			len = Math.Max(0, len)
		End If
		If vertical Then
			' The other side follows the ratio, centred on a: len 60 at 0.75 gives w 45 and x = 25
			' - 22 = 3.
			Dim w As Integer = CInt(len * ratio)
			Return New Rectangle(a.X - w \ 2, If(d >= 0, a.Y, a.Y - CInt(len)), w, CInt(len))
		Else
			Dim h As Integer = CInt(len / ratio)
			Return New Rectangle(If(d >= 0, a.X, a.X - CInt(len)), a.Y - h \ 2, CInt(len), h)
		End If
	End Function
#End Region

#Region "元に戻す・やり直し"
	''' <summary>
	''' 変更前の状態（枠、keepImage なら画像も）を記録する。画像を変える操作は画像ごと記録するので、
	''' rotateFlip（呼び出し元はいつも RotateNoneFlipNone）は使わない。
	''' </summary>
	Public Sub InsertUndoStack(ByVal text As String, ByVal keepImage As Boolean, ByVal rotateFlip As RotateFlipType)
		' Redo is cleared because its entries no longer follow from the state after a new step.
		_undoStack.Push(CurrentState(text, keepImage))
		RedoClear()
	End Sub

	Private Function CurrentState(ByVal text As String, ByVal keepImage As Boolean) As UndoEntry
		Dim entry As New UndoEntry With {.Text = text, .SPoint = sPoint, .EPoint = ePoint, .Cond = cond}
		' Cloned so that later image changes leave the saved copy as it was.
		If keepImage Then entry.Image = CType(_inputBitmap.Clone(), Bitmap)
		Return entry
	End Function

	Public Sub Undo()
		If _undoStack.Count = 0 Then Return
		Dim entry As UndoEntry = _undoStack.Pop()
		' Saves the present image exactly when the entry carries one, so the opposite step can
		' bring it back.
		_redoStack.Push(CurrentState(entry.Text, Not IsNothing(entry.Image)))
		Restore(entry)
	End Sub

	Public Sub Redo()
		If _redoStack.Count = 0 Then Return
		Dim entry As UndoEntry = _redoStack.Pop()
		_undoStack.Push(CurrentState(entry.Text, Not IsNothing(entry.Image)))
		Restore(entry)
	End Sub

	Public Sub RedoClear()
		_redoStack.Clear()
	End Sub

	Private Sub Restore(ByVal entry As UndoEntry)
		sPoint = entry.SPoint
		ePoint = entry.EPoint
		cond = entry.Cond
		' The entry's own bitmap becomes the shown image; it has already left the stack.
		If Not IsNothing(entry.Image) Then SetImage(entry.Image)
		pbxMain.Invalidate()
		' The preview follows the restored frame and is cleared when PreviewImage returns Nothing.
		If Not IsNothing(PreviewPictureBox) Then PreviewPictureBox.Image = PreviewImage()
	End Sub

	''' <summary>
	''' 次に元に戻す操作の名前（なければ Nothing）
	''' </summary>
	Public ReadOnly Property UndoText() As String
		Get
			Return If(_undoStack.Count = 0, Nothing, _undoStack.Peek().Text)
		End Get
	End Property

	''' <summary>
	''' 次にやり直す操作の名前（なければ Nothing）
	''' </summary>
	Public ReadOnly Property RedoText() As String
		Get
			Return If(_redoStack.Count = 0, Nothing, _redoStack.Peek().Text)
		End Get
	End Property
#End Region

	''' <summary>
	''' 選択範囲の画像を PreviewPictureBox に収まる大きさで返す（範囲がなければ Nothing）
	''' </summary>
	Public Function PreviewImage() As Bitmap
		If IsNothing(_inputBitmap) OrElse cond = DragCondition.DragNone Then Return Nothing
		' Display to source pixels: at _scale 0.5, (10,10)-(70,90) becomes (20,20) sized 120×160.
		Dim rect As New Rectangle(CInt(sPoint.X / _scale), CInt(sPoint.Y / _scale), CInt((ePoint.X - sPoint.X) / _scale), CInt((ePoint.Y - sPoint.Y) / _scale))
		If rect.Width <= 0 OrElse rect.Height <= 0 Then Return Nothing
		Dim box As Size = If(IsNothing(PreviewPictureBox), rect.Size, PreviewPictureBox.ClientSize)
		' Fits the box keeping proportions: 120×160 in 240×240 gives min(2, 1.5) = 1.5, so
		' 180×240; without a box the zoom is 1.
		Dim zoom As Double = Math.Min(box.Width / rect.Width, box.Height / rect.Height)
		Dim bmp As New Bitmap(Math.Max(1, CInt(rect.Width * zoom)), Math.Max(1, CInt(rect.Height * zoom)))
		Using g As Graphics = Graphics.FromImage(bmp)
			g.Clear(InitialColor)
			g.InterpolationMode = Drawing2D.InterpolationMode.High
			g.DrawImage(_inputBitmap, New Rectangle(0, 0, bmp.Width, bmp.Height), rect, GraphicsUnit.Pixel)
		End Using
		Return bmp
	End Function

#Region "傾き補正"
	''' <summary>
	''' p1→p2 のラインが水平になるように画像を回転する
	''' </summary>
	Public Sub TiltImage(ByVal p1 As Point, ByVal p2 As Point)
		' Negated because a positive RotateTransform turns clockwise on screen: (20,20) to (30,10)
		' has angle -45, so the picture turns 45 clockwise.
		RotateImage(-Math.Atan2(p2.Y - p1.Y, p2.X - p1.X) * 180 / Math.PI, "傾き補正(水平)")
	End Sub

	''' <summary>
	''' p1→p2 のラインが垂直になるように画像を回転する
	''' </summary>
	Public Sub TiltImageV(ByVal p1 As Point, ByVal p2 As Point)
		RotateImage(90 - Math.Atan2(p2.Y - p1.Y, p2.X - p1.X) * 180 / Math.PI, "傾き補正(垂直)")
	End Sub

	''' <summary>
	''' 画像の中心で angle 度（時計回り）回転する。画像の大きさは変えず、空いた隅は InitialColor。
	''' ラインの向きは問わないので、回転は -90 度より大きく 90 度以下にする。
	''' </summary>
	Private Sub RotateImage(ByVal angle As Double, ByVal text As String)
		' VB Mod keeps the dividend's sign: -135 stays -135, then becomes 45; these steps put
		' every angle in (-90, 90].
		angle = angle Mod 180
		If angle > 90 Then angle -= 180
		If angle <= -90 Then angle += 180
		' Recorded with the whole image before the bitmap is replaced.
		InsertUndoStack(text, True, RotateFlipType.RotateNoneFlipNone)
		Dim bmp As New Bitmap(_inputBitmap.Width, _inputBitmap.Height)
		Using g As Graphics = Graphics.FromImage(bmp)
			g.Clear(InitialColor)
			g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
			' Rotates about the image centre: move the origin there, rotate, then move back.
			g.TranslateTransform(bmp.Width / 2.0F, bmp.Height / 2.0F)
			g.RotateTransform(CSng(angle))
			g.TranslateTransform(-bmp.Width / 2.0F, -bmp.Height / 2.0F)
			g.DrawImage(_inputBitmap, 0, 0, bmp.Width, bmp.Height)
		End Using
		SetImage(bmp)
		pbxMain.Invalidate()
	End Sub
#End Region

End Class
