' Exposes the third-party billing fields of an existing _PBillThirdPartyData object through
' IBillThirdPartyShipperBilling, so callers can use it the same way as the configuration-backed
' BillThirdPartyShipperBillingSettings. Every property getter and setter goes straight to the
' object passed to the constructor; this class keeps no copy of the values. A setter writes only
' when the new value differs from the current one and then raises PropertyChanged with the
' property name. The wrapped object must be set before any property is used.
Imports UPSShippingTool

#Region "BillThirdPartyShipperBillingWrapper "
''' <summary>
''' Hält Informationen zum Rechnungsempfänger der Kosten des Transports.
''' </summary>
''' <remarks></remarks>
Public Class BillThirdPartyShipperBillingWrapper
    Implements IBillThirdPartyShipperBilling

#Region " Privates "
    ''' <summary>
    ''' Kapselung
    ''' </summary>
    ''' <remarks></remarks>
    Private wrappedObject As _PBillThirdPartyData
#End Region

#Region " Propertys "
    ''' <summary>
    ''' UPS Kundenkonto-Nummer.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property UPSAccountNumber() As String Implements IBillThirdPartyShipperBilling.UPSAccountNumber
        Get
            ' Reads directly from the wrapped object, so a change made to it elsewhere shows here,
            ' though without an event.
            Return Me.wrappedObject.UPSAccountNumber
        End Get
        Set(ByVal value As String)
            ' Comparing first keeps an unchanged value from raising PropertyChanged.
            If Me.wrappedObject.UPSAccountNumber = value Then Exit Property
            Me.wrappedObject.UPSAccountNumber = value
            ' Raised only after the wrapped object holds the new value, so a listener reading the
            ' property sees it.
            Me.OnPropertyChanged("UPSAccountNumber")
        End Set
    End Property

    ''' <summary>
    ''' Postleitzahl des Rechnungsempfängers.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property PostalCode() As String Implements IBillThirdPartyShipperBilling.PostalCode
        Get
            Return Me.wrappedObject.PostalCode
        End Get
        Set(ByVal value As String)
            ' Same compare-write-notify order as UPSAccountNumber, applied to the postal code.
            If Me.wrappedObject.PostalCode = value Then Exit Property
            Me.wrappedObject.PostalCode = value
            Me.OnPropertyChanged("PostalCode")
        End Set
    End Property

    ''' <summary>
    ''' Ländercode des Rechnungsempfängers.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property CountryCode() As String Implements IBillThirdPartyShipperBilling.CountryCode
        Get
            Return Me.wrappedObject.CountryCode
        End Get
        Set(ByVal value As String)
            ' Same compare-write-notify order, applied to the country code.
            If Me.wrappedObject.CountryCode = value Then Exit Property
            Me.wrappedObject.CountryCode = value
            Me.OnPropertyChanged("CountryCode")
        End Set
    End Property
#End Region

#Region " Events "
    ''' <summary>
    ''' Declared by IBillThirdPartyShipperBilling, so both the wrapper and the settings class can be
    ''' watched the same way.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements IBillThirdPartyShipperBilling.PropertyChanged

    ''' <summary>
    ''' löst das NotifyPropertyChanged-Event aus.
    ''' </summary>
    ''' <param name="PropertyName">Eigenschaftname</param>
    ''' <remarks></remarks>
    Protected Sub OnPropertyChanged(ByVal PropertyName As String)
        ' The sender is this wrapper, not the wrapped object.
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(PropertyName))
    End Sub
#End Region

#Region " Initialisation "
    ''' <summary>
    ''' erstellt ein neues BillThirdPartyShipperBillingWrapper Objekt
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New(ByVal ObjectToWrapp As _PBillThirdPartyData)
        ' No check is made here; a Nothing argument makes the first property access fail with
        ' NullReferenceException.
        Me.wrappedObject = ObjectToWrapp
    End Sub
#End Region

End Class
#End Region
