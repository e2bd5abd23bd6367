''' <summary>
''' Holds registration data that CommonMethods.SaveRegistInfo and LoadRegistInfo write and read as
''' XML. The serializer handles the public field and the three read-write properties, and unset
''' dates stay at DateTime.MinValue.
''' </summary>
Public Class RegistInfo

	Public TiltCode As String
	Private _TrialTiltCode As String
	Private _TrialTiltRegistDate As DateTime
	Private _TrialTiltLimitDate As DateTime

	Public Property TrialTiltCode() As String
		Get
			Return _TrialTiltCode
		End Get
		Set(ByVal Value As String)
			_TrialTiltCode = Value
		End Set
	End Property

	Public Property TrialTiltRegistDate() As DateTime
		Get
			Return _TrialTiltRegistDate
		End Get
		Set(ByVal Value As DateTime)
			_TrialTiltRegistDate = Value
		End Set
	End Property

	Public Property TrialTiltLimitDate() As DateTime
		Get
			Return _TrialTiltLimitDate
		End Get
		Set(ByVal Value As DateTime)
			_TrialTiltLimitDate = Value
		End Set
	End Property

End Class
