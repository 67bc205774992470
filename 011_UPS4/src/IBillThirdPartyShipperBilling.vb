' Third-party billing data (account number, postal code, country code) exposed with change
' notification for binding.
Imports System.ComponentModel
Public Interface IBillThirdPartyShipperBilling
    Inherits INotifyPropertyChanged

    Property UPSAccountNumber() As String
    Property PostalCode() As String
    Property CountryCode() As String

End Interface
