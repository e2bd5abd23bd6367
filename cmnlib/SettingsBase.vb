''' <summary>
''' トリミングの設定（選択されている比率）
''' </summary>
Public Class SettingsBase

	Private _photoSizeSet As SizeSetBase

	Public Sub New(ByVal sizeSet As SizeSetBase)
		' The size set is kept by reference, so later changes to it show in PhotoSize and
		' PhotoRatio.
		_photoSizeSet = sizeSet
	End Sub

	Public Property PhotoSizeSet() As SizeSetBase
		Get
			Return _photoSizeSet
		End Get
		Set(ByVal value As SizeSetBase)
			_photoSizeSet = value
		End Set
	End Property

	''' <summary>
	''' 比率の大きさ（Width が横、Height が縦）
	''' </summary>
	Public ReadOnly Property PhotoSize() As Size
		Get
			Return New Size(_photoSizeSet.Width, _photoSizeSet.Height)
		End Get
	End Property

	''' <summary>
	''' 横 / 縦 の比率。縦長(4×3) は 0.75
	''' </summary>
	Public ReadOnly Property PhotoRatio() As Double
		Get
			' VB's / divides as Double: 3 wide and 4 high gives 0.75; a Height of 0 gives
			' Infinity, or NaN when Width is also 0.
			Return _photoSizeSet.Width / _photoSizeSet.Height
		End Get
	End Property

End Class
