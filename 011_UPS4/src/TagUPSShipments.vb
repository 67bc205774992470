''' <summary>
''' Defines an object model that XmlSerializer maps to and from an XML shipment document in the
''' x-schema:OpenShipments.xdr namespace, plus a StringWriter whose reported encoding is
''' Windows-1252. The root OpenShipments holds one OpenShipment. That shipment owns ShipTo,
''' ShipFrom, ShipmentInformation and Package child elements, and carries ProcessStatus and
''' ShipmentOption as XML attributes. The root and OpenShipment constructors create their child
''' objects up front, so a caller can fill a whole document through nested property paths without
''' null checks, and the serializer writes each child element. No property checks or converts what
''' it is given, and serializing into a StringWriterWINDOWS1252 makes the XML declaration name
''' windows-1252 instead of utf-16.
''' </summary>
<System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="x-schema:OpenShipments.xdr"), _
 System.Xml.Serialization.XmlRootAttribute([Namespace]:="x-schema:OpenShipments.xdr", IsNullable:=False)> _
Public Class OpenShipments

    ''' <summary>
    ''' Holds the single shipment; with no collection here, one document built from this model
    ''' describes exactly one shipment.
    ''' </summary>
    Private openShipmentField As OpenShipmentsOpenShipment

    ''' <summary>
    ''' Creating the child here lets paths such as OpenShipment.ShipTo.CityOrTown be set right after
    ''' New. XmlSerializer also needs a public parameterless constructor like this one to
    ''' deserialize.
    ''' </summary>
    Public Sub New()
        Me.openShipmentField = New OpenShipmentsOpenShipment()
    End Sub

    ''' <summary>
    ''' Setting this to Nothing makes XmlSerializer leave out the OpenShipment element, and later
    ''' reads through this property then throw a NullReferenceException.
    ''' </summary>
    Public Property OpenShipment() As OpenShipmentsOpenShipment
        Get
            Return Me.openShipmentField
        End Get
        Set(value As OpenShipmentsOpenShipment)
            Me.openShipmentField = value
        End Set
    End Property
End Class


''' <summary>
''' Groups the parts of one shipment. Because the type is anonymous, its element name comes from the
''' OpenShipments.OpenShipment property, and the namespace keeps it in x-schema:OpenShipments.xdr
''' with the root.
''' </summary>
<System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="x-schema:OpenShipments.xdr")> _
Public Class OpenShipmentsOpenShipment

    Private shipToField As OpenShipmentsOpenShipmentShipTo

    Private shipFromField As OpenShipmentsOpenShipmentShipFrom

    Private shipmentInformationField As OpenShipmentsOpenShipmentShipmentInformation

    Private packageField As OpenShipmentsOpenShipmentPackage

    ''' <summary>
    ''' Written as an attribute of the OpenShipment element rather than as a child, per the
    ''' XmlAttribute marker below; while it stays Nothing the attribute is left out entirely.
    ''' </summary>
    Private processStatusField As String

    Private shipmentOptionField As String

    ''' <summary>
    ''' Creates all four child objects but leaves both attribute strings Nothing, so a fresh
    ''' shipment serializes with every child element yet without the ProcessStatus or ShipmentOption
    ''' attributes.
    ''' </summary>
    Public Sub New()
        Me.shipToField = New OpenShipmentsOpenShipmentShipTo()
        Me.shipFromField = New OpenShipmentsOpenShipmentShipFrom()
        Me.shipmentInformationField = New OpenShipmentsOpenShipmentShipmentInformation()
        Me.packageField = New OpenShipmentsOpenShipmentPackage()
    End Sub

    Public Property ShipTo() As OpenShipmentsOpenShipmentShipTo
        Get
            Return Me.shipToField
        End Get
        Set(value As OpenShipmentsOpenShipmentShipTo)
            Me.shipToField = value
        End Set
    End Property

    Public Property ShipFrom() As OpenShipmentsOpenShipmentShipFrom
        Get
            Return Me.shipFromField
        End Get
        Set(value As OpenShipmentsOpenShipmentShipFrom)
            Me.shipFromField = value
        End Set
    End Property

    Public Property ShipmentInformation() As OpenShipmentsOpenShipmentShipmentInformation
        Get
            Return Me.shipmentInformationField
        End Get
        Set(value As OpenShipmentsOpenShipmentShipmentInformation)
            Me.shipmentInformationField = value
        End Set
    End Property

    Public Property Package() As OpenShipmentsOpenShipmentPackage
        Get
            Return Me.packageField
        End Get
        Set(value As OpenShipmentsOpenShipmentPackage)
            Me.packageField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlAttribute places this value on the OpenShipment start tag. No explicit name is given, so
    ''' renaming the property also renames the attribute in the XML.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ProcessStatus() As String
        Get
            Return Me.processStatusField
        End Get
        Set(value As String)
            Me.processStatusField = value
        End Set
    End Property

    ''' <summary>
    ''' Same attribute rule as ProcessStatus: it is omitted while Nothing, and its name in the XML
    ''' is the property name.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property ShipmentOption() As String
        Get
            Return Me.shipmentOptionField
        End Get
        Set(value As String)
            Me.shipmentOptionField = value
        End Set
    End Property
