' Edits the program settings, which live in two stores: sections of the executable's
' configuration, opened once into _config and handed to the account and pickup controls, and
' entries written through the Universal4 INI calls. The constructor loads both stores and binds
' the proxy editors directly to the section object, so edits change that object. It clears
' _geändert only at the end, because filling the editors already raises their change events.
' Geändert sets the flag from every edit event, Speichern writes both stores and clears it, and
' FormClosing offers to save while it is set, cancelling the close when saving fails.
Imports System.Configuration
Imports UPSShippingTool._TransportationPaymentContainer
Imports DevExpress.XtraEditors.Controls

''' <summary>
''' Die Programmeinstellungen: UPS-Konto, Proxy, Abholung und Zahlung sind Abschnitte der .config des Programms,
''' die Vorgaben stehen in der INI (die Standard-INI von UPS4.exe ist cProgramm.INI). Speichern schreibt beides;
''' Abbrechen verwirft, nach einer Änderung erst auf Nachfrage.
''' </summary>
Public Class frmProgrammEinstellungen
    ''' <summary>
    ''' This single Configuration instance is shared by the two settings controls and by every
    ''' section returned from Abschnitt, so edits made through any of them belong to the same
    ''' object.
    ''' </summary>
    Private _config As Configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)
    Private _proxy As ProxySettings
    Private _payment As PaymentSettings
    ''' <summary>
    ''' Set by Geändert, cleared at the end of the constructor and after a successful save;
    ''' FormClosing asks only while it is True.
    ''' </summary>
    Private _geändert As Boolean

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        LoadText()
        UpsAccountSettingsControl1.LoadSettings(_config)
        PickUpSettingsControl1.LoadSettings(_config)

        ' Abschnitt returns the stored section, or registers this new one and returns it. The cast
        ' assumes a section named ProxySettings is of that type.
        _proxy = CType(Abschnitt("ProxySettings", New ProxySettings("UPS")), ProxySettings)
        ' With OnPropertyChanged, every editor change is written into _proxy at once rather than
        ' on validation, and the PropertyChanged handler added below then marks the form as
        ' changed.
        chkProxyEnabled.DataBindings.Add("EditValue", _proxy, "ProxyEnabled", False, DataSourceUpdateMode.OnPropertyChanged)
        txtProxyAddress.DataBindings.Add("EditValue", _proxy, "Address", False, DataSourceUpdateMode.OnPropertyChanged)
        txtProxyPort.DataBindings.Add("EditValue", _proxy, "Port", False, DataSourceUpdateMode.OnPropertyChanged)
        txtProxyUserId.DataBindings.Add("EditValue", _proxy, "UserId", False, DataSourceUpdateMode.OnPropertyChanged)
        txtProxyPassword.DataBindings.Add("EditValue", _proxy, "Password", False, DataSourceUpdateMode.OnPropertyChanged)
        AddHandler _proxy.PropertyChanged, AddressOf Geändert

        _payment = CType(Abschnitt("PaymentSettings", New PaymentSettings), PaymentSettings)
        ' The radio items carry enum values, so EditValue can be cast back to
        ' TransportationPaymentOptions in rgPaymentType_EditValueChanged.
        rgPaymentType.Properties.Items.Add(New RadioGroupItem(TransportationPaymentOptions.Prepaid, My.Resources.frmProgrammEinstellungenTranslation.rgPaymentType_Prepaid_Description))
        rgPaymentType.Properties.Items.Add(New RadioGroupItem(TransportationPaymentOptions.BillThirdPartyShipper, My.Resources.frmProgrammEinstellungenTranslation.rgPaymentType_BillThirdPartyShipper_Description))
        ' The EditValueChanged handler first compares the value with _payment.PaymentType, so
        ' assigning the stored value does not rerun the setter and reset the dependent payment
        ' data.
        rgPaymentType.EditValue = _payment.PaymentType

        txtFirmenname.EditValue = Universal4.FileIO.INISRead("Vorgabe", "Firmenname")
        txtPaketbezeichnung.EditValue = Universal4.FileIO.INISRead("Vorgabe", "Paketbezeichnung")
        ' Unlike the two reads above, this one passes a third argument: the XML folder under
        ' Application.StartupPath.
        txtDatenpfad.EditValue = Universal4.FileIO.INISRead("WorldShip", "XMLpfad", IO.Path.Combine(Application.StartupPath, "XML"))
        ' This must be the last step, because the assignments above fire the EditValueChanged
        ' handlers, which have already set the flag.
        _geändert = False

    End Sub

    Protected Sub LoadText()
        Me.Text = My.Resources.frmProgrammEinstellungenTranslation.frmProgrammeinstellungen_Text
        Me.tabUpsAccount.Text = My.Resources.frmProgrammEinstellungenTranslation.tabUpsAccount_Text
        Me.tabProxy.Text = My.Resources.frmProgrammEinstellungenTranslation.tabProxy_Text
        Me.tabPicUp.Text = My.Resources.frmProgrammEinstellungenTranslation.tabPicUp_Text
        Me.tabPayment.Text = My.Resources.frmProgrammEinstellungenTranslation.tabPayment_Text
        Me.tabVorgabe.Text = My.Resources.frmProgrammEinstellungenTranslation.tabVorgabe_Text
        Me.lblVorgabeFirmenname.Text = My.Resources.frmProgrammEinstellungenTranslation.lblVorgabeFirmenname_Text
        Me.lblVorgabePaketbezeichnung.Text = My.Resources.frmProgrammEinstellungenTranslation.lblVorgabePaketbezeichnung_Text
        Me.lblDatenpfad.Text = My.Resources.frmProgrammEinstellungenTranslation.lblDatenpfad_Text
        Me.cmdSave.Text = My.Resources.frmProgrammEinstellungenTranslation.cmdSave_Text
        Me.cmdCancel.Text = My.Resources.frmProgrammEinstellungenTranslation.cmdCancel_Text
    End Sub

    ''' <summary>
    ''' Der Abschnitt der .config; fehlt er, wird Neu angelegt und beim Speichern mitgeschrieben.
    ''' </summary>
    Private Function Abschnitt(ByVal Name As String, ByVal Neu As ConfigurationSection) As ConfigurationSection
        ' GetSection returns Nothing for an unknown name. Add registers Neu under that name, so
        ' the second GetSection returns the registered section and the caller always gets an
        ' object to bind to.
        If _config.GetSection(Name) Is Nothing Then _config.Sections.Add(Name, Neu)
        Return _config.GetSection(Name)
    End Function

    Private Sub rgPaymentType_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rgPaymentType.EditValueChanged
        ' Der Setter von PaymentType legt die abhängigen Elemente neu an: nur bei einem Wechsel setzen
        If _payment.PaymentType <> CType(rgPaymentType.EditValue, TransportationPaymentOptions) Then
            _payment.PaymentType = CType(rgPaymentType.EditValue, TransportationPaymentOptions)
            Geändert(sender, e)
        End If
        ' The source of the visible payment control is set on every event, not only on a change,
        ' so it always points at the current objects of _payment.
        If _payment.PaymentType = TransportationPaymentOptions.Prepaid Then
            ' die Kreditkarte des Abschnitts, nicht die leere eines neuen PrepaidSettings
            _payment.PrepaidSettings.SetCreditCardOptions(_payment.CreditCardSettings)
            PrepaidControl1.Source = _payment.PrepaidSettings
        Else
            ThirdPartyShipperBillingControl1.SetSource(_payment.BillThirdPartyShipperBillingSettings)
        End If
        ' Exactly one payment control is visible, and every option other than Prepaid shows the
        ' third-party billing control.
        PrepaidControl1.Visible = (_payment.PaymentType = TransportationPaymentOptions.Prepaid)
        ThirdPartyShipperBillingControl1.Visible = (_payment.PaymentType <> TransportationPaymentOptions.Prepaid)
    End Sub

    ''' <summary>
    ''' This is the shared handler for all edit events; it only sets the flag and never saves.
    ''' </summary>
    Private Sub Geändert(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpsAccountSettingsControl1.ConfigSettingsChanged, PickUpSettingsControl1.ConfigSettingsChanged, PrepaidControl1.PropertyChanged, ThirdPartyShipperBillingControl1.PropertyChanged, txtFirmenname.EditValueChanged, txtPaketbezeichnung.EditValueChanged, txtDatenpfad.EditValueChanged
        _geändert = True
    End Sub

    ''' <summary>
    ''' The configuration is saved before the INI writes, so if an INI write fails, the
    ''' configuration is already stored. On failure the method returns False and _geändert stays
    ''' set, so a later close asks again.
    ''' </summary>
    Private Function Speichern() As Boolean
        Try
            ' Die Steuerelemente speichern die eine Konfiguration, darin auch Proxy und Zahlung
            UpsAccountSettingsControl1.SaveSettings()
            Universal4.FileIO.INISWrite("Vorgabe", "Firmenname", txtFirmenname.EditValue)
            Universal4.FileIO.INISWrite("Vorgabe", "Paketbezeichnung", txtPaketbezeichnung.EditValue)
            Universal4.FileIO.INISWrite("WorldShip", "XMLpfad", txtDatenpfad.EditValue)
            _geändert = False
            Return True
        Catch ex As Exception
            Call Universal4.FileIO.WriteErrorLog(ex)
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' When saving fails, DialogResult stays unset and the dialog stays open with the edits.
        If Speichern() Then Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub frmProgrammEinstellungen_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Answering No closes without writing anything. After a successful cmdSave the flag is
        ' already cleared, so the close that follows does not ask.
        If _geändert AndAlso DevExpress.XtraEditors.XtraMessageBox.Show(My.Resources.frmProgrammEinstellungenTranslation.msgText, My.Resources.frmProgrammEinstellungenTranslation.msgCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            ' Cancelling the close on a failed save keeps the form and its unsaved values open.
            e.Cancel = Not Speichern()
        End If
    End Sub
End Class
