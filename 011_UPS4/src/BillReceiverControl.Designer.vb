<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BillReceiverControl(Of T)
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
		Me.lblUPSAccountNumber = New System.Windows.Forms.Label()
		Me.txtUPSAccountNumber = New UPS4.UPSTextEdit()
		Me.txtPostalCode = New UPS4.UPSTextEdit()
		Me.lblPostalCode = New System.Windows.Forms.Label()
		CType(Me.txtUPSAccountNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtPostalCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'lblUPSAccountNumber
		'
		Me.lblUPSAccountNumber.AutoSize = True
		Me.lblUPSAccountNumber.Location = New System.Drawing.Point(0, 3)
		Me.lblUPSAccountNumber.Name = "lblUPSAccountNumber"
		Me.lblUPSAccountNumber.Size = New System.Drawing.Size(116, 13)
		Me.lblUPSAccountNumber.TabIndex = 0
		Me.lblUPSAccountNumber.Text = "lblUPSAccountNumber"
		'
		'txtUPSAccountNumber
		'
		Me.txtUPSAccountNumber.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtUPSAccountNumber.Location = New System.Drawing.Point(112, 0)
		Me.txtUPSAccountNumber.Name = "txtUPSAccountNumber"
		Me.txtUPSAccountNumber.Properties.MaxLength = 6
		Me.txtUPSAccountNumber.Size = New System.Drawing.Size(296, 20)
		Me.txtUPSAccountNumber.TabIndex = 1
		'
		'txtPostalCode
		'
		Me.txtPostalCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.txtPostalCode.Location = New System.Drawing.Point(112, 26)
		Me.txtPostalCode.Name = "txtPostalCode"
		Me.txtPostalCode.Properties.MaxLength = 9
		Me.txtPostalCode.Size = New System.Drawing.Size(296, 20)
		Me.txtPostalCode.TabIndex = 3
		'
		'lblPostalCode
		'
		Me.lblPostalCode.AutoSize = True
		Me.lblPostalCode.Location = New System.Drawing.Point(0, 29)
		Me.lblPostalCode.Name = "lblPostalCode"
		Me.lblPostalCode.Size = New System.Drawing.Size(71, 13)
		Me.lblPostalCode.TabIndex = 2
		Me.lblPostalCode.Text = "lblPostalCode"
		'
		'BillReceiverControl
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.White
		Me.Controls.Add(Me.txtPostalCode)
		Me.Controls.Add(Me.lblPostalCode)
		Me.Controls.Add(Me.txtUPSAccountNumber)
		Me.Controls.Add(Me.lblUPSAccountNumber)
		Me.Name = "BillReceiverControl"
		Me.Size = New System.Drawing.Size(408, 47)
		CType(Me.txtUPSAccountNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtPostalCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents lblUPSAccountNumber As System.Windows.Forms.Label
	Friend WithEvents txtUPSAccountNumber As UPS4.UPSTextEdit
	Friend WithEvents txtPostalCode As UPS4.UPSTextEdit
	Friend WithEvents lblPostalCode As System.Windows.Forms.Label

End Class
