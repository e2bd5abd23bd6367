''' <summary>
''' Stand-in for the maker's licence-key decoder, whose key format is not part of this source.
''' It accepts no key: DecordKey always returns False, so nothing can be added through it.
''' </summary>
Public Class KeyDecoder

	Public ReadOnly Property App() As Integer
	Public ReadOnly Property Opt() As Integer
	Public ReadOnly Property LimitDate() As DateTime
	Public ReadOnly Property LimitDays2() As Integer

	Public Function DecordKey(ByVal key As String) As Boolean
		Return False
	End Function

End Class
