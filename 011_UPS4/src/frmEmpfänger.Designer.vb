<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEmpfänger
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
        Me.txtSuchbegriff = New DevExpress.XtraEditors.TextEdit
        Me.cmdSearch = New DevExpress.XtraEditors.SimpleButton
        Me.grEmpfänger = New DevExpress.XtraGrid.GridControl
        Me.gvEmpfänger = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colCustomerNumber = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colName1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colName2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colStreet = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colPostalCode = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colCity = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colCountry = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colTaxId = New DevExpress.XtraGrid.Columns.GridColumn
        Me.cmdOk = New DevExpress.XtraEditors.SimpleButton
        Me.cmdCancel = New DevExpress.XtraEditors.SimpleButton
        CType(Me.txtSuchbegriff.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grEmpfänger, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvEmpfänger, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtSuchbegriff
        '
        Me.txtSuchbegriff.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSuchbegriff.Location = New System.Drawing.Point(12, 12)
        Me.txtSuchbegriff.Name = "txtSuchbegriff"
        Me.txtSuchbegriff.Size = New System.Drawing.Size(727, 20)
        Me.txtSuchbegriff.TabIndex = 0
        '
        'cmdSearch
        '
        Me.cmdSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSearch.Image = My.Resources.Images16x16.find
        Me.cmdSearch.Location = New System.Drawing.Point(745, 11)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(27, 22)
        Me.cmdSearch.TabIndex = 1
        '
        'grEmpfänger
        '
        Me.grEmpfänger.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grEmpfänger.Location = New System.Drawing.Point(12, 40)
        Me.grEmpfänger.MainView = Me.gvEmpfänger
        Me.grEmpfänger.Name = "grEmpfänger"
        Me.grEmpfänger.Size = New System.Drawing.Size(760, 380)
        Me.grEmpfänger.TabIndex = 2
        Me.grEmpfänger.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvEmpfänger})
        '
        'gvEmpfänger
        '
        Me.gvEmpfänger.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colCustomerNumber, Me.colName1, Me.colName2, Me.colStreet, Me.colPostalCode, Me.colCity, Me.colCountry, Me.colTaxId})
        Me.gvEmpfänger.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvEmpfänger.GridControl = Me.grEmpfänger
        Me.gvEmpfänger.Name = "gvEmpfänger"
        Me.gvEmpfänger.OptionsBehavior.Editable = False
        Me.gvEmpfänger.OptionsView.ShowGroupPanel = False
        '
        'colCustomerNumber
        '
        Me.colCustomerNumber.FieldName = "Kunden_Nr"
        Me.colCustomerNumber.Name = "colCustomerNumber"
        Me.colCustomerNumber.Visible = True
        Me.colCustomerNumber.VisibleIndex = 0
        '
        'colName1
        '
        Me.colName1.FieldName = "Name1"
        Me.colName1.Name = "colName1"
        Me.colName1.Visible = True
        Me.colName1.VisibleIndex = 1
        '
        'colName2
        '
        Me.colName2.FieldName = "Name2"
        Me.colName2.Name = "colName2"
        Me.colName2.Visible = True
        Me.colName2.VisibleIndex = 2
        '
        'colStreet
        '
        Me.colStreet.FieldName = "Straße1"
        Me.colStreet.Name = "colStreet"
        Me.colStreet.Visible = True
        Me.colStreet.VisibleIndex = 3
        '
        'colPostalCode
        '
        Me.colPostalCode.FieldName = "PLZ1"
        Me.colPostalCode.Name = "colPostalCode"
        Me.colPostalCode.Visible = True
        Me.colPostalCode.VisibleIndex = 4
        '
        'colCity
        '
        Me.colCity.FieldName = "Ort1"
        Me.colCity.Name = "colCity"
        Me.colCity.Visible = True
        Me.colCity.VisibleIndex = 5
        '
        'colCountry
        '
        Me.colCountry.FieldName = "Land1"
        Me.colCountry.Name = "colCountry"
        Me.colCountry.Visible = True
        Me.colCountry.VisibleIndex = 6
        '
        'colTaxId
        '
        Me.colTaxId.FieldName = "Ust_ID_Nummer"
        Me.colTaxId.Name = "colTaxId"
        Me.colTaxId.Visible = True
        Me.colTaxId.VisibleIndex = 7
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Location = New System.Drawing.Point(596, 428)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(84, 24)
        Me.cmdOk.TabIndex = 3
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(688, 428)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(84, 24)
        Me.cmdCancel.TabIndex = 4
        '
        'frmEmpfänger
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(784, 464)
        Me.Controls.Add(Me.txtSuchbegriff)
        Me.Controls.Add(Me.cmdSearch)
        Me.Controls.Add(Me.grEmpfänger)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.cmdCancel)
        Me.Icon = My.Resources.Images16x16.find_icon
        Me.MinimizeBox = False
        Me.Name = "frmEmpfänger"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.txtSuchbegriff.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grEmpfänger, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvEmpfänger, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtSuchbegriff As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmdSearch As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents grEmpfänger As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvEmpfänger As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colCustomerNumber As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colName1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colName2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colStreet As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPostalCode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCity As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCountry As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTaxId As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cmdOk As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmdCancel As DevExpress.XtraEditors.SimpleButton
End Class