End Class


''' <summary>
''' Recipient block. Every member is a String, so a member left Nothing produces no element, while
''' an empty string still produces an empty element.
''' </summary>
<System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="x-schema:OpenShipments.xdr")> _
Public Class OpenShipmentsOpenShipmentShipTo

    ''' <summary>
    ''' Each field below backs one child element. That element is named after the matching public
    ''' property, not the field, because XmlSerializer reads public properties.
    ''' </summary>
    Private companyOrNameField As String

    Private attentionField As String

    Private address1Field As String

    Private countryTerritoryField As String

    Private postalCodeField As String

    Private cityOrTownField As String

    Private stateProvinceCountyField As String

    Private telephoneField As String

    Private emailaddressField As String

    Private taxidnumberField As String

    Private receiverUpsAccountNumberField As String

    Public Property CompanyOrName() As String
        Get
            Return Me.companyOrNameField
        End Get
        Set(value As String)
            Me.companyOrNameField = value
        End Set
    End Property

    Public Property Attention() As String
        Get
            Return Me.attentionField
        End Get
        Set(value As String)
            Me.attentionField = value
        End Set
    End Property

    Public Property Address1() As String
        Get
            Return Me.address1Field
        End Get
        Set(value As String)
            Me.address1Field = value
        End Set
    End Property

    Public Property CountryTerritory() As String
        Get
            Return Me.countryTerritoryField
        End Get
        Set(value As String)
            Me.countryTerritoryField = value
        End Set
    End Property

    Public Property PostalCode() As String
        Get
            Return Me.postalCodeField
        End Get
        Set(value As String)
            Me.postalCodeField = value
        End Set
    End Property

    Public Property CityOrTown() As String
        Get
            Return Me.cityOrTownField
        End Get
        Set(value As String)
            Me.cityOrTownField = value
        End Set
    End Property

    Public Property StateProvinceCounty() As String
        Get
            Return Me.stateProvinceCountyField
        End Get
        Set(value As String)
            Me.stateProvinceCountyField = value
        End Set
    End Property

    Public Property Telephone() As String
        Get
            Return Me.telephoneField
        End Get
        Set(value As String)
            Me.telephoneField = value
        End Set
    End Property

    Public Property EmailAddress() As String
        Get
            Return Me.emailaddressField
        End Get
        Set(value As String)
            Me.emailaddressField = value
        End Set
    End Property

    Public Property TaxIDNumber() As String
        Get
            Return Me.taxidnumberField
        End Get
        Set(value As String)
            Me.taxidnumberField = value
        End Set
    End Property

    ''' <summary>
    ''' Named ReceiverUpsAccountNumber here but UpsAccountNumber in ShipFrom, and ShipFrom has no
    ''' EmailAddress. The two address classes therefore cannot be copied member for member by name.
    ''' </summary>
    Public Property ReceiverUpsAccountNumber() As String
        Get
            Return Me.receiverUpsAccountNumberField
        End Get
        Set(value As String)
            Me.receiverUpsAccountNumberField = value
        End Set
    End Property
End Class


''' <summary>
''' Sender block, parallel to ShipTo but with a different member set; its string members follow the
''' same omit-when-Nothing rule.
''' </summary>
<System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="x-schema:OpenShipments.xdr")> _
Public Class OpenShipmentsOpenShipmentShipFrom

    Private companyOrNameField As String

    Private attentionField As String

    Private address1Field As String

    Private countryTerritoryField As String

    Private postalCodeField As String

    Private cityOrTownField As String

    Private stateProvinceCountyField As String

    Private telephoneField As String

    Private taxidnumberField As String

    Private upsAccountNumberField As String

    Public Property CompanyOrName() As String
        Get
            Return Me.companyOrNameField
        End Get
        Set(value As String)
            Me.companyOrNameField = value
        End Set
    End Property

    Public Property Attention() As String
        Get
            Return Me.attentionField
        End Get
        Set(value As String)
            Me.attentionField = value
        End Set
    End Property

    Public Property Address1() As String
        Get
            Return Me.address1Field
        End Get
        Set(value As String)
            Me.address1Field = value
        End Set
    End Property

    Public Property CountryTerritory() As String
        Get
            Return Me.countryTerritoryField
        End Get
        Set(value As String)
            Me.countryTerritoryField = value
        End Set
    End Property

    Public Property PostalCode() As String
        Get
            Return Me.postalCodeField
        End Get
        Set(value As String)
            Me.postalCodeField = value
        End Set
    End Property

    Public Property CityOrTown() As String
        Get
            Return Me.cityOrTownField
        End Get
        Set(value As String)
            Me.cityOrTownField = value
        End Set
    End Property

    Public Property StateProvinceCounty() As String
        Get
            Return Me.stateProvinceCountyField
        End Get
        Set(value As String)
            Me.stateProvinceCountyField = value
        End Set
    End Property

    Public Property Telephone() As String
        Get
            Return Me.telephoneField
        End Get
        Set(value As String)
            Me.telephoneField = value
        End Set
    End Property

    Public Property TaxIDNumber() As String
        Get
            Return Me.taxidnumberField
        End Get
        Set(value As String)
            Me.taxidnumberField = value
        End Set
    End Property

    Public Property UpsAccountNumber() As String
        Get
            Return Me.upsAccountNumberField
        End Get
        Set(value As String)
            Me.upsAccountNumberField = value
        End Set
    End Property
