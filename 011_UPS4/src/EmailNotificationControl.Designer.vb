<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EmailNotificationControl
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
        Me.chkNotificationActive = New DevExpress.XtraEditors.CheckEdit()
        Me.lblNotificationReason = New System.Windows.Forms.Label()
        Me.lblSubjectType = New System.Windows.Forms.Label()
        Me.txtAddress = New UPS4.UPSTextEdit()
        Me.lblAddress = New System.Windows.Forms.Label()
        Me.cmbNotificationReason = New DevExpress.XtraEditors.LookUpEdit()
        Me.cmbSubjectType = New DevExpress.XtraEditors.LookUpEdit()
        CType(Me.chkNotificationActive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNotificationReason.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSubjectType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkNotificationActive
        '
        Me.chkNotificationActive.Location = New System.Drawing.Point(0, 0)
        Me.chkNotificationActive.Name = "chkNotificationActive"
        Me.chkNotificationActive.Properties.Caption = "chkNotificationActive"
        Me.chkNotificationActive.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkNotificationActive.Size = New System.Drawing.Size(222, 18)
        Me.chkNotificationActive.TabIndex = 0
        '
        'lblNotificationReason
        '
        Me.lblNotificationReason.AutoSize = True
        Me.lblNotificationReason.Location = New System.Drawing.Point(0, 28)
        Me.lblNotificationReason.Name = "lblNotificationReason"
        Me.lblNotificationReason.Size = New System.Drawing.Size(107, 13)
        Me.lblNotificationReason.TabIndex = 1
        Me.lblNotificationReason.Text = "lblNotificationReason"
        '
        'lblSubjectType
        '
        Me.lblSubjectType.AutoSize = True
        Me.lblSubjectType.Location = New System.Drawing.Point(0, 80)
        Me.lblSubjectType.Name = "lblSubjectType"
        Me.lblSubjectType.Size = New System.Drawing.Size(77, 13)
        Me.lblSubjectType.TabIndex = 5
        Me.lblSubjectType.Text = "lblSubjectType"
        '
        'txtAddress
        '
        Me.txtAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAddress.Location = New System.Drawing.Point(112, 51)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtAddress.Properties.Appearance.Options.UseBackColor = True
        Me.txtAddress.Properties.MaxLength = 50
        Me.txtAddress.Size = New System.Drawing.Size(217, 20)
        Me.txtAddress.TabIndex = 4
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.Location = New System.Drawing.Point(0, 54)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(55, 13)
        Me.lblAddress.TabIndex = 3
        Me.lblAddress.Text = "lblAddress"
        '
        'cmbNotificationReason
        '
        Me.cmbNotificationReason.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbNotificationReason.Location = New System.Drawing.Point(112, 25)
        Me.cmbNotificationReason.Name = "cmbNotificationReason"
        Me.cmbNotificationReason.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNotificationReason.Size = New System.Drawing.Size(217, 20)
        Me.cmbNotificationReason.TabIndex = 2
        '
        'cmbSubjectType
        '
        Me.cmbSubjectType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbSubjectType.Location = New System.Drawing.Point(112, 77)
        Me.cmbSubjectType.Name = "cmbSubjectType"
        Me.cmbSubjectType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSubjectType.Size = New System.Drawing.Size(217, 20)
        Me.cmbSubjectType.TabIndex = 6
        '
        'EmailNotificationControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.cmbSubjectType)
        Me.Controls.Add(Me.cmbNotificationReason)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.lblSubjectType)
        Me.Controls.Add(Me.lblNotificationReason)
        Me.Controls.Add(Me.chkNotificationActive)
        Me.Name = "EmailNotificationControl"
        Me.Size = New System.Drawing.Size(329, 97)
        CType(Me.chkNotificationActive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNotificationReason.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSubjectType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Protected WithEvents chkNotificationActive As DevExpress.XtraEditors.CheckEdit
    Protected WithEvents lblNotificationReason As System.Windows.Forms.Label
    Protected WithEvents lblSubjectType As System.Windows.Forms.Label
    Protected WithEvents txtAddress As UPSTextEdit
    Protected WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents cmbNotificationReason As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents cmbSubjectType As DevExpress.XtraEditors.LookUpEdit

End Class
