' Adapts an existing _PPrePaidContainer to IPrepaid, matching the configuration-backed
' PrepaidSettings. PrepaidType reads and writes the wrapped object's billing option directly. The
' constructor wraps the container's BillShipperCreditCard in a CreditCardWrapper and listens to
' it. Each card change is forwarded as a CreditCardOptions change.
Imports UPSShippingTool
#Region "PrepaidWrapper "
''' <summary>
''' Informationen zur vorab bezahlten Transportmethode
''' </summary>
''' <remarks></remarks>
Public Class PrepaidWrapper
    Implements IPrepaid

#Region " Privates "
    ''' <summary>
    ''' Kapselung
    ''' </summary>
    ''' <remarks></remarks>
    Private wrappedObject As _PPrePaidContainer

    ''' <summary>
    ''' Kreditkartendaten
    ''' </summary>
    ''' <remarks></remarks>
    Private creditCard As CreditCardWrapper
#End Region

#Region " Events "
    ''' <summary>
    ''' Raised for PrepaidType changes and for every change forwarded from the card wrapper.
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
    Public Property PrepaidType() As _PPrePaidContainer.PrePaidBillingOptions Implements IPrepaid.PrepaidType
        Get
            ' Read straight from the wrapped container; this class keeps no copy of the option.
            Return Me.wrappedObject.PrePaidBillingOption
        End Get
        Set(ByVal value As _PPrePaidContainer.PrePaidBillingOptions)
            ' An equal option exits before writing, so no event is raised.
            If Me.wrappedObject.PrePaidBillingOption = value Then Exit Property
            Me.wrappedObject.PrePaidBillingOption = value
            Me.OnPropertyChanged("PrepaidType")
        End Set
    End Property

    ''' <summary>
    ''' Kreditkarteninformationen
    ''' </summary>
    Public ReadOnly Property CreditCardOptions As ICreditCard Implements IPrepaid.CreditCardOptions
        Get
            ' The card wrapper is created once in the constructor and never replaced.
            Return creditCard
        End Get
    End Property
#End Region

#Region " Initialisation "
    ''' <summary>
    ''' erstellt ein neues PrepaidWrapper Objekt
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New(ByVal ObjectToWrapp As _PPrePaidContainer)
        Me.wrappedObject = ObjectToWrapp
        ' The card is wrapped as it is at construction time; a card object set on the container
        ' later is not picked up.
        Me.creditCard = New CreditCardWrapper(Me.wrappedObject.BillShipperCreditCard)
        ' Subscribing here means every card setter also raises CreditCardOptions on this wrapper.
        AddHandler creditCard.PropertyChanged, AddressOf ClientChanged
    End Sub
#End Region
    Private Sub ClientChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs)
        ' The card's property name is not passed on; listeners only learn that CreditCardOptions
        ' changed.
        OnPropertyChanged("CreditCardOptions")
    End Sub
End Class
#End Region
