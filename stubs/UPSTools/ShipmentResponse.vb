' Stand-in für UPSShippingTool.ShipmentResponse, die Antwort der UPS-Versandkomponente auf
' einen Versand: Kosten, abgerechnetes Gewicht, Sendungsnummer und je Paket eine Zeile mit
' Trackingnummer und Etikettbild.
Namespace Global.UPSShippingTool

    Public Class ShipmentResponse

        Public Property ShipmentIdentificationNumber As String
        Public Property ServiceOptionCharge As Decimal
        Public Property ServiceOptionChargeCurrencyCode As String
        Public Property TransportationCharge As Decimal
        Public Property TransportationChargeCurrencyCode As String
        Public Property TotalShipmentCharge As Decimal
        Public Property TotalShipmentChargeCurrencyCode As String
        Public Property BillingWeight As Decimal
        Public Property BillingWeightUnitOfMeasure As String

        Private ReadOnly _packageResults As New DataTable("PackageResults")

        Public Sub New()
            _packageResults.Columns.Add("TrackingNumber", GetType(String))
            _packageResults.Columns.Add("LabelImage", GetType(Image))
        End Sub

        ''' <summary>
        ''' Eine Zeile je Paket in der Reihenfolge der Sendung: "TrackingNumber" und
        ''' "LabelImage" (das Versandetikett als Bild).
        ''' </summary>
        Public Function GetPackageResultDataTable() As DataTable
            Return _packageResults
        End Function

    End Class

End Namespace
