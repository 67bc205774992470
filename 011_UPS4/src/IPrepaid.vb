Imports System.ComponentModel
Imports UPSShippingTool._PPrePaidContainer
''' <summary>
''' Implementers must raise PropertyChanged, which PrepaidControl forwards as its own event.
''' </summary>
Public Interface IPrepaid
    Inherits INotifyPropertyChanged

    'Property type of prepaid charges to be paid
    Property PrepaidType() As PrePaidBillingOptions
    'Property to bind to credit card control
    ReadOnly Property CreditCardOptions() As ICreditCard

End Interface
