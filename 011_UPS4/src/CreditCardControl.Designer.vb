<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CreditCardControl
	Inherits System.Windows.Forms.UserControl

	'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

	'Wird vom Windows Form-Designer benötigt.
	Private components As System.ComponentModel.IContainer

	'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
	'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
	'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.lblCardType = New System.Windows.Forms.Label()
		Me.cmbCardType = New DevExpress.XtraEditors.ComboBoxEdit()
		Me.lblCardNumber = New System.Windows.Forms.Label()
		Me.txtCardNumber = New UPS4.UPSTextEdit()
		Me.lblExpriationDate = New System.Windows.Forms.Label()
		Me.txtSecurityCode = New UPS4.UPSTextEdit()
		Me.lblSecurityCode = New System.Windows.Forms.Label()
		Me.txtExpirationDate = New DevExpress.XtraEditors.DateEdit()
		CType(Me.cmbCardType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtCardNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSecurityCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtExpirationDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'lblCardType
		'
		Me.lblCardType.AutoSize = True
		Me.lblCardType.Location = New System.Drawing.Point(0, 3)
		Me.lblCardType.Name = "lblCardType"
		Me.lblCardType.Size = New System.Drawing.Size(63, 13)
		Me.lblCardType.TabIndex = 0
		Me.lblCardType.Text = "lblCardType"
		'
		'cmbCardType
		'
		Me.cmbCardType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmbCardType.Location = New System.Drawing.Point(112, 0)
		Me.cmbCardType.Name = "cmbCardType"
		Me.cmbCardType.Properties.Appearance.BackColor = System.Drawing.Color.White
		Me.cmbCardType.Properties.Appearance.Options.UseBackColor = True
		Me.cmbCardType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
		Me.cmbCardType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
		Me.cmbCardType.Size = New System.Drawing.Size(172, 20)
		Me.cmbCardType.TabIndex = 1
		'
		'lblCardNumber
		'
		Me.lblCardNumber.AutoSize = True
		Me.lblCardNumber.Location = New System.Drawing.Point(0, 29)
		Me.lblCardNumber.Name = "lblCardNumber"
		Me.lblCardNumber.Size = New System.Drawing.Size(76, 13)
		Me.lblCardNumber.TabIndex = 2
		Me.lblCardNumber.Text = "lblCardNumber"
		'
		'txtCardNumber
		'
		Me.txtCardNumber.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtCardNumber.Location = New System.Drawing.Point(112, 26)
		Me.txtCardNumber.Name = "txtCardNumber"
		Me.txtCardNumber.Properties.Appearance.BackColor = System.Drawing.Color.White
		Me.txtCardNumber.Properties.Appearance.Options.UseBackColor = True
		Me.txtCardNumber.Properties.MaxLength = 16
		Me.txtCardNumber.Size = New System.Drawing.Size(172, 20)
		Me.txtCardNumber.TabIndex = 3
		'
		'lblExpriationDate
		'
		Me.lblExpriationDate.AutoSize = True
		Me.lblExpriationDate.Location = New System.Drawing.Point(0, 55)
		Me.lblExpriationDate.Name = "lblExpriationDate"
		Me.lblExpriationDate.Size = New System.Drawing.Size(86, 13)
		Me.lblExpriationDate.TabIndex = 4
		Me.lblExpriationDate.Text = "lblExpriationDate"
		'
		'txtSecurityCode
		'
		Me.txtSecurityCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtSecurityCode.Location = New System.Drawing.Point(112, 78)
		Me.txtSecurityCode.Name = "txtSecurityCode"
		Me.txtSecurityCode.Properties.MaxLength = 4
		Me.txtSecurityCode.Size = New System.Drawing.Size(172, 20)
		Me.txtSecurityCode.TabIndex = 5
		'
		'lblSecurityCode
		'
		Me.lblSecurityCode.AutoSize = True
		Me.lblSecurityCode.Location = New System.Drawing.Point(0, 81)
		Me.lblSecurityCode.Name = "lblSecurityCode"
		Me.lblSecurityCode.Size = New System.Drawing.Size(80, 13)
		Me.lblSecurityCode.TabIndex = 6
		Me.lblSecurityCode.Text = "lblSecurityCode"
		'
		'txtExpirationDate
		'
		Me.txtExpirationDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtExpirationDate.EditValue = Nothing
		Me.txtExpirationDate.Location = New System.Drawing.Point(112, 52)
		Me.txtExpirationDate.Name = "txtExpirationDate"
		Me.txtExpirationDate.Properties.Appearance.BackColor = System.Drawing.Color.White
		Me.txtExpirationDate.Properties.Appearance.Options.UseBackColor = True
		Me.txtExpirationDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
		Me.txtExpirationDate.Size = New System.Drawing.Size(172, 20)
		Me.txtExpirationDate.TabIndex = 7
		'
		'CreditCardControl
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.White
		Me.Controls.Add(Me.txtExpirationDate)
		Me.Controls.Add(Me.lblSecurityCode)
		Me.Controls.Add(Me.txtSecurityCode)
		Me.Controls.Add(Me.lblExpriationDate)
		Me.Controls.Add(Me.txtCardNumber)
		Me.Controls.Add(Me.lblCardNumber)
		Me.Controls.Add(Me.cmbCardType)
		Me.Controls.Add(Me.lblCardType)
		Me.Name = "CreditCardControl"
		Me.Size = New System.Drawing.Size(284, 99)
		CType(Me.cmbCardType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtCardNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtSecurityCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtExpirationDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents lblCardType As System.Windows.Forms.Label
	Friend WithEvents cmbCardType As DevExpress.XtraEditors.ComboBoxEdit
	Friend WithEvents lblCardNumber As System.Windows.Forms.Label
	Friend WithEvents txtCardNumber As UPS4.UPSTextEdit
	Friend WithEvents lblExpriationDate As System.Windows.Forms.Label
	Friend WithEvents txtSecurityCode As UPS4.UPSTextEdit
	Friend WithEvents lblSecurityCode As System.Windows.Forms.Label
	Friend WithEvents txtExpirationDate As DevExpress.XtraEditors.DateEdit

End Class
