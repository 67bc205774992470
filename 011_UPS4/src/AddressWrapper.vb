' Adapts the shipping tool's shipper and consignee records to the common IAddress contract, so
' address-editing code can handle either party through one set of property names. Each wrapper
' keeps the record passed to its constructor and forwards every getter and setter to one field of
' that record; the only other member is the PropertyChanged event. A setter writes only when the
' new value differs, then raises PropertyChanged with the IAddress property name rather than the
' record's field name, so bound views refresh on the names they know. Changes made to the record
' directly, not through the wrapper, show up on the next read but raise no event.
Imports UPSShippingTool

''' <summary>
''' The PropertyChanged event implements INotifyPropertyChanged.PropertyChanged although the class
''' lists only IAddress, so IAddress must itself inherit INotifyPropertyChanged, and callers can
''' subscribe through an IAddress reference.
''' </summary>
Public Class ShipperAddressWrapper
    Implements IAddress
    ''' <summary>
    ''' Backing record for every property, set once in the constructor and never replaced, so reads
    ''' always reflect that record's current fields. It is protected so derived wrappers can reach
    ''' record fields that IAddress does not expose.
    ''' </summary>
    Protected _source As _PShipperData

    Public Sub New(ByVal Source As _PShipperData)
        _source = Source
    End Sub

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Maps to CompanyOrName_Required. The VB &lt;&gt; operator treats Nothing and an empty string
    ''' as equal, so assigning "" over Nothing, or the reverse, neither writes nor raises the event.
    ''' </summary>
    Public Property CompanyOrName() As String Implements IAddress.CompanyOrName
        Get
            Return _source.CompanyOrName_Required
        End Get
        Set(ByVal value As String)
            If _source.CompanyOrName_Required <> value Then
                _source.CompanyOrName_Required = value
                OnPropertyChanged("CompanyOrName")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Backed by AttentionTo, but the event carries "ContactName". Handlers that filter on the
    ''' record's field names will therefore not match.
    ''' </summary>
    Public Property ContactName() As String Implements IAddress.ContactName
        Get
            Return _source.AttentionTo
        End Get
        Set(ByVal value As String)
            If _source.AttentionTo <> value Then
                _source.AttentionTo = value
                OnPropertyChanged("ContactName")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Street maps to StreetAddress_Required and Room maps to RoomFloorOrSuite, so the IAddress
    ''' name and the record field name differ here as well.
    ''' </summary>
    Public Property Street() As String Implements IAddress.Street
        Get
            Return _source.StreetAddress_Required
        End Get
        Set(ByVal value As String)
            If _source.StreetAddress_Required <> value Then
                _source.StreetAddress_Required = value
                OnPropertyChanged("Street")
            End If
        End Set
    End Property

    Public Property Room() As String Implements IAddress.Room
        Get
            Return _source.RoomFloorOrSuite
        End Get
        Set(ByVal value As String)
            If _source.RoomFloorOrSuite <> value Then
                _source.RoomFloorOrSuite = value
                OnPropertyChanged("Room")
            End If
        End Set
    End Property
    Public Property Department() As String Implements IAddress.Department
        Get
            Return _source.Department
        End Get
        Set(ByVal value As String)
            If _source.Department <> value Then
                _source.Department = value
                OnPropertyChanged("Department")
            End If
        End Set
    End Property

    Public Property PostalCode() As String Implements IAddress.PostalCode
        Get
            Return _source.PostalCode
        End Get
        Set(ByVal value As String)
            If _source.PostalCode <> value Then
                _source.PostalCode = value
                OnPropertyChanged("PostalCode")
            End If
        End Set
    End Property

    Public Property City() As String Implements IAddress.City
        Get
            Return _source.City_Required
        End Get
        Set(ByVal value As String)
            If _source.City_Required <> value Then
                _source.City_Required = value
                OnPropertyChanged("City")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Country and State pass the record's CountryCode and StateProvinceCode strings through
    ''' unchanged. No validation or code conversion happens in the wrapper.
    ''' </summary>
    Public Property Country() As String Implements IAddress.Country
        Get
            Return _source.CountryCode
        End Get
        Set(ByVal value As String)
            If _source.CountryCode <> value Then
                _source.CountryCode = value
                OnPropertyChanged("Country")
            End If
        End Set
    End Property

    Public Property State() As String Implements IAddress.State
        Get
            Return _source.StateProvinceCode
        End Get
        Set(ByVal value As String)
            If _source.StateProvinceCode <> value Then
                _source.StateProvinceCode = value
                OnPropertyChanged("State")
            End If
        End Set
    End Property

    Public Property Phone() As String Implements IAddress.Phone
        Get
            Return _source.PhoneNumber
        End Get
        Set(ByVal value As String)
            If _source.PhoneNumber <> value Then
                _source.PhoneNumber = value
                OnPropertyChanged("Phone")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Phone, Fax and Email are plain pass-through strings. Any formatting the record holds is
    ''' returned as is, and the setters store exactly what is assigned.
    ''' </summary>
    Public Property Fax() As String Implements IAddress.Fax
        Get
            Return _source.FaxNumber
        End Get
        Set(ByVal value As String)
            If _source.FaxNumber <> value Then
                _source.FaxNumber = value
                OnPropertyChanged("Fax")
            End If
        End Set
    End Property

    Public Property Email() As String Implements IAddress.Email
        Get
            Return _source.EmailAddress
        End Get
        Set(ByVal value As String)
            If _source.EmailAddress <> value Then
                _source.EmailAddress = value
                OnPropertyChanged("Email")
            End If
        End Set
    End Property

    Public Property TaxId() As String Implements IAddress.TaxId
        Get
            Return _source.TaxIDNumber
        End Get
        Set(ByVal value As String)
            If _source.TaxIDNumber <> value Then
                _source.TaxIDNumber = value
                OnPropertyChanged("TaxId")
            End If
        End Set
    End Property

