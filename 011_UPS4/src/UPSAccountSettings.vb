Imports System.Configuration

''' <summary>
''' UPS access data kept as the configuration section "UPSAccount": user id, password, access
''' licence number and the shipper's UPS account number. Each setter writes and notifies only
''' when the new value differs.
''' </summary>
Public Class UPSAccountSettings
    Inherits ConfigurationSection
    Implements System.ComponentModel.INotifyPropertyChanged
    Public Sub New()
        MyBase.New()
    End Sub
    <ConfigurationProperty("userId")> Public Property UserId As String
        Get
            Return CStr(MyBase.Item("userId"))
        End Get
        Set(value As String)
            If CStr(MyBase.Item("userId")) <> value Then
                MyBase.Item("userId") = value
                Me.OnPropertyChanged("UserId")
            End If
        End Set
    End Property
    <ConfigurationProperty("password")> Public Property Password As String
        Get
            Return CStr(MyBase.Item("password"))
        End Get
        Set(value As String)
            If CStr(MyBase.Item("password")) <> value Then
                MyBase.Item("password") = value
                Me.OnPropertyChanged("Password")
            End If
        End Set
    End Property
    <ConfigurationProperty("accessLicencNumber")> Public Property AccessLicencNumber As String
        Get
            Return CStr(MyBase.Item("accessLicencNumber"))
        End Get
        Set(value As String)
            If CStr(MyBase.Item("accessLicencNumber")) <> value Then
                MyBase.Item("accessLicencNumber") = value
                Me.OnPropertyChanged("AccessLicencNumber")
            End If
        End Set
    End Property
    <ConfigurationProperty("accountNumber")> Public Property AccountNumber As String
        Get
            Return CStr(MyBase.Item("accountNumber"))
        End Get
        Set(value As String)
            If CStr(MyBase.Item("accountNumber")) <> value Then
                MyBase.Item("accountNumber") = value
                Me.OnPropertyChanged("AccountNumber")
            End If
        End Set
    End Property
    Public Event PropertyChanged(sender As Object, e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Protected Sub OnPropertyChanged(PropertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(PropertyName))
    End Sub
End Class
