''' <summary>
''' 名前付きのトリミング比率（縦・横）
''' </summary>
Public Class SizeSetBase

	Private _name As String
	Private _height As Integer
	Private _width As Integer

	''' <summary>
	''' Leaves Name as Nothing and both sides at 0 until the properties are set.
	''' </summary>
	Public Sub New()
	End Sub

	''' <summary>
	''' Width and Height are copied out of the Size value, so later changes to the caller's Size do
	''' not reach here.
	''' </summary>
	Public Sub New(ByVal NewName As String, ByVal NewSize As Size)
		_name = NewName
		_height = NewSize.Height
		_width = NewSize.Width
	End Sub

	Public Property Name() As String
		Get
			Return _name
		End Get
		Set(ByVal value As String)
			_name = value
		End Set
	End Property

	Public Property Height() As Integer
		Get
			Return _height
		End Get
		Set(ByVal value As Integer)
			_height = value
		End Set
	End Property

	Public Property Width() As Integer
		Get
			Return _width
		End Get
		Set(ByVal value As Integer)
			_width = value
		End Set
	End Property

End Class
