<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShipment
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
        Me.components = New System.ComponentModel.Container
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar
        Me.tbSend = New DevExpress.XtraBars.BarButtonItem
        Me.tbXML = New DevExpress.XtraBars.BarButtonItem
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.navAddressShipper = New System.Windows.Forms.TreeNode
        Me.navAddressConsignee = New System.Windows.Forms.TreeNode
        Me.navAddress = New System.Windows.Forms.TreeNode("", New System.Windows.Forms.TreeNode() {Me.navAddressShipper, Me.navAddressConsignee})
        Me.navServices = New System.Windows.Forms.TreeNode
        Me.navShipmentReferenceCode = New System.Windows.Forms.TreeNode
        Me.navPackages = New System.Windows.Forms.TreeNode
        Me.navPackageService = New System.Windows.Forms.TreeNode
        Me.navPackageCOD = New System.Windows.Forms.TreeNode
        Me.navPackage = New System.Windows.Forms.TreeNode("", New System.Windows.Forms.TreeNode() {Me.navPackageService, Me.navPackageCOD})
        Me.navShipmentCOD = New System.Windows.Forms.TreeNode
        Me.navPayment = New System.Windows.Forms.TreeNode
        Me.navEmailNotification = New System.Windows.Forms.TreeNode
        Me.navOnCallAir = New System.Windows.Forms.TreeNode
        Me.tvNavigation = New System.Windows.Forms.TreeView
        Me.pnlControl = New DevExpress.XtraEditors.PanelControl
        Me.ctlAddressShipper = New UPS4.AddressControl
        Me.ctlAddressConsignee = New UPS4.AddressConsigneeControl
        Me.ctlServices = New UPS4.ServicesControl
        Me.pnlShipmentReferenceCode = New System.Windows.Forms.Panel
        Me.grShipmentReferenceCode1 = New DevExpress.XtraEditors.GroupControl
        Me.txtShipmentReferenceCode1 = New UPS4.UPSTextEdit
        Me.grShipmentReferenceCode2 = New DevExpress.XtraEditors.GroupControl
        Me.txtShipmentReferenceCode2 = New UPS4.UPSTextEdit
        Me.ctlPackages = New UPS4.PackagesControl
        Me.ctlPackageService = New UPS4.PackageServiceControl
        Me.ctlPackageCOD = New UPS4.CashOnDeliveryControl
        Me.ctlShipmentCOD = New UPS4.CashOnDeliveryControl
        Me.ctlPayment = New UPS4.PaymentControl
        Me.ctlEmailNotification = New UPS4.EmailNotificationControl
        Me.ctlOnCallAir = New UPS4.OnCallAirControl
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grShipmentReferenceCode1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShipmentReferenceCode1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grShipmentReferenceCode2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShipmentReferenceCode2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlControl.SuspendLayout()
        Me.pnlShipmentReferenceCode.SuspendLayout()
        Me.SuspendLayout()
        '
        'BarManager1
        '
        Me.BarManager1.AllowCustomization = False
        Me.BarManager1.AllowMoveBarOnToolbar = False
        Me.BarManager1.AllowQuickCustomization = False
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.tbSend, Me.tbXML})
        Me.BarManager1.MaxItemId = 2
        '
        'Bar1
        '
        Me.Bar1.BarName = "Sendung"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbSend, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbXML, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.Text = "Sendung"
        '
        'tbSend
        '
        Me.tbSend.Caption = "tbSend"
        Me.tbSend.Glyph = My.Resources.Images16x16.box_out
        Me.tbSend.Id = 0
        Me.tbSend.Name = "tbSend"
        '
        'tbXML
        '
        Me.tbXML.Caption = "tbXML"
        Me.tbXML.Glyph = My.Resources.Images16x16.export1
        Me.tbXML.Id = 1
        Me.tbXML.Name = "tbXML"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(900, 31)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 600)
        Me.barDockControlBottom.Size = New System.Drawing.Size(900, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 31)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 569)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(900, 31)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 569)
        '
        'Navigation: die Einträge heißen wie ihre Texte in frmShipmentTranslation
        '
        Me.navAddress.Name = "navAddress"
        Me.navAddressShipper.Name = "navAddressShipper"
        Me.navAddressConsignee.Name = "navAddressConsignee"
        Me.navServices.Name = "navServices"
        Me.navShipmentReferenceCode.Name = "navShipmentReferenceCode"
        Me.navPackages.Name = "navPackages"
        Me.navPackage.Name = "navPackage"
        Me.navPackageService.Name = "navPackageService"
        Me.navPackageCOD.Name = "navPackageCOD"
        Me.navShipmentCOD.Name = "navShipmentCOD"
        Me.navPayment.Name = "navPayment"
        Me.navEmailNotification.Name = "navEmailNotification"
        Me.navOnCallAir.Name = "navOnCallAir"
        '
        'tvNavigation
        '
        Me.tvNavigation.Dock = System.Windows.Forms.DockStyle.Left
        Me.tvNavigation.HideSelection = False
        Me.tvNavigation.Location = New System.Drawing.Point(0, 31)
        Me.tvNavigation.Name = "tvNavigation"
        Me.tvNavigation.Nodes.AddRange(New System.Windows.Forms.TreeNode() {Me.navAddress, Me.navServices, Me.navShipmentReferenceCode, Me.navPackages, Me.navPackage, Me.navShipmentCOD, Me.navPayment, Me.navEmailNotification, Me.navOnCallAir})
        Me.tvNavigation.Size = New System.Drawing.Size(200, 569)
        Me.tvNavigation.TabIndex = 0
        '
        'pnlControl
        '
        Me.pnlControl.Controls.Add(Me.ctlAddressShipper)
        Me.pnlControl.Controls.Add(Me.ctlAddressConsignee)
        Me.pnlControl.Controls.Add(Me.ctlServices)
        Me.pnlControl.Controls.Add(Me.pnlShipmentReferenceCode)
        Me.pnlControl.Controls.Add(Me.ctlPackages)
        Me.pnlControl.Controls.Add(Me.ctlPackageService)
        Me.pnlControl.Controls.Add(Me.ctlPackageCOD)
        Me.pnlControl.Controls.Add(Me.ctlShipmentCOD)
        Me.pnlControl.Controls.Add(Me.ctlPayment)
        Me.pnlControl.Controls.Add(Me.ctlEmailNotification)
        Me.pnlControl.Controls.Add(Me.ctlOnCallAir)
        Me.pnlControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlControl.Location = New System.Drawing.Point(200, 31)
        Me.pnlControl.Name = "pnlControl"
        Me.pnlControl.Padding = New System.Windows.Forms.Padding(8)
        Me.pnlControl.Size = New System.Drawing.Size(700, 569)
        Me.pnlControl.TabIndex = 1
        '
        'Seiten: je Navigationseintrag eine, gezeigt wird die gewählte
        '
        Me.ctlAddressShipper.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctlAddressShipper.Name = "ctlAddressShipper"
        Me.ctlAddressShipper.Visible = False
        Me.ctlAddressConsignee.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctlAddressConsignee.Name = "ctlAddressConsignee"
        Me.ctlAddressConsignee.Visible = False
        Me.ctlServices.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctlServices.Name = "ctlServices"
        Me.ctlServices.Visible = False
        Me.ctlPackages.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctlPackages.Name = "ctlPackages"
        Me.ctlPackages.Visible = False
        Me.ctlPackageService.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctlPackageService.Name = "ctlPackageService"
        Me.ctlPackageService.Visible = False
        Me.ctlPackageCOD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctlPackageCOD.Name = "ctlPackageCOD"
        Me.ctlPackageCOD.Visible = False
        Me.ctlShipmentCOD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctlShipmentCOD.Name = "ctlShipmentCOD"
        Me.ctlShipmentCOD.Visible = False
        Me.ctlPayment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctlPayment.Name = "ctlPayment"
        Me.ctlPayment.Visible = False
        Me.ctlEmailNotification.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctlEmailNotification.Name = "ctlEmailNotification"
        Me.ctlEmailNotification.Visible = False
        Me.ctlOnCallAir.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctlOnCallAir.Name = "ctlOnCallAir"
        Me.ctlOnCallAir.Visible = False
        '
        'pnlShipmentReferenceCode
        '
        Me.pnlShipmentReferenceCode.Controls.Add(Me.grShipmentReferenceCode2)
        Me.pnlShipmentReferenceCode.Controls.Add(Me.grShipmentReferenceCode1)
        Me.pnlShipmentReferenceCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlShipmentReferenceCode.Name = "pnlShipmentReferenceCode"
        Me.pnlShipmentReferenceCode.Visible = False
        '
        'grShipmentReferenceCode1
        '
        Me.grShipmentReferenceCode1.Controls.Add(Me.txtShipmentReferenceCode1)
        Me.grShipmentReferenceCode1.Location = New System.Drawing.Point(0, 0)
        Me.grShipmentReferenceCode1.Name = "grShipmentReferenceCode1"
        Me.grShipmentReferenceCode1.Size = New System.Drawing.Size(300, 52)
        Me.grShipmentReferenceCode1.TabIndex = 0
        '
        'txtShipmentReferenceCode1
        '
        Me.txtShipmentReferenceCode1.Location = New System.Drawing.Point(6, 26)
        Me.txtShipmentReferenceCode1.Name = "txtShipmentReferenceCode1"
        Me.txtShipmentReferenceCode1.Properties.MaxLength = 35
        Me.txtShipmentReferenceCode1.Size = New System.Drawing.Size(286, 20)
        Me.txtShipmentReferenceCode1.TabIndex = 0
        '
        'grShipmentReferenceCode2
        '
        Me.grShipmentReferenceCode2.Controls.Add(Me.txtShipmentReferenceCode2)
        Me.grShipmentReferenceCode2.Location = New System.Drawing.Point(0, 60)
        Me.grShipmentReferenceCode2.Name = "grShipmentReferenceCode2"
        Me.grShipmentReferenceCode2.Size = New System.Drawing.Size(300, 52)
        Me.grShipmentReferenceCode2.TabIndex = 1
        '
        'txtShipmentReferenceCode2
        '
        Me.txtShipmentReferenceCode2.Location = New System.Drawing.Point(6, 26)
        Me.txtShipmentReferenceCode2.Name = "txtShipmentReferenceCode2"
        Me.txtShipmentReferenceCode2.Properties.MaxLength = 35
        Me.txtShipmentReferenceCode2.Size = New System.Drawing.Size(286, 20)
        Me.txtShipmentReferenceCode2.TabIndex = 0
        '
        'frmShipment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.Controls.Add(Me.pnlControl)
        Me.Controls.Add(Me.tvNavigation)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Icon = My.Resources.Images16x16.package_icon
        Me.Name = "frmShipment"
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grShipmentReferenceCode1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShipmentReferenceCode1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grShipmentReferenceCode2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShipmentReferenceCode2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlControl.ResumeLayout(False)
        Me.pnlShipmentReferenceCode.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents tbSend As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbXML As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents tvNavigation As System.Windows.Forms.TreeView
    Friend WithEvents navAddress As System.Windows.Forms.TreeNode
    Friend WithEvents navAddressShipper As System.Windows.Forms.TreeNode
    Friend WithEvents navAddressConsignee As System.Windows.Forms.TreeNode
    Friend WithEvents navServices As System.Windows.Forms.TreeNode
    Friend WithEvents navShipmentReferenceCode As System.Windows.Forms.TreeNode
    Friend WithEvents navPackages As System.Windows.Forms.TreeNode
    Friend WithEvents navPackage As System.Windows.Forms.TreeNode
    Friend WithEvents navPackageService As System.Windows.Forms.TreeNode
    Friend WithEvents navPackageCOD As System.Windows.Forms.TreeNode
    Friend WithEvents navShipmentCOD As System.Windows.Forms.TreeNode
    Friend WithEvents navPayment As System.Windows.Forms.TreeNode
    Friend WithEvents navEmailNotification As System.Windows.Forms.TreeNode
    Friend WithEvents navOnCallAir As System.Windows.Forms.TreeNode
    Friend WithEvents pnlControl As DevExpress.XtraEditors.PanelControl
    Friend WithEvents ctlAddressShipper As UPS4.AddressControl
    Friend WithEvents ctlAddressConsignee As UPS4.AddressConsigneeControl
    Friend WithEvents ctlServices As UPS4.ServicesControl
    Friend WithEvents pnlShipmentReferenceCode As System.Windows.Forms.Panel
    Friend WithEvents grShipmentReferenceCode1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtShipmentReferenceCode1 As UPS4.UPSTextEdit
    Friend WithEvents grShipmentReferenceCode2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtShipmentReferenceCode2 As UPS4.UPSTextEdit
    Friend WithEvents ctlPackages As UPS4.PackagesControl
    Friend WithEvents ctlPackageService As UPS4.PackageServiceControl
    Friend WithEvents ctlPackageCOD As UPS4.CashOnDeliveryControl
    Friend WithEvents ctlShipmentCOD As UPS4.CashOnDeliveryControl
    Friend WithEvents ctlPayment As UPS4.PaymentControl
    Friend WithEvents ctlEmailNotification As UPS4.EmailNotificationControl
    Friend WithEvents ctlOnCallAir As UPS4.OnCallAirControl
End Class
