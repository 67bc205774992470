' A settings version of the e-mail notification editor that also lets the user choose where the
' notification address comes from. The constructor adds two radio items (0 and 1), and
' BindControls binds the radio group's EditValue to the source's AddressSource. One handler keeps
' the address box enabled only while notification is active and item 1 is chosen.
Imports UPSShippingTool._PQVEmailNotificationContainer
Imports UPSShippingTool._PQVEmailNotificationContainer.QVSubjectCodes
Imports UPSShippingTool._PQVEmailNotificationContainer.QVNotificationCodes
Imports DevExpress.XtraEditors.Controls

Public Class EmailNotificationSettingsControl
    Inherits EmailNotificationControl

#Region " Declarations "

#End Region
#Region " Constructors "

    Public Sub New()
        MyBase.New(True)

        'this call is required by the windows form designer.
        InitializeComponent()

        'add any initialization after the initializecomponent() call.
        rgAddressSource.Properties.Items.Add(New RadioGroupItem(0, My.Resources.EmailNotificationSettingsControlTranslation.rgAddressSource_WWS_Description))
        rgAddressSource.Properties.Items.Add(New RadioGroupItem(1, My.Resources.EmailNotificationSettingsControlTranslation.rgAddressSource_UserDefined_Description))
        'moved here, in order to have the binding defined as soon as possible
        txtAddress.DataBindings.Remove(txtAddress.DataBindings("Enabled"))
        rgAddressSource.DataBindings.Add("Enabled", chkNotificationActive, "Enabled", False, DataSourceUpdateMode.OnPropertyChanged)
        LoadText()
    End Sub

#End Region
#Region " Private Functions "

    Protected Overrides Sub LoadText()
        MyBase.LoadText()
        gbAddressSource.Text = My.Resources.EmailNotificationSettingsControlTranslation.gbAddressSource_Text
    End Sub

    Protected Overrides Sub BindControls()
        MyBase.BindControls()
        Dim sourceBind As Binding
        ' The old EditValue binding must be removed before adding a new one, because WinForms
        ' rejects a second binding on the same property when BindControls runs again.
        sourceBind = rgAddressSource.DataBindings("EditValue")
        If sourceBind IsNot Nothing Then
            rgAddressSource.DataBindings.Remove(sourceBind)
        End If
        rgAddressSource.DataBindings.Add("EditValue", _Source, "AddressSource")
    End Sub

    Protected Sub AddressEnabledHandler(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        chkNotificationActive.EditValueChanged, _
        rgAddressSource.EditValueChanged
        If Not (rgAddressSource Is Nothing) AndAlso Not (rgAddressSource.EditValue Is Nothing) Then
            ' For example, checked with item 1 gives True, while unchecked or item 0 gives False.
            Dim addrSource As Boolean = chkNotificationActive.Checked AndAlso CInt(rgAddressSource.EditValue) = 1
            ' Acting only on a change means a typed address is not reset on every event.
            If addrSource <> txtAddress.Enabled Then
                txtAddress.Enabled = addrSource
                ' Leaving the user-defined choice puts Benutzer.eMail back into the address box.
                If Not addrSource Then txtAddress.EditValue = Benutzer.eMail
            End If
        End If
    End Sub

#End Region

End Class
