' Adapts a _PQVEmailNotificationContainer to IEmailNotification and INotifyPropertyChanged so that
' editors can bind to it. Each of the four properties reads and writes one container field under a
' different name, and the wrapper keeps no copy of its own. A setter writes the field and raises
' PropertyChanged, using the wrapper's property name, only when the new value differs from the
' stored one, so repeated identical assignments stay silent. Changes made directly on the
' container raise nothing here.
Option Explicit On
Option Strict On

Imports UPSShippingTool._PQVEmailNotificationContainer

Public Class EmailNotificationWrapper
    Implements IEmailNotification
    Implements System.ComponentModel.INotifyPropertyChanged


    ' This class acts as a wrapper for the EmailNotification interface
    Private _source As UPSShippingTool._PQVEmailNotificationContainer

    ''' <summary>
    ''' Source is not checked for Nothing, so with Nothing the first property access throws a
    ''' NullReferenceException.
    ''' </summary>
    Public Sub New(ByVal Source As UPSShippingTool._PQVEmailNotificationContainer)
        _source = Source
    End Sub
    Public Property NotificationEnabled() As Boolean Implements IEmailNotification.NotificationEnabled
        Get
            Return _source.QVEmailNotificationFlag
        End Get
        Set(ByVal value As Boolean)
            ' Comparing first avoids redundant change events, which could otherwise cause extra
            ' binding refreshes.
            If _source.QVEmailNotificationFlag <> value Then
                _source.QVEmailNotificationFlag = value
                OnPropertyChanged("NotificationEnabled")
            End If
        End Set
    End Property
    Public Property NotificationReason() As QVNotificationCodes Implements IEmailNotification.NotificationReason
        Get
            Return _source.QVNotificationCode
        End Get
        Set(ByVal value As QVNotificationCodes)
            If _source.QVNotificationCode <> value Then
                _source.QVNotificationCode = value
                OnPropertyChanged("NotificationReason")
            End If
        End Set
    End Property
    Public Property EmailAddress() As String Implements IEmailNotification.EmailAddress
        Get
            ' The address is stored in the container's EmailAddresses_Required field.
            Return _source.EmailAddresses_Required
        End Get
        Set(ByVal value As String)
            If _source.EmailAddresses_Required <> value Then
                _source.EmailAddresses_Required = value
                OnPropertyChanged("EmailAddress")
            End If
        End Set
    End Property
    Public Property SubjectType() As QVSubjectCodes Implements IEmailNotification.SubjectType
        Get
            Return _source.EmailSubjectCode
        End Get
        Set(ByVal value As QVSubjectCodes)
            If _source.EmailSubjectCode <> value Then
                _source.EmailSubjectCode = value
                OnPropertyChanged("SubjectType")
            End If
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' RaiseEvent does nothing when no handler is attached, so the setters also work when nothing
    ''' is bound.
    ''' </summary>
    Protected Sub OnPropertyChanged(ByVal PropertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(PropertyName))
    End Sub
End Class
