' Holds one user's email notification preferences. They are read from a data row, edited through
' data binding, copied into a _PQVEmailNotificationContainer and written back to UPS_Benutzer.
' Each setter raises PropertyChanged only on a real change, and EmailNotificationControl listens
' for that event. _isNew chooses between INSERT and UPDATE, and only the data-reader constructor
' clears it.
Imports UPSShippingTool
Imports UPSShippingTool._PQVEmailNotificationContainer
Imports System.Data.Common
Imports Obvoza.Data
Imports Obvoza.Common

Public Class EmailNotificationSettings
    Implements IEmailNotification

    Public Sub New()
        _isNew = True
    End Sub

    ''' <summary>
    ''' Reads columns by position: 0 is the enabled flag, 1 the reason, 2 the address source, 3 the
    ''' address and 4 the subject type. The second argument to GetSaveValue sets the value type;
    ''' CByte(0) makes the flag compare as a byte, so only a stored 1 gives True.
    ''' </summary>
    Public Sub New(ByVal dr As DbDataReader)
        _isNew = True
        Me._notificationEnabled = DataProvider.GetSaveValue(dr.GetValue(0), CByte(0)) = 1
        Me._notificationReason = CType(DataProvider.GetSaveValue(dr.GetValue(1), 6), QVNotificationCodes)
        Me._addressSource = DataProvider.GetSaveValue(dr.GetValue(2), CByte(0))
        ' Address source 1 (user-defined) uses the address stored in the row; 0 (WWS) takes
        ' Benutzer.eMail and ignores the stored column.
        If Me._addressSource = 1 Then
            Me._emailAddress = DataProvider.GetSaveValue(dr.GetValue(3), String.Empty)
        Else
            Me._emailAddress = Benutzer.eMail
        End If
        Me._subjectType = CType(DataProvider.GetSaveValue(dr.GetValue(4), 0), QVSubjectCodes)
        ' Cleared only after every column has been read, so an object loaded from a row saves by
        ' UPDATE, while one made with New() saves by INSERT.
        _isNew = False
    End Sub


    Dim _isNew As Boolean


    Dim _notificationEnabled As Boolean
    Public Property NotificationEnabled() As Boolean Implements IEmailNotification.NotificationEnabled
        Get
            Return _notificationEnabled
        End Get
        Set(ByVal value As Boolean)
            If _notificationEnabled <> value Then
                _notificationEnabled = value
                OnPropertyChanged("NotificationEnabled")
            End If
        End Set
    End Property

    Dim _notificationReason As QVNotificationCodes
    Public Property NotificationReason() As QVNotificationCodes Implements IEmailNotification.NotificationReason
        Get
            Return _notificationReason
        End Get
        Set(ByVal value As QVNotificationCodes)
            If _notificationReason <> value Then
                _notificationReason = value
                OnPropertyChanged("NotificationReason")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Not part of IEmailNotification, so EmailNotificationControl never binds it. It is saved as a
    ''' byte in EmailAddressSource.
    ''' </summary>
    Dim _addressSource As Integer
    Public Property AddressSource() As Integer
        Get
            Return _addressSource
        End Get
        Set(ByVal value As Integer)
            If _addressSource <> value Then
                _addressSource = value
                OnPropertyChanged("AddressSource")
            End If
        End Set
    End Property

    Dim _emailAddress As String
    Public Property EmailAddress() As String Implements IEmailNotification.EmailAddress
        Get
            Return _emailAddress
        End Get
        Set(ByVal value As String)
            ' VB string comparison treats Nothing and an empty string as equal, so replacing
            ' Nothing with "" changes nothing and raises no event.
            If _emailAddress <> value Then
                _emailAddress = value
                OnPropertyChanged("EmailAddress")
            End If
        End Set
    End Property

    Dim _subjectType As QVSubjectCodes
    Public Property SubjectType() As QVSubjectCodes Implements IEmailNotification.SubjectType
        Get
            Return _subjectType
        End Get
        Set(ByVal value As QVSubjectCodes)
            If _subjectType <> value Then
                _subjectType = value
                OnPropertyChanged("SubjectType")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The flag is always copied. Reason, address and subject are copied only when notifications
    ''' are enabled, so a disabled setting leaves those container fields holding whatever they held
    ''' before.
    ''' </summary>
    Public Sub FillNotificationSettings(ByVal NotificationSettings As _PQVEmailNotificationContainer)
        With NotificationSettings
            .QVEmailNotificationFlag = Me.NotificationEnabled
            If Me.NotificationEnabled Then
                .QVNotificationCode = Me.NotificationReason
                .EmailAddresses_Required = Me.EmailAddress
                .EmailSubjectCode = Me.SubjectType
            End If
        End With
    End Sub

    ''' <summary>
    ''' Only builds the command, and the caller must execute it. Both branches key the row by
    ''' Benutzer.ID and size the address parameter to 100 characters.
    ''' </summary>
    Public Function CreateSaveCommand(ByVal Provider As DataProvider) As System.Data.Common.DbCommand
        Dim C As DbCommand
        C = Provider.GetCommand
        If _isNew Then
            C.CommandText = "INSERT INTO UPS_Benutzer ([WWSUserID], [EmailNotificationEnabled], [EmailNotificationReason], [EmailAddressSource], [EmailAddress], [EmailSubjectType]) VALUES (@UserId, @NotificationEnabled, @NotificationReason, @AddressSource, @EmailAddress, @SubjectType)"
            Provider.AddParameter(C, DbType.Int32, "@UserId", Benutzer.ID)
            Provider.AddParameter(C, DbType.Byte, "@NotificationEnabled", Me._notificationEnabled)
            Provider.AddParameter(C, DbType.Int32, "@NotificationReason", Me._notificationReason)
            Provider.AddParameter(C, DbType.Byte, "@AddressSource", Me._addressSource)
            Provider.AddParameter(C, DbType.String, "@EmailAddress", 100, Me._emailAddress)
            Provider.AddParameter(C, DbType.Int32, "@SubjectType", Me._subjectType)
        Else
            C.CommandText = "UPDATE UPS_Benutzer SET [EmailNotificationEnabled] = @NotificationEnabled, [EmailNotificationReason] = @NotificationReason, [EmailAddressSource] = @AddressSource, [EmailAddress] = @EmailAddress, [EmailSubjectType] = @SubjectType WHERE [WWSUserID] = @UserId"
            Provider.AddParameter(C, DbType.Byte, "@NotificationEnabled", Me._notificationEnabled)
            Provider.AddParameter(C, DbType.Int32, "@NotificationReason", Me._notificationReason)
            Provider.AddParameter(C, DbType.Byte, "@AddressSource", Me._addressSource)
            Provider.AddParameter(C, DbType.String, "@EmailAddress", 100, Me._emailAddress)
            Provider.AddParameter(C, DbType.Int32, "@SubjectType", Me._subjectType)
            Provider.AddParameter(C, DbType.Int32, "@UserId", Benutzer.ID)
        End If
        CreateSaveCommand = C
    End Function

    ''' <summary>
    ''' Raised by each property setter after a change. EmailNotificationControl turns it into
    ''' ConfigSettingsChanged.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub OnPropertyChanged(ByVal PropertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(PropertyName))
    End Sub
End Class
