<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPackageEditor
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
        Me.lblDescription = New System.Windows.Forms.Label
        Me.txtDescription = New UPS4.UPSTextEdit
        Me.lblPackageType = New System.Windows.Forms.Label
        Me.cmbPackageType = New DevExpress.XtraEditors.ComboBoxEdit
        Me.grDimensions = New DevExpress.XtraEditors.GroupControl
        Me.lblDimensionUnit = New System.Windows.Forms.Label
        Me.cmbDimensionUnit = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblDimensionLength = New System.Windows.Forms.Label
        Me.txtDimensionLength = New DevExpress.XtraEditors.SpinEdit
        Me.lblDimensionWidth = New System.Windows.Forms.Label
        Me.txtDimensionWidth = New DevExpress.XtraEditors.SpinEdit
        Me.lblDimensionHeight = New System.Windows.Forms.Label
        Me.txtDimensionHeight = New DevExpress.XtraEditors.SpinEdit
        Me.grWeight = New DevExpress.XtraEditors.GroupControl
        Me.lblWeight = New System.Windows.Forms.Label
        Me.txtWeight = New UPS4.UPSTextEdit
        Me.lblWeightUnit = New System.Windows.Forms.Label
        Me.cmbWeightUnit = New DevExpress.XtraEditors.ComboBoxEdit
        Me.chkAdditionalHandling = New DevExpress.XtraEditors.CheckEdit
        Me.lblOverSize = New System.Windows.Forms.Label
        Me.cmbOverSize = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cmdSave = New DevExpress.XtraEditors.SimpleButton
        Me.cmdCancel = New DevExpress.XtraEditors.SimpleButton
        CType(Me.txtDescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPackageType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grDimensions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDimensionUnit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDimensionLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDimensionWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDimensionHeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grWeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbWeightUnit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAdditionalHandling.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbOverSize.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grDimensions.SuspendLayout()
        Me.grWeight.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(12, 15)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.TabIndex = 0
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(130, 12)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Properties.MaxLength = 35
        Me.txtDescription.Size = New System.Drawing.Size(230, 20)
        Me.txtDescription.TabIndex = 1
        '
        'lblPackageType
        '
        Me.lblPackageType.AutoSize = True
        Me.lblPackageType.Location = New System.Drawing.Point(12, 41)
        Me.lblPackageType.Name = "lblPackageType"
        Me.lblPackageType.TabIndex = 2
        '
        'cmbPackageType
        '
        Me.cmbPackageType.Location = New System.Drawing.Point(130, 38)
        Me.cmbPackageType.Name = "cmbPackageType"
        Me.cmbPackageType.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPackageType.Size = New System.Drawing.Size(230, 20)
        Me.cmbPackageType.TabIndex = 3
        '
        'grDimensions
        '
        Me.grDimensions.Controls.Add(Me.lblDimensionUnit)
        Me.grDimensions.Controls.Add(Me.cmbDimensionUnit)
        Me.grDimensions.Controls.Add(Me.lblDimensionLength)
        Me.grDimensions.Controls.Add(Me.txtDimensionLength)
        Me.grDimensions.Controls.Add(Me.lblDimensionWidth)
        Me.grDimensions.Controls.Add(Me.txtDimensionWidth)
        Me.grDimensions.Controls.Add(Me.lblDimensionHeight)
        Me.grDimensions.Controls.Add(Me.txtDimensionHeight)
        Me.grDimensions.Location = New System.Drawing.Point(12, 66)
        Me.grDimensions.Name = "grDimensions"
        Me.grDimensions.Size = New System.Drawing.Size(348, 128)
        Me.grDimensions.TabIndex = 4
        '
        'lblDimensionUnit
        '
        Me.lblDimensionUnit.AutoSize = True
        Me.lblDimensionUnit.Location = New System.Drawing.Point(8, 29)
        Me.lblDimensionUnit.Name = "lblDimensionUnit"
        Me.lblDimensionUnit.TabIndex = 5
        '
        'cmbDimensionUnit
        '
        Me.cmbDimensionUnit.Location = New System.Drawing.Point(118, 26)
        Me.cmbDimensionUnit.Name = "cmbDimensionUnit"
        Me.cmbDimensionUnit.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbDimensionUnit.Size = New System.Drawing.Size(120, 20)
        Me.cmbDimensionUnit.TabIndex = 6
        '
        'lblDimensionLength
        '
        Me.lblDimensionLength.AutoSize = True
        Me.lblDimensionLength.Location = New System.Drawing.Point(8, 53)
        Me.lblDimensionLength.Name = "lblDimensionLength"
        Me.lblDimensionLength.TabIndex = 7
        '
        'txtDimensionLength
        '
        Me.txtDimensionLength.Location = New System.Drawing.Point(118, 50)
        Me.txtDimensionLength.Name = "txtDimensionLength"
        Me.txtDimensionLength.Properties.IsFloatValue = False
        Me.txtDimensionLength.Size = New System.Drawing.Size(120, 20)
        Me.txtDimensionLength.TabIndex = 8
        '
        'lblDimensionWidth
        '
        Me.lblDimensionWidth.AutoSize = True
        Me.lblDimensionWidth.Location = New System.Drawing.Point(8, 77)
        Me.lblDimensionWidth.Name = "lblDimensionWidth"
        Me.lblDimensionWidth.TabIndex = 9
        '
        'txtDimensionWidth
        '
        Me.txtDimensionWidth.Location = New System.Drawing.Point(118, 74)
        Me.txtDimensionWidth.Name = "txtDimensionWidth"
        Me.txtDimensionWidth.Properties.IsFloatValue = False
        Me.txtDimensionWidth.Size = New System.Drawing.Size(120, 20)
        Me.txtDimensionWidth.TabIndex = 10
        '
        'lblDimensionHeight
        '
        Me.lblDimensionHeight.AutoSize = True
        Me.lblDimensionHeight.Location = New System.Drawing.Point(8, 101)
        Me.lblDimensionHeight.Name = "lblDimensionHeight"
        Me.lblDimensionHeight.TabIndex = 11
        '
        'txtDimensionHeight
        '
        Me.txtDimensionHeight.Location = New System.Drawing.Point(118, 98)
        Me.txtDimensionHeight.Name = "txtDimensionHeight"
        Me.txtDimensionHeight.Properties.IsFloatValue = False
        Me.txtDimensionHeight.Size = New System.Drawing.Size(120, 20)
        Me.txtDimensionHeight.TabIndex = 12
        '
        'grWeight
        '
        Me.grWeight.Controls.Add(Me.lblWeight)
        Me.grWeight.Controls.Add(Me.txtWeight)
        Me.grWeight.Controls.Add(Me.lblWeightUnit)
        Me.grWeight.Controls.Add(Me.cmbWeightUnit)
        Me.grWeight.Location = New System.Drawing.Point(12, 190)
        Me.grWeight.Name = "grWeight"
        Me.grWeight.Size = New System.Drawing.Size(348, 80)
        Me.grWeight.TabIndex = 13
        '
        'lblWeight
        '
        Me.lblWeight.AutoSize = True
        Me.lblWeight.Location = New System.Drawing.Point(8, 29)
        Me.lblWeight.Name = "lblWeight"
        Me.lblWeight.TabIndex = 14
        '
        'txtWeight
        '
        Me.txtWeight.Location = New System.Drawing.Point(118, 26)
        Me.txtWeight.Name = "txtWeight"
        Me.txtWeight.Properties.Mask.EditMask = "N2"
        Me.txtWeight.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.txtWeight.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtWeight.Size = New System.Drawing.Size(120, 20)
        Me.txtWeight.TabIndex = 15
        '
        'lblWeightUnit
        '
        Me.lblWeightUnit.AutoSize = True
        Me.lblWeightUnit.Location = New System.Drawing.Point(8, 53)
        Me.lblWeightUnit.Name = "lblWeightUnit"
        Me.lblWeightUnit.TabIndex = 16
        '
        'cmbWeightUnit
        '
        Me.cmbWeightUnit.Location = New System.Drawing.Point(118, 50)
        Me.cmbWeightUnit.Name = "cmbWeightUnit"
        Me.cmbWeightUnit.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbWeightUnit.Size = New System.Drawing.Size(120, 20)
        Me.cmbWeightUnit.TabIndex = 17
        '
        'chkAdditionalHandling
        '
        Me.chkAdditionalHandling.Location = New System.Drawing.Point(12, 278)
        Me.chkAdditionalHandling.Name = "chkAdditionalHandling"
        Me.chkAdditionalHandling.Size = New System.Drawing.Size(348, 19)
        Me.chkAdditionalHandling.TabIndex = 18
        '
        'lblOverSize
        '
        Me.lblOverSize.AutoSize = True
        Me.lblOverSize.Location = New System.Drawing.Point(12, 307)
        Me.lblOverSize.Name = "lblOverSize"
        Me.lblOverSize.TabIndex = 19
        '
        'cmbOverSize
        '
        Me.cmbOverSize.Location = New System.Drawing.Point(130, 304)
        Me.cmbOverSize.Name = "cmbOverSize"
        Me.cmbOverSize.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbOverSize.Size = New System.Drawing.Size(230, 20)
        Me.cmbOverSize.TabIndex = 20
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(184, 340)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(84, 24)
        Me.cmdSave.TabIndex = 21
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(276, 340)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Size = New System.Drawing.Size(84, 24)
        Me.cmdCancel.TabIndex = 22
        '
        'frmPackageEditor
        '
        Me.AcceptButton = Me.cmdSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(372, 376)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblPackageType)
        Me.Controls.Add(Me.cmbPackageType)
        Me.Controls.Add(Me.grDimensions)
        Me.Controls.Add(Me.grWeight)
        Me.Controls.Add(Me.chkAdditionalHandling)
        Me.Controls.Add(Me.lblOverSize)
        Me.Controls.Add(Me.cmbOverSize)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = My.Resources.Images16x16.package_icon
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPackageEditor"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.txtDescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPackageType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grDimensions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDimensionUnit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDimensionLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDimensionWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDimensionHeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grWeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWeightUnit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAdditionalHandling.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbOverSize.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grDimensions.ResumeLayout(False)
        Me.grDimensions.PerformLayout()
        Me.grWeight.ResumeLayout(False)
        Me.grWeight.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtDescription As UPS4.UPSTextEdit
    Friend WithEvents lblPackageType As System.Windows.Forms.Label
    Friend WithEvents cmbPackageType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents grDimensions As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblDimensionUnit As System.Windows.Forms.Label
    Friend WithEvents cmbDimensionUnit As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblDimensionLength As System.Windows.Forms.Label
    Friend WithEvents txtDimensionLength As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents lblDimensionWidth As System.Windows.Forms.Label
    Friend WithEvents txtDimensionWidth As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents lblDimensionHeight As System.Windows.Forms.Label
    Friend WithEvents txtDimensionHeight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents grWeight As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblWeight As System.Windows.Forms.Label
    Friend WithEvents txtWeight As UPS4.UPSTextEdit
    Friend WithEvents lblWeightUnit As System.Windows.Forms.Label
    Friend WithEvents cmbWeightUnit As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chkAdditionalHandling As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lblOverSize As System.Windows.Forms.Label
    Friend WithEvents cmbOverSize As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmdSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdCancel As DevExpress.XtraEditors.SimpleButton
End Class
