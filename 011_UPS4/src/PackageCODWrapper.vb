' Exposes a package's cash-on-delivery settings through the ICashOnDelivery interface by reading
' and writing the fields of the library container it was built with. The container holds all the
' state, so the wrapper is only a view over it.
Imports UPSShippingTool._PPackageCODContainer
Imports UPSShippingTool

''' <summary>
''' Passes cash-on-delivery settings straight through to the library container. Unlike the
''' address wrappers, it has no change notification and no equality check, so every set writes
''' through.
''' </summary>
Public Class PackageCODWrapper
       Implements ICashOnDelivery(Of CODFundTypes)
	Private _source As _PPackageCODContainer
	''' <summary>
	''' The source is kept for the life of the wrapper and never replaced.
	''' </summary>
	Public Sub New(ByVal Source As _PPackageCODContainer)
		_source = Source
	End Sub

	Public Property CODOptionFlag() As Boolean Implements ICashOnDelivery(Of UPSShippingTool._PPackageCODContainer.CODFundTypes).CODOptionFlag
		Get
			Return _source.CODOptionFlag
		End Get
		Set(ByVal value As Boolean)
			_source.CODOptionFlag = value
		End Set
	End Property

	''' <summary>
	''' The interface names drop the container's _Required suffix, but values map one-to-one with no
	''' conversion.
	''' </summary>
	Public Property CODFundType() As CODFundTypes Implements ICashOnDelivery(Of UPSShippingTool._PPackageCODContainer.CODFundTypes).CODFundType
		Get
               Return _source.CODFundType_Required
		End Get
		Set(ByVal value As CODFundTypes)
               _source.CODFundType_Required = value
		End Set
	End Property

	''' <summary>
	''' The amount is stored exactly as given, since no range or sign check is made here, so zero or
	''' negative values reach the container unchanged.
	''' </summary>
	Public Property CODMonetaryValue() As Decimal Implements ICashOnDelivery(Of UPSShippingTool._PPackageCODContainer.CODFundTypes).CODMonetaryValue
		Get
               Return _source.CODMonetaryValue_Required
		End Get
		Set(ByVal value As Decimal)
               _source.CODMonetaryValue_Required = value
		End Set
	End Property

       Public Property CODCurrencyCode() As UPSShippingTool.UPSShippingService.CurrencyCodes Implements ICashOnDelivery(Of UPSShippingTool._PPackageCODContainer.CODFundTypes).CODCurrencyCode
		Get
               Return _source.CODCurrencyCode_Required
		End Get
		Set(ByVal value As UPSShippingTool.UPSShippingService.CurrencyCodes)
               _source.CODCurrencyCode_Required = value
		End Set
	End Property
End Class
