''' <summary>
''' Default settings stored as XML by CommonMethods.SaveDefault and LoadDefault, adding fixed-size
''' options to the inherited settings.
''' </summary>
<Xml.Serialization.XmlInclude(GetType(SizeSet))> _
Public Class Settings
	Inherits draritro.cmnlib.SettingsBase

	Private _fixedSizeFlag As Boolean = False
	Private _fixedSizeDirection As Boolean = True
	Private _fixedSizeWidth As Integer = 300
	Private _fixedSizeHeight As Integer = 400
	Private _CopyExif As Boolean

	Public Sub New()
		' Takes the first photo size entry, so every new Settings, including one built during XML
		' loading, reads PhotoSize.xml or the built-in list.
		MyBase.New(CommonMethods.LoadPhotoSize.Items(0))
	End Sub

	''' <summary>
	''' Read-only, so the XML serializer does not write it, and it always returns 1.
	''' </summary>
	Public ReadOnly Property Version() As Integer
		Get
			Return 1
		End Get
	End Property

	Public Property FixedSizeFlag() As Boolean
		Get
			Return _fixedSizeFlag
		End Get
		Set(ByVal value As Boolean)
			_fixedSizeFlag = value
		End Set
	End Property

	Public Property FixedSizeDirection() As Boolean
		Get
			Return _fixedSizeDirection
		End Get
		Set(ByVal value As Boolean)
			_fixedSizeDirection = value
		End Set
	End Property

	Public Property FixedSizeWidth() As Integer
		Get
			Return _fixedSizeWidth
		End Get
		Set(ByVal value As Integer)
			_fixedSizeWidth = value
		End Set
	End Property

	Public Property FixedSizeHeight() As Integer
		Get
			Return _fixedSizeHeight
		End Get
		Set(ByVal value As Integer)
			_fixedSizeHeight = value
		End Set
	End Property

	''' <summary>
	''' Marked as an error, so any code that still uses this property fails to compile.
	''' </summary>
	<Obsolete("My.Settingsに移行", True)> _
	Public Property CopyExif() As Boolean
		Get
			Return _CopyExif
		End Get
		Set(ByVal value As Boolean)
			_CopyExif = value
		End Set
	End Property

End Class
