Imports UPSShippingTool
#Region "CreditCardWrapper"
''' <summary>
''' Enthält Informationen über eine Kreditkarte.
''' </summary>
''' <remarks></remarks>
Public Class CreditCardWrapper
    Implements ICreditCard


#Region " Privates "
    ''' <summary>
    ''' Kapselung
    ''' </summary>
    ''' <remarks></remarks>
    Private wrappedObject As _PCreditCardContainer

    ''' <summary>
    ''' Vorgang, um eine Änderung der Werte anzuzeigen.
    ''' </summary>
    ''' <remarks></remarks>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements ICreditCard.PropertyChanged
#End Region

#Region "Propertys"
    ''' <summary>
    ''' Typ der verwendeten Kreditkarte.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property CardType() As _PCreditCardContainer.CreditCardTypes Implements ICreditCard.CardType
        Get
            ' The public name CardType maps to the container's CreditCardType_Required. The change
            ' event raises the public name.
            Return Me.wrappedObject.CreditCardType_Required
        End Get
        Set(ByVal value As _PCreditCardContainer.CreditCardTypes)
            ' Enum values are compared by value. Assigning the current type again raises no event.
            If Me.wrappedObject.CreditCardType_Required = value Then Exit Property
            Me.wrappedObject.CreditCardType_Required = value
            Me.OnPropertyChanged("CardType")
        End Set
    End Property

    ''' <summary>
    ''' Die Kreditkartennummer
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property CardNumber() As String Implements ICreditCard.CardNumber
        Get
            Return Me.wrappedObject.CreditCardNumber_Required
        End Get
        Set(ByVal value As String)
            ' VB string "=" treats Nothing and "" as equal, so replacing one with the other is not
            ' reported as a change.
            If Me.wrappedObject.CreditCardNumber_Required = value Then Exit Property
            Me.wrappedObject.CreditCardNumber_Required = value
            Me.OnPropertyChanged("CardNumber")
        End Set
    End Property

    ''' <summary>
    ''' Das Verfallsdatum spezifiziert, wann die Kreditkarte abläuft.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ExpirationDate() As Date Implements ICreditCard.ExpirationDate
        Get
            Return Me.wrappedObject.CreditCardExpirationDate_Required
        End Get
        Set(ByVal value As Date)
            ' Date equality compares the full value including time of day. A value that differs
            ' only in its time is still a change and raises the event.
            If Me.wrappedObject.CreditCardExpirationDate_Required = value Then Exit Property
            Me.wrappedObject.CreditCardExpirationDate_Required = value
            Me.OnPropertyChanged("ExpirationDate")
        End Set
    End Property

    ''' <summary>
    ''' Die Identifikationsnummer, die mit der Kreditkartennummer verknüpft ist.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property SecurityCode() As String Implements ICreditCard.SecurityCode
        Get
            Return Me.wrappedObject.CreditCardSecurityCode
        End Get
        Set(ByVal value As String)
            If Me.wrappedObject.CreditCardSecurityCode = value Then Exit Property
            Me.wrappedObject.CreditCardSecurityCode = value
            OnPropertyChanged("SecurityCode")
        End Set
    End Property
#End Region

#Region "Events"
    ''' <summary>
    ''' löst das NotifyPropertyChanged-Event aus.
    ''' </summary>
    ''' <param name="PropertyName">Eigenschaftname</param>
    ''' <remarks></remarks>
    Protected Sub OnPropertyChanged(ByVal PropertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(PropertyName))
    End Sub

#End Region

#Region " Initialisation "
    ''' <summary>
    ''' erstellt ein neues CreditCardWrapper Objekt
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New(ByVal ObjectToWrapp As _PCreditCardContainer)
        ' Only the reference is kept. PrepaidWrapper passes its container's BillShipperCreditCard
        ' here, so every edit lands directly in that container.
        Me.wrappedObject = ObjectToWrapp
    End Sub
#End Region

End Class
#End Region
