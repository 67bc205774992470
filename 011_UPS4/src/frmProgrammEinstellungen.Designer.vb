<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProgrammEinstellungen
    Inherits DevExpress.XtraEditors.XtraForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tabControl = New System.Windows.Forms.TabControl
        Me.tabUpsAccount = New System.Windows.Forms.TabPage
        Me.UpsAccountSettingsControl1 = New UPS4.UPSAccountSettingsControl
        Me.tabProxy = New System.Windows.Forms.TabPage
        Me.chkProxyEnabled = New DevExpress.XtraEditors.CheckEdit
        Me.lblProxyAddress = New System.Windows.Forms.Label
        Me.txtProxyAddress = New DevExpress.XtraEditors.TextEdit
        Me.lblProxyPort = New System.Windows.Forms.Label
        Me.txtProxyPort = New DevExpress.XtraEditors.TextEdit
        Me.lblProxyUserId = New System.Windows.Forms.Label
        Me.txtProxyUserId = New DevExpress.XtraEditors.TextEdit
        Me.lblProxyPassword = New System.Windows.Forms.Label
        Me.txtProxyPassword = New DevExpress.XtraEditors.TextEdit
        Me.tabPicUp = New System.Windows.Forms.TabPage
        Me.PickUpSettingsControl1 = New UPS4.PickUpSettingsControl
        Me.tabPayment = New System.Windows.Forms.TabPage
        Me.rgPaymentType = New DevExpress.XtraEditors.RadioGroup
        Me.PrepaidControl1 = New UPS4.PrepaidControl
        Me.ThirdPartyShipperBillingControl1 = New UPS4.ThirdPartyShipperBillingControl
        Me.tabVorgabe = New System.Windows.Forms.TabPage
        Me.lblVorgabeFirmenname = New System.Windows.Forms.Label
        Me.txtFirmenname = New UPS4.UPSTextEdit
        Me.lblVorgabePaketbezeichnung = New System.Windows.Forms.Label
        Me.txtPaketbezeichnung = New UPS4.UPSTextEdit
        Me.lblDatenpfad = New System.Windows.Forms.Label
        Me.txtDatenpfad = New DevExpress.XtraEditors.TextEdit
        Me.cmdSave = New DevExpress.XtraEditors.SimpleButton
        Me.cmdCancel = New DevExpress.XtraEditors.SimpleButton
        Me.tabControl.SuspendLayout()
        Me.tabUpsAccount.SuspendLayout()
        Me.tabProxy.SuspendLayout()
        Me.tabPicUp.SuspendLayout()
        Me.tabPayment.SuspendLayout()
        Me.tabVorgabe.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabControl
        '
        Me.tabControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabControl.Controls.Add(Me.tabUpsAccount)
        Me.tabControl.Controls.Add(Me.tabProxy)
        Me.tabControl.Controls.Add(Me.tabPicUp)
        Me.tabControl.Controls.Add(Me.tabPayment)
        Me.tabControl.Controls.Add(Me.tabVorgabe)
        Me.tabControl.Location = New System.Drawing.Point(12, 12)
        Me.tabControl.Name = "tabControl"
        Me.tabControl.SelectedIndex = 0
        Me.tabControl.Size = New System.Drawing.Size(430, 240)
        Me.tabControl.TabIndex = 0
        '
        'tabUpsAccount
        '
        Me.tabUpsAccount.Controls.Add(Me.UpsAccountSettingsControl1)
        Me.tabUpsAccount.Name = "tabUpsAccount"
        Me.tabUpsAccount.Padding = New System.Windows.Forms.Padding(8)
        '
        'UpsAccountSettingsControl1
        '
        Me.UpsAccountSettingsControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UpsAccountSettingsControl1.Name = "UpsAccountSettingsControl1"
        Me.UpsAccountSettingsControl1.Size = New System.Drawing.Size(395, 110)
        Me.UpsAccountSettingsControl1.TabIndex = 0
        '
        'tabProxy
        '
        Me.tabProxy.Controls.Add(Me.chkProxyEnabled)
        Me.tabProxy.Controls.Add(Me.lblProxyAddress)
        Me.tabProxy.Controls.Add(Me.txtProxyAddress)
        Me.tabProxy.Controls.Add(Me.lblProxyPort)
        Me.tabProxy.Controls.Add(Me.txtProxyPort)
        Me.tabProxy.Controls.Add(Me.lblProxyUserId)
        Me.tabProxy.Controls.Add(Me.txtProxyUserId)
        Me.tabProxy.Controls.Add(Me.lblProxyPassword)
        Me.tabProxy.Controls.Add(Me.txtProxyPassword)
        Me.tabProxy.Name = "tabProxy"
        '
        'chkProxyEnabled
        '
        Me.chkProxyEnabled.Location = New System.Drawing.Point(8, 8)
        Me.chkProxyEnabled.Name = "chkProxyEnabled"
        Me.chkProxyEnabled.Size = New System.Drawing.Size(200, 19)
        Me.chkProxyEnabled.TabIndex = 0
        Me.chkProxyEnabled.Text = "Proxy verwenden"
        '
        'lblProxyAddress
        '
        Me.lblProxyAddress.AutoSize = True
        Me.lblProxyAddress.Location = New System.Drawing.Point(8, 39)
        Me.lblProxyAddress.Name = "lblProxyAddress"
        Me.lblProxyAddress.Text = "Adresse"
        '
        'txtProxyAddress
        '
        Me.txtProxyAddress.Location = New System.Drawing.Point(120, 36)
        Me.txtProxyAddress.Name = "txtProxyAddress"
        Me.txtProxyAddress.Size = New System.Drawing.Size(283, 20)
        Me.txtProxyAddress.TabIndex = 1
        '
        'lblProxyPort
        '
        Me.lblProxyPort.AutoSize = True
        Me.lblProxyPort.Location = New System.Drawing.Point(8, 65)
        Me.lblProxyPort.Name = "lblProxyPort"
        Me.lblProxyPort.Text = "Port"
        '
        'txtProxyPort
        '
        Me.txtProxyPort.Location = New System.Drawing.Point(120, 62)
        Me.txtProxyPort.Name = "txtProxyPort"
        Me.txtProxyPort.Size = New System.Drawing.Size(80, 20)
        Me.txtProxyPort.TabIndex = 2
        '
        'lblProxyUserId
        '
        Me.lblProxyUserId.AutoSize = True
        Me.lblProxyUserId.Location = New System.Drawing.Point(8, 91)
        Me.lblProxyUserId.Name = "lblProxyUserId"
        Me.lblProxyUserId.Text = "Benutzer"
        '
        'txtProxyUserId
        '
        Me.txtProxyUserId.Location = New System.Drawing.Point(120, 88)
        Me.txtProxyUserId.Name = "txtProxyUserId"
        Me.txtProxyUserId.Size = New System.Drawing.Size(283, 20)
        Me.txtProxyUserId.TabIndex = 3
        '
        'lblProxyPassword
        '
        Me.lblProxyPassword.AutoSize = True
        Me.lblProxyPassword.Location = New System.Drawing.Point(8, 117)
        Me.lblProxyPassword.Name = "lblProxyPassword"
        Me.lblProxyPassword.Text = "Kennwort"
        '
        'txtProxyPassword
        '
        Me.txtProxyPassword.Location = New System.Drawing.Point(120, 114)
        Me.txtProxyPassword.Name = "txtProxyPassword"
        Me.txtProxyPassword.Size = New System.Drawing.Size(283, 20)
        Me.txtProxyPassword.TabIndex = 4
        '
        'tabPicUp
        '
        Me.tabPicUp.Controls.Add(Me.PickUpSettingsControl1)
        Me.tabPicUp.Name = "tabPicUp"
        Me.tabPicUp.Padding = New System.Windows.Forms.Padding(8)
        '
        'PickUpSettingsControl1
        '
        Me.PickUpSettingsControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PickUpSettingsControl1.Name = "PickUpSettingsControl1"
        Me.PickUpSettingsControl1.Size = New System.Drawing.Size(386, 93)
        Me.PickUpSettingsControl1.TabIndex = 0
        '
        'tabPayment
        '
        Me.tabPayment.Controls.Add(Me.PrepaidControl1)
        Me.tabPayment.Controls.Add(Me.ThirdPartyShipperBillingControl1)
        Me.tabPayment.Controls.Add(Me.rgPaymentType)
        Me.tabPayment.Name = "tabPayment"
        Me.tabPayment.Padding = New System.Windows.Forms.Padding(8)
        '
        'rgPaymentType
        '
        Me.rgPaymentType.Dock = System.Windows.Forms.DockStyle.Top
        Me.rgPaymentType.Name = "rgPaymentType"
        Me.rgPaymentType.Size = New System.Drawing.Size(395, 28)
        Me.rgPaymentType.TabIndex = 0
        '
        'PrepaidControl1
        '
        Me.PrepaidControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PrepaidControl1.Name = "PrepaidControl1"
        Me.PrepaidControl1.Size = New System.Drawing.Size(390, 150)
        Me.PrepaidControl1.TabIndex = 1
        '
        'ThirdPartyShipperBillingControl1
        '
        Me.ThirdPartyShipperBillingControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ThirdPartyShipperBillingControl1.Name = "ThirdPartyShipperBillingControl1"
        Me.ThirdPartyShipperBillingControl1.Size = New System.Drawing.Size(408, 73)
        Me.ThirdPartyShipperBillingControl1.TabIndex = 2
        '
        'tabVorgabe
        '
        Me.tabVorgabe.Controls.Add(Me.lblVorgabeFirmenname)
        Me.tabVorgabe.Controls.Add(Me.txtFirmenname)
        Me.tabVorgabe.Controls.Add(Me.lblVorgabePaketbezeichnung)
        Me.tabVorgabe.Controls.Add(Me.txtPaketbezeichnung)
        Me.tabVorgabe.Controls.Add(Me.lblDatenpfad)
        Me.tabVorgabe.Controls.Add(Me.txtDatenpfad)
        Me.tabVorgabe.Name = "tabVorgabe"
        '
        'lblVorgabeFirmenname
        '
        Me.lblVorgabeFirmenname.AutoSize = True
        Me.lblVorgabeFirmenname.Location = New System.Drawing.Point(8, 11)
        Me.lblVorgabeFirmenname.Name = "lblVorgabeFirmenname"
        '
        'txtFirmenname
        '
        Me.txtFirmenname.Location = New System.Drawing.Point(120, 8)
        Me.txtFirmenname.Name = "txtFirmenname"
        Me.txtFirmenname.Size = New System.Drawing.Size(283, 20)
        Me.txtFirmenname.TabIndex = 0
        '
        'lblVorgabePaketbezeichnung
        '
        Me.lblVorgabePaketbezeichnung.AutoSize = True
        Me.lblVorgabePaketbezeichnung.Location = New System.Drawing.Point(8, 37)
        Me.lblVorgabePaketbezeichnung.Name = "lblVorgabePaketbezeichnung"
        '
        'txtPaketbezeichnung
        '
        Me.txtPaketbezeichnung.Location = New System.Drawing.Point(120, 34)
        Me.txtPaketbezeichnung.Name = "txtPaketbezeichnung"
        Me.txtPaketbezeichnung.Size = New System.Drawing.Size(283, 20)
        Me.txtPaketbezeichnung.TabIndex = 1
        '
        'lblDatenpfad
        '
        Me.lblDatenpfad.AutoSize = True
        Me.lblDatenpfad.Location = New System.Drawing.Point(8, 63)
        Me.lblDatenpfad.Name = "lblDatenpfad"
        '
        'txtDatenpfad
        '
        Me.txtDatenpfad.Location = New System.Drawing.Point(120, 60)
        Me.txtDatenpfad.Name = "txtDatenpfad"
        Me.txtDatenpfad.Size = New System.Drawing.Size(283, 20)
        Me.txtDatenpfad.TabIndex = 2
        '
        'cmdSave
        '
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.Image = My.Resources.Images24x24.disk_blue
        Me.cmdSave.Location = New System.Drawing.Point(228, 262)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(104, 48)
        Me.cmdSave.TabIndex = 1
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Image = My.Resources.Images24x24.delete
        Me.cmdCancel.Location = New System.Drawing.Point(338, 262)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(104, 48)
        Me.cmdCancel.TabIndex = 2
        '
        'frmProgrammEinstellungen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(454, 322)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.tabControl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmProgrammEinstellungen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.tabControl.ResumeLayout(False)
        Me.tabUpsAccount.ResumeLayout(False)
        Me.tabProxy.ResumeLayout(False)
        Me.tabProxy.PerformLayout()
        Me.tabPicUp.ResumeLayout(False)
        Me.tabPayment.ResumeLayout(False)
        Me.tabVorgabe.ResumeLayout(False)
        Me.tabVorgabe.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabControl As System.Windows.Forms.TabControl
    Friend WithEvents tabUpsAccount As System.Windows.Forms.TabPage
    Friend WithEvents UpsAccountSettingsControl1 As UPS4.UPSAccountSettingsControl
    Friend WithEvents tabProxy As System.Windows.Forms.TabPage
    Friend WithEvents chkProxyEnabled As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lblProxyAddress As System.Windows.Forms.Label
    Friend WithEvents txtProxyAddress As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblProxyPort As System.Windows.Forms.Label
    Friend WithEvents txtProxyPort As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblProxyUserId As System.Windows.Forms.Label
    Friend WithEvents txtProxyUserId As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblProxyPassword As System.Windows.Forms.Label
    Friend WithEvents txtProxyPassword As DevExpress.XtraEditors.TextEdit
    Friend WithEvents tabPicUp As System.Windows.Forms.TabPage
    Friend WithEvents PickUpSettingsControl1 As UPS4.PickUpSettingsControl
    Friend WithEvents tabPayment As System.Windows.Forms.TabPage
    Friend WithEvents rgPaymentType As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents PrepaidControl1 As UPS4.PrepaidControl
    Friend WithEvents ThirdPartyShipperBillingControl1 As UPS4.ThirdPartyShipperBillingControl
    Friend WithEvents tabVorgabe As System.Windows.Forms.TabPage
    Friend WithEvents lblVorgabeFirmenname As System.Windows.Forms.Label
    Friend WithEvents txtFirmenname As UPS4.UPSTextEdit
    Friend WithEvents lblVorgabePaketbezeichnung As System.Windows.Forms.Label
    Friend WithEvents txtPaketbezeichnung As UPS4.UPSTextEdit
    Friend WithEvents lblDatenpfad As System.Windows.Forms.Label
    Friend WithEvents txtDatenpfad As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmdSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdCancel As DevExpress.XtraEditors.SimpleButton
End Class
