Partial Class frmAnsprechpartnerAuswahl
    Inherits DevExpress.XtraEditors.XtraForm

    'Wichtig für den Designer: Die folgende Prozedur ist erforderlich.
    'Sie kann mit dem Windows Form-Designer modifiziert werden.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAnsprechpartnerAuswahl))
        Dim StyleFormatCondition1 As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition
        Me.gcolInaktiv = New DevExpress.XtraGrid.Columns.GridColumn
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.btnSuchen = New DevExpress.XtraEditors.SimpleButton
        Me.btnAbbrechen = New DevExpress.XtraEditors.SimpleButton
        Me.btnÜbernehmen = New DevExpress.XtraEditors.SimpleButton
        Me.teSuchbegriff = New DevExpress.XtraEditors.TextEdit
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.lblSuche = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar
        Me.BBI_ResetLayout = New DevExpress.XtraBars.BarButtonItem
        Me.bsiAPseit = New DevExpress.XtraBars.BarStaticItem
        Me.beiAPseit = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemDateEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.GC_Ansprechpartner = New DevExpress.XtraGrid.GridControl
        Me.GV_Ansprechpartner = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.Kunden_Nr = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Name1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcol_ID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Name2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Kurzbezeichnung = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Haupt_EMail = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Reserve13 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Reserve23 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Reserve33 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Reserve43 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Reserve53 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Reserve63 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Reserve73 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Reserve83 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Name2_1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Name2_2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Name2_3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Name2_4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Name2_5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Name2_6 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Name2_7 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Name2_8 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Straße1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Straße2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Straße3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Straße4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Straße5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Straße6 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Straße7 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Straße8 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Land1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Land2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Land3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Land4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Land5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Land6 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Land7 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Land8 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.PLZ1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.PLZ2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.PLZ3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.PLZ4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.PLZ5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.PLZ6 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.PLZ7 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.PLZ8 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Ort1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Ort2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Ort3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Ort4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Ort5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Ort6 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Ort7 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Ort8 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Ust_ID_Nummer1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Ust_ID_Nummer2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Ust_ID_Nummer3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Ust_ID_Nummer4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Ust_ID_Nummer5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Ust_ID_Nummer6 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Ust_ID_Nummer7 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Ust_ID_Nummer8 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Kreditinstitut1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Kreditinstitut2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Kreditinstitut3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Kreditinstitut4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Kreditinstitut5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Bankleitzahl1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Bankleitzahl2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Bankleitzahl3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Bankleitzahl4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Bankleitzahl5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Kontonummer1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Kontonummer2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Kontonummer3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Kontonummer4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Kontonummer5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.IBAN1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.IBAN2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.IBAN3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.IBAN4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.IBAN5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.SWIFT1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.SWIFT2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.SWIFT3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.SWIFT4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.SWIFT5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Branche = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Nebenbranchen = New DevExpress.XtraGrid.Columns.GridColumn
        Me.repNebenbranchen = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
        Me.Benutzer1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Benutzer2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Benutzer3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Benutzer4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Benutzer5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Benutzer6 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Benutzer7 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Benutzer8 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Benutzer9 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Benutzer10 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.BenutzerCombo1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.BenutzerCombo2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.BenutzerCombo3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.BenutzerCombo4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.BenutzerCombo5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Notiz = New DevExpress.XtraGrid.Columns.GridColumn
        Me.repNotiz = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
        Me.Firmenkennzeichen = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Zuordnung = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Mitarbeiter = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Postfach = New DevExpress.XtraGrid.Columns.GridColumn
        Me.MitarbeiterKürzel = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Gegen_Kundennummer = New DevExpress.XtraGrid.Columns.GridColumn
        Me.Kunden_Info = New DevExpress.XtraGrid.Columns.GridColumn
        Me.repInfo = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
        Me.Lieferanten_Info = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcol_Anrede = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcol_Abteilung = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcol_Vorname = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcol_Nachname = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcol_Telefon_Land = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcol_Telefon_Vorwahl = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcol_Hauptwahl_Telefon = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcol_Modem = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcol_Handy = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcol_Compuserve = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcol_Land_Fax = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcol_Vorwahl_Fax = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcol_Hauptwahl_Fax = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcol_Adresse = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcol_EMail = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcol_Internet = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcol_Telefon = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcol_Modem_Privat = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcol_Handy_Privat = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcol_Compuserve_Privat = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcol_Fax_Privat = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcol_Straße_Privat = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcol_EMailPrivat = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcol_PLZ_Privat = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcol_Internet_Privat = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcol_Ort_Privat = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcol_Geburtstag = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcol_APSprache = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcol_Bildpfad = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcol_SkypeUsername = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcol_EMail_Betreff = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcol_Notizen = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcol_Geschlecht = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcol_Familienstand = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcol_Ersatz1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcol_Ersatz2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcol_Ersatz3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcol_Ersatz4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcol_Ersatz5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcol_Angelegt_Am = New DevExpress.XtraGrid.Columns.GridColumn
        Me.gcol_Angelegt_Von = New DevExpress.XtraGrid.Columns.GridColumn
        Me.repBild = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit
        Me.gvAnsprechpartner = New DevExpress.XtraGrid.Views.BandedGrid.AdvBandedGridView
        Me.Kundennummer = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.ID = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.Abteilung = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.Anrede = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.Vorname = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.Nachname = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.Bild = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.Land_Telefon = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.Vorwahl_Telefon = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.Hauptwahl_Telefon = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.Modem = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.Handy = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.Compuserve = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.Land_Fax = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.Vorwahl_Fax = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.Hauptwahl_Fax = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.Adresse = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.EMail = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.Internet = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.Telefon_Privat = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.Modem_Privat = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.Handy_Privat = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.Compuserve_Privat = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.Fax_Privat = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.Straße_Privat = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.EMailPrivat = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.PLZ_Privat = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.Internet_Privat = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.Ort_Privat = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.Geburtstag = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.APSprache = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.Bildpfad = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.VisitenkartenPfad = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.SkypeUsername = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.EMail_Betreff = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.Notizen = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
        Me.timSuche = New System.Windows.Forms.Timer(Me.components)
        CType(Me.teSuchbegriff.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GC_Ansprechpartner, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GV_Ansprechpartner, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repNebenbranchen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repNotiz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repBild, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvAnsprechpartner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gcolInaktiv
        '
        Me.gcolInaktiv.Caption = "inaktiv"
        Me.gcolInaktiv.FieldName = "Inaktiv"
        Me.gcolInaktiv.Name = "gcolInaktiv"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(12, 18)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(82, 13)
        Me.LabelControl1.TabIndex = 2
        Me.LabelControl1.Text = "AP-Schnellsuche:"
        '
        'btnSuchen
        '
        Me.btnSuchen.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSuchen.Image = CType(resources.GetObject("btnSuchen.Image"), System.Drawing.Image)
        Me.btnSuchen.Location = New System.Drawing.Point(605, 34)
        Me.btnSuchen.Name = "btnSuchen"
        Me.btnSuchen.Size = New System.Drawing.Size(21, 20)
        Me.btnSuchen.TabIndex = 1
        Me.btnSuchen.ToolTip = "Suchen"
        Me.btnSuchen.Visible = False
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Image = CType(resources.GetObject("btnAbbrechen.Image"), System.Drawing.Image)
        Me.btnAbbrechen.Location = New System.Drawing.Point(816, 12)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(104, 48)
        Me.btnAbbrechen.TabIndex = 4
        Me.btnAbbrechen.Text = "Abbrechen"
        '
        'btnÜbernehmen
        '
        Me.btnÜbernehmen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnÜbernehmen.Image = CType(resources.GetObject("btnÜbernehmen.Image"), System.Drawing.Image)
        Me.btnÜbernehmen.Location = New System.Drawing.Point(706, 12)
        Me.btnÜbernehmen.Name = "btnÜbernehmen"
        Me.btnÜbernehmen.Size = New System.Drawing.Size(104, 48)
        Me.btnÜbernehmen.TabIndex = 3
        Me.btnÜbernehmen.Text = "Übernehmen"
        '
        'teSuchbegriff
        '
        Me.teSuchbegriff.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.teSuchbegriff.Location = New System.Drawing.Point(100, 15)
        Me.teSuchbegriff.Name = "teSuchbegriff"
        Me.teSuchbegriff.Size = New System.Drawing.Size(400, 20)
        Me.teSuchbegriff.TabIndex = 0
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.Controls.Add(Me.lblSuche)
        Me.PanelControl1.Controls.Add(Me.LabelControl2)
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Controls.Add(Me.btnSuchen)
        Me.PanelControl1.Controls.Add(Me.teSuchbegriff)
        Me.PanelControl1.Controls.Add(Me.btnAbbrechen)
        Me.PanelControl1.Controls.Add(Me.btnÜbernehmen)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl1.Location = New System.Drawing.Point(0, 558)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(926, 66)
        Me.PanelControl1.TabIndex = 4
        '
        'lblSuche
        '
        Me.lblSuche.Location = New System.Drawing.Point(519, 18)
        Me.lblSuche.Name = "lblSuche"
        Me.lblSuche.Size = New System.Drawing.Size(40, 13)
        Me.lblSuche.TabIndex = 6
        Me.lblSuche.Text = "suche..."
        Me.lblSuche.Visible = False
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(12, 47)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(225, 13)
        Me.LabelControl2.TabIndex = 5
        Me.LabelControl2.Text = "*Inaktive Ansprechpartner sind rot eingefärbt."
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BBI_ResetLayout, Me.bsiAPseit, Me.beiAPseit})
        Me.BarManager1.MaxItemId = 3
        Me.BarManager1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemDateEdit1})
        '
        'Bar1
        '
        Me.Bar1.BarName = "Custom 2"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BBI_ResetLayout, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.bsiAPseit, True), New DevExpress.XtraBars.LinkPersistInfo(Me.beiAPseit)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Custom 2"
        '
        'BBI_ResetLayout
        '
        Me.BBI_ResetLayout.Caption = "Layout zurücksetzen"
        Me.BBI_ResetLayout.Description = "Setzt das Layout auf die Standardvorgabe zurück."
        Me.BBI_ResetLayout.Glyph = CType(resources.GetObject("BBI_ResetLayout.Glyph"), System.Drawing.Image)
        Me.BBI_ResetLayout.Id = 0
        Me.BBI_ResetLayout.Name = "BBI_ResetLayout"
        '
        'bsiAPseit
        '
        Me.bsiAPseit.Caption = "Zeige APs erstellt seit:"
        Me.bsiAPseit.Id = 1
        Me.bsiAPseit.Name = "bsiAPseit"
        Me.bsiAPseit.TextAlignment = System.Drawing.StringAlignment.Near
        '
        'beiAPseit
        '
        Me.beiAPseit.Caption = "APs erstellt seit"
        Me.beiAPseit.Edit = Me.RepositoryItemDateEdit1
        Me.beiAPseit.Id = 2
        Me.beiAPseit.Name = "beiAPseit"
        Me.beiAPseit.Width = 80
        '
        'RepositoryItemDateEdit1
        '
        Me.RepositoryItemDateEdit1.AutoHeight = False
        Me.RepositoryItemDateEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemDateEdit1.Name = "RepositoryItemDateEdit1"
        Me.RepositoryItemDateEdit1.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(926, 31)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 624)
        Me.barDockControlBottom.Size = New System.Drawing.Size(926, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 31)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 593)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(926, 31)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 593)
        '
        'GC_Ansprechpartner
        '
        Me.GC_Ansprechpartner.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GC_Ansprechpartner.EmbeddedNavigator.Buttons.Append.Visible = False
        Me.GC_Ansprechpartner.EmbeddedNavigator.Buttons.CancelEdit.Visible = False
        Me.GC_Ansprechpartner.EmbeddedNavigator.Buttons.Edit.Visible = False
        Me.GC_Ansprechpartner.EmbeddedNavigator.Buttons.EndEdit.Visible = False
        Me.GC_Ansprechpartner.EmbeddedNavigator.Buttons.Remove.Visible = False
        Me.GC_Ansprechpartner.EmbeddedNavigator.TextStringFormat = "Ansprechpartner {0} von {1}"
        Me.GC_Ansprechpartner.Location = New System.Drawing.Point(0, 31)
        Me.GC_Ansprechpartner.MainView = Me.GV_Ansprechpartner
        Me.GC_Ansprechpartner.Name = "GC_Ansprechpartner"
        Me.GC_Ansprechpartner.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.repNebenbranchen, Me.repNotiz, Me.repInfo, Me.repBild})
        Me.GC_Ansprechpartner.Size = New System.Drawing.Size(926, 527)
        Me.GC_Ansprechpartner.TabIndex = 14
        Me.GC_Ansprechpartner.TabStop = False
        Me.GC_Ansprechpartner.UseEmbeddedNavigator = True
        Me.GC_Ansprechpartner.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GV_Ansprechpartner, Me.gvAnsprechpartner})
        '
        'GV_Ansprechpartner
        '
        Me.GV_Ansprechpartner.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Kunden_Nr, Me.Name1, Me.gcol_ID, Me.Name2, Me.Kurzbezeichnung, Me.Haupt_EMail, Me.Reserve13, Me.Reserve23, Me.Reserve33, Me.Reserve43, Me.Reserve53, Me.Reserve63, Me.Reserve73, Me.Reserve83, Me.Name2_1, Me.Name2_2, Me.Name2_3, Me.Name2_4, Me.Name2_5, Me.Name2_6, Me.Name2_7, Me.Name2_8, Me.Straße1, Me.Straße2, Me.Straße3, Me.Straße4, Me.Straße5, Me.Straße6, Me.Straße7, Me.Straße8, Me.Land1, Me.Land2, Me.Land3, Me.Land4, Me.Land5, Me.Land6, Me.Land7, Me.Land8, Me.PLZ1, Me.PLZ2, Me.PLZ3, Me.PLZ4, Me.PLZ5, Me.PLZ6, Me.PLZ7, Me.PLZ8, Me.Ort1, Me.Ort2, Me.Ort3, Me.Ort4, Me.Ort5, Me.Ort6, Me.Ort7, Me.Ort8, Me.Ust_ID_Nummer1, Me.Ust_ID_Nummer2, Me.Ust_ID_Nummer3, Me.Ust_ID_Nummer4, Me.Ust_ID_Nummer5, Me.Ust_ID_Nummer6, Me.Ust_ID_Nummer7, Me.Ust_ID_Nummer8, Me.Kreditinstitut1, Me.Kreditinstitut2, Me.Kreditinstitut3, Me.Kreditinstitut4, Me.Kreditinstitut5, Me.Bankleitzahl1, Me.Bankleitzahl2, Me.Bankleitzahl3, Me.Bankleitzahl4, Me.Bankleitzahl5, Me.Kontonummer1, Me.Kontonummer2, Me.Kontonummer3, Me.Kontonummer4, Me.Kontonummer5, Me.IBAN1, Me.IBAN2, Me.IBAN3, Me.IBAN4, Me.IBAN5, Me.SWIFT1, Me.SWIFT2, Me.SWIFT3, Me.SWIFT4, Me.SWIFT5, Me.Branche, Me.Nebenbranchen, Me.Benutzer1, Me.Benutzer2, Me.Benutzer3, Me.Benutzer4, Me.Benutzer5, Me.Benutzer6, Me.Benutzer7, Me.Benutzer8, Me.Benutzer9, Me.Benutzer10, Me.BenutzerCombo1, Me.BenutzerCombo2, Me.BenutzerCombo3, Me.BenutzerCombo4, Me.BenutzerCombo5, Me.Notiz, Me.Firmenkennzeichen, Me.Zuordnung, Me.Mitarbeiter, Me.Postfach, Me.MitarbeiterKürzel, Me.Gegen_Kundennummer, Me.Kunden_Info, Me.Lieferanten_Info, Me.gcol_Anrede, Me.gcol_Abteilung, Me.gcol_Vorname, Me.gcol_Nachname, Me.gcol_Telefon_Land, Me.gcol_Telefon_Vorwahl, Me.gcol_Hauptwahl_Telefon, Me.gcol_Modem, Me.gcol_Handy, Me.gcol_Compuserve, Me.gcol_Land_Fax, Me.gcol_Vorwahl_Fax, Me.gcol_Hauptwahl_Fax, Me.gcol_Adresse, Me.gcol_EMail, Me.gcol_Internet, Me.gcol_Telefon, Me.gcol_Modem_Privat, Me.gcol_Handy_Privat, Me.gcol_Compuserve_Privat, Me.gcol_Fax_Privat, Me.gcol_Straße_Privat, Me.gcol_EMailPrivat, Me.gcol_PLZ_Privat, Me.gcol_Internet_Privat, Me.gcol_Ort_Privat, Me.gcol_Geburtstag, Me.gcol_APSprache, Me.gcol_Bildpfad, Me.gcol_SkypeUsername, Me.gcol_EMail_Betreff, Me.gcol_Notizen, Me.gcol_Geschlecht, Me.gcol_Familienstand, Me.gcol_Ersatz1, Me.gcol_Ersatz2, Me.gcol_Ersatz3, Me.gcol_Ersatz4, Me.gcol_Ersatz5, Me.gcolInaktiv, Me.gcol_Angelegt_Am, Me.gcol_Angelegt_Von})
        StyleFormatCondition1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic)
        StyleFormatCondition1.Appearance.ForeColor = System.Drawing.Color.Red
        StyleFormatCondition1.Appearance.Options.UseFont = True
        StyleFormatCondition1.Appearance.Options.UseForeColor = True
        StyleFormatCondition1.ApplyToRow = True
        StyleFormatCondition1.Column = Me.gcolInaktiv
        StyleFormatCondition1.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
        StyleFormatCondition1.Value1 = 1
        Me.GV_Ansprechpartner.FormatConditions.AddRange(New DevExpress.XtraGrid.StyleFormatCondition() {StyleFormatCondition1})
        Me.GV_Ansprechpartner.GridControl = Me.GC_Ansprechpartner
        Me.GV_Ansprechpartner.Name = "GV_Ansprechpartner"
        Me.GV_Ansprechpartner.OptionsBehavior.Editable = False
        Me.GV_Ansprechpartner.OptionsPrint.AutoWidth = False
        Me.GV_Ansprechpartner.OptionsPrint.EnableAppearanceEvenRow = True
        Me.GV_Ansprechpartner.OptionsPrint.EnableAppearanceOddRow = True
        Me.GV_Ansprechpartner.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GV_Ansprechpartner.OptionsView.ColumnAutoWidth = False
        Me.GV_Ansprechpartner.OptionsView.EnableAppearanceEvenRow = True
        Me.GV_Ansprechpartner.OptionsView.EnableAppearanceOddRow = True
        Me.GV_Ansprechpartner.OptionsView.ShowAutoFilterRow = True
        Me.GV_Ansprechpartner.OptionsView.ShowIndicator = False
        '
        'Kunden_Nr
        '
        Me.Kunden_Nr.Caption = "Kundennummer"
        Me.Kunden_Nr.DisplayFormat.FormatString = "d"
        Me.Kunden_Nr.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.Kunden_Nr.FieldName = "Kunden_Nr"
        Me.Kunden_Nr.Name = "Kunden_Nr"
        Me.Kunden_Nr.OptionsColumn.AllowEdit = False
        Me.Kunden_Nr.Visible = True
        Me.Kunden_Nr.VisibleIndex = 0
        Me.Kunden_Nr.Width = 100
        '
        'Name1
        '
        Me.Name1.Caption = "Name1"
        Me.Name1.FieldName = "Name1"
        Me.Name1.Name = "Name1"
        Me.Name1.OptionsColumn.AllowEdit = False
        Me.Name1.Visible = True
        Me.Name1.VisibleIndex = 1
        Me.Name1.Width = 210
        '
        'gcol_ID
        '
        Me.gcol_ID.Caption = "ID"
        Me.gcol_ID.FieldName = "ID"
        Me.gcol_ID.Name = "gcol_ID"
        Me.gcol_ID.Width = 20
        '
        'Name2
        '
        Me.Name2.Caption = "Name2"
        Me.Name2.FieldName = "Name2"
        Me.Name2.Name = "Name2"
        Me.Name2.OptionsColumn.AllowEdit = False
        Me.Name2.Width = 240
        '
        'Kurzbezeichnung
        '
        Me.Kurzbezeichnung.Caption = "Kurzbezeichnung"
        Me.Kurzbezeichnung.FieldName = "Kurzbezeichnung"
        Me.Kurzbezeichnung.Name = "Kurzbezeichnung"
        Me.Kurzbezeichnung.OptionsColumn.AllowEdit = False
        Me.Kurzbezeichnung.Width = 240
        '
        'Haupt_EMail
        '
        Me.Haupt_EMail.Caption = "Haupt-EMailadresse"
        Me.Haupt_EMail.FieldName = "Haupt_EMail"
        Me.Haupt_EMail.Name = "Haupt_EMail"
        Me.Haupt_EMail.OptionsColumn.AllowEdit = False
        Me.Haupt_EMail.Width = 240
        '
        'Reserve13
        '
        Me.Reserve13.Caption = "Reserve13"
        Me.Reserve13.FieldName = "Reserve13"
        Me.Reserve13.Name = "Reserve13"
        Me.Reserve13.OptionsColumn.AllowEdit = False
        Me.Reserve13.Width = 200
        '
        'Reserve23
        '
        Me.Reserve23.Caption = "Reserve23"
        Me.Reserve23.FieldName = "Reserve23"
        Me.Reserve23.Name = "Reserve23"
        Me.Reserve23.OptionsColumn.AllowEdit = False
        Me.Reserve23.Width = 200
        '
        'Reserve33
        '
        Me.Reserve33.Caption = "Reserve33"
        Me.Reserve33.FieldName = "Reserve33"
        Me.Reserve33.Name = "Reserve33"
        Me.Reserve33.OptionsColumn.AllowEdit = False
        Me.Reserve33.Width = 200
        '
        'Reserve43
        '
        Me.Reserve43.Caption = "Reserve43"
        Me.Reserve43.FieldName = "Reserve43"
        Me.Reserve43.Name = "Reserve43"
        Me.Reserve43.OptionsColumn.AllowEdit = False
        Me.Reserve43.Width = 200
        '
        'Reserve53
        '
        Me.Reserve53.Caption = "Reserve53"
        Me.Reserve53.FieldName = "Reserve53"
        Me.Reserve53.Name = "Reserve53"
        Me.Reserve53.OptionsColumn.AllowEdit = False
        Me.Reserve53.Width = 200
        '
        'Reserve63
        '
        Me.Reserve63.Caption = "Reserve63"
        Me.Reserve63.FieldName = "Reserve63"
        Me.Reserve63.Name = "Reserve63"
        Me.Reserve63.OptionsColumn.AllowEdit = False
        Me.Reserve63.Width = 200
        '
        'Reserve73
        '
        Me.Reserve73.Caption = "Reserve73"
        Me.Reserve73.FieldName = "Reserve73"
        Me.Reserve73.Name = "Reserve73"
        Me.Reserve73.OptionsColumn.AllowEdit = False
        Me.Reserve73.Width = 200
        '
        'Reserve83
        '
        Me.Reserve83.Caption = "Reserve83"
        Me.Reserve83.FieldName = "Reserve83"
        Me.Reserve83.Name = "Reserve83"
        Me.Reserve83.OptionsColumn.AllowEdit = False
        Me.Reserve83.Width = 200
        '
        'Name2_1
        '
        Me.Name2_1.Caption = "Name2_1"
        Me.Name2_1.FieldName = "Name2_1"
        Me.Name2_1.Name = "Name2_1"
        Me.Name2_1.OptionsColumn.AllowEdit = False
        Me.Name2_1.Width = 200
        '
        'Name2_2
        '
        Me.Name2_2.Caption = "Name2_2"
        Me.Name2_2.FieldName = "Name2_2"
        Me.Name2_2.Name = "Name2_2"
        Me.Name2_2.OptionsColumn.AllowEdit = False
        Me.Name2_2.Width = 200
        '
        'Name2_3
        '
        Me.Name2_3.Caption = "Name2_3"
        Me.Name2_3.FieldName = "Name2_3"
        Me.Name2_3.Name = "Name2_3"
        Me.Name2_3.OptionsColumn.AllowEdit = False
        Me.Name2_3.Width = 200
        '
        'Name2_4
        '
        Me.Name2_4.Caption = "Name2_4"
        Me.Name2_4.FieldName = "Name2_4"
        Me.Name2_4.Name = "Name2_4"
        Me.Name2_4.OptionsColumn.AllowEdit = False
        Me.Name2_4.Width = 200
        '
        'Name2_5
        '
        Me.Name2_5.Caption = "Name2_5"
        Me.Name2_5.FieldName = "Name2_5"
        Me.Name2_5.Name = "Name2_5"
        Me.Name2_5.OptionsColumn.AllowEdit = False
        Me.Name2_5.Width = 200
        '
        'Name2_6
        '
        Me.Name2_6.Caption = "Name2_6"
        Me.Name2_6.FieldName = "Name2_6"
        Me.Name2_6.Name = "Name2_6"
        Me.Name2_6.OptionsColumn.AllowEdit = False
        Me.Name2_6.Width = 200
        '
        'Name2_7
        '
        Me.Name2_7.Caption = "Name2_7"
        Me.Name2_7.FieldName = "Name2_7"
        Me.Name2_7.Name = "Name2_7"
        Me.Name2_7.OptionsColumn.AllowEdit = False
        Me.Name2_7.Width = 200
        '
        'Name2_8
        '
        Me.Name2_8.Caption = "Name2_8"
        Me.Name2_8.FieldName = "Name2_8"
        Me.Name2_8.Name = "Name2_8"
        Me.Name2_8.OptionsColumn.AllowEdit = False
        Me.Name2_8.Width = 200
        '
        'Straße1
        '
        Me.Straße1.Caption = "Straße1"
        Me.Straße1.FieldName = "Straße1"
        Me.Straße1.Name = "Straße1"
        Me.Straße1.OptionsColumn.AllowEdit = False
        Me.Straße1.Width = 20
        '
        'Straße2
        '
        Me.Straße2.Caption = "Straße2"
        Me.Straße2.FieldName = "Straße2"
        Me.Straße2.Name = "Straße2"
        Me.Straße2.OptionsColumn.AllowEdit = False
        Me.Straße2.Width = 200
        '
        'Straße3
        '
        Me.Straße3.Caption = "Straße3"
        Me.Straße3.FieldName = "Straße3"
        Me.Straße3.Name = "Straße3"
        Me.Straße3.OptionsColumn.AllowEdit = False
        Me.Straße3.Width = 200
        '
        'Straße4
        '
        Me.Straße4.Caption = "Straße4"
        Me.Straße4.FieldName = "Straße4"
        Me.Straße4.Name = "Straße4"
        Me.Straße4.OptionsColumn.AllowEdit = False
        Me.Straße4.Width = 200
        '
        'Straße5
        '
        Me.Straße5.Caption = "Straße5"
        Me.Straße5.FieldName = "Straße5"
        Me.Straße5.Name = "Straße5"
        Me.Straße5.OptionsColumn.AllowEdit = False
        Me.Straße5.Width = 200
        '
        'Straße6
        '
        Me.Straße6.Caption = "Straße6"
        Me.Straße6.FieldName = "Straße6"
        Me.Straße6.Name = "Straße6"
        Me.Straße6.OptionsColumn.AllowEdit = False
        Me.Straße6.Width = 200
        '
        'Straße7
        '
        Me.Straße7.Caption = "Straße7"
        Me.Straße7.FieldName = "Straße7"
        Me.Straße7.Name = "Straße7"
        Me.Straße7.OptionsColumn.AllowEdit = False
        Me.Straße7.Width = 200
        '
        'Straße8
        '
        Me.Straße8.Caption = "Straße8"
        Me.Straße8.FieldName = "Straße8"
        Me.Straße8.Name = "Straße8"
        Me.Straße8.OptionsColumn.AllowEdit = False
        Me.Straße8.Width = 200
        '
        'Land1
        '
        Me.Land1.Caption = "Land1"
        Me.Land1.FieldName = "Land1"
        Me.Land1.Name = "Land1"
        Me.Land1.OptionsColumn.AllowEdit = False
        Me.Land1.Width = 20
        '
        'Land2
        '
        Me.Land2.Caption = "Land2"
        Me.Land2.FieldName = "Land2"
        Me.Land2.Name = "Land2"
        Me.Land2.OptionsColumn.AllowEdit = False
        Me.Land2.Width = 50
        '
        'Land3
        '
        Me.Land3.Caption = "Land3"
        Me.Land3.FieldName = "Land3"
        Me.Land3.Name = "Land3"
        Me.Land3.OptionsColumn.AllowEdit = False
        Me.Land3.Width = 50
        '
        'Land4
        '
        Me.Land4.Caption = "Land4"
        Me.Land4.FieldName = "Land4"
        Me.Land4.Name = "Land4"
        Me.Land4.OptionsColumn.AllowEdit = False
        Me.Land4.Width = 50
        '
        'Land5
        '
        Me.Land5.Caption = "Land5"
        Me.Land5.FieldName = "Land5"
        Me.Land5.Name = "Land5"
        Me.Land5.OptionsColumn.AllowEdit = False
        Me.Land5.Width = 50
        '
        'Land6
        '
        Me.Land6.Caption = "Land6"
        Me.Land6.FieldName = "Land6"
        Me.Land6.Name = "Land6"
        Me.Land6.OptionsColumn.AllowEdit = False
        Me.Land6.Width = 50
        '
        'Land7
        '
        Me.Land7.Caption = "Land7"
        Me.Land7.FieldName = "Land7"
        Me.Land7.Name = "Land7"
        Me.Land7.OptionsColumn.AllowEdit = False
        Me.Land7.Width = 50
        '
        'Land8
        '
        Me.Land8.Caption = "Land8"
        Me.Land8.FieldName = "Land8"
        Me.Land8.Name = "Land8"
        Me.Land8.OptionsColumn.AllowEdit = False
        Me.Land8.Width = 50
        '
        'PLZ1
        '
        Me.PLZ1.Caption = "PLZ1"
        Me.PLZ1.FieldName = "PLZ1"
        Me.PLZ1.Name = "PLZ1"
        Me.PLZ1.OptionsColumn.AllowEdit = False
        Me.PLZ1.Width = 20
        '
        'PLZ2
        '
        Me.PLZ2.Caption = "PLZ2"
        Me.PLZ2.FieldName = "PLZ2"
        Me.PLZ2.Name = "PLZ2"
        Me.PLZ2.OptionsColumn.AllowEdit = False
        Me.PLZ2.Width = 50
        '
        'PLZ3
        '
        Me.PLZ3.Caption = "PLZ3"
        Me.PLZ3.FieldName = "PLZ3"
        Me.PLZ3.Name = "PLZ3"
        Me.PLZ3.OptionsColumn.AllowEdit = False
        Me.PLZ3.Width = 50
        '
        'PLZ4
        '
        Me.PLZ4.Caption = "PLZ4"
        Me.PLZ4.FieldName = "PLZ4"
        Me.PLZ4.Name = "PLZ4"
        Me.PLZ4.OptionsColumn.AllowEdit = False
        Me.PLZ4.Width = 50
        '
        'PLZ5
        '
        Me.PLZ5.Caption = "PLZ5"
        Me.PLZ5.FieldName = "PLZ5"
        Me.PLZ5.Name = "PLZ5"
        Me.PLZ5.OptionsColumn.AllowEdit = False
        Me.PLZ5.Width = 50
        '
        'PLZ6
        '
        Me.PLZ6.Caption = "PLZ6"
        Me.PLZ6.FieldName = "PLZ6"
        Me.PLZ6.Name = "PLZ6"
        Me.PLZ6.OptionsColumn.AllowEdit = False
        Me.PLZ6.Width = 50
        '
        'PLZ7
        '
        Me.PLZ7.Caption = "PLZ7"
        Me.PLZ7.FieldName = "PLZ7"
        Me.PLZ7.Name = "PLZ7"
        Me.PLZ7.OptionsColumn.AllowEdit = False
        Me.PLZ7.Width = 50
        '
        'PLZ8
        '
        Me.PLZ8.Caption = "PLZ8"
        Me.PLZ8.FieldName = "PLZ8"
        Me.PLZ8.Name = "PLZ8"
        Me.PLZ8.OptionsColumn.AllowEdit = False
        Me.PLZ8.Width = 50
        '
        'Ort1
        '
        Me.Ort1.Caption = "Ort1"
        Me.Ort1.FieldName = "Ort1"
        Me.Ort1.Name = "Ort1"
        Me.Ort1.OptionsColumn.AllowEdit = False
        Me.Ort1.Width = 20
        '
        'Ort2
        '
        Me.Ort2.Caption = "Ort2"
        Me.Ort2.FieldName = "Ort2"
        Me.Ort2.Name = "Ort2"
        Me.Ort2.OptionsColumn.AllowEdit = False
        Me.Ort2.Width = 100
        '
        'Ort3
        '
        Me.Ort3.Caption = "Ort3"
        Me.Ort3.FieldName = "Ort3"
        Me.Ort3.Name = "Ort3"
        Me.Ort3.OptionsColumn.AllowEdit = False
        Me.Ort3.Width = 100
        '
        'Ort4
        '
        Me.Ort4.Caption = "Ort4"
        Me.Ort4.FieldName = "Ort4"
        Me.Ort4.Name = "Ort4"
        Me.Ort4.OptionsColumn.AllowEdit = False
        Me.Ort4.Width = 100
        '
        'Ort5
        '
        Me.Ort5.Caption = "Ort5"
        Me.Ort5.FieldName = "Ort5"
        Me.Ort5.Name = "Ort5"
        Me.Ort5.OptionsColumn.AllowEdit = False
        Me.Ort5.Width = 100
        '
        'Ort6
        '
        Me.Ort6.Caption = "Ort6"
        Me.Ort6.FieldName = "Ort6"
        Me.Ort6.Name = "Ort6"
        Me.Ort6.OptionsColumn.AllowEdit = False
        Me.Ort6.Width = 100
        '
        'Ort7
        '
        Me.Ort7.Caption = "Ort7"
        Me.Ort7.FieldName = "Ort7"
        Me.Ort7.Name = "Ort7"
        Me.Ort7.OptionsColumn.AllowEdit = False
        Me.Ort7.Width = 100
        '
        'Ort8
        '
        Me.Ort8.Caption = "Ort8"
        Me.Ort8.FieldName = "Ort8"
        Me.Ort8.Name = "Ort8"
        Me.Ort8.OptionsColumn.AllowEdit = False
        Me.Ort8.Width = 100
        '
        'Ust_ID_Nummer1
        '
        Me.Ust_ID_Nummer1.Caption = "Ust_ID_Nummer1"
        Me.Ust_ID_Nummer1.FieldName = "Ust_ID_Nummer"
        Me.Ust_ID_Nummer1.Name = "Ust_ID_Nummer1"
        Me.Ust_ID_Nummer1.OptionsColumn.AllowEdit = False
        Me.Ust_ID_Nummer1.Width = 200
        '
        'Ust_ID_Nummer2
        '
        Me.Ust_ID_Nummer2.Caption = "Ust_ID_Nummer2"
        Me.Ust_ID_Nummer2.FieldName = "Ust_ID_Nummer2"
        Me.Ust_ID_Nummer2.Name = "Ust_ID_Nummer2"
        Me.Ust_ID_Nummer2.OptionsColumn.AllowEdit = False
        Me.Ust_ID_Nummer2.Width = 200
        '
        'Ust_ID_Nummer3
        '
        Me.Ust_ID_Nummer3.Caption = "Ust_ID_Nummer3"
        Me.Ust_ID_Nummer3.FieldName = "Ust_ID_Nummer3"
        Me.Ust_ID_Nummer3.Name = "Ust_ID_Nummer3"
        Me.Ust_ID_Nummer3.OptionsColumn.AllowEdit = False
        Me.Ust_ID_Nummer3.Width = 200
        '
        'Ust_ID_Nummer4
        '
        Me.Ust_ID_Nummer4.Caption = "Ust_ID_Nummer4"
        Me.Ust_ID_Nummer4.FieldName = "Ust_ID_Nummer4"
        Me.Ust_ID_Nummer4.Name = "Ust_ID_Nummer4"
        Me.Ust_ID_Nummer4.OptionsColumn.AllowEdit = False
        Me.Ust_ID_Nummer4.Width = 200
        '
        'Ust_ID_Nummer5
        '
        Me.Ust_ID_Nummer5.Caption = "Ust_ID_Nummer5"
        Me.Ust_ID_Nummer5.FieldName = "Ust_ID_Nummer5"
        Me.Ust_ID_Nummer5.Name = "Ust_ID_Nummer5"
        Me.Ust_ID_Nummer5.OptionsColumn.AllowEdit = False
        Me.Ust_ID_Nummer5.Width = 200
        '
        'Ust_ID_Nummer6
        '
        Me.Ust_ID_Nummer6.Caption = "Ust_ID_Nummer6"
        Me.Ust_ID_Nummer6.FieldName = "Ust_ID_Nummer6"
        Me.Ust_ID_Nummer6.Name = "Ust_ID_Nummer6"
        Me.Ust_ID_Nummer6.OptionsColumn.AllowEdit = False
        Me.Ust_ID_Nummer6.Width = 200
        '
        'Ust_ID_Nummer7
        '
        Me.Ust_ID_Nummer7.Caption = "Ust_ID_Nummer7"
        Me.Ust_ID_Nummer7.FieldName = "Ust_ID_Nummer7"
        Me.Ust_ID_Nummer7.Name = "Ust_ID_Nummer7"
        Me.Ust_ID_Nummer7.OptionsColumn.AllowEdit = False
        Me.Ust_ID_Nummer7.Width = 200
        '
        'Ust_ID_Nummer8
        '
        Me.Ust_ID_Nummer8.Caption = "Ust_ID_Nummer8"
        Me.Ust_ID_Nummer8.FieldName = "Ust_ID_Nummer8"
        Me.Ust_ID_Nummer8.Name = "Ust_ID_Nummer8"
        Me.Ust_ID_Nummer8.OptionsColumn.AllowEdit = False
        Me.Ust_ID_Nummer8.Width = 200
        '
        'Kreditinstitut1
        '
        Me.Kreditinstitut1.Caption = "Kreditinstitut1"
        Me.Kreditinstitut1.FieldName = "Kreditinstitut1"
        Me.Kreditinstitut1.Name = "Kreditinstitut1"
        Me.Kreditinstitut1.OptionsColumn.AllowEdit = False
        Me.Kreditinstitut1.Width = 200
        '
        'Kreditinstitut2
        '
        Me.Kreditinstitut2.Caption = "Kreditinstitut2"
        Me.Kreditinstitut2.FieldName = "Kreditinstitut2"
        Me.Kreditinstitut2.Name = "Kreditinstitut2"
        Me.Kreditinstitut2.OptionsColumn.AllowEdit = False
        Me.Kreditinstitut2.Width = 200
        '
        'Kreditinstitut3
        '
        Me.Kreditinstitut3.Caption = "Kreditinstitut3"
        Me.Kreditinstitut3.FieldName = "Kreditinstitut3"
        Me.Kreditinstitut3.Name = "Kreditinstitut3"
        Me.Kreditinstitut3.OptionsColumn.AllowEdit = False
        Me.Kreditinstitut3.Width = 200
        '
        'Kreditinstitut4
        '
        Me.Kreditinstitut4.Caption = "Kreditinstitut4"
        Me.Kreditinstitut4.FieldName = "Kreditinstitut4"
        Me.Kreditinstitut4.Name = "Kreditinstitut4"
        Me.Kreditinstitut4.OptionsColumn.AllowEdit = False
        Me.Kreditinstitut4.Width = 200
        '
        'Kreditinstitut5
        '
        Me.Kreditinstitut5.Caption = "Kreditinstitut5"
        Me.Kreditinstitut5.FieldName = "Kreditinstitut5"
        Me.Kreditinstitut5.Name = "Kreditinstitut5"
        Me.Kreditinstitut5.OptionsColumn.AllowEdit = False
        Me.Kreditinstitut5.Width = 200
        '
        'Bankleitzahl1
        '
        Me.Bankleitzahl1.Caption = "Bankleitzahl1"
        Me.Bankleitzahl1.FieldName = "Bankleitzahl1"
        Me.Bankleitzahl1.Name = "Bankleitzahl1"
        Me.Bankleitzahl1.OptionsColumn.AllowEdit = False
        Me.Bankleitzahl1.Width = 200
        '
        'Bankleitzahl2
        '
        Me.Bankleitzahl2.Caption = "Bankleitzahl2"
        Me.Bankleitzahl2.FieldName = "Bankleitzahl2"
        Me.Bankleitzahl2.Name = "Bankleitzahl2"
        Me.Bankleitzahl2.OptionsColumn.AllowEdit = False
        Me.Bankleitzahl2.Width = 200
        '
        'Bankleitzahl3
        '
        Me.Bankleitzahl3.Caption = "Bankleitzahl3"
        Me.Bankleitzahl3.FieldName = "Bankleitzahl3"
        Me.Bankleitzahl3.Name = "Bankleitzahl3"
        Me.Bankleitzahl3.OptionsColumn.AllowEdit = False
        Me.Bankleitzahl3.Width = 200
        '
        'Bankleitzahl4
        '
        Me.Bankleitzahl4.Caption = "Bankleitzahl4"
        Me.Bankleitzahl4.FieldName = "Bankleitzahl4"
        Me.Bankleitzahl4.Name = "Bankleitzahl4"
        Me.Bankleitzahl4.OptionsColumn.AllowEdit = False
        Me.Bankleitzahl4.Width = 200
        '
        'Bankleitzahl5
        '
        Me.Bankleitzahl5.Caption = "Bankleitzahl5"
        Me.Bankleitzahl5.FieldName = "Bankleitzahl5"
        Me.Bankleitzahl5.Name = "Bankleitzahl5"
        Me.Bankleitzahl5.OptionsColumn.AllowEdit = False
        Me.Bankleitzahl5.Width = 200
        '
        'Kontonummer1
        '
        Me.Kontonummer1.Caption = "Kontonummer1"
        Me.Kontonummer1.FieldName = "Kontonummer1"
        Me.Kontonummer1.Name = "Kontonummer1"
        Me.Kontonummer1.OptionsColumn.AllowEdit = False
        Me.Kontonummer1.Width = 200
        '
        'Kontonummer2
        '
        Me.Kontonummer2.Caption = "Kontonummer2"
        Me.Kontonummer2.FieldName = "Kontonummer2"
        Me.Kontonummer2.Name = "Kontonummer2"
        Me.Kontonummer2.OptionsColumn.AllowEdit = False
        Me.Kontonummer2.Width = 200
        '
        'Kontonummer3
        '
        Me.Kontonummer3.Caption = "Kontonummer3"
        Me.Kontonummer3.FieldName = "Kontonummer3"
        Me.Kontonummer3.Name = "Kontonummer3"
        Me.Kontonummer3.OptionsColumn.AllowEdit = False
        Me.Kontonummer3.Width = 200
        '
        'Kontonummer4
        '
        Me.Kontonummer4.Caption = "Kontonummer4"
        Me.Kontonummer4.FieldName = "Kontonummer4"
        Me.Kontonummer4.Name = "Kontonummer4"
        Me.Kontonummer4.OptionsColumn.AllowEdit = False
        Me.Kontonummer4.Width = 200
        '
        'Kontonummer5
        '
        Me.Kontonummer5.Caption = "Kontonummer5"
        Me.Kontonummer5.FieldName = "Kontonummer5"
        Me.Kontonummer5.Name = "Kontonummer5"
        Me.Kontonummer5.OptionsColumn.AllowEdit = False
        Me.Kontonummer5.Width = 200
        '
        'IBAN1
        '
        Me.IBAN1.Caption = "IBAN1"
        Me.IBAN1.FieldName = "IBAN1"
        Me.IBAN1.Name = "IBAN1"
        Me.IBAN1.OptionsColumn.AllowEdit = False
        Me.IBAN1.Width = 200
        '
        'IBAN2
        '
        Me.IBAN2.Caption = "IBAN2"
        Me.IBAN2.FieldName = "IBAN2"
        Me.IBAN2.Name = "IBAN2"
        Me.IBAN2.OptionsColumn.AllowEdit = False
        Me.IBAN2.Width = 200
        '
        'IBAN3
        '
        Me.IBAN3.Caption = "IBAN3"
        Me.IBAN3.FieldName = "IBAN3"
        Me.IBAN3.Name = "IBAN3"
        Me.IBAN3.OptionsColumn.AllowEdit = False
        Me.IBAN3.Width = 200
        '
        'IBAN4
        '
        Me.IBAN4.Caption = "IBAN4"
        Me.IBAN4.FieldName = "IBAN4"
        Me.IBAN4.Name = "IBAN4"
        Me.IBAN4.OptionsColumn.AllowEdit = False
        Me.IBAN4.Width = 200
        '
        'IBAN5
        '
        Me.IBAN5.Caption = "IBAN5"
        Me.IBAN5.FieldName = "IBAN5"
        Me.IBAN5.Name = "IBAN5"
        Me.IBAN5.OptionsColumn.AllowEdit = False
        Me.IBAN5.Width = 200
        '
        'SWIFT1
        '
        Me.SWIFT1.Caption = "SWIFT1"
        Me.SWIFT1.FieldName = "SWIFT1"
        Me.SWIFT1.Name = "SWIFT1"
        Me.SWIFT1.OptionsColumn.AllowEdit = False
        Me.SWIFT1.Width = 200
        '
        'SWIFT2
        '
        Me.SWIFT2.Caption = "SWIFT2"
        Me.SWIFT2.FieldName = "SWIFT2"
        Me.SWIFT2.Name = "SWIFT2"
        Me.SWIFT2.OptionsColumn.AllowEdit = False
        Me.SWIFT2.Width = 200
        '
        'SWIFT3
        '
        Me.SWIFT3.Caption = "SWIFT3"
        Me.SWIFT3.FieldName = "SWIFT3"
        Me.SWIFT3.Name = "SWIFT3"
        Me.SWIFT3.OptionsColumn.AllowEdit = False
        Me.SWIFT3.Width = 200
        '
        'SWIFT4
        '
        Me.SWIFT4.Caption = "SWIFT4"
        Me.SWIFT4.FieldName = "SWIFT4"
        Me.SWIFT4.Name = "SWIFT4"
        Me.SWIFT4.OptionsColumn.AllowEdit = False
        Me.SWIFT4.Width = 200
        '
        'SWIFT5
        '
        Me.SWIFT5.Caption = "SWIFT5"
        Me.SWIFT5.FieldName = "SWIFT5"
        Me.SWIFT5.Name = "SWIFT5"
        Me.SWIFT5.OptionsColumn.AllowEdit = False
        Me.SWIFT5.Width = 200
        '
        'Branche
        '
        Me.Branche.Caption = "Branche"
        Me.Branche.FieldName = "Branche"
        Me.Branche.Name = "Branche"
        Me.Branche.OptionsColumn.AllowEdit = False
        Me.Branche.Width = 200
        '
        'Nebenbranchen
        '
        Me.Nebenbranchen.AppearanceHeader.Options.UseTextOptions = True
        Me.Nebenbranchen.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.Nebenbranchen.Caption = "Nebenbranchen"
        Me.Nebenbranchen.ColumnEdit = Me.repNebenbranchen
        Me.Nebenbranchen.FieldName = "Nebenbranchen"
        Me.Nebenbranchen.Name = "Nebenbranchen"
        Me.Nebenbranchen.OptionsColumn.ReadOnly = True
        Me.Nebenbranchen.Width = 200
        '
        'repNebenbranchen
        '
        Me.repNebenbranchen.Name = "repNebenbranchen"
        '
        'Benutzer1
        '
        Me.Benutzer1.Caption = "Benutzer1"
        Me.Benutzer1.FieldName = "Benutzer1"
        Me.Benutzer1.Name = "Benutzer1"
        Me.Benutzer1.OptionsColumn.AllowEdit = False
        Me.Benutzer1.Width = 200
        '
        'Benutzer2
        '
        Me.Benutzer2.Caption = "Benutzer2"
        Me.Benutzer2.FieldName = "Benutzer2"
        Me.Benutzer2.Name = "Benutzer2"
        Me.Benutzer2.OptionsColumn.AllowEdit = False
        Me.Benutzer2.Width = 200
        '
        'Benutzer3
        '
        Me.Benutzer3.Caption = "Benutzer3"
        Me.Benutzer3.FieldName = "Benutzer3"
        Me.Benutzer3.Name = "Benutzer3"
        Me.Benutzer3.OptionsColumn.AllowEdit = False
        Me.Benutzer3.Width = 200
        '
        'Benutzer4
        '
        Me.Benutzer4.Caption = "Benutzer4"
        Me.Benutzer4.FieldName = "Benutzer4"
        Me.Benutzer4.Name = "Benutzer4"
        Me.Benutzer4.OptionsColumn.AllowEdit = False
        Me.Benutzer4.Width = 200
        '
        'Benutzer5
        '
        Me.Benutzer5.Caption = "Benutzer5"
        Me.Benutzer5.FieldName = "Benutzer5"
        Me.Benutzer5.Name = "Benutzer5"
        Me.Benutzer5.OptionsColumn.AllowEdit = False
        Me.Benutzer5.Width = 200
        '
        'Benutzer6
        '
        Me.Benutzer6.Caption = "Benutzer6"
        Me.Benutzer6.FieldName = "Benutzer6"
        Me.Benutzer6.Name = "Benutzer6"
        Me.Benutzer6.OptionsColumn.AllowEdit = False
        Me.Benutzer6.Width = 200
        '
        'Benutzer7
        '
        Me.Benutzer7.Caption = "Benutzer7"
        Me.Benutzer7.FieldName = "Benutzer7"
        Me.Benutzer7.Name = "Benutzer7"
        Me.Benutzer7.OptionsColumn.AllowEdit = False
        Me.Benutzer7.Width = 200
        '
        'Benutzer8
        '
        Me.Benutzer8.Caption = "Benutzer8"
        Me.Benutzer8.FieldName = "Benutzer8"
        Me.Benutzer8.Name = "Benutzer8"
        Me.Benutzer8.OptionsColumn.AllowEdit = False
        Me.Benutzer8.Width = 200
        '
        'Benutzer9
        '
        Me.Benutzer9.Caption = "Benutzer9"
        Me.Benutzer9.FieldName = "Benutzer9"
        Me.Benutzer9.Name = "Benutzer9"
        Me.Benutzer9.OptionsColumn.AllowEdit = False
        Me.Benutzer9.Width = 200
        '
        'Benutzer10
        '
        Me.Benutzer10.Caption = "Benutzer10"
        Me.Benutzer10.FieldName = "Benutzer10"
        Me.Benutzer10.Name = "Benutzer10"
        Me.Benutzer10.OptionsColumn.AllowEdit = False
        Me.Benutzer10.Width = 200
        '
        'BenutzerCombo1
        '
        Me.BenutzerCombo1.Caption = "BenutzerCombo1"
        Me.BenutzerCombo1.FieldName = "BenutzerCombo1"
        Me.BenutzerCombo1.Name = "BenutzerCombo1"
        Me.BenutzerCombo1.OptionsColumn.AllowEdit = False
        Me.BenutzerCombo1.Width = 200
        '
        'BenutzerCombo2
        '
        Me.BenutzerCombo2.Caption = "BenutzerCombo2"
        Me.BenutzerCombo2.FieldName = "BenutzerCombo2"
        Me.BenutzerCombo2.Name = "BenutzerCombo2"
        Me.BenutzerCombo2.OptionsColumn.AllowEdit = False
        Me.BenutzerCombo2.Width = 200
        '
        'BenutzerCombo3
        '
        Me.BenutzerCombo3.Caption = "BenutzerCombo3"
        Me.BenutzerCombo3.FieldName = "BenutzerCombo3"
        Me.BenutzerCombo3.Name = "BenutzerCombo3"
        Me.BenutzerCombo3.OptionsColumn.AllowEdit = False
        Me.BenutzerCombo3.Width = 200
        '
        'BenutzerCombo4
        '
        Me.BenutzerCombo4.Caption = "BenutzerCombo4"
        Me.BenutzerCombo4.FieldName = "BenutzerCombo4"
        Me.BenutzerCombo4.Name = "BenutzerCombo4"
        Me.BenutzerCombo4.OptionsColumn.AllowEdit = False
        Me.BenutzerCombo4.Width = 200
        '
        'BenutzerCombo5
        '
        Me.BenutzerCombo5.Caption = "BenutzerCombo5"
        Me.BenutzerCombo5.FieldName = "BenutzerCombo5"
        Me.BenutzerCombo5.Name = "BenutzerCombo5"
        Me.BenutzerCombo5.OptionsColumn.AllowEdit = False
        Me.BenutzerCombo5.Width = 200
        '
        'Notiz
        '
        Me.Notiz.AppearanceHeader.Options.UseTextOptions = True
        Me.Notiz.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.Notiz.Caption = "Notiz"
        Me.Notiz.ColumnEdit = Me.repNotiz
        Me.Notiz.FieldName = "Notiz"
        Me.Notiz.Name = "Notiz"
        Me.Notiz.OptionsColumn.ReadOnly = True
        Me.Notiz.Width = 400
        '
        'repNotiz
        '
        Me.repNotiz.Name = "repNotiz"
        '
        'Firmenkennzeichen
        '
        Me.Firmenkennzeichen.Caption = "Firmenkennzeichen"
        Me.Firmenkennzeichen.FieldName = "Firmenkennzeichen"
        Me.Firmenkennzeichen.Name = "Firmenkennzeichen"
        Me.Firmenkennzeichen.OptionsColumn.AllowEdit = False
        Me.Firmenkennzeichen.Width = 200
        '
        'Zuordnung
        '
        Me.Zuordnung.Caption = "Zuordnung"
        Me.Zuordnung.FieldName = "Zuordnung"
        Me.Zuordnung.Name = "Zuordnung"
        Me.Zuordnung.OptionsColumn.AllowEdit = False
        Me.Zuordnung.Width = 200
        '
        'Mitarbeiter
        '
        Me.Mitarbeiter.Caption = "Mitarbeiter"
        Me.Mitarbeiter.FieldName = "Mitarbeiter"
        Me.Mitarbeiter.Name = "Mitarbeiter"
        Me.Mitarbeiter.OptionsColumn.AllowEdit = False
        Me.Mitarbeiter.Width = 200
        '
        'Postfach
        '
        Me.Postfach.Caption = "Postfach"
        Me.Postfach.FieldName = "Postfach"
        Me.Postfach.Name = "Postfach"
        Me.Postfach.OptionsColumn.AllowEdit = False
        Me.Postfach.Width = 100
        '
        'MitarbeiterKürzel
        '
        Me.MitarbeiterKürzel.Caption = "Kürzel"
        Me.MitarbeiterKürzel.FieldName = "MitarbeiterKürzel"
        Me.MitarbeiterKürzel.Name = "MitarbeiterKürzel"
        Me.MitarbeiterKürzel.Width = 100
        '
        'Gegen_Kundennummer
        '
        Me.Gegen_Kundennummer.Caption = "Lieferantennummer"
        Me.Gegen_Kundennummer.FieldName = "Gegen_Kundennummer"
        Me.Gegen_Kundennummer.Name = "Gegen_Kundennummer"
        Me.Gegen_Kundennummer.OptionsColumn.AllowEdit = False
        Me.Gegen_Kundennummer.Width = 200
        '
        'Kunden_Info
        '
        Me.Kunden_Info.AppearanceHeader.Options.UseTextOptions = True
        Me.Kunden_Info.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.Kunden_Info.Caption = "Kunden-Info"
        Me.Kunden_Info.ColumnEdit = Me.repInfo
        Me.Kunden_Info.FieldName = "Kunden_Info"
        Me.Kunden_Info.Name = "Kunden_Info"
        Me.Kunden_Info.OptionsColumn.ReadOnly = True
        Me.Kunden_Info.Width = 200
        '
        'repInfo
        '
        Me.repInfo.Name = "repInfo"
        '
        'Lieferanten_Info
        '
        Me.Lieferanten_Info.AppearanceHeader.Options.UseTextOptions = True
        Me.Lieferanten_Info.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.Lieferanten_Info.Caption = "Lieferanten-Info"
        Me.Lieferanten_Info.ColumnEdit = Me.repInfo
        Me.Lieferanten_Info.FieldName = "Lieferanten_Info"
        Me.Lieferanten_Info.Name = "Lieferanten_Info"
        Me.Lieferanten_Info.OptionsColumn.ReadOnly = True
        Me.Lieferanten_Info.Width = 200
        '
        'gcol_Anrede
        '
        Me.gcol_Anrede.Caption = "Anrede"
        Me.gcol_Anrede.FieldName = "Anrede"
        Me.gcol_Anrede.Name = "gcol_Anrede"
        Me.gcol_Anrede.Visible = True
        Me.gcol_Anrede.VisibleIndex = 2
        Me.gcol_Anrede.Width = 180
        '
        'gcol_Abteilung
        '
        Me.gcol_Abteilung.Caption = "Abteilung"
        Me.gcol_Abteilung.FieldName = "Abteilung"
        Me.gcol_Abteilung.Name = "gcol_Abteilung"
        Me.gcol_Abteilung.Width = 20
        '
        'gcol_Vorname
        '
        Me.gcol_Vorname.Caption = "Vorname"
        Me.gcol_Vorname.FieldName = "Vorname"
        Me.gcol_Vorname.Name = "gcol_Vorname"
        Me.gcol_Vorname.Visible = True
        Me.gcol_Vorname.VisibleIndex = 3
        Me.gcol_Vorname.Width = 210
        '
        'gcol_Nachname
        '
        Me.gcol_Nachname.Caption = "Nachname"
        Me.gcol_Nachname.FieldName = "Name"
        Me.gcol_Nachname.Name = "gcol_Nachname"
        Me.gcol_Nachname.Visible = True
        Me.gcol_Nachname.VisibleIndex = 4
        Me.gcol_Nachname.Width = 210
        '
        'gcol_Telefon_Land
        '
        Me.gcol_Telefon_Land.Caption = "Telefon Land"
        Me.gcol_Telefon_Land.FieldName = "Land"
        Me.gcol_Telefon_Land.Name = "gcol_Telefon_Land"
        Me.gcol_Telefon_Land.Width = 20
        '
        'gcol_Telefon_Vorwahl
        '
        Me.gcol_Telefon_Vorwahl.Caption = "Vorwahl_Telefon"
        Me.gcol_Telefon_Vorwahl.FieldName = "Vorwahl_Telefon"
        Me.gcol_Telefon_Vorwahl.Name = "gcol_Telefon_Vorwahl"
        Me.gcol_Telefon_Vorwahl.Width = 20
        '
        'gcol_Hauptwahl_Telefon
        '
        Me.gcol_Hauptwahl_Telefon.Caption = "Hauptwahl_Telefon"
        Me.gcol_Hauptwahl_Telefon.FieldName = "Hauptwahl_Telefon"
        Me.gcol_Hauptwahl_Telefon.Name = "gcol_Hauptwahl_Telefon"
        Me.gcol_Hauptwahl_Telefon.Width = 20
        '
        'gcol_Modem
        '
        Me.gcol_Modem.Caption = "Modem"
        Me.gcol_Modem.FieldName = "Modem"
        Me.gcol_Modem.Name = "gcol_Modem"
        Me.gcol_Modem.Width = 20
        '
        'gcol_Handy
        '
        Me.gcol_Handy.Caption = "Handy"
        Me.gcol_Handy.FieldName = "Handy"
        Me.gcol_Handy.Name = "gcol_Handy"
        Me.gcol_Handy.Width = 20
        '
        'gcol_Compuserve
        '
        Me.gcol_Compuserve.Caption = "Compuserve"
        Me.gcol_Compuserve.FieldName = "Compuserve"
        Me.gcol_Compuserve.Name = "gcol_Compuserve"
        Me.gcol_Compuserve.Width = 20
        '
        'gcol_Land_Fax
        '
        Me.gcol_Land_Fax.Caption = "Fax Land"
        Me.gcol_Land_Fax.FieldName = "Land"
        Me.gcol_Land_Fax.Name = "gcol_Land_Fax"
        Me.gcol_Land_Fax.Width = 20
        '
        'gcol_Vorwahl_Fax
        '
        Me.gcol_Vorwahl_Fax.Caption = "Vorwahl_Fax"
        Me.gcol_Vorwahl_Fax.FieldName = "Vorwahl_Fax"
        Me.gcol_Vorwahl_Fax.Name = "gcol_Vorwahl_Fax"
        Me.gcol_Vorwahl_Fax.Width = 20
        '
        'gcol_Hauptwahl_Fax
        '
        Me.gcol_Hauptwahl_Fax.Caption = "Hauptwahl_Fax"
        Me.gcol_Hauptwahl_Fax.FieldName = "Hauptwahl_Fax"
        Me.gcol_Hauptwahl_Fax.Name = "gcol_Hauptwahl_Fax"
        Me.gcol_Hauptwahl_Fax.Width = 20
        '
        'gcol_Adresse
        '
        Me.gcol_Adresse.Caption = "Adresse"
        Me.gcol_Adresse.FieldName = "Adresse"
        Me.gcol_Adresse.Name = "gcol_Adresse"
        Me.gcol_Adresse.Width = 20
        '
        'gcol_EMail
        '
        Me.gcol_EMail.Caption = "EMail"
        Me.gcol_EMail.FieldName = "EMail"
        Me.gcol_EMail.Name = "gcol_EMail"
        Me.gcol_EMail.Width = 20
        '
        'gcol_Internet
        '
        Me.gcol_Internet.Caption = "Internet"
        Me.gcol_Internet.FieldName = "Internet"
        Me.gcol_Internet.Name = "gcol_Internet"
        Me.gcol_Internet.Width = 20
        '
        'gcol_Telefon
        '
        Me.gcol_Telefon.Caption = "Telefon_Privat"
        Me.gcol_Telefon.FieldName = "Telefon_Privat"
        Me.gcol_Telefon.Name = "gcol_Telefon"
        Me.gcol_Telefon.Width = 20
        '
        'gcol_Modem_Privat
        '
        Me.gcol_Modem_Privat.Caption = "Modem_Privat"
        Me.gcol_Modem_Privat.FieldName = "Modem_Privat"
        Me.gcol_Modem_Privat.Name = "gcol_Modem_Privat"
        Me.gcol_Modem_Privat.Width = 20
        '
        'gcol_Handy_Privat
        '
        Me.gcol_Handy_Privat.Caption = "Handy_Privat"
        Me.gcol_Handy_Privat.FieldName = "Handy_Privat"
        Me.gcol_Handy_Privat.Name = "gcol_Handy_Privat"
        Me.gcol_Handy_Privat.Width = 20
        '
        'gcol_Compuserve_Privat
        '
        Me.gcol_Compuserve_Privat.Caption = "Compuserve_Privat"
        Me.gcol_Compuserve_Privat.FieldName = "Compuserve_Privat"
        Me.gcol_Compuserve_Privat.Name = "gcol_Compuserve_Privat"
        Me.gcol_Compuserve_Privat.Width = 20
        '
        'gcol_Fax_Privat
        '
        Me.gcol_Fax_Privat.Caption = "Fax_Privat"
        Me.gcol_Fax_Privat.FieldName = "Fax_Privat"
        Me.gcol_Fax_Privat.Name = "gcol_Fax_Privat"
        Me.gcol_Fax_Privat.Width = 20
        '
        'gcol_Straße_Privat
        '
        Me.gcol_Straße_Privat.Caption = "Straße_Privat"
        Me.gcol_Straße_Privat.FieldName = "Straße_Privat"
        Me.gcol_Straße_Privat.Name = "gcol_Straße_Privat"
        Me.gcol_Straße_Privat.Width = 22
        '
        'gcol_EMailPrivat
        '
        Me.gcol_EMailPrivat.Caption = "EMailPrivat"
        Me.gcol_EMailPrivat.FieldName = "EMailPrivat"
        Me.gcol_EMailPrivat.Name = "gcol_EMailPrivat"
        Me.gcol_EMailPrivat.Width = 24
        '
        'gcol_PLZ_Privat
        '
        Me.gcol_PLZ_Privat.Caption = "PLZ_Privat"
        Me.gcol_PLZ_Privat.FieldName = "PLZ_Privat"
        Me.gcol_PLZ_Privat.Name = "gcol_PLZ_Privat"
        Me.gcol_PLZ_Privat.Width = 31
        '
        'gcol_Internet_Privat
        '
        Me.gcol_Internet_Privat.Caption = "Internet_Privat"
        Me.gcol_Internet_Privat.FieldName = "Internet_Privat"
        Me.gcol_Internet_Privat.Name = "gcol_Internet_Privat"
        Me.gcol_Internet_Privat.Width = 37
        '
        'gcol_Ort_Privat
        '
        Me.gcol_Ort_Privat.Caption = "Ort_Privat"
        Me.gcol_Ort_Privat.FieldName = "Ort_Privat"
        Me.gcol_Ort_Privat.Name = "gcol_Ort_Privat"
        Me.gcol_Ort_Privat.Width = 47
        '
        'gcol_Geburtstag
        '
        Me.gcol_Geburtstag.Caption = "Geburtstag"
        Me.gcol_Geburtstag.FieldName = "Geburtstag"
        Me.gcol_Geburtstag.Name = "gcol_Geburtstag"
        Me.gcol_Geburtstag.Width = 31
        '
        'gcol_APSprache
        '
        Me.gcol_APSprache.Caption = "APSprache"
        Me.gcol_APSprache.FieldName = "APSprache"
        Me.gcol_APSprache.Name = "gcol_APSprache"
        Me.gcol_APSprache.Width = 33
        '
        'gcol_Bildpfad
        '
        Me.gcol_Bildpfad.Caption = "Bildpfad"
        Me.gcol_Bildpfad.FieldName = "Bildpfad"
        Me.gcol_Bildpfad.Name = "gcol_Bildpfad"
        Me.gcol_Bildpfad.Width = 65
        '
        'gcol_SkypeUsername
        '
        Me.gcol_SkypeUsername.Caption = "SkypeUsername"
        Me.gcol_SkypeUsername.FieldName = "SkypeUsername"
        Me.gcol_SkypeUsername.Name = "gcol_SkypeUsername"
        Me.gcol_SkypeUsername.Width = 73
        '
        'gcol_EMail_Betreff
        '
        Me.gcol_EMail_Betreff.Caption = "EMail_Betreff"
        Me.gcol_EMail_Betreff.FieldName = "EMail_Betreff"
        Me.gcol_EMail_Betreff.Name = "gcol_EMail_Betreff"
        Me.gcol_EMail_Betreff.Width = 84
        '
        'gcol_Notizen
        '
        Me.gcol_Notizen.Caption = "Notizen"
        Me.gcol_Notizen.FieldName = "Notizen"
        Me.gcol_Notizen.Name = "gcol_Notizen"
        Me.gcol_Notizen.Width = 96
        '
        'gcol_Geschlecht
        '
        Me.gcol_Geschlecht.Caption = "Geschlecht"
        Me.gcol_Geschlecht.FieldName = "geschlecht"
        Me.gcol_Geschlecht.Name = "gcol_Geschlecht"
        Me.gcol_Geschlecht.Width = 38
        '
        'gcol_Familienstand
        '
        Me.gcol_Familienstand.Caption = "Familienstand"
        Me.gcol_Familienstand.FieldName = "Familienstand"
        Me.gcol_Familienstand.Name = "gcol_Familienstand"
        Me.gcol_Familienstand.Width = 50
        '
        'gcol_Ersatz1
        '
        Me.gcol_Ersatz1.Caption = "Ersatz1"
        Me.gcol_Ersatz1.FieldName = "Ersatz1"
        Me.gcol_Ersatz1.Name = "gcol_Ersatz1"
        '
        'gcol_Ersatz2
        '
        Me.gcol_Ersatz2.Caption = "Ersatz2"
        Me.gcol_Ersatz2.FieldName = "Ersatz2"
        Me.gcol_Ersatz2.Name = "gcol_Ersatz2"
        '
        'gcol_Ersatz3
        '
        Me.gcol_Ersatz3.Caption = "Ersatz3"
        Me.gcol_Ersatz3.FieldName = "Ersatz3"
        Me.gcol_Ersatz3.Name = "gcol_Ersatz3"
        '
        'gcol_Ersatz4
        '
        Me.gcol_Ersatz4.Caption = "Ersatz4"
        Me.gcol_Ersatz4.FieldName = "Ersatz4"
        Me.gcol_Ersatz4.Name = "gcol_Ersatz4"
        '
        'gcol_Ersatz5
        '
        Me.gcol_Ersatz5.Caption = "Ersatz5"
        Me.gcol_Ersatz5.FieldName = "Ersatz5"
        Me.gcol_Ersatz5.Name = "gcol_Ersatz5"
        '
        'gcol_Angelegt_Am
        '
        Me.gcol_Angelegt_Am.Caption = "Angelegt am"
        Me.gcol_Angelegt_Am.DisplayFormat.FormatString = "d"
        Me.gcol_Angelegt_Am.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.gcol_Angelegt_Am.FieldName = "Angelegt_Am"
        Me.gcol_Angelegt_Am.Name = "gcol_Angelegt_Am"
        Me.gcol_Angelegt_Am.OptionsColumn.AllowEdit = False
        Me.gcol_Angelegt_Am.OptionsColumn.ReadOnly = True
        '
        'gcol_Angelegt_Von
        '
        Me.gcol_Angelegt_Von.Caption = "Angelegt von"
        Me.gcol_Angelegt_Von.DisplayFormat.FormatString = "d"
        Me.gcol_Angelegt_Von.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.gcol_Angelegt_Von.FieldName = "Angelegt_Von"
        Me.gcol_Angelegt_Von.Name = "gcol_Angelegt_Von"
        Me.gcol_Angelegt_Von.OptionsColumn.AllowEdit = False
        Me.gcol_Angelegt_Von.OptionsColumn.ReadOnly = True
        '
        'repBild
        '
        Me.repBild.Name = "repBild"
        Me.repBild.NullText = "Kein Bild vorhanden"
        Me.repBild.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        '
        'gvAnsprechpartner
        '
        Me.gvAnsprechpartner.Columns.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() {Me.Kundennummer, Me.ID, Me.Abteilung, Me.Anrede, Me.Vorname, Me.Nachname, Me.Bild, Me.Land_Telefon, Me.Vorwahl_Telefon, Me.Hauptwahl_Telefon, Me.Modem, Me.Handy, Me.Compuserve, Me.Land_Fax, Me.Vorwahl_Fax, Me.Hauptwahl_Fax, Me.Adresse, Me.EMail, Me.Internet, Me.Telefon_Privat, Me.Modem_Privat, Me.Handy_Privat, Me.Compuserve_Privat, Me.Fax_Privat, Me.Straße_Privat, Me.EMailPrivat, Me.PLZ_Privat, Me.Internet_Privat, Me.Ort_Privat, Me.Geburtstag, Me.APSprache, Me.Bildpfad, Me.VisitenkartenPfad, Me.SkypeUsername, Me.EMail_Betreff, Me.Notizen})
        Me.gvAnsprechpartner.CustomizationFormBounds = New System.Drawing.Rectangle(925, 548, 217, 191)
        Me.gvAnsprechpartner.GridControl = Me.GC_Ansprechpartner
        Me.gvAnsprechpartner.Name = "gvAnsprechpartner"
        Me.gvAnsprechpartner.OptionsBehavior.Editable = False
        Me.gvAnsprechpartner.OptionsCustomization.AllowGroup = False
        Me.gvAnsprechpartner.OptionsPrint.AutoWidth = False
        Me.gvAnsprechpartner.OptionsPrint.EnableAppearanceEvenRow = True
        Me.gvAnsprechpartner.OptionsPrint.EnableAppearanceOddRow = True
        Me.gvAnsprechpartner.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvAnsprechpartner.OptionsView.EnableAppearanceEvenRow = True
        Me.gvAnsprechpartner.OptionsView.EnableAppearanceOddRow = True
        Me.gvAnsprechpartner.OptionsView.ShowGroupPanel = False
        '
        'Kundennummer
        '
        Me.Kundennummer.Caption = "Kundennummer"
        Me.Kundennummer.FieldName = "Kundennummer"
        Me.Kundennummer.Name = "Kundennummer"
        Me.Kundennummer.Visible = True
        Me.Kundennummer.Width = 120
        '
        'ID
        '
        Me.ID.Caption = "ID"
        Me.ID.FieldName = "ID"
        Me.ID.Name = "ID"
        Me.ID.Visible = True
        Me.ID.Width = 40
        '
        'Abteilung
        '
        Me.Abteilung.Caption = "Abteilung"
        Me.Abteilung.FieldName = "Abteilung"
        Me.Abteilung.Name = "Abteilung"
        Me.Abteilung.RowIndex = 1
        Me.Abteilung.Visible = True
        Me.Abteilung.Width = 160
        '
        'Anrede
        '
        Me.Anrede.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Anrede.AppearanceCell.ForeColor = System.Drawing.Color.Fuchsia
        Me.Anrede.AppearanceCell.Options.UseFont = True
        Me.Anrede.AppearanceCell.Options.UseForeColor = True
        Me.Anrede.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Anrede.AppearanceHeader.ForeColor = System.Drawing.Color.Fuchsia
        Me.Anrede.AppearanceHeader.Options.UseFont = True
        Me.Anrede.AppearanceHeader.Options.UseForeColor = True
        Me.Anrede.Caption = "Anrede"
        Me.Anrede.FieldName = "Anrede"
        Me.Anrede.Name = "Anrede"
        Me.Anrede.RowIndex = 2
        Me.Anrede.Visible = True
        Me.Anrede.Width = 160
        '
        'Vorname
        '
        Me.Vorname.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Vorname.AppearanceCell.ForeColor = System.Drawing.Color.Fuchsia
        Me.Vorname.AppearanceCell.Options.UseFont = True
        Me.Vorname.AppearanceCell.Options.UseForeColor = True
        Me.Vorname.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Vorname.AppearanceHeader.ForeColor = System.Drawing.Color.Fuchsia
        Me.Vorname.AppearanceHeader.Options.UseFont = True
        Me.Vorname.AppearanceHeader.Options.UseForeColor = True
        Me.Vorname.Caption = "Vorname"
        Me.Vorname.FieldName = "Vorname"
        Me.Vorname.Name = "Vorname"
        Me.Vorname.RowIndex = 3
        Me.Vorname.Visible = True
        Me.Vorname.Width = 160
        '
        'Nachname
        '
        Me.Nachname.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Nachname.AppearanceCell.ForeColor = System.Drawing.Color.Fuchsia
        Me.Nachname.AppearanceCell.Options.UseFont = True
        Me.Nachname.AppearanceCell.Options.UseForeColor = True
        Me.Nachname.AppearanceHeader.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Nachname.AppearanceHeader.ForeColor = System.Drawing.Color.Fuchsia
        Me.Nachname.AppearanceHeader.Options.UseFont = True
        Me.Nachname.AppearanceHeader.Options.UseForeColor = True
        Me.Nachname.Caption = "Nachname"
        Me.Nachname.FieldName = "Name"
        Me.Nachname.Name = "Nachname"
        Me.Nachname.RowIndex = 4
        Me.Nachname.Visible = True
        Me.Nachname.Width = 160
        '
        'Bild
        '
        Me.Bild.AppearanceHeader.Options.UseTextOptions = True
        Me.Bild.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.Bild.Caption = "Bild"
        Me.Bild.ColumnEdit = Me.repBild
        Me.Bild.FieldName = "Bild"
        Me.Bild.Name = "Bild"
        Me.Bild.RowCount = 5
        Me.Bild.Visible = True
        Me.Bild.Width = 100
        '
        'Land_Telefon
        '
        Me.Land_Telefon.Caption = "Telefon Land"
        Me.Land_Telefon.FieldName = "Land"
        Me.Land_Telefon.Name = "Land_Telefon"
        Me.Land_Telefon.Visible = True
        Me.Land_Telefon.Width = 85
        '
        'Vorwahl_Telefon
        '
        Me.Vorwahl_Telefon.Caption = "Telefon Vorwahl"
        Me.Vorwahl_Telefon.FieldName = "Vorwahl_Telefon"
        Me.Vorwahl_Telefon.Name = "Vorwahl_Telefon"
        Me.Vorwahl_Telefon.Visible = True
        Me.Vorwahl_Telefon.Width = 100
        '
        'Hauptwahl_Telefon
        '
        Me.Hauptwahl_Telefon.Caption = "Telefon Durchwahl"
        Me.Hauptwahl_Telefon.FieldName = "Hauptwahl_Telefon"
        Me.Hauptwahl_Telefon.Name = "Hauptwahl_Telefon"
        Me.Hauptwahl_Telefon.Visible = True
        Me.Hauptwahl_Telefon.Width = 110
        '
        'Modem
        '
        Me.Modem.Caption = "Modem"
        Me.Modem.FieldName = "Modem"
        Me.Modem.Name = "Modem"
        Me.Modem.Visible = True
        Me.Modem.Width = 205
        '
        'Handy
        '
        Me.Handy.Caption = "Handy"
        Me.Handy.FieldName = "Handy"
        Me.Handy.Name = "Handy"
        Me.Handy.RowIndex = 1
        Me.Handy.Visible = True
        Me.Handy.Width = 295
        '
        'Compuserve
        '
        Me.Compuserve.Caption = "Compuserve"
        Me.Compuserve.FieldName = "Compuserve"
        Me.Compuserve.Name = "Compuserve"
        Me.Compuserve.RowIndex = 1
        Me.Compuserve.Visible = True
        Me.Compuserve.Width = 205
        '
        'Land_Fax
        '
        Me.Land_Fax.Caption = "Fax Land"
        Me.Land_Fax.FieldName = "Land"
        Me.Land_Fax.Name = "Land_Fax"
        Me.Land_Fax.RowIndex = 2
        Me.Land_Fax.Visible = True
        Me.Land_Fax.Width = 85
        '
        'Vorwahl_Fax
        '
        Me.Vorwahl_Fax.Caption = "Fax Vorwahl"
        Me.Vorwahl_Fax.FieldName = "Vorwahl_Fax"
        Me.Vorwahl_Fax.Name = "Vorwahl_Fax"
        Me.Vorwahl_Fax.RowIndex = 2
        Me.Vorwahl_Fax.Visible = True
        Me.Vorwahl_Fax.Width = 100
        '
        'Hauptwahl_Fax
        '
        Me.Hauptwahl_Fax.Caption = "Fax Durchwahl"
        Me.Hauptwahl_Fax.FieldName = "Hauptwahl_Fax"
        Me.Hauptwahl_Fax.Name = "Hauptwahl_Fax"
        Me.Hauptwahl_Fax.RowIndex = 2
        Me.Hauptwahl_Fax.Visible = True
        Me.Hauptwahl_Fax.Width = 110
        '
        'Adresse
        '
        Me.Adresse.Caption = "Adresse"
        Me.Adresse.FieldName = "Adresse"
        Me.Adresse.Name = "Adresse"
        Me.Adresse.RowIndex = 2
        Me.Adresse.Visible = True
        Me.Adresse.Width = 205
        '
        'EMail
        '
        Me.EMail.Caption = "EMail"
        Me.EMail.FieldName = "EMail"
        Me.EMail.Name = "EMail"
        Me.EMail.RowIndex = 3
        Me.EMail.Visible = True
        Me.EMail.Width = 500
        '
        'Internet
        '
        Me.Internet.Caption = "Internet"
        Me.Internet.FieldName = "Internet"
        Me.Internet.Name = "Internet"
        Me.Internet.RowIndex = 4
        Me.Internet.Visible = True
        Me.Internet.Width = 500
        '
        'Telefon_Privat
        '
        Me.Telefon_Privat.Caption = "Telefon"
        Me.Telefon_Privat.FieldName = "Telefon_Privat"
        Me.Telefon_Privat.Name = "Telefon_Privat"
        Me.Telefon_Privat.Visible = True
        Me.Telefon_Privat.Width = 195
        '
        'Modem_Privat
        '
        Me.Modem_Privat.Caption = "Modem"
        Me.Modem_Privat.FieldName = "Modem_Privat"
        Me.Modem_Privat.Name = "Modem_Privat"
        Me.Modem_Privat.Visible = True
        Me.Modem_Privat.Width = 205
        '
        'Handy_Privat
        '
        Me.Handy_Privat.Caption = "Handy"
        Me.Handy_Privat.FieldName = "Handy_Privat"
        Me.Handy_Privat.Name = "Handy_Privat"
        Me.Handy_Privat.RowIndex = 1
        Me.Handy_Privat.Visible = True
        Me.Handy_Privat.Width = 195
        '
        'Compuserve_Privat
        '
        Me.Compuserve_Privat.Caption = "Compuserve"
        Me.Compuserve_Privat.FieldName = "Compuserve_Privat"
        Me.Compuserve_Privat.Name = "Compuserve_Privat"
        Me.Compuserve_Privat.RowIndex = 1
        Me.Compuserve_Privat.Visible = True
        Me.Compuserve_Privat.Width = 205
        '
        'Fax_Privat
        '
        Me.Fax_Privat.Caption = "Fax"
        Me.Fax_Privat.FieldName = "Fax_Privat"
        Me.Fax_Privat.Name = "Fax_Privat"
        Me.Fax_Privat.RowIndex = 2
        Me.Fax_Privat.Visible = True
        Me.Fax_Privat.Width = 195
        '
        'Straße_Privat
        '
        Me.Straße_Privat.Caption = "Straße"
        Me.Straße_Privat.FieldName = "Straße_Privat"
        Me.Straße_Privat.Name = "Straße_Privat"
        Me.Straße_Privat.RowIndex = 2
        Me.Straße_Privat.Visible = True
        Me.Straße_Privat.Width = 205
        '
        'EMailPrivat
        '
        Me.EMailPrivat.Caption = "EMail"
        Me.EMailPrivat.FieldName = "EMailPrivat"
        Me.EMailPrivat.Name = "EMailPrivat"
        Me.EMailPrivat.RowIndex = 3
        Me.EMailPrivat.Visible = True
        Me.EMailPrivat.Width = 195
        '
        'PLZ_Privat
        '
        Me.PLZ_Privat.Caption = "PLZ_Privat"
        Me.PLZ_Privat.FieldName = "PLZ_Privat"
        Me.PLZ_Privat.Name = "PLZ_Privat"
        Me.PLZ_Privat.RowIndex = 3
        Me.PLZ_Privat.Visible = True
        Me.PLZ_Privat.Width = 205
        '
        'Internet_Privat
        '
        Me.Internet_Privat.Caption = "Internet"
        Me.Internet_Privat.FieldName = "Internet_Privat"
        Me.Internet_Privat.Name = "Internet_Privat"
        Me.Internet_Privat.RowIndex = 4
        Me.Internet_Privat.Visible = True
        Me.Internet_Privat.Width = 195
        '
        'Ort_Privat
        '
        Me.Ort_Privat.Caption = "Ort_Privat"
        Me.Ort_Privat.FieldName = "Ort_Privat"
        Me.Ort_Privat.Name = "Ort_Privat"
        Me.Ort_Privat.RowIndex = 4
        Me.Ort_Privat.Visible = True
        Me.Ort_Privat.Width = 205
        '
        'Geburtstag
        '
        Me.Geburtstag.Caption = "Geburtstag"
        Me.Geburtstag.FieldName = "Geburtstag"
        Me.Geburtstag.Name = "Geburtstag"
        Me.Geburtstag.Visible = True
        Me.Geburtstag.Width = 100
        '
        'APSprache
        '
        Me.APSprache.Caption = "APSprache"
        Me.APSprache.FieldName = "APSprache"
        Me.APSprache.Name = "APSprache"
        Me.APSprache.Visible = True
        Me.APSprache.Width = 100
        '
        'Bildpfad
        '
        Me.Bildpfad.Caption = "Bildpfad"
        Me.Bildpfad.FieldName = "Bildpfad"
        Me.Bildpfad.Name = "Bildpfad"
        Me.Bildpfad.RowIndex = 1
        Me.Bildpfad.Visible = True
        Me.Bildpfad.Width = 200
        '
        'VisitenkartenPfad
        '
        Me.VisitenkartenPfad.Caption = "VisitenkartenPfad"
        Me.VisitenkartenPfad.FieldName = "VisitenkartenPfad"
        Me.VisitenkartenPfad.Name = "VisitenkartenPfad"
        Me.VisitenkartenPfad.RowIndex = 2
        Me.VisitenkartenPfad.Visible = True
        Me.VisitenkartenPfad.Width = 200
        '
        'SkypeUsername
        '
        Me.SkypeUsername.Caption = "SkypeUsername"
        Me.SkypeUsername.FieldName = "SkypeUsername"
        Me.SkypeUsername.Name = "SkypeUsername"
        Me.SkypeUsername.RowIndex = 3
        Me.SkypeUsername.Visible = True
        Me.SkypeUsername.Width = 200
        '
        'EMail_Betreff
        '
        Me.EMail_Betreff.Caption = "EMail_Betreff"
        Me.EMail_Betreff.FieldName = "EMail_Betreff"
        Me.EMail_Betreff.Name = "EMail_Betreff"
        Me.EMail_Betreff.RowIndex = 4
        Me.EMail_Betreff.Visible = True
        Me.EMail_Betreff.Width = 200
        '
        'Notizen
        '
        Me.Notizen.AppearanceHeader.Options.UseTextOptions = True
        Me.Notizen.AppearanceHeader.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.Notizen.Caption = "Notizen"
        Me.Notizen.FieldName = "Notizen"
        Me.Notizen.Name = "Notizen"
        Me.Notizen.RowCount = 5
        Me.Notizen.Visible = True
        Me.Notizen.Width = 200
        '
        'timSuche
        '
        Me.timSuche.Interval = 500
        '
        'frmAnsprechpartnerAuswahl
        '
        Me.ClientSize = New System.Drawing.Size(926, 624)
        Me.Controls.Add(Me.GC_Ansprechpartner)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(942, 662)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(934, 651)
        Me.Name = "frmAnsprechpartnerAuswahl"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ansprechpartner Auswahl"
        CType(Me.teSuchbegriff.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemDateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GC_Ansprechpartner, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GV_Ansprechpartner, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repNebenbranchen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repNotiz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repBild, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvAnsprechpartner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
