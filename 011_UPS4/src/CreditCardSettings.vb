' Stores credit card data (card type, number, expiration date and security code) as attributes of
' a configuration element and exposes it through ICreditCard. Each property reads and writes
' through the element's Item indexer under its attribute key and casts the stored object back to
' the property type. A setter compares with the stored value and, only when they differ, stores it
' and raises PropertyChanged. PaymentSettings owns one instance and hands it to PrepaidSettings,
' which listens to its PropertyChanged event and forwards changes as a change of
' CreditCardOptions. PaymentSettings also copies the four values into and out of a shipping
' transaction.
Imports UPSShippingTool
Imports System.Configuration

#Region "CreditCardSettings"
''' <summary>
''' Enthält Informationen über eine Kreditkarte.
''' </summary>
''' <remarks></remarks>
Public Class CreditCardSettings
    Inherits ConfigurationElement
    Implements ICreditCard

#Region " Events "
    ''' <summary>
    ''' PrepaidSettings subscribes here, so each change on the card also makes the owning
    ''' PrepaidSettings report CreditCardOptions as changed.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements ICreditCard.PropertyChanged

    ''' <summary>
    ''' löst das NotifyPropertyChanged-Event aus.
    ''' </summary>
    ''' <param name="PropertyName">Eigenschaftname</param>
    ''' <remarks></remarks>
    Protected Sub OnPropertyChanged(ByVal PropertyName As String)
        ' The argument is the public property name, such as "CardNumber", not the attribute key.
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(PropertyName))
    End Sub
#End Region

#Region "Propertys"

    ''' <summary>
    ''' Typ der verwendeten Kreditkarte.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <ConfigurationPropertyAttribute("cardType")> _
    Public Property CardType() As _PCreditCardContainer.CreditCardTypes Implements ICreditCard.CardType
        Get
            ' The stored object is cast back to the enum; the key "cardType" must match the
            ' attribute above.
            Return CType(Me.Item("cardType"), _PCreditCardContainer.CreditCardTypes)
        End Get
        Set(ByVal value As _PCreditCardContainer.CreditCardTypes)
            ' Equal enum values exit early, so no event and no write happen.
            If CType(Me.Item("cardType"), _PCreditCardContainer.CreditCardTypes) = value Then Exit Property
            Me.Item("cardType") = value
            ' Raised after the write, so the PrepaidSettings listener sees the new card type when
            ' it forwards the change.
            Me.OnPropertyChanged("CardType")
        End Set
    End Property

    ''' <summary>
    ''' Die Kreditkartennummer
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <ConfigurationPropertyAttribute("cardNumber")> _
    Public Property CardNumber() As String Implements ICreditCard.CardNumber
        Get
            Return CType(Me.Item("cardNumber"), String)
        End Get
        Set(ByVal value As String)
            ' Compare-write-notify, as for CardType.
            If CType(Me.Item("cardNumber"), String) = value Then Exit Property
            Me.Item("cardNumber") = value
            Me.OnPropertyChanged("CardNumber")
        End Set
    End Property

    ''' <summary>
    ''' Das Verfallsdatum spezifiziert, wann die Kreditkarte abläuft.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <ConfigurationPropertyAttribute("expirationDate")> _
    Public Property ExpirationDate() As Date Implements ICreditCard.ExpirationDate
        Get
            ' CType unboxes the stored Date; the comparison below is on the full Date value,
            ' including the time part.
            Return CType(Me.Item("expirationDate"), Date)
        End Get
        Set(ByVal value As Date)
            ' A date equal to the stored one, down to the time part, is treated as unchanged.
            If CType(Me.Item("expirationDate"), Date) = value Then Exit Property
            Me.Item("expirationDate") = value
            Me.OnPropertyChanged("ExpirationDate")
        End Set
    End Property

    ''' <summary>
    ''' Die Identifikationsnummer, die mit der Kreditkartennummer verknüpft ist.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <ConfigurationPropertyAttribute("securityCode")> _
    Public Property SecurityCode() As String Implements ICreditCard.SecurityCode
        Get
            Return CType(Me.Item("securityCode"), String)
        End Get
        Set(ByVal value As String)
            ' Compare-write-notify, as for the other card fields.
            If CType(Me.Item("securityCode"), String) = value Then Exit Property
            Me.Item("securityCode") = value
            ' Called without Me but the same method, so listeners learn of security code changes
            ' like the others.
            OnPropertyChanged("SecurityCode")
        End Set
    End Property

#End Region

#Region " Initialisation "
    ''' <summary>
    ''' erstellt ein neues CreditCardSettings Objekt
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' erstellt ein neues CreditCardSettings Objekt
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New(ByVal CardType As _PCreditCardContainer.CreditCardTypes, ByVal CardNumber As String, ByVal ExpirationDate As Date, ByVal SecurityCode As String)
        ' Assigning through the setters stores each value under its attribute key; no listeners
        ' exist yet, so no one receives these events.
        Me.CardType = CardType
        Me.CardNumber = CardNumber
        Me.ExpirationDate = ExpirationDate
        ' The security code is set last, but the order has no effect because each setter touches
        ' only its own key.
        Me.SecurityCode = SecurityCode
    End Sub
#End Region

End Class
#End Region
