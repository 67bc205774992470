' Shows one email notification setting for editing. A check box turns notifications on, and the
' reason list, subject list and address box are enabled only while it is checked. Assigning Source
' binds each editor's EditValue two-way to an IEmailNotification object and forwards its changes
' as ConfigSettingsChanged. The lookup columns and Enabled bindings are set up once in the
' constructor, and BindControls later swaps only the EditValue bindings.
Imports DevExpress.XtraEditors.Controls
Imports UPS4.My.Resources

Public Class EmailNotificationControl

    Public Sub New()
        Me.New(False)
    End Sub

    ''' <summary>
    ''' Passing True skips LoadText and leaves the captions as they are. The lookup lists are filled
    ''' either way.
    ''' </summary>
    Protected Sub New(ByVal OnlyInitzialisation As Boolean)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.cmbNotificationReason.Properties.Columns.Add(New LookUpColumnInfo("Descritpion"))
        ' The column field name matches the DisplayMember set in LoadNotificationCodes and
        ' LoadSubjectCodes, so each list shows the items' Descritpion property.
        Me.cmbSubjectType.Properties.Columns.Add(New LookUpColumnInfo("Descritpion"))
        ' Enabled of these three editors follows chkNotificationActive.Checked. The address box's
        ' binding never writes back to the check box. These bindings survive every change of
        ' Source.
        Me.cmbNotificationReason.DataBindings.Add("Enabled", Me.chkNotificationActive, "Checked", False, DataSourceUpdateMode.OnPropertyChanged)
        Me.txtAddress.DataBindings.Add("Enabled", Me.chkNotificationActive, "Checked", False, DataSourceUpdateMode.Never)
        Me.cmbSubjectType.DataBindings.Add("Enabled", Me.chkNotificationActive, "Checked", False, DataSourceUpdateMode.OnPropertyChanged)
        If OnlyInitzialisation = False Then
            Me.LoadText()
        End If
        Me.LoadNotificationCodes()
        Me.LoadSubjectCodes()
    End Sub

    Protected Overridable Sub LoadText()
        Me.chkNotificationActive.Text = EmailNotificationControlTranslation.chkNotificationActive_Text
        Me.lblNotificationReason.Text = EmailNotificationControlTranslation.lblNotificationReason_Text
        Me.lblAddress.Text = EmailNotificationControlTranslation.lblAddress_Text
        Me.lblSubjectType.Text = EmailNotificationControlTranslation.lblSubjectType_Text
    End Sub

    ''' <summary>
    ''' Items in modMain.NotificationReasons must expose Descritpion and NotificationCode
    ''' properties. The selected NotificationCode becomes the EditValue that is written to the
    ''' source's NotificationReason.
    ''' </summary>
    Private Sub LoadNotificationCodes()
        Me.cmbNotificationReason.Properties.DisplayMember = "Descritpion"
        Me.cmbNotificationReason.Properties.ValueMember = "NotificationCode"
        Me.cmbNotificationReason.Properties.DataSource = modMain.NotificationReasons
    End Sub

    Private Sub LoadSubjectCodes()
        Me.cmbSubjectType.Properties.DisplayMember = "Descritpion"
        Me.cmbSubjectType.Properties.ValueMember = "SubjectCode"
        Me.cmbSubjectType.Properties.DataSource = modMain.SubjectCodes
    End Sub

    Protected _source As IEmailNotification
    Public Property Source() As IEmailNotification
        Get
            Return _source
        End Get
        Set(ByVal value As IEmailNotification)
            ' Assigning the same object again does nothing, so the handler is never attached
            ' twice. The old source is detached first, so its later changes no longer raise
            ' ConfigSettingsChanged.
            If value IsNot _source Then
                If _source IsNot Nothing Then
                    RemoveHandler _source.PropertyChanged, AddressOf Me.ChangeNotifier
                End If

                _source = value
                Me.BindControls()
                AddHandler _source.PropertyChanged, AddressOf Me.ChangeNotifier
            End If
        End Set
    End Property

    ''' <summary>
    ''' chkNotificationActive has no other bindings, so clearing all of them is enough. The other
    ''' three editors keep their Enabled binding, so only their EditValue binding is looked up and
    ''' removed before they are rebound to the new source.
    ''' </summary>
    Protected Overridable Sub BindControls()
        Dim b As Binding
        Me.chkNotificationActive.DataBindings.Clear()
        Me.chkNotificationActive.DataBindings.Add("EditValue", _source, "NotificationEnabled", False, DataSourceUpdateMode.OnPropertyChanged)
        b = Me.cmbNotificationReason.DataBindings("EditValue")
        If b IsNot Nothing Then
            Me.cmbNotificationReason.DataBindings.Remove(b)
        End If
        Me.cmbNotificationReason.DataBindings.Add("EditValue", _source, "NotificationReason", False, DataSourceUpdateMode.OnPropertyChanged)
        b = Me.txtAddress.DataBindings("EditValue")
        If b IsNot Nothing Then
            Me.txtAddress.DataBindings.Remove(b)
        End If
        Me.txtAddress.DataBindings.Add("EditValue", _source, "EmailAddress", False, DataSourceUpdateMode.OnPropertyChanged)
        b = Me.cmbSubjectType.DataBindings("EditValue")
        If b IsNot Nothing Then
            Me.cmbSubjectType.DataBindings.Remove(b)
        End If
        Me.cmbSubjectType.DataBindings.Add("EditValue", _source, "SubjectType", False, DataSourceUpdateMode.OnPropertyChanged)
    End Sub

    Public Event ConfigSettingsChanged As EventHandler
    Protected Sub OnConfigSettingsChanged()
        RaiseEvent ConfigSettingsChanged(Me, New EventArgs())
    End Sub

    ''' <summary>
    ''' Every property change of the source is forwarded, whatever the property's name.
    ''' </summary>
    Protected Sub ChangeNotifier(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs)
        Me.OnConfigSettingsChanged()
    End Sub
End Class
