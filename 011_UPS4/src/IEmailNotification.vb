' Bindable email notification settings: an on/off flag, a QVNotificationCodes reason, the target
' address and a QVSubjectCodes subject choice.
Imports System.ComponentModel
Imports UPSShippingTool._PQVEmailNotificationContainer
Public Interface IEmailNotification
    Inherits INotifyPropertyChanged

    Property NotificationEnabled() As Boolean
    Property NotificationReason() As QVNotificationCodes
    Property EmailAddress() As String
    Property SubjectType() As QVSubjectCodes

End Interface
