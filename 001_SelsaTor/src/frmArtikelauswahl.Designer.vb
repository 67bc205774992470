Partial Class frmArtikelauswahl
    Inherits DevExpress.XtraEditors.XtraForm

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmArtikelauswahl))
        Me.btnAbbrechen = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.gArtikelauswahl = New DevExpress.XtraGrid.GridControl()
        Me.gvArtikelauswahl = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Artikelnummer = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Bezeichnung1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Bezeichnung2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Bezeichnung3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Bezeichnung4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Bezeichnung5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Bezeichnung_Englisch = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Bezeichnung_Französisch = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Lagerbestand = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Reservierter_Bestand = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Gesamtbestand = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Mindestbestand = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Artikeleinheit = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Artikelgruppe = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Zeichnungsnummer = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Lagerort = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Preiseinheit = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Umrechnungsfaktor = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Verpackungseinheit = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Verpackungseinheit_Inhalt = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Gewicht = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Mehrwertsteuersatz = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Einkauf_Inland = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Einkauf_Ausland_EG = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Einkauf_Ausland_nicht_EG = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Verkauf_Inland = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Verkauf_Ausland_EG = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Verkauf_Ausland_nicht_EG = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Kostenstelle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Kostenträger = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Meldungen = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Link = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Datum = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Benutzer = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Technische_Daten_1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Technische_Daten_2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Technische_Daten_3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Technische_Daten_4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Technische_Daten_5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Technische_Daten_6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Technische_Daten_7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Technische_Daten_8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Technische_Daten_9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Technische_Daten_10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Technische_Daten_11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Technische_Daten_12 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Technische_Daten_13 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Technische_Daten_14 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Technische_Daten_15 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Technische_Daten_16 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Technische_Daten_17 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Technische_Daten_18 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Technische_Daten_19 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Technische_Daten_20 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BenutzerText1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BenutzerText2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BenutzerText3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BenutzerText4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BenutzerText5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BenutzerText6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BenutzerText7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BenutzerText8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BenutzerText9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BenutzerText10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BenutzerCombo1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BenutzerCombo2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BenutzerCombo3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BenutzerCombo4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BenutzerCombo5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Inventur = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Inventurmenge = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Einstandspreis = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.vorletzte_Inventurmenge = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.vorletzter_Inventurpreis = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Inventur_Bewertungspreis = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.AfASatz = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Art = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Verkaufspreis1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Verkaufspreis2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Verkaufspreis3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Verkaufspreis4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Verkaufspreis5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Verkaufspreis6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Verkaufspreis7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Verkaufspreis8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Verkaufspreis9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Verkaufspreis10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Rabatt_Staffel_Verkauf = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Preis_Staffel_Verkauf = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.StücklisteMengeneinheit = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.UmrechnungsfaktorME = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.StandardNormteil = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Einkaufsteil = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Länge = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Breite = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Höhe = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.UmrechnungsfaktorLBH = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ErgebnisLBH = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gcol_Notizen = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Berechnungsart = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Mindestpreis = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Seriennummer = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Buchung_gesperrt = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Buchung_gesperrt_TXT = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.letzter_Zugriff = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.letzter_Benutzer = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ART_Eingegebene_Menge = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Gesamtbestand_alt = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Hoechstbestand = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gcol_BildPfad = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DurchlaufTeil = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Warennummer = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Ursprungsregion = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ECommerce = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Provision = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.EAN_Nummer = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Mindestfertigungsmenge = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PreiseinheitEK = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Mit_Seriennummer = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.KeineInventur = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.EinfügeversionVK = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.EinfügeversionEK = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GrünerPunkt = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.OhneRabatt = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Lager_Kasse = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.KeinLager = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.NoProv = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Vert2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Lager_Reparatur = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Werkzeug = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Durchmesser = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BezMaterial = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Aktu_nein = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Ursprung = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Sperrbestand = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Revision1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Revision2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Kalkulation_Zu_Ab = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.eclass = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.vdamenge = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.EKD_Nummer = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Mindestbestellmenge = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Wiederbeschaffungszeit = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Frachtkosten = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Letzter_Einkaufspreis = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Letzter_Warenzugang = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Einkaufspreis_Minimal = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Einkaufspreis_Durchschnitt = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Einkaufspreis_Maximal = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Verkaufspreis_Minimal = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Verkaufspreis_Durchschnitt = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Verkaufspreis_Maximal = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Verkaufspreisbenutzen = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Verkaufspreis_Zuschlag = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Verkaufspreis_Berechnen = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Ausgangspreis = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Kalkulierter_Preis = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Kalkulierter_Preis_Prozent = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Bemerkungen_Wareneingang = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Historie_Wareneingang = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Wareneingänge = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Mengeneinheit_Definition = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Einkaufspreis_incl_Fracht = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Zuschläge = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Status = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Preis_TMP = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ZuschlägeVorhanden = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.EK_Sonstiges1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.EK_Sonstiges2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.EK_Sonstiges3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.EK_Sonstiges4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.EK_Sonstiges5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.EK_Sonstiges6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.EK_Sonstiges7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.EK_Sonstiges8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.EK_Sonstiges9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.EK_Sonstiges10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.EK_Sonstiges11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.EK_Sonstiges12 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.EK_Sonstiges13 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.EK_Sonstiges14 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.EK_Sonstiges15 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.EK_Sonstiges16 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.EK_Sonstiges17 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.EK_Sonstiges18 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.EK_Sonstiges19 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.EK_Sonstiges20 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Tagespreis = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Letzter_Zuschlag = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.EK_Minimal_Bestand = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.EK_Durchschnitt_Bestand = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.EK_Maximal_Bestand = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.FD_Nummer = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Hauptbaugruppe = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Fertigungszeit = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.MGKZ = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.FGKZ = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Rohmaterial = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.MGK = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.FGK = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Berechneter_Endpreis = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Einstandspreis_Lohn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Fertigungsschritte = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Fertigungsschritte_Definition = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.VK_Sonstiges1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.VK_Sonstiges2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.VK_Sonstiges3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.VK_Sonstiges4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.VK_Sonstiges5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.VK_Sonstiges6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.VK_Sonstiges7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.VK_Sonstiges8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.VK_Sonstiges9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.VK_Sonstiges10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.VK_Sonstiges11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.VK_Sonstiges12 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.VK_Sonstiges13 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.VK_Sonstiges14 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.VK_Sonstiges15 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.VK_Sonstiges16 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.VK_Sonstiges17 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.VK_Sonstiges18 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.VK_Sonstiges19 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.VK_Sonstiges20 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SL_Fusszeile = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Gewinn = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GleichzFertigung = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Datum_Änderung_EK = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LiefArt_Nummer = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Lieferant_EK = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Einkaufspreis_Lieferant = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Rabatt_Lieferant = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Gegen_Artikelnummer_EK = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Gegen_Bezeichnung1_EK = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Gegen_Bezeichnung2_EK = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Gegen_Bezeichnung3_EK = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Hauptlief = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Mindestbestellmenge_Lieferant = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Wiederbeschaffungszeit_Lief = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Lieferant_Name_EK = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Rückstandsmenge = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Rückstandsmenge_Rahmen = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Kdnr_VK = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Preis_VK = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Waehrung_VK = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Rabatt_VK = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Datum_VK = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Gegen_Artikelnummer_VK = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Gegen_Bezeichnung1_VK = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Gegen_Bezeichnung2_VK = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Gegen_Bezeichnung3_VK = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Gegen_Bezeichnung4_VK = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Ausschusslager = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.repNebenbranchen = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.repNotiz = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.repInfo = New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit()
        Me.repBild = New DevExpress.XtraEditors.Repository.RepositoryItemPictureEdit()
        Me.gvAnsprechpartner = New DevExpress.XtraGrid.Views.BandedGrid.AdvBandedGridView()
        Me.Kundennummer = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.ID = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Abteilung = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Anrede = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Vorname = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Nachname = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Bild = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Land_Telefon = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Vorwahl_Telefon = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Hauptwahl_Telefon = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Modem = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Handy = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Compuserve = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Land_Fax = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Vorwahl_Fax = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Hauptwahl_Fax = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Adresse = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.EMail = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Internet = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Telefon_Privat = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Modem_Privat = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Handy_Privat = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Compuserve_Privat = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Fax_Privat = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Straße_Privat = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.EMailPrivat = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.PLZ_Privat = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Internet_Privat = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Ort_Privat = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Geburtstag = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.APSprache = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Bildpfad = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.VisitenkartenPfad = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.SkypeUsername = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.EMail_Betreff = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.Notizen = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.btnÜbernehmen = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblSuche = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.btnSuchen = New DevExpress.XtraEditors.SimpleButton()
        Me.teSuchbegriff = New DevExpress.XtraEditors.TextEdit()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.BBI_ResetLayout = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.timSuche = New System.Windows.Forms.Timer(Me.components)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.gArtikelauswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvArtikelauswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repNebenbranchen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repNotiz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repBild, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvAnsprechpartner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.teSuchbegriff.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.gArtikelauswahl)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(926, 527)
        Me.PanelControl1.TabIndex = 0
        '
        'gArtikelauswahl
        '
        Me.gArtikelauswahl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gArtikelauswahl.EmbeddedNavigator.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.gArtikelauswahl.EmbeddedNavigator.Appearance.Options.UseForeColor = True
        Me.gArtikelauswahl.EmbeddedNavigator.Buttons.Append.Visible = False
        Me.gArtikelauswahl.EmbeddedNavigator.Buttons.CancelEdit.Visible = False
        Me.gArtikelauswahl.EmbeddedNavigator.Buttons.Edit.Visible = False
        Me.gArtikelauswahl.EmbeddedNavigator.Buttons.EndEdit.Visible = False
        Me.gArtikelauswahl.EmbeddedNavigator.Buttons.Remove.Visible = False
        Me.gArtikelauswahl.EmbeddedNavigator.TextStringFormat = "Artikel {0} von {1}"
        Me.gArtikelauswahl.Location = New System.Drawing.Point(2, 2)
        Me.gArtikelauswahl.MainView = Me.gvArtikelauswahl
        Me.gArtikelauswahl.Name = "gArtikelauswahl"
        Me.gArtikelauswahl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.repNebenbranchen, Me.repNotiz, Me.repInfo, Me.repBild})
        Me.gArtikelauswahl.Size = New System.Drawing.Size(922, 523)
        Me.gArtikelauswahl.TabIndex = 24
        Me.gArtikelauswahl.TabStop = False
        Me.gArtikelauswahl.UseEmbeddedNavigator = True
        Me.gArtikelauswahl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvArtikelauswahl, Me.gvAnsprechpartner})
        '
        'gvArtikelauswahl
        '
        Me.gvArtikelauswahl.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Artikelnummer, Me.Bezeichnung1, Me.Bezeichnung2, Me.Bezeichnung3, Me.Bezeichnung4, Me.Bezeichnung5, Me.Bezeichnung_Englisch, Me.Bezeichnung_Französisch, Me.Lagerbestand, Me.Reservierter_Bestand, Me.Gesamtbestand, Me.Mindestbestand, Me.Artikeleinheit, Me.Artikelgruppe, Me.Zeichnungsnummer, Me.Lagerort, Me.Preiseinheit, Me.Umrechnungsfaktor, Me.Verpackungseinheit, Me.Verpackungseinheit_Inhalt, Me.Gewicht, Me.Mehrwertsteuersatz, Me.Einkauf_Inland, Me.Einkauf_Ausland_EG, Me.Einkauf_Ausland_nicht_EG, Me.Verkauf_Inland, Me.Verkauf_Ausland_EG, Me.Verkauf_Ausland_nicht_EG, Me.Kostenstelle, Me.Kostenträger, Me.Meldungen, Me.Link, Me.Datum, Me.Benutzer, Me.Technische_Daten_1, Me.Technische_Daten_2, Me.Technische_Daten_3, Me.Technische_Daten_4, Me.Technische_Daten_5, Me.Technische_Daten_6, Me.Technische_Daten_7, Me.Technische_Daten_8, Me.Technische_Daten_9, Me.Technische_Daten_10, Me.Technische_Daten_11, Me.Technische_Daten_12, Me.Technische_Daten_13, Me.Technische_Daten_14, Me.Technische_Daten_15, Me.Technische_Daten_16, Me.Technische_Daten_17, Me.Technische_Daten_18, Me.Technische_Daten_19, Me.Technische_Daten_20, Me.BenutzerText1, Me.BenutzerText2, Me.BenutzerText3, Me.BenutzerText4, Me.BenutzerText5, Me.BenutzerText6, Me.BenutzerText7, Me.BenutzerText8, Me.BenutzerText9, Me.BenutzerText10, Me.BenutzerCombo1, Me.BenutzerCombo2, Me.BenutzerCombo3, Me.BenutzerCombo4, Me.BenutzerCombo5, Me.Inventur, Me.Inventurmenge, Me.Einstandspreis, Me.vorletzte_Inventurmenge, Me.vorletzter_Inventurpreis, Me.Inventur_Bewertungspreis, Me.AfASatz, Me.Art, Me.Verkaufspreis1, Me.Verkaufspreis2, Me.Verkaufspreis3, Me.Verkaufspreis4, Me.Verkaufspreis5, Me.Verkaufspreis6, Me.Verkaufspreis7, Me.Verkaufspreis8, Me.Verkaufspreis9, Me.Verkaufspreis10, Me.Rabatt_Staffel_Verkauf, Me.Preis_Staffel_Verkauf, Me.StücklisteMengeneinheit, Me.UmrechnungsfaktorME, Me.StandardNormteil, Me.Einkaufsteil, Me.Länge, Me.Breite, Me.Höhe, Me.UmrechnungsfaktorLBH, Me.ErgebnisLBH, Me.gcol_Notizen, Me.Berechnungsart, Me.Mindestpreis, Me.Seriennummer, Me.Buchung_gesperrt, Me.Buchung_gesperrt_TXT, Me.letzter_Zugriff, Me.letzter_Benutzer, Me.ART_Eingegebene_Menge, Me.Gesamtbestand_alt, Me.Hoechstbestand, Me.gcol_BildPfad, Me.DurchlaufTeil, Me.Warennummer, Me.Ursprungsregion, Me.ECommerce, Me.Provision, Me.EAN_Nummer, Me.Mindestfertigungsmenge, Me.PreiseinheitEK, Me.Mit_Seriennummer, Me.KeineInventur, Me.EinfügeversionVK, Me.EinfügeversionEK, Me.GrünerPunkt, Me.OhneRabatt, Me.Lager_Kasse, Me.KeinLager, Me.NoProv, Me.Vert2, Me.Lager_Reparatur, Me.Werkzeug, Me.Durchmesser, Me.BezMaterial, Me.Aktu_nein, Me.Ursprung, Me.Sperrbestand, Me.Revision1, Me.Revision2, Me.Kalkulation_Zu_Ab, Me.eclass, Me.vdamenge, Me.EKD_Nummer, Me.Mindestbestellmenge, Me.Wiederbeschaffungszeit, Me.Frachtkosten, Me.Letzter_Einkaufspreis, Me.Letzter_Warenzugang, Me.Einkaufspreis_Minimal, Me.Einkaufspreis_Durchschnitt, Me.Einkaufspreis_Maximal, Me.Verkaufspreis_Minimal, Me.Verkaufspreis_Durchschnitt, Me.Verkaufspreis_Maximal, Me.Verkaufspreisbenutzen, Me.Verkaufspreis_Zuschlag, Me.Verkaufspreis_Berechnen, Me.Ausgangspreis, Me.Kalkulierter_Preis, Me.Kalkulierter_Preis_Prozent, Me.Bemerkungen_Wareneingang, Me.Historie_Wareneingang, Me.Wareneingänge, Me.Mengeneinheit_Definition, Me.Einkaufspreis_incl_Fracht, Me.Zuschläge, Me.Status, Me.Preis_TMP, Me.ZuschlägeVorhanden, Me.EK_Sonstiges1, Me.EK_Sonstiges2, Me.EK_Sonstiges3, Me.EK_Sonstiges4, Me.EK_Sonstiges5, Me.EK_Sonstiges6, Me.EK_Sonstiges7, Me.EK_Sonstiges8, Me.EK_Sonstiges9, Me.EK_Sonstiges10, Me.EK_Sonstiges11, Me.EK_Sonstiges12, Me.EK_Sonstiges13, Me.EK_Sonstiges14, Me.EK_Sonstiges15, Me.EK_Sonstiges16, Me.EK_Sonstiges17, Me.EK_Sonstiges18, Me.EK_Sonstiges19, Me.EK_Sonstiges20, Me.Tagespreis, Me.Letzter_Zuschlag, Me.EK_Minimal_Bestand, Me.EK_Durchschnitt_Bestand, Me.EK_Maximal_Bestand, Me.FD_Nummer, Me.Hauptbaugruppe, Me.Fertigungszeit, Me.MGKZ, Me.FGKZ, Me.Rohmaterial, Me.MGK, Me.FGK, Me.Berechneter_Endpreis, Me.Einstandspreis_Lohn, Me.Fertigungsschritte, Me.Fertigungsschritte_Definition, Me.VK_Sonstiges1, Me.VK_Sonstiges2, Me.VK_Sonstiges3, Me.VK_Sonstiges4, Me.VK_Sonstiges5, Me.VK_Sonstiges6, Me.VK_Sonstiges7, Me.VK_Sonstiges8, Me.VK_Sonstiges9, Me.VK_Sonstiges10, Me.VK_Sonstiges11, Me.VK_Sonstiges12, Me.VK_Sonstiges13, Me.VK_Sonstiges14, Me.VK_Sonstiges15, Me.VK_Sonstiges16, Me.VK_Sonstiges17, Me.VK_Sonstiges18, Me.VK_Sonstiges19, Me.VK_Sonstiges20, Me.SL_Fusszeile, Me.Gewinn, Me.GleichzFertigung, Me.Datum_Änderung_EK, Me.LiefArt_Nummer, Me.Lieferant_EK, Me.Einkaufspreis_Lieferant, Me.Rabatt_Lieferant, Me.Gegen_Artikelnummer_EK, Me.Gegen_Bezeichnung1_EK, Me.Gegen_Bezeichnung2_EK, Me.Gegen_Bezeichnung3_EK, Me.Hauptlief, Me.Mindestbestellmenge_Lieferant, Me.Wiederbeschaffungszeit_Lief, Me.Lieferant_Name_EK, Me.Rückstandsmenge, Me.Rückstandsmenge_Rahmen, Me.Kdnr_VK, Me.Preis_VK, Me.Waehrung_VK, Me.Rabatt_VK, Me.Datum_VK, Me.Gegen_Artikelnummer_VK, Me.Gegen_Bezeichnung1_VK, Me.Gegen_Bezeichnung2_VK, Me.Gegen_Bezeichnung3_VK, Me.Gegen_Bezeichnung4_VK, Me.Ausschusslager})
        Me.gvArtikelauswahl.GridControl = Me.gArtikelauswahl
        Me.gvArtikelauswahl.Name = "gvArtikelauswahl"
        Me.gvArtikelauswahl.OptionsBehavior.Editable = False
        Me.gvArtikelauswahl.OptionsPrint.AutoWidth = False
        Me.gvArtikelauswahl.OptionsPrint.EnableAppearanceEvenRow = True
        Me.gvArtikelauswahl.OptionsPrint.EnableAppearanceOddRow = True
        Me.gvArtikelauswahl.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvArtikelauswahl.OptionsView.ColumnAutoWidth = False
        Me.gvArtikelauswahl.OptionsView.EnableAppearanceEvenRow = True
        Me.gvArtikelauswahl.OptionsView.EnableAppearanceOddRow = True
        Me.gvArtikelauswahl.OptionsView.ShowIndicator = False
        '
        'Artikelnummer
        '
        Me.Artikelnummer.Caption = "Artikelnummer"
        Me.Artikelnummer.FieldName = "Artikelnummer"
        Me.Artikelnummer.Name = "Artikelnummer"
        Me.Artikelnummer.Visible = True
        Me.Artikelnummer.VisibleIndex = 1
        Me.Artikelnummer.Width = 200
        '
        'Bezeichnung1
        '
        Me.Bezeichnung1.Caption = "Bezeichnung1"
        Me.Bezeichnung1.FieldName = "Bezeichnung1"
        Me.Bezeichnung1.Name = "Bezeichnung1"
        Me.Bezeichnung1.Visible = True
        Me.Bezeichnung1.VisibleIndex = 2
        Me.Bezeichnung1.Width = 350
        '
        'Bezeichnung2
        '
        Me.Bezeichnung2.Caption = "Bezeichnung2"
        Me.Bezeichnung2.FieldName = "Bezeichnung2"
        Me.Bezeichnung2.Name = "Bezeichnung2"
        '
        'Bezeichnung3
        '
        Me.Bezeichnung3.Caption = "Bezeichnung3"
        Me.Bezeichnung3.FieldName = "Bezeichnung3"
        Me.Bezeichnung3.Name = "Bezeichnung3"
        '
        'Bezeichnung4
        '
        Me.Bezeichnung4.Caption = "Bezeichnung4"
        Me.Bezeichnung4.FieldName = "Bezeichnung4"
        Me.Bezeichnung4.Name = "Bezeichnung4"
        '
        'Bezeichnung5
        '
        Me.Bezeichnung5.Caption = "Bezeichnung5"
        Me.Bezeichnung5.FieldName = "Bezeichnung5"
        Me.Bezeichnung5.Name = "Bezeichnung5"
        '
        'Bezeichnung_Englisch
        '
        Me.Bezeichnung_Englisch.Caption = "Bezeichnung_Englisch"
        Me.Bezeichnung_Englisch.FieldName = "Bezeichnung_Englisch"
        Me.Bezeichnung_Englisch.Name = "Bezeichnung_Englisch"
        '
        'Bezeichnung_Französisch
        '
        Me.Bezeichnung_Französisch.Caption = "Bezeichnung_Französisch"
        Me.Bezeichnung_Französisch.FieldName = "Bezeichnung_Französisch"
        Me.Bezeichnung_Französisch.Name = "Bezeichnung_Französisch"
        '
        'Lagerbestand
        '
        Me.Lagerbestand.Caption = "Lagerbestand"
        Me.Lagerbestand.FieldName = "Lagerbestand"
        Me.Lagerbestand.Name = "Lagerbestand"
        '
        'Reservierter_Bestand
        '
        Me.Reservierter_Bestand.Caption = "Reservierter_Bestand"
        Me.Reservierter_Bestand.FieldName = "Reservierter_Bestand"
        Me.Reservierter_Bestand.Name = "Reservierter_Bestand"
        '
        'Gesamtbestand
        '
        Me.Gesamtbestand.Caption = "Gesamtbestand"
        Me.Gesamtbestand.FieldName = "Gesamtbestand"
        Me.Gesamtbestand.Name = "Gesamtbestand"
        '
        'Mindestbestand
        '
        Me.Mindestbestand.Caption = "Mindestbestand"
        Me.Mindestbestand.FieldName = "Mindestbestand"
        Me.Mindestbestand.Name = "Mindestbestand"
        '
        'Artikeleinheit
        '
        Me.Artikeleinheit.Caption = "Artikeleinheit"
        Me.Artikeleinheit.FieldName = "Artikeleinheit"
        Me.Artikeleinheit.Name = "Artikeleinheit"
        '
        'Artikelgruppe
        '
        Me.Artikelgruppe.Caption = "Artikelgruppe"
        Me.Artikelgruppe.FieldName = "Artikelgruppe"
        Me.Artikelgruppe.Name = "Artikelgruppe"
        '
        'Zeichnungsnummer
        '
        Me.Zeichnungsnummer.Caption = "Zeichnungsnummer"
        Me.Zeichnungsnummer.FieldName = "Zeichnungsnummer"
        Me.Zeichnungsnummer.Name = "Zeichnungsnummer"
        '
        'Lagerort
        '
        Me.Lagerort.Caption = "Lagerort"
        Me.Lagerort.FieldName = "Lagerort"
        Me.Lagerort.Name = "Lagerort"
        '
        'Preiseinheit
        '
        Me.Preiseinheit.Caption = "Preiseinheit"
        Me.Preiseinheit.FieldName = "Preiseinheit"
        Me.Preiseinheit.Name = "Preiseinheit"
        '
        'Umrechnungsfaktor
        '
        Me.Umrechnungsfaktor.Caption = "Umrechnungsfaktor"
        Me.Umrechnungsfaktor.FieldName = "Umrechnungsfaktor"
        Me.Umrechnungsfaktor.Name = "Umrechnungsfaktor"
        '
        'Verpackungseinheit
        '
        Me.Verpackungseinheit.Caption = "Verpackungseinheit"
        Me.Verpackungseinheit.FieldName = "Verpackungseinheit"
        Me.Verpackungseinheit.Name = "Verpackungseinheit"
        '
        'Verpackungseinheit_Inhalt
        '
        Me.Verpackungseinheit_Inhalt.Caption = "Verpackungseinheit_Inhalt"
        Me.Verpackungseinheit_Inhalt.FieldName = "Verpackungseinheit_Inhalt"
        Me.Verpackungseinheit_Inhalt.Name = "Verpackungseinheit_Inhalt"
        '
        'Gewicht
        '
        Me.Gewicht.Caption = "Gewicht"
        Me.Gewicht.FieldName = "Gewicht"
        Me.Gewicht.Name = "Gewicht"
        '
        'Mehrwertsteuersatz
        '
        Me.Mehrwertsteuersatz.Caption = "Mehrwertsteuersatz"
        Me.Mehrwertsteuersatz.FieldName = "Mehrwertsteuersatz"
        Me.Mehrwertsteuersatz.Name = "Mehrwertsteuersatz"
        '
        'Einkauf_Inland
        '
        Me.Einkauf_Inland.Caption = "Einkauf_Inland"
        Me.Einkauf_Inland.FieldName = "Einkauf_Inland"
        Me.Einkauf_Inland.Name = "Einkauf_Inland"
        '
        'Einkauf_Ausland_EG
        '
        Me.Einkauf_Ausland_EG.Caption = "Einkauf_Ausland_EG"
        Me.Einkauf_Ausland_EG.FieldName = "Einkauf_Ausland_EG"
        Me.Einkauf_Ausland_EG.Name = "Einkauf_Ausland_EG"
        '
        'Einkauf_Ausland_nicht_EG
        '
        Me.Einkauf_Ausland_nicht_EG.Caption = "Einkauf_Ausland_nicht_EG"
        Me.Einkauf_Ausland_nicht_EG.FieldName = "Einkauf_Ausland_nicht_EG"
        Me.Einkauf_Ausland_nicht_EG.Name = "Einkauf_Ausland_nicht_EG"
        '
        'Verkauf_Inland
        '
        Me.Verkauf_Inland.Caption = "Verkauf_Inland"
        Me.Verkauf_Inland.FieldName = "Verkauf_Inland"
        Me.Verkauf_Inland.Name = "Verkauf_Inland"
        '
        'Verkauf_Ausland_EG
        '
        Me.Verkauf_Ausland_EG.Caption = "Verkauf_Ausland_EG"
        Me.Verkauf_Ausland_EG.FieldName = "Verkauf_Ausland_EG"
        Me.Verkauf_Ausland_EG.Name = "Verkauf_Ausland_EG"
        '
        'Verkauf_Ausland_nicht_EG
        '
        Me.Verkauf_Ausland_nicht_EG.Caption = "Verkauf_Ausland_nicht_EG"
        Me.Verkauf_Ausland_nicht_EG.FieldName = "Verkauf_Ausland_nicht_EG"
        Me.Verkauf_Ausland_nicht_EG.Name = "Verkauf_Ausland_nicht_EG"
        '
        'Kostenstelle
        '
        Me.Kostenstelle.Caption = "Kostenstelle"
        Me.Kostenstelle.FieldName = "Kostenstelle"
        Me.Kostenstelle.Name = "Kostenstelle"
        '
        'Kostenträger
        '
        Me.Kostenträger.Caption = "Kostenträger"
        Me.Kostenträger.FieldName = "Kostenträger"
        Me.Kostenträger.Name = "Kostenträger"
        '
        'Meldungen
        '
        Me.Meldungen.Caption = "Meldungen"
        Me.Meldungen.FieldName = "Meldungen"
        Me.Meldungen.Name = "Meldungen"
        '
        'Link
        '
        Me.Link.Caption = "Link"
        Me.Link.FieldName = "Link"
        Me.Link.Name = "Link"
        '
        'Datum
        '
        Me.Datum.Caption = "Datum"
        Me.Datum.FieldName = "Datum"
        Me.Datum.Name = "Datum"
        '
        'Benutzer
        '
        Me.Benutzer.Caption = "Benutzer"
        Me.Benutzer.FieldName = "Benutzer"
        Me.Benutzer.Name = "Benutzer"
        '
        'Technische_Daten_1
        '
        Me.Technische_Daten_1.Caption = "Technische_Daten_1"
        Me.Technische_Daten_1.FieldName = "Technische_Daten_1"
        Me.Technische_Daten_1.Name = "Technische_Daten_1"
        '
        'Technische_Daten_2
        '
        Me.Technische_Daten_2.Caption = "Technische_Daten_2"
        Me.Technische_Daten_2.FieldName = "Technische_Daten_2"
        Me.Technische_Daten_2.Name = "Technische_Daten_2"
        '
        'Technische_Daten_3
        '
        Me.Technische_Daten_3.Caption = "Technische_Daten_3"
        Me.Technische_Daten_3.FieldName = "Technische_Daten_3"
        Me.Technische_Daten_3.Name = "Technische_Daten_3"
        '
        'Technische_Daten_4
        '
        Me.Technische_Daten_4.Caption = "Technische_Daten_4"
        Me.Technische_Daten_4.FieldName = "Technische_Daten_4"
        Me.Technische_Daten_4.Name = "Technische_Daten_4"
        '
        'Technische_Daten_5
        '
        Me.Technische_Daten_5.Caption = "Technische_Daten_5"
        Me.Technische_Daten_5.FieldName = "Technische_Daten_5"
        Me.Technische_Daten_5.Name = "Technische_Daten_5"
        '
        'Technische_Daten_6
        '
        Me.Technische_Daten_6.Caption = "Technische_Daten_6"
        Me.Technische_Daten_6.FieldName = "Technische_Daten_6"
        Me.Technische_Daten_6.Name = "Technische_Daten_6"
        '
        'Technische_Daten_7
        '
        Me.Technische_Daten_7.Caption = "Technische_Daten_7"
        Me.Technische_Daten_7.FieldName = "Technische_Daten_7"
        Me.Technische_Daten_7.Name = "Technische_Daten_7"
        '
        'Technische_Daten_8
        '
        Me.Technische_Daten_8.Caption = "Technische_Daten_8"
        Me.Technische_Daten_8.FieldName = "Technische_Daten_8"
        Me.Technische_Daten_8.Name = "Technische_Daten_8"
        '
        'Technische_Daten_9
        '
        Me.Technische_Daten_9.Caption = "Technische_Daten_9"
        Me.Technische_Daten_9.FieldName = "Technische_Daten_9"
        Me.Technische_Daten_9.Name = "Technische_Daten_9"
        '
        'Technische_Daten_10
        '
        Me.Technische_Daten_10.Caption = "Technische_Daten_10"
        Me.Technische_Daten_10.FieldName = "Technische_Daten_10"
        Me.Technische_Daten_10.Name = "Technische_Daten_10"
        '
        'Technische_Daten_11
        '
        Me.Technische_Daten_11.Caption = "Technische_Daten_11"
        Me.Technische_Daten_11.FieldName = "Technische_Daten_11"
        Me.Technische_Daten_11.Name = "Technische_Daten_11"
        '
        'Technische_Daten_12
        '
        Me.Technische_Daten_12.Caption = "Technische_Daten_12"
        Me.Technische_Daten_12.FieldName = "Technische_Daten_12"
        Me.Technische_Daten_12.Name = "Technische_Daten_12"
        '
        'Technische_Daten_13
        '
        Me.Technische_Daten_13.Caption = "Technische_Daten_13"
        Me.Technische_Daten_13.FieldName = "Technische_Daten_13"
        Me.Technische_Daten_13.Name = "Technische_Daten_13"
        '
        'Technische_Daten_14
        '
        Me.Technische_Daten_14.Caption = "Technische_Daten_14"
        Me.Technische_Daten_14.FieldName = "Technische_Daten_14"
        Me.Technische_Daten_14.Name = "Technische_Daten_14"
        '
        'Technische_Daten_15
        '
        Me.Technische_Daten_15.Caption = "Technische_Daten_15"
        Me.Technische_Daten_15.FieldName = "Technische_Daten_15"
        Me.Technische_Daten_15.Name = "Technische_Daten_15"
        '
        'Technische_Daten_16
        '
        Me.Technische_Daten_16.Caption = "Technische_Daten_16"
        Me.Technische_Daten_16.FieldName = "Technische_Daten_16"
        Me.Technische_Daten_16.Name = "Technische_Daten_16"
        '
        'Technische_Daten_17
        '
        Me.Technische_Daten_17.Caption = "Technische_Daten_17"
        Me.Technische_Daten_17.FieldName = "Technische_Daten_17"
        Me.Technische_Daten_17.Name = "Technische_Daten_17"
        '
        'Technische_Daten_18
        '
        Me.Technische_Daten_18.Caption = "Technische_Daten_18"
        Me.Technische_Daten_18.FieldName = "Technische_Daten_18"
        Me.Technische_Daten_18.Name = "Technische_Daten_18"
        '
        'Technische_Daten_19
        '
        Me.Technische_Daten_19.Caption = "Technische_Daten_19"
        Me.Technische_Daten_19.FieldName = "Technische_Daten_19"
        Me.Technische_Daten_19.Name = "Technische_Daten_19"
        '
        'Technische_Daten_20
        '
        Me.Technische_Daten_20.Caption = "Technische_Daten_20"
        Me.Technische_Daten_20.FieldName = "Technische_Daten_20"
        Me.Technische_Daten_20.Name = "Technische_Daten_20"
        '
        'BenutzerText1
        '
        Me.BenutzerText1.Caption = "BenutzerText1"
        Me.BenutzerText1.FieldName = "BenutzerText1"
        Me.BenutzerText1.Name = "BenutzerText1"
        '
        'BenutzerText2
        '
        Me.BenutzerText2.Caption = "BenutzerText2"
        Me.BenutzerText2.FieldName = "BenutzerText2"
        Me.BenutzerText2.Name = "BenutzerText2"
        '
        'BenutzerText3
        '
        Me.BenutzerText3.Caption = "BenutzerText3"
        Me.BenutzerText3.FieldName = "BenutzerText3"
        Me.BenutzerText3.Name = "BenutzerText3"
        '
        'BenutzerText4
        '
        Me.BenutzerText4.Caption = "BenutzerText4"
        Me.BenutzerText4.FieldName = "BenutzerText4"
        Me.BenutzerText4.Name = "BenutzerText4"
        '
        'BenutzerText5
        '
        Me.BenutzerText5.Caption = "BenutzerText5"
        Me.BenutzerText5.FieldName = "BenutzerText5"
        Me.BenutzerText5.Name = "BenutzerText5"
        '
        'BenutzerText6
        '
        Me.BenutzerText6.Caption = "BenutzerText6"
        Me.BenutzerText6.FieldName = "BenutzerText6"
        Me.BenutzerText6.Name = "BenutzerText6"
        '
        'BenutzerText7
        '
        Me.BenutzerText7.Caption = "BenutzerText7"
        Me.BenutzerText7.FieldName = "BenutzerText7"
        Me.BenutzerText7.Name = "BenutzerText7"
        '
        'BenutzerText8
        '
        Me.BenutzerText8.Caption = "BenutzerText8"
        Me.BenutzerText8.FieldName = "BenutzerText8"
        Me.BenutzerText8.Name = "BenutzerText8"
        '
        'BenutzerText9
        '
        Me.BenutzerText9.Caption = "BenutzerText9"
        Me.BenutzerText9.FieldName = "BenutzerText9"
        Me.BenutzerText9.Name = "BenutzerText9"
        '
        'BenutzerText10
        '
        Me.BenutzerText10.Caption = "BenutzerText10"
        Me.BenutzerText10.FieldName = "BenutzerText10"
        Me.BenutzerText10.Name = "BenutzerText10"
        '
        'BenutzerCombo1
        '
        Me.BenutzerCombo1.Caption = "BenutzerCombo1"
        Me.BenutzerCombo1.FieldName = "BenutzerCombo1"
        Me.BenutzerCombo1.Name = "BenutzerCombo1"
        '
        'BenutzerCombo2
        '
        Me.BenutzerCombo2.Caption = "BenutzerCombo2"
        Me.BenutzerCombo2.FieldName = "BenutzerCombo2"
        Me.BenutzerCombo2.Name = "BenutzerCombo2"
        '
        'BenutzerCombo3
        '
        Me.BenutzerCombo3.Caption = "BenutzerCombo3"
        Me.BenutzerCombo3.FieldName = "BenutzerCombo3"
        Me.BenutzerCombo3.Name = "BenutzerCombo3"
        '
        'BenutzerCombo4
        '
        Me.BenutzerCombo4.Caption = "BenutzerCombo4"
        Me.BenutzerCombo4.FieldName = "BenutzerCombo4"
        Me.BenutzerCombo4.Name = "BenutzerCombo4"
        '
        'BenutzerCombo5
        '
        Me.BenutzerCombo5.Caption = "BenutzerCombo5"
        Me.BenutzerCombo5.FieldName = "BenutzerCombo5"
        Me.BenutzerCombo5.Name = "BenutzerCombo5"
        '
        'Inventur
        '
        Me.Inventur.Caption = "Inventur"
        Me.Inventur.FieldName = "Inventur"
        Me.Inventur.Name = "Inventur"
        '
        'Inventurmenge
        '
        Me.Inventurmenge.Caption = "Inventurmenge"
        Me.Inventurmenge.FieldName = "Inventurmenge"
        Me.Inventurmenge.Name = "Inventurmenge"
        '
        'Einstandspreis
        '
        Me.Einstandspreis.Caption = "Einstandspreis"
        Me.Einstandspreis.FieldName = "Einstandspreis"
        Me.Einstandspreis.Name = "Einstandspreis"
        '
        'vorletzte_Inventurmenge
        '
        Me.vorletzte_Inventurmenge.Caption = "vorletzte_Inventurmenge"
        Me.vorletzte_Inventurmenge.FieldName = "vorletzte_Inventurmenge"
        Me.vorletzte_Inventurmenge.Name = "vorletzte_Inventurmenge"
        '
        'vorletzter_Inventurpreis
        '
        Me.vorletzter_Inventurpreis.Caption = "vorletzter_Inventurpreis"
        Me.vorletzter_Inventurpreis.FieldName = "vorletzter_Inventurpreis"
        Me.vorletzter_Inventurpreis.Name = "vorletzter_Inventurpreis"
        '
        'Inventur_Bewertungspreis
        '
        Me.Inventur_Bewertungspreis.Caption = "Inventur_Bewertungspreis"
        Me.Inventur_Bewertungspreis.FieldName = "Inventur_Bewertungspreis"
        Me.Inventur_Bewertungspreis.Name = "Inventur_Bewertungspreis"
        '
        'AfASatz
        '
        Me.AfASatz.Caption = "AfASatz"
        Me.AfASatz.FieldName = "AfASatz"
        Me.AfASatz.Name = "AfASatz"
        '
        'Art
        '
        Me.Art.Caption = "Art"
        Me.Art.FieldName = "Art"
        Me.Art.Name = "Art"
        Me.Art.Visible = True
        Me.Art.VisibleIndex = 0
        Me.Art.Width = 210
        '
        'Verkaufspreis1
        '
        Me.Verkaufspreis1.Caption = "Verkaufspreis1"
        Me.Verkaufspreis1.FieldName = "Verkaufspreis1"
        Me.Verkaufspreis1.Name = "Verkaufspreis1"
        '
        'Verkaufspreis2
        '
        Me.Verkaufspreis2.Caption = "Verkaufspreis2"
        Me.Verkaufspreis2.FieldName = "Verkaufspreis2"
        Me.Verkaufspreis2.Name = "Verkaufspreis2"
        '
        'Verkaufspreis3
        '
        Me.Verkaufspreis3.Caption = "Verkaufspreis3"
        Me.Verkaufspreis3.FieldName = "Verkaufspreis3"
        Me.Verkaufspreis3.Name = "Verkaufspreis3"
        '
        'Verkaufspreis4
        '
        Me.Verkaufspreis4.Caption = "Verkaufspreis4"
        Me.Verkaufspreis4.FieldName = "Verkaufspreis4"
        Me.Verkaufspreis4.Name = "Verkaufspreis4"
        '
        'Verkaufspreis5
        '
        Me.Verkaufspreis5.Caption = "Verkaufspreis5"
        Me.Verkaufspreis5.FieldName = "Verkaufspreis5"
        Me.Verkaufspreis5.Name = "Verkaufspreis5"
        '
        'Verkaufspreis6
        '
        Me.Verkaufspreis6.Caption = "Verkaufspreis6"
        Me.Verkaufspreis6.FieldName = "Verkaufspreis6"
        Me.Verkaufspreis6.Name = "Verkaufspreis6"
        '
        'Verkaufspreis7
        '
        Me.Verkaufspreis7.Caption = "Verkaufspreis7"
        Me.Verkaufspreis7.FieldName = "Verkaufspreis7"
        Me.Verkaufspreis7.Name = "Verkaufspreis7"
        '
        'Verkaufspreis8
        '
        Me.Verkaufspreis8.Caption = "Verkaufspreis8"
        Me.Verkaufspreis8.FieldName = "Verkaufspreis8"
        Me.Verkaufspreis8.Name = "Verkaufspreis8"
        '
        'Verkaufspreis9
        '
        Me.Verkaufspreis9.Caption = "Verkaufspreis9"
        Me.Verkaufspreis9.FieldName = "Verkaufspreis9"
        Me.Verkaufspreis9.Name = "Verkaufspreis9"
        '
        'Verkaufspreis10
        '
        Me.Verkaufspreis10.Caption = "Verkaufspreis10"
        Me.Verkaufspreis10.FieldName = "Verkaufspreis10"
        Me.Verkaufspreis10.Name = "Verkaufspreis10"
        '
        'Rabatt_Staffel_Verkauf
        '
        Me.Rabatt_Staffel_Verkauf.Caption = "Rabatt_Staffel_Verkauf"
        Me.Rabatt_Staffel_Verkauf.FieldName = "Rabatt_Staffel_Verkauf"
        Me.Rabatt_Staffel_Verkauf.Name = "Rabatt_Staffel_Verkauf"
        '
        'Preis_Staffel_Verkauf
        '
        Me.Preis_Staffel_Verkauf.Caption = "Preis_Staffel_Verkauf"
        Me.Preis_Staffel_Verkauf.FieldName = "Preis_Staffel_Verkauf"
        Me.Preis_Staffel_Verkauf.Name = "Preis_Staffel_Verkauf"
        '
        'StücklisteMengeneinheit
        '
        Me.StücklisteMengeneinheit.Caption = "StücklisteMengeneinheit"
        Me.StücklisteMengeneinheit.FieldName = "StücklisteMengeneinheit"
        Me.StücklisteMengeneinheit.Name = "StücklisteMengeneinheit"
        '
        'UmrechnungsfaktorME
        '
        Me.UmrechnungsfaktorME.Caption = "UmrechnungsfaktorME"
        Me.UmrechnungsfaktorME.FieldName = "UmrechnungsfaktorME"
        Me.UmrechnungsfaktorME.Name = "UmrechnungsfaktorME"
        '
        'StandardNormteil
        '
        Me.StandardNormteil.Caption = "StandardNormteil"
        Me.StandardNormteil.FieldName = "StandardNormteil"
        Me.StandardNormteil.Name = "StandardNormteil"
        '
        'Einkaufsteil
        '
        Me.Einkaufsteil.Caption = "Einkaufsteil"
        Me.Einkaufsteil.FieldName = "Einkaufsteil"
        Me.Einkaufsteil.Name = "Einkaufsteil"
        '
        'Länge
        '
        Me.Länge.Caption = "Länge"
        Me.Länge.FieldName = "Länge"
        Me.Länge.Name = "Länge"
        '
        'Breite
        '
        Me.Breite.Caption = "Breite"
        Me.Breite.FieldName = "Breite"
        Me.Breite.Name = "Breite"
        '
        'Höhe
        '
        Me.Höhe.Caption = "Höhe"
        Me.Höhe.FieldName = "Höhe"
        Me.Höhe.Name = "Höhe"
        '
        'UmrechnungsfaktorLBH
        '
        Me.UmrechnungsfaktorLBH.Caption = "UmrechnungsfaktorLBH"
        Me.UmrechnungsfaktorLBH.FieldName = "UmrechnungsfaktorLBH"
        Me.UmrechnungsfaktorLBH.Name = "UmrechnungsfaktorLBH"
        '
        'ErgebnisLBH
        '
        Me.ErgebnisLBH.Caption = "ErgebnisLBH"
        Me.ErgebnisLBH.FieldName = "ErgebnisLBH"
        Me.ErgebnisLBH.Name = "ErgebnisLBH"
        '
        'gcol_Notizen
        '
        Me.gcol_Notizen.Caption = "Notizen"
        Me.gcol_Notizen.FieldName = "Notizen"
        Me.gcol_Notizen.Name = "gcol_Notizen"
        '
        'Berechnungsart
        '
        Me.Berechnungsart.Caption = "Berechnungsart"
        Me.Berechnungsart.FieldName = "Berechnungsart"
        Me.Berechnungsart.Name = "Berechnungsart"
        '
        'Mindestpreis
        '
        Me.Mindestpreis.Caption = "Mindestpreis"
        Me.Mindestpreis.FieldName = "Mindestpreis"
        Me.Mindestpreis.Name = "Mindestpreis"
        '
        'Seriennummer
        '
        Me.Seriennummer.Caption = "Seriennummer"
        Me.Seriennummer.FieldName = "Seriennummer"
        Me.Seriennummer.Name = "Seriennummer"
        '
        'Buchung_gesperrt
        '
        Me.Buchung_gesperrt.Caption = "Buchung_gesperrt"
        Me.Buchung_gesperrt.FieldName = "Buchung_gesperrt"
        Me.Buchung_gesperrt.Name = "Buchung_gesperrt"
        '
        'Buchung_gesperrt_TXT
        '
        Me.Buchung_gesperrt_TXT.Caption = "Buchung_gesperrt_TXT"
        Me.Buchung_gesperrt_TXT.FieldName = "Buchung_gesperrt_TXT"
        Me.Buchung_gesperrt_TXT.Name = "Buchung_gesperrt_TXT"
        '
        'letzter_Zugriff
        '
        Me.letzter_Zugriff.Caption = "letzter_Zugriff"
        Me.letzter_Zugriff.FieldName = "letzter_Zugriff"
        Me.letzter_Zugriff.Name = "letzter_Zugriff"
        '
        'letzter_Benutzer
        '
        Me.letzter_Benutzer.Caption = "letzter_Benutzer"
        Me.letzter_Benutzer.FieldName = "letzter_Benutzer"
        Me.letzter_Benutzer.Name = "letzter_Benutzer"
        '
        'ART_Eingegebene_Menge
        '
        Me.ART_Eingegebene_Menge.Caption = "ART_Eingegebene_Menge"
        Me.ART_Eingegebene_Menge.FieldName = "ART_Eingegebene_Menge"
        Me.ART_Eingegebene_Menge.Name = "ART_Eingegebene_Menge"
        '
        'Gesamtbestand_alt
        '
        Me.Gesamtbestand_alt.Caption = "Gesamtbestand_alt"
        Me.Gesamtbestand_alt.FieldName = "Gesamtbestand_alt"
        Me.Gesamtbestand_alt.Name = "Gesamtbestand_alt"
        '
        'Hoechstbestand
        '
        Me.Hoechstbestand.Caption = "Hoechstbestand"
        Me.Hoechstbestand.FieldName = "Hoechstbestand"
        Me.Hoechstbestand.Name = "Hoechstbestand"
        '
        'gcol_BildPfad
        '
        Me.gcol_BildPfad.Caption = "BildPfad"
        Me.gcol_BildPfad.FieldName = "BildPfad"
        Me.gcol_BildPfad.Name = "gcol_BildPfad"
        '
        'DurchlaufTeil
        '
        Me.DurchlaufTeil.Caption = "DurchlaufTeil"
        Me.DurchlaufTeil.FieldName = "DurchlaufTeil"
        Me.DurchlaufTeil.Name = "DurchlaufTeil"
        '
        'Warennummer
        '
        Me.Warennummer.Caption = "Warennummer"
        Me.Warennummer.FieldName = "Warennummer"
        Me.Warennummer.Name = "Warennummer"
        '
        'Ursprungsregion
        '
        Me.Ursprungsregion.Caption = "Ursprungsregion"
        Me.Ursprungsregion.FieldName = "Ursprungsregion"
        Me.Ursprungsregion.Name = "Ursprungsregion"
        '
        'ECommerce
        '
        Me.ECommerce.Caption = "ECommerce"
        Me.ECommerce.FieldName = "ECommerce"
        Me.ECommerce.Name = "ECommerce"
        '
        'Provision
        '
        Me.Provision.Caption = "Provision"
        Me.Provision.FieldName = "Provision"
        Me.Provision.Name = "Provision"
        '
        'EAN_Nummer
        '
        Me.EAN_Nummer.Caption = "EAN_Nummer"
        Me.EAN_Nummer.FieldName = "EAN_Nummer"
        Me.EAN_Nummer.Name = "EAN_Nummer"
        '
        'Mindestfertigungsmenge
        '
        Me.Mindestfertigungsmenge.Caption = "Mindestfertigungsmenge"
        Me.Mindestfertigungsmenge.FieldName = "Mindestfertigungsmenge"
        Me.Mindestfertigungsmenge.Name = "Mindestfertigungsmenge"
        '
        'PreiseinheitEK
        '
        Me.PreiseinheitEK.Caption = "PreiseinheitEK"
        Me.PreiseinheitEK.FieldName = "PreiseinheitEK"
        Me.PreiseinheitEK.Name = "PreiseinheitEK"
        '
        'Mit_Seriennummer
        '
        Me.Mit_Seriennummer.Caption = "Mit_Seriennummer"
        Me.Mit_Seriennummer.FieldName = "Mit_Seriennummer"
        Me.Mit_Seriennummer.Name = "Mit_Seriennummer"
        '
        'KeineInventur
        '
        Me.KeineInventur.Caption = "KeineInventur"
        Me.KeineInventur.FieldName = "KeineInventur"
        Me.KeineInventur.Name = "KeineInventur"
        '
        'EinfügeversionVK
        '
        Me.EinfügeversionVK.Caption = "EinfügeversionVK"
        Me.EinfügeversionVK.FieldName = "EinfügeversionVK"
        Me.EinfügeversionVK.Name = "EinfügeversionVK"
        '
        'EinfügeversionEK
        '
        Me.EinfügeversionEK.Caption = "EinfügeversionEK"
        Me.EinfügeversionEK.FieldName = "EinfügeversionEK"
        Me.EinfügeversionEK.Name = "EinfügeversionEK"
        '
        'GrünerPunkt
        '
        Me.GrünerPunkt.Caption = "GrünerPunkt"
        Me.GrünerPunkt.FieldName = "GrünerPunkt"
        Me.GrünerPunkt.Name = "GrünerPunkt"
        '
        'OhneRabatt
        '
        Me.OhneRabatt.Caption = "OhneRabatt"
        Me.OhneRabatt.FieldName = "OhneRabatt"
        Me.OhneRabatt.Name = "OhneRabatt"
        '
        'Lager_Kasse
        '
        Me.Lager_Kasse.Caption = "Lager_Kasse"
        Me.Lager_Kasse.FieldName = "Lager_Kasse"
        Me.Lager_Kasse.Name = "Lager_Kasse"
        '
        'KeinLager
        '
        Me.KeinLager.Caption = "KeinLager"
        Me.KeinLager.FieldName = "KeinLager"
        Me.KeinLager.Name = "KeinLager"
        '
        'NoProv
        '
        Me.NoProv.Caption = "NoProv"
        Me.NoProv.FieldName = "NoProv"
        Me.NoProv.Name = "NoProv"
        '
        'Vert2
        '
        Me.Vert2.Caption = "Vert2"
        Me.Vert2.FieldName = "Vert2"
        Me.Vert2.Name = "Vert2"
        '
        'Lager_Reparatur
        '
        Me.Lager_Reparatur.Caption = "Lager_Reparatur"
        Me.Lager_Reparatur.FieldName = "Lager_Reparatur"
        Me.Lager_Reparatur.Name = "Lager_Reparatur"
        '
        'Werkzeug
        '
        Me.Werkzeug.Caption = "Werkzeug"
        Me.Werkzeug.FieldName = "Werkzeug"
        Me.Werkzeug.Name = "Werkzeug"
        '
        'Durchmesser
        '
        Me.Durchmesser.Caption = "Durchmesser"
        Me.Durchmesser.FieldName = "Durchmesser"
        Me.Durchmesser.Name = "Durchmesser"
        '
        'BezMaterial
        '
        Me.BezMaterial.Caption = "BezMaterial"
        Me.BezMaterial.FieldName = "BezMaterial"
        Me.BezMaterial.Name = "BezMaterial"
        '
        'Aktu_nein
        '
        Me.Aktu_nein.Caption = "Aktu_nein"
        Me.Aktu_nein.FieldName = "Aktu_nein"
        Me.Aktu_nein.Name = "Aktu_nein"
        '
        'Ursprung
        '
        Me.Ursprung.Caption = "Ursprung"
        Me.Ursprung.FieldName = "Ursprung"
        Me.Ursprung.Name = "Ursprung"
        '
        'Sperrbestand
        '
        Me.Sperrbestand.Caption = "Sperrbestand"
        Me.Sperrbestand.FieldName = "Sperrbestand"
        Me.Sperrbestand.Name = "Sperrbestand"
        '
        'Revision1
        '
        Me.Revision1.Caption = "Revision1"
        Me.Revision1.FieldName = "Revision1"
        Me.Revision1.Name = "Revision1"
        '
        'Revision2
        '
        Me.Revision2.Caption = "Revision2"
        Me.Revision2.FieldName = "Revision2"
        Me.Revision2.Name = "Revision2"
        '
        'Kalkulation_Zu_Ab
        '
        Me.Kalkulation_Zu_Ab.Caption = "Kalkulation_Zu_Ab"
        Me.Kalkulation_Zu_Ab.FieldName = "Kalkulation_Zu_Ab"
        Me.Kalkulation_Zu_Ab.Name = "Kalkulation_Zu_Ab"
        '
        'eclass
        '
        Me.eclass.Caption = "eclass"
        Me.eclass.FieldName = "eclass"
        Me.eclass.Name = "eclass"
        '
        'vdamenge
        '
        Me.vdamenge.Caption = "vdamenge"
        Me.vdamenge.FieldName = "vdamenge"
        Me.vdamenge.Name = "vdamenge"
        '
        'EKD_Nummer
        '
        Me.EKD_Nummer.Caption = "EKD_Nummer"
        Me.EKD_Nummer.FieldName = "EKD_Nummer"
        Me.EKD_Nummer.Name = "EKD_Nummer"
        '
        'Mindestbestellmenge
        '
        Me.Mindestbestellmenge.Caption = "Mindestbestellmenge"
        Me.Mindestbestellmenge.FieldName = "Mindestbestellmenge"
        Me.Mindestbestellmenge.Name = "Mindestbestellmenge"
        '
        'Wiederbeschaffungszeit
        '
        Me.Wiederbeschaffungszeit.Caption = "Wiederbeschaffungszeit"
        Me.Wiederbeschaffungszeit.FieldName = "Wiederbeschaffungszeit"
        Me.Wiederbeschaffungszeit.Name = "Wiederbeschaffungszeit"
        '
        'Frachtkosten
        '
        Me.Frachtkosten.Caption = "Frachtkosten"
        Me.Frachtkosten.FieldName = "Frachtkosten"
        Me.Frachtkosten.Name = "Frachtkosten"
        '
        'Letzter_Einkaufspreis
        '
        Me.Letzter_Einkaufspreis.Caption = "Letzter_Einkaufspreis"
        Me.Letzter_Einkaufspreis.FieldName = "Letzter_Einkaufspreis"
        Me.Letzter_Einkaufspreis.Name = "Letzter_Einkaufspreis"
        '
        'Letzter_Warenzugang
        '
        Me.Letzter_Warenzugang.Caption = "Letzter_Warenzugang"
        Me.Letzter_Warenzugang.FieldName = "Letzter_Warenzugang"
        Me.Letzter_Warenzugang.Name = "Letzter_Warenzugang"
        '
        'Einkaufspreis_Minimal
        '
        Me.Einkaufspreis_Minimal.Caption = "Einkaufspreis_Minimal"
        Me.Einkaufspreis_Minimal.FieldName = "Einkaufspreis_Minimal"
        Me.Einkaufspreis_Minimal.Name = "Einkaufspreis_Minimal"
        '
        'Einkaufspreis_Durchschnitt
        '
        Me.Einkaufspreis_Durchschnitt.Caption = "Einkaufspreis_Durchschnitt"
        Me.Einkaufspreis_Durchschnitt.FieldName = "Einkaufspreis_Durchschnitt"
        Me.Einkaufspreis_Durchschnitt.Name = "Einkaufspreis_Durchschnitt"
        '
        'Einkaufspreis_Maximal
        '
        Me.Einkaufspreis_Maximal.Caption = "Einkaufspreis_Maximal"
        Me.Einkaufspreis_Maximal.FieldName = "Einkaufspreis_Maximal"
        Me.Einkaufspreis_Maximal.Name = "Einkaufspreis_Maximal"
        '
        'Verkaufspreis_Minimal
        '
        Me.Verkaufspreis_Minimal.Caption = "Verkaufspreis_Minimal"
        Me.Verkaufspreis_Minimal.FieldName = "Verkaufspreis_Minimal"
        Me.Verkaufspreis_Minimal.Name = "Verkaufspreis_Minimal"
        '
        'Verkaufspreis_Durchschnitt
        '
        Me.Verkaufspreis_Durchschnitt.Caption = "Verkaufspreis_Durchschnitt"
        Me.Verkaufspreis_Durchschnitt.FieldName = "Verkaufspreis_Durchschnitt"
        Me.Verkaufspreis_Durchschnitt.Name = "Verkaufspreis_Durchschnitt"
        '
        'Verkaufspreis_Maximal
        '
        Me.Verkaufspreis_Maximal.Caption = "Verkaufspreis_Maximal"
        Me.Verkaufspreis_Maximal.FieldName = "Verkaufspreis_Maximal"
        Me.Verkaufspreis_Maximal.Name = "Verkaufspreis_Maximal"
        '
        'Verkaufspreisbenutzen
        '
        Me.Verkaufspreisbenutzen.Caption = "Verkaufspreisbenutzen"
        Me.Verkaufspreisbenutzen.FieldName = "Verkaufspreisbenutzen"
        Me.Verkaufspreisbenutzen.Name = "Verkaufspreisbenutzen"
        '
        'Verkaufspreis_Zuschlag
        '
        Me.Verkaufspreis_Zuschlag.Caption = "Verkaufspreis_Zuschlag"
        Me.Verkaufspreis_Zuschlag.FieldName = "Verkaufspreis_Zuschlag"
        Me.Verkaufspreis_Zuschlag.Name = "Verkaufspreis_Zuschlag"
        '
        'Verkaufspreis_Berechnen
        '
        Me.Verkaufspreis_Berechnen.Caption = "Verkaufspreis_Berechnen"
        Me.Verkaufspreis_Berechnen.FieldName = "Verkaufspreis_Berechnen"
        Me.Verkaufspreis_Berechnen.Name = "Verkaufspreis_Berechnen"
        '
        'Ausgangspreis
        '
        Me.Ausgangspreis.Caption = "Ausgangspreis"
        Me.Ausgangspreis.FieldName = "Ausgangspreis"
        Me.Ausgangspreis.Name = "Ausgangspreis"
        '
        'Kalkulierter_Preis
        '
        Me.Kalkulierter_Preis.Caption = "Kalkulierter_Preis"
        Me.Kalkulierter_Preis.FieldName = "Kalkulierter_Preis"
        Me.Kalkulierter_Preis.Name = "Kalkulierter_Preis"
        '
        'Kalkulierter_Preis_Prozent
        '
        Me.Kalkulierter_Preis_Prozent.Caption = "Kalkulierter_Preis_Prozent"
        Me.Kalkulierter_Preis_Prozent.FieldName = "Kalkulierter_Preis_Prozent"
        Me.Kalkulierter_Preis_Prozent.Name = "Kalkulierter_Preis_Prozent"
        '
        'Bemerkungen_Wareneingang
        '
        Me.Bemerkungen_Wareneingang.Caption = "Bemerkungen_Wareneingang"
        Me.Bemerkungen_Wareneingang.FieldName = "Bemerkungen_Wareneingang"
        Me.Bemerkungen_Wareneingang.Name = "Bemerkungen_Wareneingang"
        '
        'Historie_Wareneingang
        '
        Me.Historie_Wareneingang.Caption = "Historie_Wareneingang"
        Me.Historie_Wareneingang.FieldName = "Historie_Wareneingang"
        Me.Historie_Wareneingang.Name = "Historie_Wareneingang"
        '
        'Wareneingänge
        '
        Me.Wareneingänge.Caption = "Wareneingänge"
        Me.Wareneingänge.FieldName = "Wareneingänge"
        Me.Wareneingänge.Name = "Wareneingänge"
        '
        'Mengeneinheit_Definition
        '
        Me.Mengeneinheit_Definition.Caption = "Mengeneinheit_Definition"
        Me.Mengeneinheit_Definition.FieldName = "Mengeneinheit_Definition"
        Me.Mengeneinheit_Definition.Name = "Mengeneinheit_Definition"
        '
        'Einkaufspreis_incl_Fracht
        '
        Me.Einkaufspreis_incl_Fracht.Caption = "Einkaufspreis_incl_Fracht"
        Me.Einkaufspreis_incl_Fracht.FieldName = "Einkaufspreis_incl_Fracht"
        Me.Einkaufspreis_incl_Fracht.Name = "Einkaufspreis_incl_Fracht"
        '
        'Zuschläge
        '
        Me.Zuschläge.Caption = "Zuschläge"
        Me.Zuschläge.FieldName = "Zuschläge"
        Me.Zuschläge.Name = "Zuschläge"
        '
        'Status
        '
        Me.Status.Caption = "Status"
        Me.Status.FieldName = "Status"
        Me.Status.Name = "Status"
        '
        'Preis_TMP
        '
        Me.Preis_TMP.Caption = "Preis_TMP"
        Me.Preis_TMP.FieldName = "Preis_TMP"
        Me.Preis_TMP.Name = "Preis_TMP"
        '
        'ZuschlägeVorhanden
        '
        Me.ZuschlägeVorhanden.Caption = "ZuschlägeVorhanden"
        Me.ZuschlägeVorhanden.FieldName = "ZuschlägeVorhanden"
        Me.ZuschlägeVorhanden.Name = "ZuschlägeVorhanden"
        '
        'EK_Sonstiges1
        '
        Me.EK_Sonstiges1.Caption = "EK_Sonstiges1"
        Me.EK_Sonstiges1.FieldName = "EK_Sonstiges1"
        Me.EK_Sonstiges1.Name = "EK_Sonstiges1"
        '
        'EK_Sonstiges2
        '
        Me.EK_Sonstiges2.Caption = "EK_Sonstiges2"
        Me.EK_Sonstiges2.FieldName = "EK_Sonstiges2"
        Me.EK_Sonstiges2.Name = "EK_Sonstiges2"
        '
        'EK_Sonstiges3
        '
        Me.EK_Sonstiges3.Caption = "EK_Sonstiges3"
        Me.EK_Sonstiges3.FieldName = "EK_Sonstiges3"
        Me.EK_Sonstiges3.Name = "EK_Sonstiges3"
        '
        'EK_Sonstiges4
        '
        Me.EK_Sonstiges4.Caption = "EK_Sonstiges4"
        Me.EK_Sonstiges4.FieldName = "EK_Sonstiges4"
        Me.EK_Sonstiges4.Name = "EK_Sonstiges4"
        '
        'EK_Sonstiges5
        '
        Me.EK_Sonstiges5.Caption = "EK_Sonstiges5"
        Me.EK_Sonstiges5.FieldName = "EK_Sonstiges5"
        Me.EK_Sonstiges5.Name = "EK_Sonstiges5"
        '
        'EK_Sonstiges6
        '
        Me.EK_Sonstiges6.Caption = "EK_Sonstiges6"
        Me.EK_Sonstiges6.FieldName = "EK_Sonstiges6"
        Me.EK_Sonstiges6.Name = "EK_Sonstiges6"
        '
        'EK_Sonstiges7
        '
        Me.EK_Sonstiges7.Caption = "EK_Sonstiges7"
        Me.EK_Sonstiges7.FieldName = "EK_Sonstiges7"
        Me.EK_Sonstiges7.Name = "EK_Sonstiges7"
        '
        'EK_Sonstiges8
        '
        Me.EK_Sonstiges8.Caption = "EK_Sonstiges8"
        Me.EK_Sonstiges8.FieldName = "EK_Sonstiges8"
        Me.EK_Sonstiges8.Name = "EK_Sonstiges8"
        '
        'EK_Sonstiges9
        '
        Me.EK_Sonstiges9.Caption = "EK_Sonstiges9"
        Me.EK_Sonstiges9.FieldName = "EK_Sonstiges9"
        Me.EK_Sonstiges9.Name = "EK_Sonstiges9"
        '
        'EK_Sonstiges10
        '
        Me.EK_Sonstiges10.Caption = "EK_Sonstiges10"
        Me.EK_Sonstiges10.FieldName = "EK_Sonstiges10"
        Me.EK_Sonstiges10.Name = "EK_Sonstiges10"
        '
        'EK_Sonstiges11
        '
        Me.EK_Sonstiges11.Caption = "EK_Sonstiges11"
        Me.EK_Sonstiges11.FieldName = "EK_Sonstiges11"
        Me.EK_Sonstiges11.Name = "EK_Sonstiges11"
        '
        'EK_Sonstiges12
        '
        Me.EK_Sonstiges12.Caption = "EK_Sonstiges12"
        Me.EK_Sonstiges12.FieldName = "EK_Sonstiges12"
        Me.EK_Sonstiges12.Name = "EK_Sonstiges12"
        '
        'EK_Sonstiges13
        '
        Me.EK_Sonstiges13.Caption = "EK_Sonstiges13"
        Me.EK_Sonstiges13.FieldName = "EK_Sonstiges13"
        Me.EK_Sonstiges13.Name = "EK_Sonstiges13"
        '
        'EK_Sonstiges14
        '
        Me.EK_Sonstiges14.Caption = "EK_Sonstiges14"
        Me.EK_Sonstiges14.FieldName = "EK_Sonstiges14"
        Me.EK_Sonstiges14.Name = "EK_Sonstiges14"
        '
        'EK_Sonstiges15
        '
        Me.EK_Sonstiges15.Caption = "EK_Sonstiges15"
        Me.EK_Sonstiges15.FieldName = "EK_Sonstiges15"
        Me.EK_Sonstiges15.Name = "EK_Sonstiges15"
        '
        'EK_Sonstiges16
        '
        Me.EK_Sonstiges16.Caption = "EK_Sonstiges16"
        Me.EK_Sonstiges16.FieldName = "EK_Sonstiges16"
        Me.EK_Sonstiges16.Name = "EK_Sonstiges16"
        '
        'EK_Sonstiges17
        '
        Me.EK_Sonstiges17.Caption = "EK_Sonstiges17"
        Me.EK_Sonstiges17.FieldName = "EK_Sonstiges17"
        Me.EK_Sonstiges17.Name = "EK_Sonstiges17"
        '
        'EK_Sonstiges18
        '
        Me.EK_Sonstiges18.Caption = "EK_Sonstiges18"
        Me.EK_Sonstiges18.FieldName = "EK_Sonstiges18"
        Me.EK_Sonstiges18.Name = "EK_Sonstiges18"
        '
        'EK_Sonstiges19
        '
        Me.EK_Sonstiges19.Caption = "EK_Sonstiges19"
        Me.EK_Sonstiges19.FieldName = "EK_Sonstiges19"
        Me.EK_Sonstiges19.Name = "EK_Sonstiges19"
        '
        'EK_Sonstiges20
        '
        Me.EK_Sonstiges20.Caption = "EK_Sonstiges20"
        Me.EK_Sonstiges20.FieldName = "EK_Sonstiges20"
        Me.EK_Sonstiges20.Name = "EK_Sonstiges20"
        '
        'Tagespreis
        '
        Me.Tagespreis.Caption = "Tagespreis"
        Me.Tagespreis.FieldName = "Tagespreis"
        Me.Tagespreis.Name = "Tagespreis"
        '
        'Letzter_Zuschlag
        '
        Me.Letzter_Zuschlag.Caption = "Letzter_Zuschlag"
        Me.Letzter_Zuschlag.FieldName = "Letzter_Zuschlag"
        Me.Letzter_Zuschlag.Name = "Letzter_Zuschlag"
        '
        'EK_Minimal_Bestand
        '
        Me.EK_Minimal_Bestand.Caption = "EK_Minimal_Bestand"
        Me.EK_Minimal_Bestand.FieldName = "EK_Minimal_Bestand"
        Me.EK_Minimal_Bestand.Name = "EK_Minimal_Bestand"
        '
        'EK_Durchschnitt_Bestand
        '
        Me.EK_Durchschnitt_Bestand.Caption = "EK_Durchschnitt_Bestand"
        Me.EK_Durchschnitt_Bestand.FieldName = "EK_Durchschnitt_Bestand"
        Me.EK_Durchschnitt_Bestand.Name = "EK_Durchschnitt_Bestand"
        '
        'EK_Maximal_Bestand
        '
        Me.EK_Maximal_Bestand.Caption = "EK_Maximal_Bestand"
        Me.EK_Maximal_Bestand.FieldName = "EK_Maximal_Bestand"
        Me.EK_Maximal_Bestand.Name = "EK_Maximal_Bestand"
        '
        'FD_Nummer
        '
        Me.FD_Nummer.Caption = "FD_Nummer"
        Me.FD_Nummer.FieldName = "FD_Nummer"
        Me.FD_Nummer.Name = "FD_Nummer"
        '
        'Hauptbaugruppe
        '
        Me.Hauptbaugruppe.Caption = "Hauptbaugruppe"
        Me.Hauptbaugruppe.FieldName = "Hauptbaugruppe"
        Me.Hauptbaugruppe.Name = "Hauptbaugruppe"
        '
        'Fertigungszeit
        '
        Me.Fertigungszeit.Caption = "Fertigungszeit"
        Me.Fertigungszeit.FieldName = "Fertigungszeit"
        Me.Fertigungszeit.Name = "Fertigungszeit"
        '
        'MGKZ
        '
        Me.MGKZ.Caption = "MGKZ"
        Me.MGKZ.FieldName = "MGKZ"
        Me.MGKZ.Name = "MGKZ"
        '
        'FGKZ
        '
        Me.FGKZ.Caption = "FGKZ"
        Me.FGKZ.FieldName = "FGKZ"
        Me.FGKZ.Name = "FGKZ"
        '
        'Rohmaterial
        '
        Me.Rohmaterial.Caption = "Rohmaterial"
        Me.Rohmaterial.FieldName = "Rohmaterial"
        Me.Rohmaterial.Name = "Rohmaterial"
        '
        'MGK
        '
        Me.MGK.Caption = "MGK"
        Me.MGK.FieldName = "MGK"
        Me.MGK.Name = "MGK"
        '
        'FGK
        '
        Me.FGK.Caption = "FGK"
        Me.FGK.FieldName = "FGK"
        Me.FGK.Name = "FGK"
        '
        'Berechneter_Endpreis
        '
        Me.Berechneter_Endpreis.Caption = "Berechneter_Endpreis"
        Me.Berechneter_Endpreis.FieldName = "Berechneter_Endpreis"
        Me.Berechneter_Endpreis.Name = "Berechneter_Endpreis"
        '
        'Einstandspreis_Lohn
        '
        Me.Einstandspreis_Lohn.Caption = "Einstandspreis_Lohn"
        Me.Einstandspreis_Lohn.FieldName = "Einstandspreis_Lohn"
        Me.Einstandspreis_Lohn.Name = "Einstandspreis_Lohn"
        '
        'Fertigungsschritte
        '
        Me.Fertigungsschritte.Caption = "Fertigungsschritte"
        Me.Fertigungsschritte.FieldName = "Fertigungsschritte"
        Me.Fertigungsschritte.Name = "Fertigungsschritte"
        '
        'Fertigungsschritte_Definition
        '
        Me.Fertigungsschritte_Definition.Caption = "Fertigungsschritte_Definition"
        Me.Fertigungsschritte_Definition.FieldName = "Fertigungsschritte_Definition"
        Me.Fertigungsschritte_Definition.Name = "Fertigungsschritte_Definition"
        '
        'VK_Sonstiges1
        '
        Me.VK_Sonstiges1.Caption = "VK_Sonstiges1"
        Me.VK_Sonstiges1.FieldName = "VK_Sonstiges1"
        Me.VK_Sonstiges1.Name = "VK_Sonstiges1"
        '
        'VK_Sonstiges2
        '
        Me.VK_Sonstiges2.Caption = "VK_Sonstiges2"
        Me.VK_Sonstiges2.FieldName = "VK_Sonstiges2"
        Me.VK_Sonstiges2.Name = "VK_Sonstiges2"
        '
        'VK_Sonstiges3
        '
        Me.VK_Sonstiges3.Caption = "VK_Sonstiges3"
        Me.VK_Sonstiges3.FieldName = "VK_Sonstiges3"
        Me.VK_Sonstiges3.Name = "VK_Sonstiges3"
        '
        'VK_Sonstiges4
        '
        Me.VK_Sonstiges4.Caption = "VK_Sonstiges4"
        Me.VK_Sonstiges4.FieldName = "VK_Sonstiges4"
        Me.VK_Sonstiges4.Name = "VK_Sonstiges4"
        '
        'VK_Sonstiges5
        '
        Me.VK_Sonstiges5.Caption = "VK_Sonstiges5"
        Me.VK_Sonstiges5.FieldName = "VK_Sonstiges5"
        Me.VK_Sonstiges5.Name = "VK_Sonstiges5"
        '
        'VK_Sonstiges6
        '
        Me.VK_Sonstiges6.Caption = "VK_Sonstiges6"
        Me.VK_Sonstiges6.FieldName = "VK_Sonstiges6"
        Me.VK_Sonstiges6.Name = "VK_Sonstiges6"
        '
        'VK_Sonstiges7
        '
        Me.VK_Sonstiges7.Caption = "VK_Sonstiges7"
        Me.VK_Sonstiges7.FieldName = "VK_Sonstiges7"
        Me.VK_Sonstiges7.Name = "VK_Sonstiges7"
        '
        'VK_Sonstiges8
        '
        Me.VK_Sonstiges8.Caption = "VK_Sonstiges8"
        Me.VK_Sonstiges8.FieldName = "VK_Sonstiges8"
        Me.VK_Sonstiges8.Name = "VK_Sonstiges8"
        '
        'VK_Sonstiges9
        '
        Me.VK_Sonstiges9.Caption = "VK_Sonstiges9"
        Me.VK_Sonstiges9.FieldName = "VK_Sonstiges9"
        Me.VK_Sonstiges9.Name = "VK_Sonstiges9"
        '
        'VK_Sonstiges10
        '
        Me.VK_Sonstiges10.Caption = "VK_Sonstiges10"
        Me.VK_Sonstiges10.FieldName = "VK_Sonstiges10"
        Me.VK_Sonstiges10.Name = "VK_Sonstiges10"
        '
        'VK_Sonstiges11
        '
        Me.VK_Sonstiges11.Caption = "VK_Sonstiges11"
        Me.VK_Sonstiges11.FieldName = "VK_Sonstiges11"
        Me.VK_Sonstiges11.Name = "VK_Sonstiges11"
        '
        'VK_Sonstiges12
        '
        Me.VK_Sonstiges12.Caption = "VK_Sonstiges12"
        Me.VK_Sonstiges12.FieldName = "VK_Sonstiges12"
        Me.VK_Sonstiges12.Name = "VK_Sonstiges12"
        '
        'VK_Sonstiges13
        '
        Me.VK_Sonstiges13.Caption = "VK_Sonstiges13"
        Me.VK_Sonstiges13.FieldName = "VK_Sonstiges13"
        Me.VK_Sonstiges13.Name = "VK_Sonstiges13"
        '
        'VK_Sonstiges14
        '
        Me.VK_Sonstiges14.Caption = "VK_Sonstiges14"
        Me.VK_Sonstiges14.FieldName = "VK_Sonstiges14"
        Me.VK_Sonstiges14.Name = "VK_Sonstiges14"
        '
        'VK_Sonstiges15
        '
        Me.VK_Sonstiges15.Caption = "VK_Sonstiges15"
        Me.VK_Sonstiges15.FieldName = "VK_Sonstiges15"
        Me.VK_Sonstiges15.Name = "VK_Sonstiges15"
        '
        'VK_Sonstiges16
        '
        Me.VK_Sonstiges16.Caption = "VK_Sonstiges16"
        Me.VK_Sonstiges16.FieldName = "VK_Sonstiges16"
        Me.VK_Sonstiges16.Name = "VK_Sonstiges16"
        '
        'VK_Sonstiges17
        '
        Me.VK_Sonstiges17.Caption = "VK_Sonstiges17"
        Me.VK_Sonstiges17.FieldName = "VK_Sonstiges17"
        Me.VK_Sonstiges17.Name = "VK_Sonstiges17"
        '
        'VK_Sonstiges18
        '
        Me.VK_Sonstiges18.Caption = "VK_Sonstiges18"
        Me.VK_Sonstiges18.FieldName = "VK_Sonstiges18"
        Me.VK_Sonstiges18.Name = "VK_Sonstiges18"
        '
        'VK_Sonstiges19
        '
        Me.VK_Sonstiges19.Caption = "VK_Sonstiges19"
        Me.VK_Sonstiges19.FieldName = "VK_Sonstiges19"
        Me.VK_Sonstiges19.Name = "VK_Sonstiges19"
        '
        'VK_Sonstiges20
        '
        Me.VK_Sonstiges20.Caption = "VK_Sonstiges20"
        Me.VK_Sonstiges20.FieldName = "VK_Sonstiges20"
        Me.VK_Sonstiges20.Name = "VK_Sonstiges20"
        '
        'SL_Fusszeile
        '
        Me.SL_Fusszeile.Caption = "SL_Fusszeile"
        Me.SL_Fusszeile.FieldName = "SL_Fusszeile"
        Me.SL_Fusszeile.Name = "SL_Fusszeile"
        '
        'Gewinn
        '
        Me.Gewinn.Caption = "Gewinn"
        Me.Gewinn.FieldName = "Gewinn"
        Me.Gewinn.Name = "Gewinn"
        '
        'GleichzFertigung
        '
        Me.GleichzFertigung.Caption = "GleichzFertigung"
        Me.GleichzFertigung.FieldName = "GleichzFertigung"
        Me.GleichzFertigung.Name = "GleichzFertigung"
        '
        'Datum_Änderung_EK
        '
        Me.Datum_Änderung_EK.Caption = "Datum_Änderung_EK"
        Me.Datum_Änderung_EK.FieldName = "Datum_Änderung_EK"
        Me.Datum_Änderung_EK.Name = "Datum_Änderung_EK"
        '
        'LiefArt_Nummer
        '
        Me.LiefArt_Nummer.Caption = "LiefArt_Nummer"
        Me.LiefArt_Nummer.FieldName = "LiefArt_Nummer"
        Me.LiefArt_Nummer.Name = "LiefArt_Nummer"
        '
        'Lieferant_EK
        '
        Me.Lieferant_EK.Caption = "Lieferant_EK"
        Me.Lieferant_EK.FieldName = "Lieferant_EK"
        Me.Lieferant_EK.Name = "Lieferant_EK"
        '
        'Einkaufspreis_Lieferant
        '
        Me.Einkaufspreis_Lieferant.Caption = "Einkaufspreis_Lieferant"
        Me.Einkaufspreis_Lieferant.FieldName = "Einkaufspreis_Lieferant"
        Me.Einkaufspreis_Lieferant.Name = "Einkaufspreis_Lieferant"
        '
        'Rabatt_Lieferant
        '
        Me.Rabatt_Lieferant.Caption = "Rabatt_Lieferant"
        Me.Rabatt_Lieferant.FieldName = "Rabatt_Lieferant"
        Me.Rabatt_Lieferant.Name = "Rabatt_Lieferant"
        '
        'Gegen_Artikelnummer_EK
        '
        Me.Gegen_Artikelnummer_EK.Caption = "Gegen_Artikelnummer_EK"
        Me.Gegen_Artikelnummer_EK.FieldName = "Gegen_Artikelnummer_EK"
        Me.Gegen_Artikelnummer_EK.Name = "Gegen_Artikelnummer_EK"
        '
        'Gegen_Bezeichnung1_EK
        '
        Me.Gegen_Bezeichnung1_EK.Caption = "Gegen_Bezeichnung1_EK"
        Me.Gegen_Bezeichnung1_EK.FieldName = "Gegen_Bezeichnung1_EK"
        Me.Gegen_Bezeichnung1_EK.Name = "Gegen_Bezeichnung1_EK"
        '
        'Gegen_Bezeichnung2_EK
        '
        Me.Gegen_Bezeichnung2_EK.Caption = "Gegen_Bezeichnung2_EK"
        Me.Gegen_Bezeichnung2_EK.FieldName = "Gegen_Bezeichnung2_EK"
        Me.Gegen_Bezeichnung2_EK.Name = "Gegen_Bezeichnung2_EK"
        '
        'Gegen_Bezeichnung3_EK
        '
        Me.Gegen_Bezeichnung3_EK.Caption = "Gegen_Bezeichnung3_EK"
        Me.Gegen_Bezeichnung3_EK.FieldName = "Gegen_Bezeichnung3_EK"
        Me.Gegen_Bezeichnung3_EK.Name = "Gegen_Bezeichnung3_EK"
        '
        'Hauptlief
        '
        Me.Hauptlief.Caption = "Hauptlief"
        Me.Hauptlief.FieldName = "Hauptlief"
        Me.Hauptlief.Name = "Hauptlief"
        '
        'Mindestbestellmenge_Lieferant
        '
        Me.Mindestbestellmenge_Lieferant.Caption = "Mindestbestellmenge_Lieferant"
        Me.Mindestbestellmenge_Lieferant.FieldName = "Mindestbestellmenge_Lieferant"
        Me.Mindestbestellmenge_Lieferant.Name = "Mindestbestellmenge_Lieferant"
        '
        'Wiederbeschaffungszeit_Lief
        '
        Me.Wiederbeschaffungszeit_Lief.Caption = "Wiederbeschaffungszeit_Lief"
        Me.Wiederbeschaffungszeit_Lief.FieldName = "Wiederbeschaffungszeit_Lief"
        Me.Wiederbeschaffungszeit_Lief.Name = "Wiederbeschaffungszeit_Lief"
        '
        'Lieferant_Name_EK
        '
        Me.Lieferant_Name_EK.Caption = "Lieferant_Name_EK"
        Me.Lieferant_Name_EK.FieldName = "Lieferant_Name_EK"
        Me.Lieferant_Name_EK.Name = "Lieferant_Name_EK"
        '
        'Rückstandsmenge
        '
        Me.Rückstandsmenge.Caption = "Rückstandsmenge"
        Me.Rückstandsmenge.FieldName = "Rückstandsmenge"
        Me.Rückstandsmenge.Name = "Rückstandsmenge"
        '
        'Rückstandsmenge_Rahmen
        '
        Me.Rückstandsmenge_Rahmen.Caption = "Rückstandsmenge_Rahmen"
        Me.Rückstandsmenge_Rahmen.FieldName = "Rückstandsmenge_Rahmen"
        Me.Rückstandsmenge_Rahmen.Name = "Rückstandsmenge_Rahmen"
        '
        'Kdnr_VK
        '
        Me.Kdnr_VK.Caption = "Kdnr_VK"
        Me.Kdnr_VK.FieldName = "Kdnr_VK"
        Me.Kdnr_VK.Name = "Kdnr_VK"
        '
        'Preis_VK
        '
        Me.Preis_VK.Caption = "Preis_VK"
        Me.Preis_VK.FieldName = "Preis_VK"
        Me.Preis_VK.Name = "Preis_VK"
        '
        'Waehrung_VK
        '
        Me.Waehrung_VK.Caption = "Waehrung_VK"
        Me.Waehrung_VK.FieldName = "Waehrung_VK"
        Me.Waehrung_VK.Name = "Waehrung_VK"
        '
        'Rabatt_VK
        '
        Me.Rabatt_VK.Caption = "Rabatt_VK"
        Me.Rabatt_VK.FieldName = "Rabatt_VK"
        Me.Rabatt_VK.Name = "Rabatt_VK"
        '
        'Datum_VK
        '
        Me.Datum_VK.Caption = "Datum_VK"
        Me.Datum_VK.FieldName = "Datum_VK"
        Me.Datum_VK.Name = "Datum_VK"
        '
        'Gegen_Artikelnummer_VK
        '
        Me.Gegen_Artikelnummer_VK.Caption = "Gegen_Artikelnummer_VK"
        Me.Gegen_Artikelnummer_VK.FieldName = "Gegen_Artikelnummer_VK"
        Me.Gegen_Artikelnummer_VK.Name = "Gegen_Artikelnummer_VK"
        '
        'Gegen_Bezeichnung1_VK
        '
        Me.Gegen_Bezeichnung1_VK.Caption = "Gegen_Bezeichnung1_VK"
        Me.Gegen_Bezeichnung1_VK.FieldName = "Gegen_Bezeichnung1_VK"
        Me.Gegen_Bezeichnung1_VK.Name = "Gegen_Bezeichnung1_VK"
        '
        'Gegen_Bezeichnung2_VK
        '
        Me.Gegen_Bezeichnung2_VK.Caption = "Gegen_Bezeichnung2_VK"
        Me.Gegen_Bezeichnung2_VK.FieldName = "Gegen_Bezeichnung2_VK"
        Me.Gegen_Bezeichnung2_VK.Name = "Gegen_Bezeichnung2_VK"
        '
        'Gegen_Bezeichnung3_VK
        '
        Me.Gegen_Bezeichnung3_VK.Caption = "Gegen_Bezeichnung3_VK"
        Me.Gegen_Bezeichnung3_VK.FieldName = "Gegen_Bezeichnung3_VK"
        Me.Gegen_Bezeichnung3_VK.Name = "Gegen_Bezeichnung3_VK"
        '
        'Gegen_Bezeichnung4_VK
        '
        Me.Gegen_Bezeichnung4_VK.Caption = "Gegen_Bezeichnung4_VK"
        Me.Gegen_Bezeichnung4_VK.FieldName = "Gegen_Bezeichnung4_VK"
        Me.Gegen_Bezeichnung4_VK.Name = "Gegen_Bezeichnung4_VK"
        '
        'Ausschusslager
        '
        Me.Ausschusslager.Caption = "Ausschusslager"
        Me.Ausschusslager.FieldName = "Ausschusslager"
        Me.Ausschusslager.Name = "Ausschusslager"
        '
        'repNebenbranchen
        '
        Me.repNebenbranchen.Name = "repNebenbranchen"
        '
        'repNotiz
        '
        Me.repNotiz.Name = "repNotiz"
        '
        'repInfo
        '
        Me.repInfo.Name = "repInfo"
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
        Me.gvAnsprechpartner.GridControl = Me.gArtikelauswahl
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
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.lblSuche)
        Me.Panel1.Controls.Add(Me.LabelControl1)
        Me.Panel1.Controls.Add(Me.btnSuchen)
        Me.Panel1.Controls.Add(Me.teSuchbegriff)
        Me.Panel1.Controls.Add(Me.btnAbbrechen)
        Me.Panel1.Controls.Add(Me.btnÜbernehmen)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 558)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(926, 66)
        Me.Panel1.TabIndex = 0
        '
        'lblSuche
        '
        Me.lblSuche.Location = New System.Drawing.Point(519, 18)
        Me.lblSuche.Name = "lblSuche"
        Me.lblSuche.Size = New System.Drawing.Size(40, 13)
        Me.lblSuche.TabIndex = 7
        Me.lblSuche.Text = "suche..."
        Me.lblSuche.Visible = False
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(29, 18)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(65, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Schnellsuche:"
        '
        'btnSuchen
        '
        Me.btnSuchen.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSuchen.Image = CType(resources.GetObject("btnSuchen.Image"), System.Drawing.Image)
        Me.btnSuchen.Location = New System.Drawing.Point(618, 28)
        Me.btnSuchen.Name = "btnSuchen"
        Me.btnSuchen.Size = New System.Drawing.Size(21, 20)
        Me.btnSuchen.TabIndex = 2
        Me.btnSuchen.ToolTip = "Suchen"
        Me.btnSuchen.Visible = False
        '
        'teSuchbegriff
        '
        Me.teSuchbegriff.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.teSuchbegriff.Location = New System.Drawing.Point(100, 15)
        Me.teSuchbegriff.Name = "teSuchbegriff"
        Me.teSuchbegriff.Size = New System.Drawing.Size(400, 20)
        Me.teSuchbegriff.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.PanelControl1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 31)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(926, 527)
        Me.Panel2.TabIndex = 1
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BBI_ResetLayout})
        Me.BarManager1.MaxItemId = 2
        '
        'Bar1
        '
        Me.Bar1.BarName = "Custom 2"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BBI_ResetLayout, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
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
        Me.BBI_ResetLayout.Id = 1
        Me.BBI_ResetLayout.Name = "BBI_ResetLayout"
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
        'timSuche
        '
        Me.timSuche.Interval = 500
        '
        'frmArtikelauswahl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(926, 624)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(934, 651)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(934, 651)
        Me.Name = "frmArtikelauswahl"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Artikelauswahl"
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.gArtikelauswahl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvArtikelauswahl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repNebenbranchen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repNotiz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repBild, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvAnsprechpartner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.teSuchbegriff.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
