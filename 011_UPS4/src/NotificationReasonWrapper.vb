' Pairs a QVNotificationCodes value with a display text so the two can be passed or listed
' together; both are set once in the constructor and exposed read-only.
Option Explicit On

Imports UPSShippingTool._PQVEmailNotificationContainer
Imports UPSShippingTool

''' <summary>
''' Klasse zur Aufnahme einer "NotificationReason" mit "NotificationCode" und Beschreibung
''' </summary>
Public Class NotificationReasonWrapper
   Private _notificationCode As QVNotificationCodes
   Private _description As String

   Public Sub New(ByVal NotificationCode As QVNotificationCodes, ByVal Description As String)
       _notificationCode = NotificationCode
       _description = Description
   End Sub

   Public ReadOnly Property NotificationCode() As QVNotificationCodes
       Get
           Return _notificationCode
       End Get
   End Property

   ''' <summary>
   ''' Returns the text given to the constructor unchanged.
   ''' </summary>
   Public ReadOnly Property Descritpion() As String
       Get
           Return _description
       End Get
   End Property
End Class
