''' <summary>
''' Orders ListView items by the text of one subitem column, comparing it as a string, an integer or
''' a date. Setting Column to the current column toggles the direction. ColumnModes, when given,
''' picks the comparison kind for each column at compare time.
''' </summary>
Public Class ListViewItemComparer
	Implements IComparer

	Private _column As Integer
	Private _order As SortOrder
	Private _mode As ComparerMode
	Private _columnModes() As ComparerMode

	Public Enum ComparerMode As Integer
		[String]
		[Integer]
		[DateTime]
	End Enum

	Public Property Column() As Integer
		Get
			Return _column
		End Get
		Set(ByVal value As Integer)

			' Selecting the same column again flips the direction: with Column 2 and Ascending,
			' setting Column = 2 gives Descending. A new column keeps the current direction, and
			' None is never toggled.
			If _column = value Then
				If _order = SortOrder.Ascending Then
					_order = SortOrder.Descending
				ElseIf _order = SortOrder.Descending Then
					_order = SortOrder.Ascending
				End If
			End If
			_column = value

		End Set
	End Property

	Public Property Order() As SortOrder
		Get
			Return _order
		End Get
		Set(ByVal value As SortOrder)
			_order = value
		End Set
	End Property

	Public Property Mode() As ComparerMode
		Get
			Return _mode
		End Get
		Set(ByVal value As ComparerMode)
			_mode = value
		End Set
	End Property

	Public WriteOnly Property ColumnModes() As ComparerMode()
		Set(ByVal value As ComparerMode())
			_columnModes = value
		End Set
	End Property

	Public Sub New(ByVal col As Integer, ByVal ord As SortOrder, _
		ByVal cmod As ComparerMode)
		_column = col
		_order = ord
		_mode = cmod
	End Sub

	Public Sub New()
		_column = 0
		_order = SortOrder.Ascending
		_mode = ComparerMode.String
	End Sub

	Public Function Compare(ByVal x As [Object], ByVal y As [Object]) As Integer _
		Implements System.Collections.IComparer.Compare

		If _order = SortOrder.None Then
			Return 0
		End If

		Dim result As Integer = 0
		Dim itemx As ListViewItem = CType(x, ListViewItem)
		Dim itemy As ListViewItem = CType(y, ListViewItem)

		' A per-column mode overwrites _mode, so Mode afterwards reports the last column compared.
		' Columns beyond the array keep the previous mode.
		If Not _columnModes Is Nothing AndAlso _columnModes.Length > _column Then
			_mode = _columnModes(_column)
		End If

		Select Case _mode
			Case ComparerMode.[String]
				result = String.Compare(itemx.SubItems(_column).Text, itemy.SubItems(_column).Text)
			Case ComparerMode.[Integer]
				' The numeric compare puts "9" before "10", unlike the string case. Text that is
				' not a whole number makes Parse throw.
				result = Int32.Parse(itemx.SubItems(_column).Text).CompareTo(Int32.Parse(itemy.SubItems(_column).Text))
			Case ComparerMode.DateTime
				result = DateTime.Compare(DateTime.Parse(itemx.SubItems(_column).Text), DateTime.Parse(itemy.SubItems(_column).Text))
		End Select

		If _order = SortOrder.Descending Then
			result = -result
		End If

		Return result

	End Function

End Class
