<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ThirdPartyShipperBillingControl
    Inherits BillReceiverControl(Of IBillThirdPartyShipperBilling)

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblCountryCode As System.Windows.Forms.Label
    Friend WithEvents cmbCountryCode As DevExpress.XtraEditors.LookUpEdit

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblCountryCode = New System.Windows.Forms.Label
        Me.cmbCountryCode = New DevExpress.XtraEditors.LookUpEdit
        CType(Me.cmbCountryCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCountryCode
        '
        Me.lblCountryCode.AutoSize = True
        Me.lblCountryCode.Location = New System.Drawing.Point(0, 55)
        Me.lblCountryCode.Name = "lblCountryCode"
        Me.lblCountryCode.Size = New System.Drawing.Size(78, 13)
        Me.lblCountryCode.TabIndex = 4
        Me.lblCountryCode.Text = "lblCountryCode"
        '
        'cmbCountryCode
        '
        Me.cmbCountryCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbCountryCode.Location = New System.Drawing.Point(112, 52)
        Me.cmbCountryCode.Name = "cmbCountryCode"
        Me.cmbCountryCode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCountryCode.Size = New System.Drawing.Size(296, 20)
        Me.cmbCountryCode.TabIndex = 5
        '
        'ThirdPartyShipperBillingControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.cmbCountryCode)
        Me.Controls.Add(Me.lblCountryCode)
        Me.Name = "ThirdPartyShipperBillingControl"
        Me.Size = New System.Drawing.Size(408, 73)
        Me.Controls.SetChildIndex(Me.lblCountryCode, 0)
        Me.Controls.SetChildIndex(Me.cmbCountryCode, 0)
        CType(Me.cmbCountryCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
