<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ServicesControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblService = New System.Windows.Forms.Label()
        Me.cmbService = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.chkSaturdayDelivery = New DevExpress.XtraEditors.CheckEdit()
        Me.lblReferenceNumber1 = New System.Windows.Forms.Label()
        Me.lblReferenceNumber2 = New System.Windows.Forms.Label()
        Me.txtReferenceNumber2 = New UPS4.UPSTextEdit()
        Me.txtReferenceNumber1 = New UPS4.UPSTextEdit()
        Me.txtShipmentDescription = New UPS4.UPSTextEdit()
        Me.lblShipmentDescription = New System.Windows.Forms.Label()
        CType(Me.cmbService.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSaturdayDelivery.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReferenceNumber2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReferenceNumber1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShipmentDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblService
        '
        Me.lblService.AutoSize = True
        Me.lblService.Location = New System.Drawing.Point(0, 3)
        Me.lblService.Name = "lblService"
        Me.lblService.Size = New System.Drawing.Size(53, 13)
        Me.lblService.TabIndex = 0
        Me.lblService.Text = "lblService"
        '
        'cmbService
        '
        Me.cmbService.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbService.Location = New System.Drawing.Point(120, 0)
        Me.cmbService.Name = "cmbService"
        Me.cmbService.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbService.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbService.Size = New System.Drawing.Size(190, 20)
        Me.cmbService.TabIndex = 1
        '
        'chkSaturdayDelivery
        '
        Me.chkSaturdayDelivery.Enabled = False
        Me.chkSaturdayDelivery.Location = New System.Drawing.Point(0, 26)
        Me.chkSaturdayDelivery.Name = "chkSaturdayDelivery"
        Me.chkSaturdayDelivery.Properties.Caption = "chkSaturdayDelivery"
        Me.chkSaturdayDelivery.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkSaturdayDelivery.Size = New System.Drawing.Size(222, 19)
        Me.chkSaturdayDelivery.TabIndex = 2
        '
        'lblReferenceNumber1
        '
        Me.lblReferenceNumber1.AutoSize = True
        Me.lblReferenceNumber1.Location = New System.Drawing.Point(0, 56)
        Me.lblReferenceNumber1.Name = "lblReferenceNumber1"
        Me.lblReferenceNumber1.Size = New System.Drawing.Size(131, 13)
        Me.lblReferenceNumber1.TabIndex = 4
        Me.lblReferenceNumber1.Text = "lblReferenceNumberValue"
        '
        'lblReferenceNumber2
        '
        Me.lblReferenceNumber2.AutoSize = True
        Me.lblReferenceNumber2.Location = New System.Drawing.Point(0, 84)
        Me.lblReferenceNumber2.Name = "lblReferenceNumber2"
        Me.lblReferenceNumber2.Size = New System.Drawing.Size(131, 13)
        Me.lblReferenceNumber2.TabIndex = 6
        Me.lblReferenceNumber2.Text = "lblReferenceNumberValue"
        '
        'txtReferenceNumber2
        '
        Me.txtReferenceNumber2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtReferenceNumber2.Location = New System.Drawing.Point(120, 80)
        Me.txtReferenceNumber2.Name = "txtReferenceNumber2"
        Me.txtReferenceNumber2.Properties.MaxLength = 35
        Me.txtReferenceNumber2.Size = New System.Drawing.Size(190, 20)
        Me.txtReferenceNumber2.TabIndex = 7
        '
        'txtReferenceNumber1
        '
        Me.txtReferenceNumber1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtReferenceNumber1.Location = New System.Drawing.Point(120, 52)
        Me.txtReferenceNumber1.Name = "txtReferenceNumber1"
        Me.txtReferenceNumber1.Properties.MaxLength = 35
        Me.txtReferenceNumber1.Size = New System.Drawing.Size(190, 20)
        Me.txtReferenceNumber1.TabIndex = 5
        '
        'txtShipmentDescription
        '
        Me.txtShipmentDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtShipmentDescription.Location = New System.Drawing.Point(120, 107)
        Me.txtShipmentDescription.Name = "txtShipmentDescription"
        Me.txtShipmentDescription.Properties.MaxLength = 100
        Me.txtShipmentDescription.Size = New System.Drawing.Size(190, 20)
        Me.txtShipmentDescription.TabIndex = 9
        '
        'lblShipmentDescription
        '
        Me.lblShipmentDescription.AutoSize = True
        Me.lblShipmentDescription.Location = New System.Drawing.Point(0, 111)
        Me.lblShipmentDescription.Name = "lblShipmentDescription"
        Me.lblShipmentDescription.Size = New System.Drawing.Size(114, 13)
        Me.lblShipmentDescription.TabIndex = 8
        Me.lblShipmentDescription.Text = "lblShipmentDescription"
        '
        'ServicesControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.txtShipmentDescription)
        Me.Controls.Add(Me.lblShipmentDescription)
        Me.Controls.Add(Me.txtReferenceNumber2)
        Me.Controls.Add(Me.lblReferenceNumber2)
        Me.Controls.Add(Me.txtReferenceNumber1)
        Me.Controls.Add(Me.lblReferenceNumber1)
        Me.Controls.Add(Me.chkSaturdayDelivery)
        Me.Controls.Add(Me.cmbService)
        Me.Controls.Add(Me.lblService)
        Me.Name = "ServicesControl"
        Me.Size = New System.Drawing.Size(310, 130)
        CType(Me.cmbService.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSaturdayDelivery.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReferenceNumber2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReferenceNumber1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShipmentDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblService As System.Windows.Forms.Label
    Friend WithEvents cmbService As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chkSaturdayDelivery As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtReferenceNumber1 As UPS4.UPSTextEdit
    Friend WithEvents lblReferenceNumber1 As System.Windows.Forms.Label
    Friend WithEvents txtReferenceNumber2 As UPS4.UPSTextEdit
    Friend WithEvents lblReferenceNumber2 As System.Windows.Forms.Label
    Friend WithEvents txtShipmentDescription As UPS4.UPSTextEdit
    Friend WithEvents lblShipmentDescription As System.Windows.Forms.Label

End Class
