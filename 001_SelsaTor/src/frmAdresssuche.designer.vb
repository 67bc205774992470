<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdresssuche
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdresssuche))
        Me.gAdressen = New DevExpress.XtraGrid.GridControl
        Me.gvAdressen = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.gcolKundenNr = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcolName1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcolStraße1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcolPLZ1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcolOrt1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcolZentraleEMail = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcolZentraleTelefon = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcolZentraleFax = New DevExpress.XtraGrid.Columns.GridColumn
        Me.btnSuchen = New DevExpress.XtraEditors.SimpleButton
        Me.teSuchbegriff = New DevExpress.XtraEditors.TextEdit
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.btnAbbrechen = New DevExpress.XtraEditors.SimpleButton
        Me.btnÜbernehmen = New DevExpress.XtraEditors.SimpleButton
        Me.gcolLand1 = New DevExpress.XtraGrid.Columns.GridColumn
        CType(Me.gAdressen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvAdressen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.teSuchbegriff.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'gAdressen
        '
        Me.gAdressen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gAdressen.Location = New System.Drawing.Point(0, 0)
        Me.gAdressen.MainView = Me.gvAdressen
        Me.gAdressen.Name = "gAdressen"
        Me.gAdressen.Size = New System.Drawing.Size(729, 477)
        Me.gAdressen.TabIndex = 3
        Me.gAdressen.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvAdressen})
        '
        'gvAdressen
        '
        Me.gvAdressen.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.gcolKundenNr, Me.gcolName1, Me.gcolStraße1, Me.gcolPLZ1, Me.gcolOrt1, Me.gcolLand1, Me.gcolZentraleEMail, Me.gcolZentraleTelefon, Me.gcolZentraleFax})
        Me.gvAdressen.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvAdressen.GridControl = Me.gAdressen
        Me.gvAdressen.Name = "gvAdressen"
        Me.gvAdressen.OptionsBehavior.Editable = False
        Me.gvAdressen.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvAdressen.OptionsView.EnableAppearanceEvenRow = True
        Me.gvAdressen.OptionsView.EnableAppearanceOddRow = True
        Me.gvAdressen.OptionsView.ShowAutoFilterRow = True
        '
        'gcolKundenNr
        '
        Me.gcolKundenNr.Caption = "Kundennummer"
        Me.gcolKundenNr.FieldName = "Kunden_Nr"
        Me.gcolKundenNr.Name = "gcolKundenNr"
        Me.gcolKundenNr.Visible = True
        Me.gcolKundenNr.VisibleIndex = 0
        '
        'gcolName1
        '
        Me.gcolName1.Caption = "Name1"
        Me.gcolName1.FieldName = "Name1"
        Me.gcolName1.Name = "gcolName1"
        Me.gcolName1.Visible = True
        Me.gcolName1.VisibleIndex = 1
        '
        'gcolStraße1
        '
        Me.gcolStraße1.Caption = "Straße1"
        Me.gcolStraße1.FieldName = "Straße1"
        Me.gcolStraße1.Name = "gcolStraße1"
        Me.gcolStraße1.Visible = True
        Me.gcolStraße1.VisibleIndex = 2
        '
        'gcolPLZ1
        '
        Me.gcolPLZ1.Caption = "PLZ1"
        Me.gcolPLZ1.FieldName = "PLZ1"
        Me.gcolPLZ1.Name = "gcolPLZ1"
        Me.gcolPLZ1.Visible = True
        Me.gcolPLZ1.VisibleIndex = 3
        '
        'gcolOrt1
        '
        Me.gcolOrt1.Caption = "Ort1"
        Me.gcolOrt1.FieldName = "Ort1"
        Me.gcolOrt1.Name = "gcolOrt1"
        Me.gcolOrt1.Visible = True
        Me.gcolOrt1.VisibleIndex = 4
        '
        'gcolZentraleEMail
        '
        Me.gcolZentraleEMail.Caption = "Zentrale EMail"
        Me.gcolZentraleEMail.FieldName = "ZentraleEMail"
        Me.gcolZentraleEMail.Name = "gcolZentraleEMail"
        '
        'gcolZentraleTelefon
        '
        Me.gcolZentraleTelefon.Caption = "Zentrale Telefon"
        Me.gcolZentraleTelefon.FieldName = "ZentraleTelefon"
        Me.gcolZentraleTelefon.Name = "gcolZentraleTelefon"
        '
        'gcolZentraleFax
        '
        Me.gcolZentraleFax.Caption = "Zentrale Fax"
        Me.gcolZentraleFax.FieldName = "ZentraleFax"
        Me.gcolZentraleFax.Name = "gcolZentraleFax"
        '
        'btnSuchen
        '
        Me.btnSuchen.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSuchen.Image = CType(resources.GetObject("btnSuchen.Image"), System.Drawing.Image)
        Me.btnSuchen.Location = New System.Drawing.Point(699, 6)
        Me.btnSuchen.Name = "btnSuchen"
        Me.btnSuchen.Size = New System.Drawing.Size(21, 20)
        Me.btnSuchen.TabIndex = 1
        Me.btnSuchen.ToolTip = "Suchen"
        '
        'teSuchbegriff
        '
        Me.teSuchbegriff.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.teSuchbegriff.Location = New System.Drawing.Point(67, 5)
        Me.teSuchbegriff.Name = "teSuchbegriff"
        Me.teSuchbegriff.Size = New System.Drawing.Size(626, 20)
        Me.teSuchbegriff.TabIndex = 0
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Controls.Add(Me.btnSuchen)
        Me.PanelControl1.Controls.Add(Me.teSuchbegriff)
        Me.PanelControl1.Controls.Add(Me.btnAbbrechen)
        Me.PanelControl1.Controls.Add(Me.btnÜbernehmen)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl1.Location = New System.Drawing.Point(0, 477)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(729, 90)
        Me.PanelControl1.TabIndex = 2
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(5, 8)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(59, 13)
        Me.LabelControl1.TabIndex = 2
        Me.LabelControl1.Text = "Suchbegriff:"
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Image = CType(resources.GetObject("btnAbbrechen.Image"), System.Drawing.Image)
        Me.btnAbbrechen.Location = New System.Drawing.Point(619, 36)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(104, 48)
        Me.btnAbbrechen.TabIndex = 4
        Me.btnAbbrechen.Text = "Abbrechen"
        '
        'btnÜbernehmen
        '
        Me.btnÜbernehmen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnÜbernehmen.Image = CType(resources.GetObject("btnÜbernehmen.Image"), System.Drawing.Image)
        Me.btnÜbernehmen.Location = New System.Drawing.Point(509, 36)
        Me.btnÜbernehmen.Name = "btnÜbernehmen"
        Me.btnÜbernehmen.Size = New System.Drawing.Size(104, 48)
        Me.btnÜbernehmen.TabIndex = 3
        Me.btnÜbernehmen.Text = "Übernehmen"
        '
        'gcolLand1
        '
        Me.gcolLand1.Caption = "Land1"
        Me.gcolLand1.FieldName = "Land1"
        Me.gcolLand1.Name = "gcolLand1"
        Me.gcolLand1.Visible = True
        Me.gcolLand1.VisibleIndex = 5
        '
        'frmAdresssuche
        '
        Me.ClientSize = New System.Drawing.Size(729, 567)
        Me.Controls.Add(Me.gAdressen)
        Me.Controls.Add(Me.PanelControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAdresssuche"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Adressensuche"
        CType(Me.gAdressen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvAdressen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.teSuchbegriff.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gAdressen As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvAdressen As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents gcolKundenNr As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents gcolName1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents gcolPLZ1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents gcolOrt1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btnSuchen As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents teSuchbegriff As DevExpress.XtraEditors.TextEdit
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnAbbrechen As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnÜbernehmen As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gcolZentraleEMail As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents gcolZentraleTelefon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents gcolZentraleFax As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents gcolLand1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents gcolStraße1 As DevExpress.XtraGrid.Columns.GridColumn
End Class
