<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UPSAccountSettingsControl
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
        Me.lblLicencKey = New System.Windows.Forms.Label()
        Me.txtLicencKey = New UPS4.UPSTextEdit()
        Me.txtUserId = New UPS4.UPSTextEdit()
        Me.lblUserId = New System.Windows.Forms.Label()
        Me.txtPassword = New UPS4.UPSTextEdit()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.txtAccountNumber = New UPS4.UPSTextEdit()
        Me.lblAccountNumber = New System.Windows.Forms.Label()
        CType(Me.txtLicencKey.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserId.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAccountNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblLicencKey
        '
        Me.lblLicencKey.AutoSize = True
        Me.lblLicencKey.Location = New System.Drawing.Point(-3, 3)
        Me.lblLicencKey.Name = "lblLicencKey"
        Me.lblLicencKey.Size = New System.Drawing.Size(67, 13)
        Me.lblLicencKey.TabIndex = 0
        Me.lblLicencKey.Text = "lblLicencKey"
        '
        'txtLicencKey
        '
        Me.txtLicencKey.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLicencKey.Location = New System.Drawing.Point(112, 0)
        Me.txtLicencKey.Name = "txtLicencKey"
        Me.txtLicencKey.Size = New System.Drawing.Size(283, 20)
        Me.txtLicencKey.TabIndex = 1
        '
        'txtUserId
        '
        Me.txtUserId.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUserId.Location = New System.Drawing.Point(112, 26)
        Me.txtUserId.Name = "txtUserId"
        Me.txtUserId.Size = New System.Drawing.Size(283, 20)
        Me.txtUserId.TabIndex = 3
        '
        'lblUserId
        '
        Me.lblUserId.AutoSize = True
        Me.lblUserId.Location = New System.Drawing.Point(-3, 29)
        Me.lblUserId.Name = "lblUserId"
        Me.lblUserId.Size = New System.Drawing.Size(48, 13)
        Me.lblUserId.TabIndex = 2
        Me.lblUserId.Text = "lblUserId"
        '
        'txtPassword
        '
        Me.txtPassword.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPassword.Location = New System.Drawing.Point(112, 52)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(283, 20)
        Me.txtPassword.TabIndex = 5
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Location = New System.Drawing.Point(-3, 55)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(63, 13)
        Me.lblPassword.TabIndex = 4
        Me.lblPassword.Text = "lblPassword"
        '
        'txtAccountNumber
        '
        Me.txtAccountNumber.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAccountNumber.Location = New System.Drawing.Point(112, 90)
        Me.txtAccountNumber.Name = "txtAccountNumber"
        Me.txtAccountNumber.Size = New System.Drawing.Size(283, 20)
        Me.txtAccountNumber.TabIndex = 7
        '
        'lblAccountNumber
        '
        Me.lblAccountNumber.AutoSize = True
        Me.lblAccountNumber.Location = New System.Drawing.Point(-3, 93)
        Me.lblAccountNumber.Name = "lblAccountNumber"
        Me.lblAccountNumber.Size = New System.Drawing.Size(94, 13)
        Me.lblAccountNumber.TabIndex = 6
        Me.lblAccountNumber.Text = "lblAccountNumber"
        '
        'UPSAccountSettingsControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.txtAccountNumber)
        Me.Controls.Add(Me.lblAccountNumber)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.txtUserId)
        Me.Controls.Add(Me.lblUserId)
        Me.Controls.Add(Me.txtLicencKey)
        Me.Controls.Add(Me.lblLicencKey)
        Me.Name = "UPSAccountSettingsControl"
        Me.Size = New System.Drawing.Size(395, 110)
        CType(Me.txtLicencKey.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserId.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccountNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblLicencKey As System.Windows.Forms.Label
    Friend WithEvents txtLicencKey As UPS4.UPSTextEdit
    Friend WithEvents txtUserId As UPS4.UPSTextEdit
    Friend WithEvents lblUserId As System.Windows.Forms.Label
    Friend WithEvents txtPassword As UPS4.UPSTextEdit
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents txtAccountNumber As UPS4.UPSTextEdit
    Friend WithEvents lblAccountNumber As System.Windows.Forms.Label

End Class