#Region "INotifyPropertyChanged-Implementierung"

    ''' <summary>
    ''' Raises the event with the wrapper, not the record, as sender. With no subscribers,
    ''' RaiseEvent does nothing, so setters behave the same when nothing is bound. The names passed
    ''' in must match the IAddress property names exactly, because bindings match on them.
    ''' </summary>
    Protected Sub OnPropertyChanged(ByVal PropertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(PropertyName))
    End Sub

#End Region

End Class

''' <summary>
''' Follows the same pattern as ShipperAddressWrapper over the consignee record. The
''' property-to-field mapping is the same except for City.
''' </summary>
Public Class ConsigneeAddressWrapper
    Implements IAddress
    Protected _source As _PConsigneeData

    Public Sub New(ByVal Source As _PConsigneeData)
        _source = Source
    End Sub

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Public Property CompanyOrName() As String Implements IAddress.CompanyOrName
        Get
            Return _source.CompanyOrName_Required
        End Get
        Set(ByVal value As String)
            If _source.CompanyOrName_Required <> value Then
                _source.CompanyOrName_Required = value
                OnPropertyChanged("CompanyOrName")
            End If
        End Set
    End Property

    Public Property ContactName() As String Implements IAddress.ContactName
        Get
            Return _source.AttentionTo
        End Get
        Set(ByVal value As String)
            If _source.AttentionTo <> value Then
                _source.AttentionTo = value
                OnPropertyChanged("ContactName")
            End If
        End Set
    End Property

    Public Property Street() As String Implements IAddress.Street
        Get
            Return _source.StreetAddress_Required
        End Get
        Set(ByVal value As String)
            If _source.StreetAddress_Required <> value Then
                _source.StreetAddress_Required = value
                OnPropertyChanged("Street")
            End If
        End Set
    End Property

    Public Property Room() As String Implements IAddress.Room
        Get
            Return _source.RoomFloorOrSuite
        End Get
        Set(ByVal value As String)
            If _source.RoomFloorOrSuite <> value Then
                _source.RoomFloorOrSuite = value
                OnPropertyChanged("Room")
            End If
        End Set
    End Property

    Public Property Department() As String Implements IAddress.Department
        Get
            Return _source.Department
        End Get
        Set(ByVal value As String)
            If _source.Department <> value Then
                _source.Department = value
                OnPropertyChanged("Department")
            End If
        End Set
    End Property

    Public Property PostalCode() As String Implements IAddress.PostalCode
        Get
            Return _source.PostalCode
        End Get
        Set(ByVal value As String)
            If _source.PostalCode <> value Then
                _source.PostalCode = value
                OnPropertyChanged("PostalCode")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Unlike the shipper wrapper, City here maps to the consignee record's City field, not
    ''' City_Required. Keep this difference in mind when copying changes between the two classes.
    ''' </summary>
    Public Property City() As String Implements IAddress.City
        Get
            Return _source.City
        End Get
        Set(ByVal value As String)
            If _source.City <> value Then
                _source.City = value
                OnPropertyChanged("City")
            End If
        End Set
    End Property

    Public Property Country() As String Implements IAddress.Country
        Get
            Return _source.CountryCode
        End Get
        Set(ByVal value As String)
            If _source.CountryCode <> value Then
                _source.CountryCode = value
                OnPropertyChanged("Country")
            End If
        End Set
    End Property

    Public Property State() As String Implements IAddress.State
        Get
            Return _source.StateProvinceCode
        End Get
        Set(ByVal value As String)
            If _source.StateProvinceCode <> value Then
                _source.StateProvinceCode = value
                OnPropertyChanged("State")
            End If
        End Set
    End Property

    Public Property Phone() As String Implements IAddress.Phone
        Get
            Return _source.PhoneNumber
        End Get
        Set(ByVal value As String)
            If _source.PhoneNumber <> value Then
                _source.PhoneNumber = value
                OnPropertyChanged("Phone")
            End If
        End Set
    End Property

    Public Property Fax() As String Implements IAddress.Fax
        Get
            Return _source.FaxNumber
        End Get
        Set(ByVal value As String)
            If _source.FaxNumber <> value Then
                _source.FaxNumber = value
                OnPropertyChanged("Fax")
            End If
        End Set
    End Property

    Public Property Email() As String Implements IAddress.Email
        Get
            Return _source.EmailAddress
        End Get
        Set(ByVal value As String)
            If _source.EmailAddress <> value Then
                _source.EmailAddress = value
                OnPropertyChanged("Email")
            End If
        End Set
    End Property

    Public Property TaxId() As String Implements IAddress.TaxId
        Get
            Return _source.TaxIDNumber
        End Get
        Set(ByVal value As String)
            If _source.TaxIDNumber <> value Then
                _source.TaxIDNumber = value
                OnPropertyChanged("TaxId")
            End If
        End Set
    End Property

#Region "INotifyPropertyChanged-Implementierung"

    ''' <summary>
    ''' The two wrappers share no base class, so this helper duplicates the shipper's, and any
    ''' change to how the event is raised must be made in both.
    ''' </summary>
    Protected Sub OnPropertyChanged(ByVal PropertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(PropertyName))
    End Sub
#End Region
End Class
