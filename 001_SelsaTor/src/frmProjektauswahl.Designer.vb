<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProjektauswahl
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProjektauswahl))
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.lblSuche = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.btnSuchen = New DevExpress.XtraEditors.SimpleButton()
        Me.teSuchbegriff = New DevExpress.XtraEditors.TextEdit()
        Me.btnAbbrechen = New DevExpress.XtraEditors.SimpleButton()
        Me.btnÜbernehmen = New DevExpress.XtraEditors.SimpleButton()
        Me.tlProjekte = New DevExpress.XtraTreeList.TreeList()
        Me.tlcProjektnummer = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.tlcBezeichnung1 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.tlcBezeichnung2 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.tlcParentID = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.tlcProjektID = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.tlcEbene = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.tlcBeginn = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.tlcEnde = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.tlcIST_Beginn = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.tlcIST_Ende = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.icKennzeichen = New DevExpress.Utils.ImageCollection(Me.components)
        Me.timSuche = New System.Windows.Forms.Timer(Me.components)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.teSuchbegriff.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tlProjekte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icKennzeichen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.Controls.Add(Me.lblSuche)
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Controls.Add(Me.btnSuchen)
        Me.PanelControl1.Controls.Add(Me.teSuchbegriff)
        Me.PanelControl1.Controls.Add(Me.btnAbbrechen)
        Me.PanelControl1.Controls.Add(Me.btnÜbernehmen)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl1.Location = New System.Drawing.Point(0, 581)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(930, 66)
        Me.PanelControl1.TabIndex = 5
        '
        'lblSuche
        '
        Me.lblSuche.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSuche.Location = New System.Drawing.Point(519, 18)
        Me.lblSuche.Name = "lblSuche"
        Me.lblSuche.Size = New System.Drawing.Size(40, 13)
        Me.lblSuche.TabIndex = 6
        Me.lblSuche.Text = "suche..."
        Me.lblSuche.Visible = False
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(12, 18)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(71, 13)
        Me.LabelControl1.TabIndex = 2
        Me.LabelControl1.Text = "Projekt-Suche:"
        '
        'btnSuchen
        '
        Me.btnSuchen.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSuchen.Image = CType(resources.GetObject("btnSuchen.Image"), System.Drawing.Image)
        Me.btnSuchen.Location = New System.Drawing.Point(607, 34)
        Me.btnSuchen.Name = "btnSuchen"
        Me.btnSuchen.Size = New System.Drawing.Size(21, 20)
        Me.btnSuchen.TabIndex = 1
        Me.btnSuchen.ToolTip = "Suchen"
        Me.btnSuchen.Visible = False
        '
        'teSuchbegriff
        '
        Me.teSuchbegriff.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.teSuchbegriff.Location = New System.Drawing.Point(100, 15)
        Me.teSuchbegriff.Name = "teSuchbegriff"
        Me.teSuchbegriff.Size = New System.Drawing.Size(404, 20)
        Me.teSuchbegriff.TabIndex = 0
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Image = CType(resources.GetObject("btnAbbrechen.Image"), System.Drawing.Image)
        Me.btnAbbrechen.Location = New System.Drawing.Point(820, 12)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(104, 48)
        Me.btnAbbrechen.TabIndex = 4
        Me.btnAbbrechen.Text = "Abbrechen"
        '
        'btnÜbernehmen
        '
        Me.btnÜbernehmen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnÜbernehmen.Image = CType(resources.GetObject("btnÜbernehmen.Image"), System.Drawing.Image)
        Me.btnÜbernehmen.Location = New System.Drawing.Point(710, 12)
        Me.btnÜbernehmen.Name = "btnÜbernehmen"
        Me.btnÜbernehmen.Size = New System.Drawing.Size(104, 48)
        Me.btnÜbernehmen.TabIndex = 3
        Me.btnÜbernehmen.Text = "Übernehmen"
        '
        'tlProjekte
        '
        Me.tlProjekte.Columns.AddRange(New DevExpress.XtraTreeList.Columns.TreeListColumn() {Me.tlcProjektnummer, Me.tlcBezeichnung1, Me.tlcBezeichnung2, Me.tlcParentID, Me.tlcProjektID, Me.tlcEbene, Me.tlcBeginn, Me.tlcEnde, Me.tlcIST_Beginn, Me.tlcIST_Ende})
        Me.tlProjekte.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlProjekte.ImageIndexFieldName = "KZID"
        Me.tlProjekte.KeyFieldName = "ProjektID"
        Me.tlProjekte.Location = New System.Drawing.Point(0, 0)
        Me.tlProjekte.Name = "tlProjekte"
        Me.tlProjekte.OptionsBehavior.AutoChangeParent = False
        Me.tlProjekte.OptionsBehavior.Editable = False
        Me.tlProjekte.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.tlProjekte.OptionsSelection.MultiSelect = True
        Me.tlProjekte.OptionsView.ShowIndicator = False
        Me.tlProjekte.OptionsView.ShowVertLines = False
        Me.tlProjekte.SelectImageList = Me.icKennzeichen
        Me.tlProjekte.Size = New System.Drawing.Size(930, 581)
        Me.tlProjekte.TabIndex = 6
        '
        'tlcProjektnummer
        '
        Me.tlcProjektnummer.Caption = "Projektnummer"
        Me.tlcProjektnummer.FieldName = "ProjektNr"
        Me.tlcProjektnummer.MinWidth = 33
        Me.tlcProjektnummer.Name = "tlcProjektnummer"
        Me.tlcProjektnummer.Visible = True
        Me.tlcProjektnummer.VisibleIndex = 0
        Me.tlcProjektnummer.Width = 100
        '
        'tlcBezeichnung1
        '
        Me.tlcBezeichnung1.Caption = "Bezeichnung1"
        Me.tlcBezeichnung1.FieldName = "Bezeichnung1"
        Me.tlcBezeichnung1.Name = "tlcBezeichnung1"
        Me.tlcBezeichnung1.Visible = True
        Me.tlcBezeichnung1.VisibleIndex = 1
        Me.tlcBezeichnung1.Width = 300
        '
        'tlcBezeichnung2
        '
        Me.tlcBezeichnung2.Caption = "Bezeichnung2"
        Me.tlcBezeichnung2.FieldName = "Bezeichnung2"
        Me.tlcBezeichnung2.Name = "tlcBezeichnung2"
        Me.tlcBezeichnung2.Visible = True
        Me.tlcBezeichnung2.VisibleIndex = 2
        Me.tlcBezeichnung2.Width = 300
        '
        'tlcParentID
        '
        Me.tlcParentID.Caption = "ParentID"
        Me.tlcParentID.FieldName = "ParentID"
        Me.tlcParentID.Name = "tlcParentID"
        '
        'tlcProjektID
        '
        Me.tlcProjektID.Caption = "ProjektID"
        Me.tlcProjektID.FieldName = "ProjektID"
        Me.tlcProjektID.Name = "tlcProjektID"
        '
        'tlcEbene
        '
        Me.tlcEbene.Caption = "Ebene"
        Me.tlcEbene.FieldName = "Ebene"
        Me.tlcEbene.Name = "tlcEbene"
        '
        'tlcBeginn
        '
        Me.tlcBeginn.Caption = "Beginn"
        Me.tlcBeginn.FieldName = "Beginn"
        Me.tlcBeginn.Name = "tlcBeginn"
        '
        'tlcEnde
        '
        Me.tlcEnde.Caption = "Ende"
        Me.tlcEnde.FieldName = "Ende"
        Me.tlcEnde.Name = "tlcEnde"
        '
        'tlcIST_Beginn
        '
        Me.tlcIST_Beginn.Caption = "IST_Beginn"
        Me.tlcIST_Beginn.FieldName = "IST_Beginn"
        Me.tlcIST_Beginn.Name = "tlcIST_Beginn"
        '
        'tlcIST_Ende
        '
        Me.tlcIST_Ende.Caption = "IST_Ende"
        Me.tlcIST_Ende.FieldName = "IST_Ende"
        Me.tlcIST_Ende.Name = "tlcIST_Ende"
        '
        'icKennzeichen
        '
        Me.icKennzeichen.ImageStream = CType(resources.GetObject("icKennzeichen.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.icKennzeichen.Images.SetKeyName(0, "Records 3.png")
        Me.icKennzeichen.Images.SetKeyName(1, "Records 3 Refresh.png")
        '
        'timSuche
        '
        Me.timSuche.Interval = 500
        '
        'frmProjektauswahl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(930, 647)
        Me.Controls.Add(Me.tlProjekte)
        Me.Controls.Add(Me.PanelControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmProjektauswahl"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Projektauswahl"
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.teSuchbegriff.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tlProjekte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icKennzeichen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lblSuche As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnSuchen As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents teSuchbegriff As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnAbbrechen As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnÜbernehmen As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents tlProjekte As DevExpress.XtraTreeList.TreeList
    Friend WithEvents icKennzeichen As DevExpress.Utils.ImageCollection
    Friend WithEvents tlcProjektnummer As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents tlcBezeichnung1 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents tlcBezeichnung2 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents tlcParentID As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents tlcProjektID As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents tlcEbene As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents tlcBeginn As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents tlcEnde As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents tlcIST_Beginn As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents tlcIST_Ende As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents timSuche As System.Windows.Forms.Timer
End Class
