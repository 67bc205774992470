' Holds the account number, postal code and country code of the party billed for transport as
' attributes of a configuration element, so they can be saved and loaded with the application
' configuration. Each property reads and writes its value through the element's Item indexer,
' keyed by the attribute name in its ConfigurationProperty attribute. A setter stores a value and
' raises PropertyChanged only when the value differs from the stored one. PaymentSettings holds
' one instance and copies its three values into and out of a shipping transaction.
Imports UPSShippingTool
Imports System.Configuration
#Region "BillThirdPartyShipperBillingSettings "
''' <summary>
''' Hält Informationen zum Rechnungsempfänger der Kosten des Transports.
''' </summary>
''' <remarks></remarks>
Public Class BillThirdPartyShipperBillingSettings
    Inherits ConfigurationElement
    Implements IBillThirdPartyShipperBilling

#Region " Events "
    ''' <summary>
    ''' Raised after a setter has stored a new value, carrying the public property name
    ''' ("UPSAccountNumber") rather than the attribute key ("upsAccountNumber").
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements IBillThirdPartyShipperBilling.PropertyChanged

    ''' <summary>
    ''' löst das NotifyPropertyChanged-Event aus.
    ''' </summary>
    ''' <param name="PropertyName">Eigenschaftname</param>
    ''' <remarks></remarks>
    Protected Sub OnPropertyChanged(ByVal PropertyName As String)
        ' The sender is always this element, so a listener reads the new value back through the
        ' named property.
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(PropertyName))
    End Sub
#End Region

#Region " Propertys "

    ''' <summary>
    ''' UPS Kundenkonto-Nummer.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <ConfigurationPropertyAttribute("upsAccountNumber")> _
    Public Property UPSAccountNumber() As String Implements IBillThirdPartyShipperBilling.UPSAccountNumber
        Get
            ' The key must match the one in the ConfigurationProperty attribute above, or Item
            ' cannot find the declared property.
            Return CType(Me.Item("upsAccountNumber"), String)
        End Get
        Set(ByVal value As String)
            ' An equal value exits before writing, so assigning the same account number twice
            ' raises no event.
            If CType(Me.Item("upsAccountNumber"), String) = value Then Exit Property
            ' Writing through Item on an element the configuration system has marked read-only
            ' raises ConfigurationErrorsException, and the event below is then not raised.
            Me.Item("upsAccountNumber") = value
            Me.OnPropertyChanged("UPSAccountNumber")
        End Set
    End Property

    ''' <summary>
    ''' Postleitzahl des Rechnungsempfängers.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <ConfigurationPropertyAttribute("postalCode")> _
    Public Property PostalCode() As String Implements IBillThirdPartyShipperBilling.PostalCode
        Get
            Return CType(Me.Item("postalCode"), String)
        End Get
        Set(ByVal value As String)
            ' Same pattern as UPSAccountNumber: compare, store under "postalCode", then notify.
            If CType(Me.Item("postalCode"), String) = value Then Exit Property
            Me.Item("postalCode") = value
            Me.OnPropertyChanged("PostalCode")
        End Set
    End Property

    ''' <summary>
    ''' Ländercode des Rechnungsempfängers.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <ConfigurationPropertyAttribute("countryCode")> _
    Public Property CountryCode() As String Implements IBillThirdPartyShipperBilling.CountryCode
        Get
            Return CType(Me.Item("countryCode"), String)
        End Get
        Set(ByVal value As String)
            If CType(Me.Item("countryCode"), String) = value Then Exit Property
            Me.Item("countryCode") = value
            Me.OnPropertyChanged("CountryCode")
        End Set
    End Property
#End Region

#Region " Initialisation "
    ''' <summary>
    ''' erstellt ein neues BillThirdPartyShipperBillingSettings Objekt
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' erstellt ein neues BillThirdPartyShipperBillingSettings Objekt
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New(ByVal UPSAccountNumber As String, ByVal PostalCode As String, ByVal CountryCode As String)
        ' Each assignment goes through its setter, so the values land under their attribute keys;
        ' no listener can be attached yet, so the events raised here reach nobody.
        Me.UPSAccountNumber = UPSAccountNumber
        Me.PostalCode = PostalCode
        Me.CountryCode = CountryCode
    End Sub
#End Region

End Class
#End Region
