<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PackageServiceControl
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
        Me.lblInsuredCurrency = New System.Windows.Forms.Label()
        Me.cmbInsuredCurrency = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblInsuredValue = New System.Windows.Forms.Label()
        Me.txtInsuredValue = New UPS4.UPSTextEdit()
        CType(Me.cmbInsuredCurrency.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInsuredValue.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblInsuredCurrency
        '
        Me.lblInsuredCurrency.AutoSize = True
        Me.lblInsuredCurrency.Location = New System.Drawing.Point(0, 29)
        Me.lblInsuredCurrency.Name = "lblInsuredCurrency"
        Me.lblInsuredCurrency.Size = New System.Drawing.Size(94, 13)
        Me.lblInsuredCurrency.TabIndex = 2
        Me.lblInsuredCurrency.Text = "lblInsuredCurrency"
        '
        'cmbInsuredCurrency
        '
        Me.cmbInsuredCurrency.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbInsuredCurrency.Location = New System.Drawing.Point(112, 26)
        Me.cmbInsuredCurrency.Name = "cmbInsuredCurrency"
        Me.cmbInsuredCurrency.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbInsuredCurrency.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbInsuredCurrency.Size = New System.Drawing.Size(181, 20)
        Me.cmbInsuredCurrency.TabIndex = 3
        '
        'lblInsuredValue
        '
        Me.lblInsuredValue.AutoSize = True
        Me.lblInsuredValue.Location = New System.Drawing.Point(0, 3)
        Me.lblInsuredValue.Name = "lblInsuredValue"
        Me.lblInsuredValue.Size = New System.Drawing.Size(79, 13)
        Me.lblInsuredValue.TabIndex = 0
        Me.lblInsuredValue.Text = "lblInsuredValue"
        '
        'txtInsuredValue
        '
        Me.txtInsuredValue.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtInsuredValue.Location = New System.Drawing.Point(112, 0)
        Me.txtInsuredValue.Name = "txtInsuredValue"
        Me.txtInsuredValue.Properties.Appearance.Options.UseTextOptions = True
        Me.txtInsuredValue.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtInsuredValue.Properties.EditFormat.FormatString = "N2"
        Me.txtInsuredValue.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtInsuredValue.Properties.Mask.EditMask = "N2"
        Me.txtInsuredValue.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtInsuredValue.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtInsuredValue.Size = New System.Drawing.Size(181, 20)
        Me.txtInsuredValue.TabIndex = 1
        '
        'PackageServiceControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.txtInsuredValue)
        Me.Controls.Add(Me.lblInsuredValue)
        Me.Controls.Add(Me.cmbInsuredCurrency)
        Me.Controls.Add(Me.lblInsuredCurrency)
        Me.Name = "PackageServiceControl"
        Me.Size = New System.Drawing.Size(293, 46)
        CType(Me.cmbInsuredCurrency.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInsuredValue.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblInsuredCurrency As System.Windows.Forms.Label
    Friend WithEvents cmbInsuredCurrency As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblInsuredValue As System.Windows.Forms.Label
    Friend WithEvents txtInsuredValue As UPSTextEdit
End Class
