''' <summary>
''' キャンバスの状態（範囲選択のドラッグとメニューから始まる処理）
''' </summary>
Public Enum DragCondition As Integer
	DragNone
	''' <summary>
	''' A press in this state is hit-tested against the frame; in DragNone every press starts a new
	''' frame, and other states start no drag.
	''' </summary>
	DragOK
	DragNew
	DragMove
	DragUp
	DragBottom
	DragLeft
	DragRight
	DragUpLeft
	DragUpRight
	DragBottomLeft
	DragBottomRight
	ContextualMenuAutoTrimming
	ContextualMenuRollTrimmingHorizontal
	ContextualMenuRollTrimmingVertical
End Enum

''' <summary>
''' クリックで進む処理の段階
''' </summary>
Public Enum ClickCondition As Integer
	ClickNone
	AutoTrimHead
	AutoTrimChin
	AutoTrimOK
	Tilt1st
	Tilt2nd
End Enum
