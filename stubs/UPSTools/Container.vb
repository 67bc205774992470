' Stand-in für die Datencontainer der UPS-Versandkomponente (UPSShippingTool._P...Container,
' _PShipperData, _PConsigneeData, ...): reine Eigenschaftsträger, an die das Programm seine
' Steuerelemente über den Eigenschaftsnamen bindet.
Namespace Global.UPSShippingTool

#Region "Adressen"

    ''' <summary>
    ''' Gemeinsame Felder der Absender- und Empfängeradresse.
    ''' </summary>
    Public MustInherit Class _PAddressData
        Public Property CompanyOrName_Required As String
        Public Property AttentionTo As String
        Public Property StreetAddress_Required As String
        Public Property RoomFloorOrSuite As String
        Public Property Department As String
        Public Property PostalCode As String
        Public Property CountryCode As String
        Public Property StateProvinceCode As String
        Public Property PhoneNumber As String
        Public Property FaxNumber As String
        Public Property EmailAddress As String
        Public Property TaxIDNumber As String
    End Class

    Public Class _PShipperData
        Inherits _PAddressData
        Public Property City_Required As String
    End Class

    Public Class _PConsigneeData
        Inherits _PAddressData
        Public Property City As String
    End Class

#End Region

#Region "Sendung"

    Public Class _PReferenceNumberContainer
        Public Property ReferenceNumberValue As String
    End Class

    Public Class _PInternationalAttributesContainer
        Public Property ShipmentDescription As String
    End Class

    Public Class _PShipmentServiceOptionsContainer
        Public Property SaturdayDeliveryFlag As Boolean
        Public ReadOnly Property ShipmentCOD_EUOringsOnly As New _PShipmentCODContainer
        Public ReadOnly Property OnCallAir As New _POnCallAirContainer
        Public ReadOnly Property QVEmailNotification As New _PQVEmailNotificationContainer
    End Class

    Public Class _POnCallAirContainer
        Public Property OnCallAirFlag As Boolean
        Public Property PickUpDate_Required As Date
        ' Ohne Vorgabe sind die Uhrzeiten leerer Text (OnCallAirControl.FormatTime liest "", nicht Nothing).
        Public Property EarliestTimeReady_Required As String = ""
        Public Property LatestTimeReady_Required As String = ""
        Public Property ContactName_Required As String
        Public Property ContactPhoneNumber_Required As String
        Public Property PickUpSuiteRoom As String
        Public Property PickUpFloor As String
        Public Property PickUpLocation As String
    End Class

    Public Class _PQVEmailNotificationContainer
        Public Enum QVNotificationCodes
            Ship = 6
            Exception = 7
            Delivery = 8
        End Enum

        Public Enum QVSubjectCodes
            None = 0
            ShipmentReference1 = 1
            ShipmentReference2 = 2
        End Enum

        Public Property QVEmailNotificationFlag As Boolean
        Public Property QVNotificationCode As QVNotificationCodes = QVNotificationCodes.Ship
        Public Property EmailAddresses_Required As String
        Public Property EmailSubjectCode As QVSubjectCodes
    End Class

#End Region

#Region "Nachnahme"

    ''' <summary>
    ''' Gemeinsame Grundlage der Nachnahme von Sendung und Paket; beide kennen dieselben
    ''' Zahlungsarten.
    ''' </summary>
    Public MustInherit Class _PCODContainer
        Public Enum CODFundTypes
            AnyCheck
            CashiersCheckOrMoneyOrder
        End Enum

        Public Property CODOptionFlag As Boolean
    End Class

    Public Class _PShipmentCODContainer
        Inherits _PCODContainer
        Public Property CODFundType As CODFundTypes
        Public Property CODMonetaryValue As Decimal
        Public Property CODCurrencyCode As UPSShippingService.CurrencyCodes
    End Class

    Public Class _PPackageCODContainer
        Inherits _PCODContainer
        Public Property CODFundType_Required As CODFundTypes
        Public Property CODMonetaryValue_Required As Decimal
        Public Property CODCurrencyCode_Required As UPSShippingService.CurrencyCodes
    End Class

    Public Class _PPackageServiceOptionsContainer
        Public Property InsuredMonetaryValueCurrencyCode As UPSShippingService.CurrencyCodes
        Public Property InsuredMonetaryValue As Decimal
        Public ReadOnly Property CODInformation As New _PPackageCODContainer
    End Class

#End Region

#Region "Zahlung"

    Public Class _PShipmentPaymentContainer
        Public ReadOnly Property TransportationPaymentInformation_Required As New _TransportationPaymentContainer
    End Class

    Public Class _TransportationPaymentContainer
        Public Enum TransportationPaymentOptions
            Prepaid
            BillReceiverBilling
            BillThirdPartyShipper
            FreightCollect
            BillThirdPartyConsignee
            ConsigneeBilling
        End Enum

        Public Property TransportationChargesPaymentOption As TransportationPaymentOptions
        Public ReadOnly Property PrepaidBillingInformation As New _PPrePaidContainer
        Public ReadOnly Property BillReceiverBillingInformation As New _PBillReceiverContainer
        Public ReadOnly Property ThirdPartyShipperBillingInformation As New _PBillThirdPartyData
    End Class

    Public Class _PPrePaidContainer
        Public Enum PrePaidBillingOptions
            SHIPPER
            CREDIT_CARD
        End Enum

        Public Property PrePaidBillingOption As PrePaidBillingOptions
        Public ReadOnly Property BillShipperCreditCard As New _PCreditCardContainer
    End Class

    Public Class _PCreditCardContainer
        Public Enum CreditCardTypes
            Visa
            MasterCard
            Discover
        End Enum

        Public Property CreditCardType_Required As CreditCardTypes
        Public Property CreditCardNumber_Required As String
        Public Property CreditCardExpirationDate_Required As Date
        Public Property CreditCardSecurityCode As String
    End Class

    Public Class _PBillReceiverContainer
        Public Property UPSAccountNumber As String
        Public Property PostalCode As String
    End Class

    Public Class _PBillThirdPartyData
        Public Property UPSAccountNumber As String
        Public Property PostalCode As String
        Public Property CountryCode As String
    End Class

#End Region

End Namespace
