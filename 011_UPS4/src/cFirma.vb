''' <summary>
''' Holds an ID and a Name, both plain strings that start as Nothing and have no validation.
''' </summary>
Public Class cFirma

	Private cID As String
	Property ID() As String
		Get
			Return cID
		End Get
		Set(ByVal value As String)
			cID = value
		End Set
	End Property

	Private cName As String
	Property Name() As String
		Get
			Return cName
		End Get
		Set(ByVal value As String)
			cName = value
		End Set
	End Property
End Class
