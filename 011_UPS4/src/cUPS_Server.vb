''' <summary>
''' Holds three strings, ShipConfirm, ShipAccept and ShipVoid. Each starts as Nothing and is read or
''' replaced freely through its property, and nothing here checks or uses the contents.
''' </summary>
Public Class cUPS_Server

	Private cShipConfirm As String = Nothing
	Private cShipAccept As String = Nothing
	Private cShipVoid As String = Nothing

	Property ShipConfirm() As String
		Get
			Return cShipConfirm
		End Get
		Set(ByVal value As String)
			cShipConfirm = value
		End Set
	End Property

	Property ShipAccept() As String
		Get
			Return cShipAccept
		End Get
		Set(ByVal value As String)
			cShipAccept = value
		End Set
	End Property

	Property ShipVoid() As String
		Get
			Return cShipVoid
		End Get
		Set(ByVal value As String)
			cShipVoid = value
		End Set
	End Property
End Class
