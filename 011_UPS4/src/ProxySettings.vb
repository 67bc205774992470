' Holds one named proxy configuration as a configuration section, with an enabled flag, address,
' user id, password and port, each stored as an attribute. The name is the section's key. Every
' other setter compares with the stored value and raises PropertyChanged only on a real change, so
' data bindings can observe and update it without loops. The full constructor sets the name first
' and then each value.
Imports System.Configuration

Public Class ProxySettings
    Inherits ConfigurationSection
    Implements System.ComponentModel.INotifyPropertyChanged
    Public Sub New()
        MyBase.New()
    End Sub
    Public Sub New(ByVal Name As String)
        MyClass.Key = Name
    End Sub
    Public Sub New(ByVal Name As String, ProxyEnabled As Boolean, Address As String, UserId As String, Password As String, Port As Integer)
        MyClass.New(Name)
        MyClass.ProxyEnabled = ProxyEnabled
        MyClass.Address = Address
        MyClass.UserId = UserId
        MyClass.Password = Password
        MyClass.Port = Port
    End Sub
    ''' <summary>
    ''' Marked as required and as the key, so reading a section without a name attribute fails. The
    ''' setter writes directly and raises no PropertyChanged.
    ''' </summary>
    <ConfigurationProperty("name", IsRequired:=True, IsKey:=True)> Public Property Key() As String
        Get
            Return CStr(MyBase.Item("name"))
        End Get
        Set(value As String)
            MyBase.Item("name") = value
        End Set
    End Property
    ''' <summary>
    ''' Also required when the section is read from a file. An instance built in code starts at the
    ''' declared default of False.
    ''' </summary>
    <ConfigurationProperty("proxyEnabled", IsRequired:=True, DefaultValue:=False)> Public Property ProxyEnabled As Boolean
        Get
            Return CBool(MyBase.Item("proxyEnabled"))
        End Get
        Set(value As Boolean)
            If CBool(MyBase.Item("proxyEnabled")) <> value Then
                MyBase.Item("proxyEnabled") = value
                Me.OnPropertyChanged("ProxyEnabled")
            End If
        End Set
    End Property
    <ConfigurationProperty("proxyAddress")> Public Property Address As String
        Get
            Return CStr(MyBase.Item("proxyAddress"))
        End Get
        Set(value As String)
            ' VB string comparison treats Nothing and an empty string as equal, so swapping one
            ' for the other stores nothing and raises no notification.
            If CStr(MyBase.Item("proxyAddress")) <> value Then
                MyBase.Item("proxyAddress") = value
                Me.OnPropertyChanged("Address")
            End If
        End Set
    End Property
    <ConfigurationProperty("proxyId")> Public Property UserId As String
        Get
            Return CStr(MyBase.Item("proxyId"))
        End Get
        Set(value As String)
            If CStr(MyBase.Item("proxyId")) <> value Then
                MyBase.Item("proxyId") = value
                Me.OnPropertyChanged("UserId")
            End If
        End Set
    End Property
    <ConfigurationProperty("proxyPassword")> Public Property Password As String
        Get
            Return CStr(MyBase.Item("proxyPassword"))
        End Get
        Set(value As String)
            If CStr(MyBase.Item("proxyPassword")) <> value Then
                MyBase.Item("proxyPassword") = value
                Me.OnPropertyChanged("Password")
            End If
        End Set
    End Property
    <ConfigurationProperty("proxyPort")> Public Property Port As Integer
        Get
            Return CInt(MyBase.Item("proxyPort"))
        End Get
        Set(value As Integer)
            ' The compare-before-write guard matters for bound editors: the write raises
            ' PropertyChanged, and a binding that reacts by setting the same value again finds it
            ' equal and stops.
            If CInt(MyBase.Item("proxyPort")) <> value Then
                MyBase.Item("proxyPort") = value
                Me.OnPropertyChanged("Port")
            End If
        End Set
    End Property
    Public Event PropertyChanged(sender As Object, e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Protected Sub OnPropertyChanged(PropertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(PropertyName))
    End Sub
End Class
