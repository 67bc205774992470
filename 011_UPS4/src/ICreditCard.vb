' Bindable credit card details; the type is a CreditCardTypes value and the expiry a full
' DateTime.
Imports System.ComponentModel
Imports UPSShippingTool._PCreditCardContainer
Public Interface ICreditCard
    Inherits INotifyPropertyChanged

    Property CardType() As CreditCardTypes
    Property CardNumber() As String
    Property ExpirationDate() As DateTime
    Property SecurityCode() As String
End Interface
