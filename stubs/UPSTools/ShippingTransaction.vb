' Stand-in für UPSShippingTool.ShippingTransaction, die Sendung der UPS-Versandkomponente:
' Absender, Empfänger, Dienst, Referenzen, Sendungsoptionen, Zahlung und die Pakete.
Namespace Global.UPSShippingTool

    Public Class ShippingTransaction

        Public Enum ServiceTypes
            Express
            ExpressPlus
            ExpressSaver
            Standard
            ExpedTruck
        End Enum

        Public ReadOnly Property ShipperInformation_Required As New _PShipperData
        Public ReadOnly Property ConsigneeInformation As New _PConsigneeData
        Public ReadOnly Property ShipmentReferenceField1 As New _PReferenceNumberContainer
        Public ReadOnly Property ShipmentReferenceField2 As New _PReferenceNumberContainer
        Public Property Service As ServiceTypes
        Public ReadOnly Property ShipmentServiceOptions As New _PShipmentServiceOptionsContainer
        Public ReadOnly Property InternationalAttributes As New _PInternationalAttributesContainer
        Public ReadOnly Property ShipmentPaymentInformation As New _PShipmentPaymentContainer

        Private ReadOnly _packages As New List(Of Package)

        Public Function GetTotalPackageCountInShipment() As Integer
            Return _packages.Count
        End Function

        Public Function GetPackageDetailFromShipment(ByVal Index As Integer) As Package
            Return _packages(Index)
        End Function

        Public Sub AddPackageToShipment(ByVal Package As Package)
            _packages.Add(Package)
        End Sub

        Public Sub UpdatePackageInShipment(ByVal Index As Integer, ByVal Package As Package)
            _packages(Index) = Package
        End Sub

        Public Sub RemovePackageFromShipment(ByVal Index As Integer)
            _packages.RemoveAt(Index)
        End Sub

    End Class

End Namespace
