' Holds the transport payment choice as a configuration section and moves it between the
' configuration and a ShippingTransaction. PaymentType picks the payment option, and its setter
' replaces or clears the PrepaidSettings and BillThirdPartyShipperBillingSettings sub-elements to
' fit that option. CreditCardSettings is kept as its own element and is linked into
' PrepaidSettings whenever one exists. FillTransaction writes the option, and for Prepaid or
' BillThirdPartyShipper its details, into the transaction. LoadFromTransaction reads them back,
' first setting PaymentType so the matching sub-element exists before its fields are filled.
Imports UPSShippingTool
Imports System.Configuration
#Region ""
''' <summary>
''' The sub-elements are ConfigurationElement types, so they are saved inside this section under
''' their attribute names.
''' </summary>
Public Class PaymentSettings
    Inherits ConfigurationSection

    ''' <summary>
    ''' erstellt ein neues PaymentSettings Objekt
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' erstellt ein neues PaymentSettings Objekt
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New(ByVal PaymentType As _TransportationPaymentContainer.TransportationPaymentOptions, ByVal PrepaidSettings As PrepaidSettings, ByVal BillThirdPartyShipperBillingSettings As BillThirdPartyShipperBillingSettings, ByVal CreditCardSettings As CreditCardSettings)
        ' PaymentType must be set first: its setter replaces the prepaid and third-party elements,
        ' and the two following lines then put the given ones in place of those replacements.
        Me.PaymentType = PaymentType
        Me.PrepaidSettings = PrepaidSettings
        Me.BillThirdPartyShipperBillingSettings = BillThirdPartyShipperBillingSettings
        ' Set last so its setter can link the card to the PrepaidSettings stored one line above;
        ' if that is Nothing, the link is skipped.
        Me.CreditCardSettings = CreditCardSettings
    End Sub

    ''' <summary>
    ''' Die Option zur Verrechnung durch UPS für den Transport spezifizieren.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <ConfigurationPropertyAttribute("paymentType", IsRequired:=True, DefaultValue:=_TransportationPaymentContainer.TransportationPaymentOptions.Prepaid)> _
    Public Property PaymentType() As _TransportationPaymentContainer.TransportationPaymentOptions
        Get
            ' If the section holds no value, the attribute's default of Prepaid is returned.
            Return CType(Me.Item("paymentType"), _TransportationPaymentContainer.TransportationPaymentOptions)
        End Get
        Set(ByVal value As _TransportationPaymentContainer.TransportationPaymentOptions)
            ' There is no equality check, so assigning Prepaid again still runs the Select below
            ' and drops the current PrepaidSettings for a fresh one.
            Me.Item("paymentType") = value
            'init abhängig objekte
            Select Case value
                ' A new PrepaidSettings brings its own empty card, not this section's
                ' CreditCardSettings; the link is restored in FillTransaction or when
                ' CreditCardSettings is set.
                Case _TransportationPaymentContainer.TransportationPaymentOptions.Prepaid
                    Me.PrepaidSettings = New PrepaidSettings()
                    Me.BillThirdPartyShipperBillingSettings = Nothing
                ' A fresh third-party element is created, so any earlier account, postal code and
                ' country are lost.
                Case _TransportationPaymentContainer.TransportationPaymentOptions.BillThirdPartyShipper
                    Me.BillThirdPartyShipperBillingSettings = New BillThirdPartyShipperBillingSettings()
                    Me.PrepaidSettings = Nothing
                ' These two options have no case body, so both sub-elements stay as they were.
                Case _TransportationPaymentContainer.TransportationPaymentOptions.FreightCollect, _TransportationPaymentContainer.TransportationPaymentOptions.BillThirdPartyConsignee
                ' Consignee billing needs neither prepaid nor third-party data, so both are
                ' cleared.
                Case _TransportationPaymentContainer.TransportationPaymentOptions.ConsigneeBilling
                    Me.PrepaidSettings = Nothing
                    Me.BillThirdPartyShipperBillingSettings = Nothing
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Informationen zur vorab bezahlten Transportmethode
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <ConfigurationPropertyAttribute("prepaidSettings")> _
    Public Property PrepaidSettings() As PrepaidSettings
        Get
            ' TryCast yields Nothing when the stored value is missing or of another type, so
            ' callers must check for Nothing.
            Return TryCast(Me.Item("prepaidSettings"), PrepaidSettings)
        End Get
        Set(ByVal value As PrepaidSettings)
            Me.Item("prepaidSettings") = value
        End Set
    End Property

    ''' <summary>
    ''' Informationen zum Rechnungsempfänger der Kosten des Transports.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <ConfigurationPropertyAttribute("billThirdPartyShipperBillingSettings")> _
    Public Property BillThirdPartyShipperBillingSettings() As BillThirdPartyShipperBillingSettings
        Get
            ' CType, unlike the TryCast above, raises InvalidCastException when the stored object
            ' has another type; a missing value gives Nothing.
            Return CType(Me.Item("billThirdPartyShipperBillingSettings"), BillThirdPartyShipperBillingSettings)
        End Get
        Set(ByVal value As BillThirdPartyShipperBillingSettings)
            Me.Item("billThirdPartyShipperBillingSettings") = value
        End Set
    End Property
    
    ''' <summary>
    ''' Kreditkarteninformationen
    ''' </summary>
    <ConfigurationPropertyAttribute("creditCardSettings")> _
    Public Property CreditCardSettings() As CreditCardSettings
        Get
            Return CType(Me.Item("creditCardSettings"), CreditCardSettings)
        End Get
        Set(ByVal value As CreditCardSettings)
            ' The card is stored before linking, so PrepaidSettings receives the same object this
            ' property returns.
            Me.Item("creditCardSettings") = value
            ' With no PrepaidSettings (for example after PaymentType ConsigneeBilling) the card is
            ' only stored here and linked later in FillTransaction.
            If Me.PrepaidSettings IsNot Nothing Then Me.PrepaidSettings.SetCreditCardOptions(value)
        End Set
    End Property

    ''' <summary>
    ''' Copies the payment option into the transaction, then the prepaid option and card data for
    ''' Prepaid, or the account, postal code and country for BillThirdPartyShipper. For Prepaid,
    ''' PrepaidSettings must not be Nothing, and for BillThirdPartyShipper the third-party element
    ''' must not be Nothing; the other options copy only the option value.
    ''' </summary>
    Public Sub FillTransaction(ByVal Transaction As ShippingTransaction)
        With Transaction.ShipmentPaymentInformation.TransportationPaymentInformation_Required
            .TransportationChargesPaymentOption = PaymentType
            'init abhängig objekte
            Select Case PaymentType
                ' The prepaid option is always copied for Prepaid; card fields follow only for the
                ' CREDIT_CARD option.
                Case _TransportationPaymentContainer.TransportationPaymentOptions.Prepaid
                    .PrepaidBillingInformation.PrePaidBillingOption = Me.PrepaidSettings.PrepaidType
                    If Me.PrepaidSettings.PrepaidType = _PPrePaidContainer.PrePaidBillingOptions.CREDIT_CARD Then
                        ' The link is refreshed first, because PaymentType may have replaced
                        ' PrepaidSettings with one holding its own empty card; CreditCardSettings
                        ' must not be Nothing here.
                        Me.PrepaidSettings.SetCreditCardOptions(Me.CreditCardSettings)
                        ' The four card fields are read through the link just set, so they come
                        ' from this section's CreditCardSettings.
                        .PrepaidBillingInformation.BillShipperCreditCard.CreditCardType_Required = Me.PrepaidSettings.CreditCardOptions.CardType
                        .PrepaidBillingInformation.BillShipperCreditCard.CreditCardNumber_Required = Me.PrepaidSettings.CreditCardOptions.CardNumber
                        .PrepaidBillingInformation.BillShipperCreditCard.CreditCardExpirationDate_Required = Me.PrepaidSettings.CreditCardOptions.ExpirationDate
                        .PrepaidBillingInformation.BillShipperCreditCard.CreditCardSecurityCode = Me.PrepaidSettings.CreditCardOptions.SecurityCode
                    End If
                ' Only three fields are copied; any other content of the transaction's third-party
                ' block is left as it was.
                Case _TransportationPaymentContainer.TransportationPaymentOptions.BillThirdPartyShipper
                    .ThirdPartyShipperBillingInformation.UPSAccountNumber = Me.BillThirdPartyShipperBillingSettings.UPSAccountNumber
                    .ThirdPartyShipperBillingInformation.PostalCode = Me.BillThirdPartyShipperBillingSettings.PostalCode
                    .ThirdPartyShipperBillingInformation.CountryCode = Me.BillThirdPartyShipperBillingSettings.CountryCode

            End Select
        End With
    End Sub

    ''' <summary>
    ''' The reverse of FillTransaction: reads the payment option and its details from the
    ''' transaction into this section.
    ''' </summary>
    Public Sub LoadFromTransaction(ByVal Transaction As ShippingTransaction)
        With Transaction.ShipmentPaymentInformation.TransportationPaymentInformation_Required
            ' Must come first: the setter creates an empty PrepaidSettings or third-party element
            ' matching the option, and the lines below fill that new object.
            Me.PaymentType = .TransportationChargesPaymentOption
            'init abhängig objekte
            Select Case PaymentType
                Case _TransportationPaymentContainer.TransportationPaymentOptions.Prepaid
                    ' This writes into the PrepaidSettings just created by the PaymentType setter.
                    Me.PrepaidSettings.PrepaidType = .PrepaidBillingInformation.PrePaidBillingOption
                    If Me.PrepaidSettings.PrepaidType = _PPrePaidContainer.PrePaidBillingOptions.CREDIT_CARD Then
                        ' Card values go into this section's CreditCardSettings, which must
                        ' already exist, and not into the fresh card held by the new
                        ' PrepaidSettings.
                        Me.CreditCardSettings.CardType = .PrepaidBillingInformation.BillShipperCreditCard.CreditCardType_Required
                        Me.CreditCardSettings.CardNumber = .PrepaidBillingInformation.BillShipperCreditCard.CreditCardNumber_Required
                        Me.CreditCardSettings.ExpirationDate = .PrepaidBillingInformation.BillShipperCreditCard.CreditCardExpirationDate_Required
                        Me.CreditCardSettings.SecurityCode = .PrepaidBillingInformation.BillShipperCreditCard.CreditCardSecurityCode
                    End If

                ' The third-party element was freshly created by the PaymentType setter, so only
                ' these three fields are set.
                Case _TransportationPaymentContainer.TransportationPaymentOptions.BillThirdPartyShipper
                    Me.BillThirdPartyShipperBillingSettings.UPSAccountNumber = .ThirdPartyShipperBillingInformation.UPSAccountNumber
                    Me.BillThirdPartyShipperBillingSettings.PostalCode = .ThirdPartyShipperBillingInformation.PostalCode
                    Me.BillThirdPartyShipperBillingSettings.CountryCode = .ThirdPartyShipperBillingInformation.CountryCode
            End Select
        End With
    End Sub
   
End Class
#End Region
