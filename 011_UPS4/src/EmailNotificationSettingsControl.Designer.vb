Imports DevExpress.XtraEditors.Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EmailNotificationSettingsControl
    Inherits UPS4.EmailNotificationControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.gbAddressSource = New DevExpress.XtraEditors.GroupControl()
        Me.rgAddressSource = New DevExpress.XtraEditors.RadioGroup()
        CType(Me.chkNotificationActive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNotificationReason.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSubjectType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gbAddressSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbAddressSource.SuspendLayout()
        CType(Me.rgAddressSource.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblSubjectType
        '
        Me.lblSubjectType.Location = New System.Drawing.Point(0, 142)
        '
        'cmbSubjectType
        '
        Me.cmbSubjectType.Location = New System.Drawing.Point(112, 139)
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(107, 56)
        Me.txtAddress.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtAddress.Properties.Appearance.Options.UseBackColor = True
        '
        'lblAddress
        '
        Me.lblAddress.Location = New System.Drawing.Point(5, 59)
        '
        'gbAddressSource
        '
        Me.gbAddressSource.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbAddressSource.Controls.Add(Me.rgAddressSource)
        Me.gbAddressSource.Controls.Add(Me.txtAddress)
        Me.gbAddressSource.Controls.Add(Me.lblAddress)
        Me.gbAddressSource.Location = New System.Drawing.Point(0, 51)
        Me.gbAddressSource.Name = "gbAddressSource"
        Me.gbAddressSource.Size = New System.Drawing.Size(384, 82)
        Me.gbAddressSource.TabIndex = 10
        Me.gbAddressSource.Text = "gbAddressSource"
        Me.gbAddressSource.Controls.SetChildIndex(Me.lblAddress, 0)
        Me.gbAddressSource.Controls.SetChildIndex(Me.txtAddress, 0)
        Me.gbAddressSource.Controls.SetChildIndex(Me.rgAddressSource, 0)
        '
        'rgAddressSource
        '
        Me.rgAddressSource.Location = New System.Drawing.Point(5, 23)
        Me.rgAddressSource.Name = "rgAddressSource"
        Me.rgAddressSource.Size = New System.Drawing.Size(319, 27)
        Me.rgAddressSource.TabIndex = 0
        '
        'EmailNotificationSettingsControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.gbAddressSource)
        Me.Name = "EmailNotificationSettingsControl"
        Me.Size = New System.Drawing.Size(384, 159)
        Me.Controls.SetChildIndex(Me.lblSubjectType, 0)
        Me.Controls.SetChildIndex(Me.cmbSubjectType, 0)
        Me.Controls.SetChildIndex(Me.gbAddressSource, 0)
        Me.Controls.SetChildIndex(Me.chkNotificationActive, 0)
        Me.Controls.SetChildIndex(Me.lblNotificationReason, 0)
        Me.Controls.SetChildIndex(Me.cmbNotificationReason, 0)
        CType(Me.chkNotificationActive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNotificationReason.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSubjectType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gbAddressSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbAddressSource.ResumeLayout(False)
        Me.gbAddressSource.PerformLayout()
        CType(Me.rgAddressSource.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbAddressSource As DevExpress.XtraEditors.GroupControl
    Friend WithEvents rgAddressSource As DevExpress.XtraEditors.RadioGroup

End Class
