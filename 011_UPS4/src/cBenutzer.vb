''' <summary>
''' Plain holder for an integer ID and the strings Name, Abteilung, eMail, Telefon and Telefax,
''' filled all at once by the six-argument constructor or one at a time through properties that do
''' no checking.
''' </summary>
Public Class cBenutzer
	''' <summary>
	''' Defaults to -1 until set, and the strings stay Nothing.
	''' </summary>
	Private cID As Integer = -1
	Private cName As String = Nothing
	Private cAbteilung As String = Nothing
	Private cEmail As String = Nothing
	Private cTelefon As String = Nothing
	Private cTelefax As String = Nothing

	Sub New()
	End Sub

	''' <summary>
	''' Abteilung comes sixth, after Telefax, unlike the field order, so callers must pass it last.
	''' </summary>
	Sub New(Id As Integer, Name As String, Email As String, Telefon As String, Telefax As String, Abteilung As String)
		cID = Id
		cName = Name
		cEmail = Email
		cTelefon = Telefon
		cTelefax = Telefax
		cAbteilung = Abteilung
	End Sub

	Property ID() As Integer
		Get
			Return cID
		End Get
		Set(ByVal value As Integer)
			cID = value
		End Set
	End Property

	Property Name() As String
		Get
			Return cName
		End Get
		Set(ByVal value As String)
			cName = value
		End Set
	End Property

	Property eMail() As String
		Get
			Return cEmail
		End Get
		Set(ByVal value As String)
			cEmail = value
		End Set
	End Property

	Property Telefon() As String
		Get
			Return cTelefon
		End Get
		Set(ByVal value As String)
			cTelefon = value
		End Set
	End Property

	Property Telefax() As String
		Get
			Return cTelefax
		End Get
		Set(ByVal value As String)
			cTelefax = value
		End Set
	End Property

	Property Abteilung() As String
		Get
			Return cAbteilung
		End Get
		Set(ByVal value As String)
			cAbteilung = value
		End Set
	End Property
End Class
