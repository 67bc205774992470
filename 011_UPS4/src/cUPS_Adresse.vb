''' <summary>
''' Address holder. Every field starts as Nothing, so unset properties return Nothing, not an empty
''' string.
''' </summary>
Public Class cUPS_Adresse

	''' <summary>
	''' Backing fields, each read and written only by the property of the same name without the c
	''' prefix.
	''' </summary>
	Private cName As String = Nothing
	Private cStraße As String = Nothing
	Private cLand As String = Nothing
	Private cPostleitzahl As String = Nothing
	Private cOrt As String = Nothing
	Private cUstId As String = Nothing

	''' <summary>
	''' Set stores the value exactly as given, with no trimming or checking, so an empty string
	''' stays distinct from unset Nothing.
	''' </summary>
	Property Name() As String
		Get
			Return cName
		End Get
		Set(ByVal value As String)
			cName = value
		End Set
	End Property

	Property Straße() As String
		Get
			Return cStraße
		End Get
		Set(ByVal value As String)
			cStraße = value
		End Set
	End Property

	Property Land() As String
		Get
			Return cLand
		End Get
		Set(ByVal value As String)
			cLand = value
		End Set
	End Property

	''' <summary>
	''' Kept as text, so leading zeros survive.
	''' </summary>
	Property Postleitzahl() As String
		Get
			Return cPostleitzahl
		End Get
		Set(ByVal value As String)
			cPostleitzahl = value
		End Set
	End Property

	Property Ort() As String
		Get
			Return cOrt
		End Get
		Set(ByVal value As String)
			cOrt = value
		End Set
	End Property

	''' <summary>
	''' Same pass-through pattern as the other properties.
	''' </summary>
	Property UstId() As String
		Get
			Return cUstId
		End Get
		Set(ByVal value As String)
			cUstId = value
		End Set
	End Property
End Class
