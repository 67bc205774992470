' Adapts a _PShipmentCODContainer to ICashOnDelivery so that CashOnDeliveryControl can bind to it.
' Each property reads and writes straight through to the wrapped container and keeps no state of
' its own, so edits made in the control land on the container immediately.
Imports UPSShippingTool
Imports UPSShippingTool._PShipmentCODContainer

Public Class ShippmentCODWrapper
    Implements ICashOnDelivery(Of UPSShippingTool._PShipmentCODContainer.CODFundTypes)

    Private _source As UPSShippingTool._PShipmentCODContainer
    ''' <summary>
    ''' Source is stored as given. Every property dereferences it, so it must not be Nothing.
    ''' </summary>
    Public Sub New(ByVal Source As UPSShippingTool._PShipmentCODContainer)
        _source = Source
    End Sub

    ''' <summary>
    ''' The generic argument fixes the fund type to the container's own enum, which matches the type
    ''' of the control's Source property.
    ''' </summary>
    Public Property CODOptionFlag() As Boolean Implements ICashOnDelivery(Of CODFundTypes).CODOptionFlag
        Get
            Return _source.CODOptionFlag
        End Get
        Set(ByVal value As Boolean)
            _source.CODOptionFlag = value
        End Set
    End Property
    Public Property CODFundType() As UPSShippingTool._PShipmentCODContainer.CODFundTypes Implements ICashOnDelivery(Of CODFundTypes).CODFundType
        Get
            Return _source.CODFundType
        End Get
        Set(ByVal value As UPSShippingTool._PShipmentCODContainer.CODFundTypes)
            _source.CODFundType = value
        End Set
    End Property
    ''' <summary>
    ''' The amount is passed through unchanged; this wrapper does no rounding or range checking.
    ''' </summary>
    Public Property CODMonetaryValue() As Decimal Implements ICashOnDelivery(Of CODFundTypes).CODMonetaryValue
        Get
            Return _source.CODMonetaryValue
        End Get
        Set(ByVal value As Decimal)
            _source.CODMonetaryValue = value
        End Set
    End Property
    Public Property CODCurrencyCode() As UPSShippingTool.UPSShippingService.CurrencyCodes Implements ICashOnDelivery(Of CODFundTypes).CODCurrencyCode
        Get
            Return _source.CODCurrencyCode
        End Get
        Set(ByVal value As UPSShippingTool.UPSShippingService.CurrencyCodes)
            _source.CODCurrencyCode = value
        End Set
    End Property

End Class