End Class


''' <summary>
''' Service and billing details. The three strings are omitted when Nothing, but
''' GoodsNotInFreeCirculation is a value type and is always written.
''' </summary>
<System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="x-schema:OpenShipments.xdr")> _
Public Class OpenShipmentsOpenShipmentShipmentInformation

    Private serviceTypeField As String

    Private descriptionOfGoodsField As String

    ''' <summary>
    ''' Stored as a Byte, so the element is always emitted, as 0 when never set, and only 0 to 255
    ''' fit. Deserializing text that is not such a number throws.
    ''' </summary>
    Private goodsNotInFreeCirculationField As Byte

    Private billTransportationToField As String

    Public Property ServiceType() As String
        Get
            Return Me.serviceTypeField
        End Get
        Set(value As String)
            Me.serviceTypeField = value
        End Set
    End Property

    Public Property DescriptionOfGoods() As String
        Get
            Return Me.descriptionOfGoodsField
        End Get
        Set(value As String)
            Me.descriptionOfGoodsField = value
        End Set
    End Property

    Public Property GoodsNotInFreeCirculation() As Byte
        Get
            Return Me.goodsNotInFreeCirculationField
        End Get
        Set(value As Byte)
            Me.goodsNotInFreeCirculationField = value
        End Set
    End Property

    Public Property BillTransportationTo() As String
        Get
            Return Me.billTransportationToField
        End Get
        Set(value As String)
            Me.billTransportationToField = value
        End Set
    End Property
End Class


''' <summary>
''' Single package per shipment. Weight, Length, Width and Height are value types, so each appears
''' in the output even when never assigned, as 0.
''' </summary>
<System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="x-schema:OpenShipments.xdr")> _
Public Class OpenShipmentsOpenShipmentPackage

    Private packageTypeField As String

    ''' <summary>
    ''' Decimal keeps fractional weights exact. XmlSerializer writes it culture-invariantly, so 2.5
    ''' is written as 2.5 even on a machine whose locale uses a comma.
    ''' </summary>
    Private weightField As Decimal

    Private reference1Field As String

    Private reference2Field As String

    ''' <summary>
    ''' Whole numbers only. If it is assigned from a Double with Option Strict Off, VB rounds half
    ''' to even, so 10.5 becomes 10 and 11.5 becomes 12.
    ''' </summary>
    Private lengthField As Integer

    Private widthField As Integer

    Private heightField As Integer

    Public Property PackageType() As String
        Get
            Return Me.packageTypeField
        End Get
        Set(value As String)
            Me.packageTypeField = value
        End Set
    End Property

    Public Property Weight() As Decimal
        Get
            Return Me.weightField
        End Get
        Set(value As Decimal)
            Me.weightField = value
        End Set
    End Property

    Public Property Reference1() As String
        Get
            Return Me.reference1Field
        End Get
        Set(value As String)
            Me.reference1Field = value
        End Set
    End Property

    Public Property Reference2() As String
        Get
            Return Me.reference2Field
        End Get
        Set(value As String)
            Me.reference2Field = value
        End Set
    End Property

    Public Property Length() As Integer
        Get
            Return Me.lengthField
        End Get
        Set(value As Integer)
            Me.lengthField = value
        End Set
    End Property

    Public Property Width() As Integer
        Get
            Return Me.widthField
        End Get
        Set(value As Integer)
            Me.widthField = value
        End Set
    End Property

    Public Property Height() As Integer
        Get
            Return Me.heightField
        End Get
        Set(value As Integer)
            Me.heightField = value
        End Set
    End Property
End Class

''' <summary>
''' StringWriter normally reports UTF-16, and an XmlWriter over it copies that into the XML
''' declaration. This subclass changes only the reported encoding; the text itself stays an
''' in-memory .NET string.
''' </summary>
Public Class StringWriterWINDOWS1252
    Inherits System.IO.StringWriter

    ''' <summary>
    ''' Overridden as read-only with a fixed value, so the encoding cannot be chosen per instance;
    ''' another code page would need another subclass.
    ''' </summary>
    Public Overrides ReadOnly Property Encoding() As System.Text.Encoding
        Get
            ' The returned encoding decides the encoding value in the declaration. Bytes later
            ' produced from ToString() must be encoded as Windows-1252 to match it, for example
            ' with Encoding.GetEncoding("WINDOWS-1252").GetBytes.
            Return System.Text.Encoding.GetEncoding("WINDOWS-1252")
        End Get
    End Property
End Class
