''' <summary>
''' トリミング比率の一覧
''' </summary>
Public Class SizeSetCollectionBase

	Private _items As New List(Of SizeSetBase)

	Public ReadOnly Property Items() As List(Of SizeSetBase)
		Get
			Return _items
		End Get
	End Property

	Public Sub Add(ByVal item As SizeSetBase)
		_items.Add(item)
	End Sub

	''' <summary>
	''' 指定した名前の比率を削除する
	''' </summary>
	Public Sub RemoveName(ByVal name As String)
		' Every item with that name is removed, so duplicates all go; no match leaves the list
		' unchanged.
		_items.RemoveAll(Function(item) item.Name = name)
	End Sub

End Class
