' Describes an address record whose thirteen string fields can be data-bound, since it raises
' PropertyChanged through INotifyPropertyChanged.
Imports System.ComponentModel
Public Interface IAddress
    Inherits INotifyPropertyChanged

    Property CompanyOrName() As String
    Property ContactName() As String
    Property Street() As String
    Property Room() As String
    Property Department() As String
    Property PostalCode() As String
    Property City() As String
    Property Country() As String
    Property State() As String
    ''' <summary>
    ''' Phone, fax and email are plain strings, so the interface imposes no format.
    ''' </summary>
    Property Fax() As String
    Property Phone() As String
    Property Email() As String
    Property TaxId() As String

End Interface
