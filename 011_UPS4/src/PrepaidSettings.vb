' Keeps the prepaid billing option as a configuration attribute and holds the credit card used
' with it, exposing both through IPrepaid. The card is kept in a private field, not in the
' configuration, and this object listens to its PropertyChanged event. Any card change is
' forwarded as a change of CreditCardOptions, so a listener on this object hears about the card as
' well. PaymentSettings swaps in its own card through SetCreditCardOptions.
Imports UPSShippingTool
Imports System.Configuration
#Region "PrepaidSettings "
''' <summary>
''' Informationen zur vorab bezahlten Transportmethode
''' </summary>
''' <remarks></remarks>
Public Class PrepaidSettings
    Inherits ConfigurationElement
    Implements IPrepaid

#Region " Privates "
    ''' <summary>
    ''' Kreditkartendaten
    ''' </summary>
    ''' <remarks></remarks>
    Private creditCard As CreditCardSettings
#End Region

#Region " Events "
    ''' <summary>
    ''' Raised for PrepaidType changes and, through ClientChanged, for every change on the held
    ''' card.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements IPrepaid.PropertyChanged

    ''' <summary>
    ''' löst das NotifyPropertyChanged-Event aus.
    ''' </summary>
    ''' <param name="PropertyName">Eigenschaftname</param>
    ''' <remarks></remarks>
    Protected Sub OnPropertyChanged(ByVal PropertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(PropertyName))
    End Sub

#End Region

#Region " Propertys "

    ''' <summary>
    ''' UPS Prepaid-Account-Optionen des Versenders.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <ConfigurationPropertyAttribute("prepaidType")> _
    Public Property PrepaidType() As _PPrePaidContainer.PrePaidBillingOptions Implements IPrepaid.PrepaidType
        Get
            ' The option is stored under "prepaidType" and cast back to the enum.
            Return CType(Me.Item("prepaidType"), _PPrePaidContainer.PrePaidBillingOptions)
        End Get
        Set(ByVal value As _PPrePaidContainer.PrePaidBillingOptions)
            ' An unchanged option exits before writing, so no event is raised.
            If CType(Me.Item("prepaidType"), _PPrePaidContainer.PrePaidBillingOptions) = value Then Exit Property
            Me.Item("prepaidType") = value
            Me.OnPropertyChanged("PrepaidType")
        End Set
    End Property

    ''' <summary>
    ''' Kreditkarteninformationen
    ''' </summary>
    Public ReadOnly Property CreditCardOptions As ICreditCard Implements IPrepaid.CreditCardOptions
        Get
            ' The returned card is the live object, so changes made through it raise this object's
            ' event.
            Return creditCard
        End Get
    End Property

    ''' <summary>
    ''' Only code in this assembly can replace the card, as PaymentSettings does. The argument must
    ''' not be Nothing, because AddHandler on it would raise NullReferenceException.
    ''' </summary>
    Friend Sub SetCreditCardOptions(ByVal CreditCardOptions As CreditCardSettings)
        ' Unsubscribing first stops the old card from raising events here, and passing the same
        ' card again leaves one subscription, not two.
        If Not creditCard Is Nothing Then RemoveHandler creditCard.PropertyChanged, AddressOf ClientChanged
        creditCard = CreditCardOptions
        AddHandler creditCard.PropertyChanged, AddressOf ClientChanged
    End Sub
#End Region

#Region " Initialisation "
    ''' <summary>
    ''' erstellt ein neues PrepaidSettings Objekt
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' Every instance starts with its own empty card, so CreditCardOptions is never Nothing
        ' after construction.
        creditCard = New CreditCardSettings
        AddHandler creditCard.PropertyChanged, AddressOf ClientChanged
    End Sub

    ''' <summary>
    ''' erstellt ein neues PrepaidSettings Objekt
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New(ByVal PrepaidType As _PPrePaidContainer.PrePaidBillingOptions)
        ' Runs the default constructor first so the card exists and is hooked before the option is
        ' set.
        Me.New()
        Me.PrepaidType = PrepaidType
    End Sub
#End Region

    ''' <summary>
    ''' Which card property changed is dropped; listeners only learn that CreditCardOptions changed.
    ''' </summary>
    Private Sub ClientChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs)
        OnPropertyChanged("CreditCardOptions")
    End Sub
End Class
#End Region
