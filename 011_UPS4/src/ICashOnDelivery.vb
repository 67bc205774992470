''' <summary>
''' Contract for CashOnDeliveryControl, implemented by ShippmentCODWrapper and PackageCODWrapper.
''' T is the fund type enum of the wrapped container.
''' </summary>
Public Interface ICashOnDelivery(Of T)

    Property CODOptionFlag() As Boolean
    Property CODFundType() As T
    Property CODMonetaryValue() As Decimal
    Property CODCurrencyCode() As UPSShippingTool.UPSShippingService.CurrencyCodes

End Interface
