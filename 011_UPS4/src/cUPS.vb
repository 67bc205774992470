''' <summary>
''' Holds a cUPS_Adresse instance in Absender, created with each cUPS, and a WorldShip XML string
''' that is Nothing until set.
''' </summary>
Public Class cUPS
    Public Absender As New cUPS_Adresse
    Private cWorldShipXML As String

#Region "Eigenschaften"
    Public Property WorldShipXML() As String
        Get
            WorldShipXML = cWorldShipXML
        End Get
        Set(ByVal Value As String)
            cWorldShipXML = Value
        End Set
    End Property

#End Region

End Class
