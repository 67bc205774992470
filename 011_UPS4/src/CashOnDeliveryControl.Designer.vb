<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CashOnDeliveryControl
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
        Me.chkCODEnabled = New DevExpress.XtraEditors.CheckEdit()
        Me.lblFundType = New System.Windows.Forms.Label()
        Me.cmbFundType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblMonetaryValue = New System.Windows.Forms.Label()
        Me.txtMonetaryValue = New UPS4.UPSTextEdit()
        Me.lblCurrency = New System.Windows.Forms.Label()
        Me.cmbCurrency = New DevExpress.XtraEditors.ComboBoxEdit()
        CType(Me.chkCODEnabled.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFundType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMonetaryValue.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCurrency.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkCODEnabled
        '
        Me.chkCODEnabled.Location = New System.Drawing.Point(0, 0)
        Me.chkCODEnabled.Name = "chkCODEnabled"
        Me.chkCODEnabled.Properties.Caption = "chkCODEnabled"
        Me.chkCODEnabled.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkCODEnabled.Size = New System.Drawing.Size(222, 18)
        Me.chkCODEnabled.TabIndex = 0
        '
        'lblFundType
        '
        Me.lblFundType.AutoSize = True
        Me.lblFundType.Location = New System.Drawing.Point(0, 28)
        Me.lblFundType.Name = "lblFundType"
        Me.lblFundType.Size = New System.Drawing.Size(65, 13)
        Me.lblFundType.TabIndex = 1
        Me.lblFundType.Text = "lblFundType"
        '
        'cmbFundType
        '
        Me.cmbFundType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFundType.Location = New System.Drawing.Point(112, 25)
        Me.cmbFundType.Name = "cmbFundType"
        Me.cmbFundType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFundType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFundType.Size = New System.Drawing.Size(170, 20)
        Me.cmbFundType.TabIndex = 2
        '
        'lblMonetaryValue
        '
        Me.lblMonetaryValue.AutoSize = True
        Me.lblMonetaryValue.Location = New System.Drawing.Point(0, 54)
        Me.lblMonetaryValue.Name = "lblMonetaryValue"
        Me.lblMonetaryValue.Size = New System.Drawing.Size(88, 13)
        Me.lblMonetaryValue.TabIndex = 3
        Me.lblMonetaryValue.Text = "lblMonetaryValue"
        '
        'txtMonetaryValue
        '
        Me.txtMonetaryValue.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMonetaryValue.Location = New System.Drawing.Point(112, 51)
        Me.txtMonetaryValue.Name = "txtMonetaryValue"
        Me.txtMonetaryValue.Properties.Appearance.Options.UseTextOptions = True
        Me.txtMonetaryValue.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtMonetaryValue.Properties.EditFormat.FormatString = "N2"
        Me.txtMonetaryValue.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtMonetaryValue.Properties.Mask.EditMask = "N2"
        Me.txtMonetaryValue.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtMonetaryValue.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtMonetaryValue.Size = New System.Drawing.Size(170, 20)
        Me.txtMonetaryValue.TabIndex = 4
        '
        'lblCurrency
        '
        Me.lblCurrency.AutoSize = True
        Me.lblCurrency.Location = New System.Drawing.Point(0, 80)
        Me.lblCurrency.Name = "lblCurrency"
        Me.lblCurrency.Size = New System.Drawing.Size(59, 13)
        Me.lblCurrency.TabIndex = 5
        Me.lblCurrency.Text = "lblCurrency"
        '
        'cmbCurrency
        '
        Me.cmbCurrency.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbCurrency.Location = New System.Drawing.Point(112, 77)
        Me.cmbCurrency.Name = "cmbCurrency"
        Me.cmbCurrency.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCurrency.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCurrency.Size = New System.Drawing.Size(170, 20)
        Me.cmbCurrency.TabIndex = 6
        '
        'CashOnDeliveryControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.cmbCurrency)
        Me.Controls.Add(Me.lblCurrency)
        Me.Controls.Add(Me.txtMonetaryValue)
        Me.Controls.Add(Me.lblMonetaryValue)
        Me.Controls.Add(Me.cmbFundType)
        Me.Controls.Add(Me.lblFundType)
        Me.Controls.Add(Me.chkCODEnabled)
        Me.Name = "CashOnDeliveryControl"
        Me.Size = New System.Drawing.Size(282, 97)
        CType(Me.chkCODEnabled.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFundType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMonetaryValue.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCurrency.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Protected WithEvents chkCODEnabled As DevExpress.XtraEditors.CheckEdit
    Protected WithEvents lblFundType As System.Windows.Forms.Label
    Protected WithEvents cmbFundType As DevExpress.XtraEditors.ComboBoxEdit
    Protected WithEvents lblMonetaryValue As System.Windows.Forms.Label
    Protected WithEvents txtMonetaryValue As UPS4.UPSTextEdit
    Protected WithEvents lblCurrency As System.Windows.Forms.Label
    Protected WithEvents cmbCurrency As DevExpress.XtraEditors.ComboBoxEdit

End Class
