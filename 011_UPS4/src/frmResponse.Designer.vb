<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmResponse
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
        Me.lblMessage = New DevExpress.XtraEditors.LabelControl
        Me.gbPrice = New DevExpress.XtraEditors.GroupControl
        Me.lblServiceCost = New DevExpress.XtraEditors.LabelControl
        Me.lblServiceCostValue = New DevExpress.XtraEditors.LabelControl
        Me.lblTransportCost = New DevExpress.XtraEditors.LabelControl
        Me.lblTransportCostValue = New DevExpress.XtraEditors.LabelControl
        Me.lblTotalCost = New DevExpress.XtraEditors.LabelControl
        Me.lblTotalCostValue = New DevExpress.XtraEditors.LabelControl
        Me.gbWeight = New DevExpress.XtraEditors.GroupControl
        Me.lblWeight = New DevExpress.XtraEditors.LabelControl
        Me.lblWeightValue = New DevExpress.XtraEditors.LabelControl
        Me.gbPrinting = New DevExpress.XtraEditors.GroupControl
        Me.lstPackages = New System.Windows.Forms.ListBox
        Me.cmdPrint = New DevExpress.XtraEditors.SimpleButton
        Me.cmdOk = New DevExpress.XtraEditors.SimpleButton
        Me.cmdCancel = New DevExpress.XtraEditors.SimpleButton
        CType(Me.gbPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gbWeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gbPrinting, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbPrice.SuspendLayout()
        Me.gbWeight.SuspendLayout()
        Me.gbPrinting.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblMessage
        '
        Me.lblMessage.Location = New System.Drawing.Point(12, 12)
        Me.lblMessage.Name = "lblMessage"
        '
        'gbPrice
        '
        Me.gbPrice.Controls.Add(Me.lblServiceCost)
        Me.gbPrice.Controls.Add(Me.lblServiceCostValue)
        Me.gbPrice.Controls.Add(Me.lblTransportCost)
        Me.gbPrice.Controls.Add(Me.lblTransportCostValue)
        Me.gbPrice.Controls.Add(Me.lblTotalCost)
        Me.gbPrice.Controls.Add(Me.lblTotalCostValue)
        Me.gbPrice.Location = New System.Drawing.Point(12, 40)
        Me.gbPrice.Name = "gbPrice"
        Me.gbPrice.Size = New System.Drawing.Size(400, 100)
        Me.gbPrice.TabIndex = 0
        '
        'lblServiceCost
        '
        Me.lblServiceCost.Location = New System.Drawing.Point(8, 28)
        Me.lblServiceCost.Name = "lblServiceCost"
        '
        'lblServiceCostValue
        '
        Me.lblServiceCostValue.Location = New System.Drawing.Point(200, 28)
        Me.lblServiceCostValue.Name = "lblServiceCostValue"
        '
        'lblTransportCost
        '
        Me.lblTransportCost.Location = New System.Drawing.Point(8, 50)
        Me.lblTransportCost.Name = "lblTransportCost"
        '
        'lblTransportCostValue
        '
        Me.lblTransportCostValue.Location = New System.Drawing.Point(200, 50)
        Me.lblTransportCostValue.Name = "lblTransportCostValue"
        '
        'lblTotalCost
        '
        Me.lblTotalCost.Location = New System.Drawing.Point(8, 72)
        Me.lblTotalCost.Name = "lblTotalCost"
        '
        'lblTotalCostValue
        '
        Me.lblTotalCostValue.Location = New System.Drawing.Point(200, 72)
        Me.lblTotalCostValue.Name = "lblTotalCostValue"
        '
        'gbWeight
        '
        Me.gbWeight.Controls.Add(Me.lblWeight)
        Me.gbWeight.Controls.Add(Me.lblWeightValue)
        Me.gbWeight.Location = New System.Drawing.Point(12, 148)
        Me.gbWeight.Name = "gbWeight"
        Me.gbWeight.Size = New System.Drawing.Size(400, 52)
        Me.gbWeight.TabIndex = 1
        '
        'lblWeight
        '
        Me.lblWeight.Location = New System.Drawing.Point(8, 28)
        Me.lblWeight.Name = "lblWeight"
        '
        'lblWeightValue
        '
        Me.lblWeightValue.Location = New System.Drawing.Point(200, 28)
        Me.lblWeightValue.Name = "lblWeightValue"
        '
        'gbPrinting
        '
        Me.gbPrinting.Controls.Add(Me.lstPackages)
        Me.gbPrinting.Controls.Add(Me.cmdPrint)
        Me.gbPrinting.Location = New System.Drawing.Point(12, 208)
        Me.gbPrinting.Name = "gbPrinting"
        Me.gbPrinting.Size = New System.Drawing.Size(400, 130)
        Me.gbPrinting.TabIndex = 2
        '
        'lstPackages
        '
        Me.lstPackages.Location = New System.Drawing.Point(8, 26)
        Me.lstPackages.Name = "lstPackages"
        Me.lstPackages.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lstPackages.Size = New System.Drawing.Size(280, 96)
        Me.lstPackages.TabIndex = 0
        '
        'cmdPrint
        '
        Me.cmdPrint.Image = My.Resources.Images16x16.printer
        Me.cmdPrint.Location = New System.Drawing.Point(296, 26)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(96, 24)
        Me.cmdPrint.TabIndex = 1
        '
        'cmdOk
        '
        Me.cmdOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOk.Location = New System.Drawing.Point(236, 348)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(84, 24)
        Me.cmdOk.TabIndex = 3
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(328, 348)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(84, 24)
        Me.cmdCancel.TabIndex = 4
        '
        'frmResponse
        '
        Me.AcceptButton = Me.cmdOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(424, 384)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.gbPrice)
        Me.Controls.Add(Me.gbWeight)
        Me.Controls.Add(Me.gbPrinting)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.cmdCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = My.Resources.Images16x16.package_ok_icon
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmResponse"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.gbPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gbWeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gbPrinting, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbPrice.ResumeLayout(False)
        Me.gbWeight.ResumeLayout(False)
        Me.gbPrinting.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMessage As DevExpress.XtraEditors.LabelControl
    Friend WithEvents gbPrice As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblServiceCost As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblServiceCostValue As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblTransportCost As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblTransportCostValue As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblTotalCost As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblTotalCostValue As DevExpress.XtraEditors.LabelControl
    Friend WithEvents gbWeight As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblWeight As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblWeightValue As DevExpress.XtraEditors.LabelControl
    Friend WithEvents gbPrinting As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lstPackages As System.Windows.Forms.ListBox
    Friend WithEvents cmdPrint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdOk As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdCancel As DevExpress.XtraEditors.SimpleButton
End Class
