-- Datenbank der WWS (Warenwirtschaft), so weit die Programmteile sie lesen und schreiben.
-- MariaDB im Modus MSSQL ([Klammer]-Namen), gestartet von stubs/SQLAnywhere/datenbank-starten.sh,
-- mit lower_case_table_names=1, damit jede Schreibweise der Tabellennamen im Code passt.
-- Spaltentypen nach den .NET-Typen, die der Code erwartet: tinyint unsigned = Byte,
-- tinyint(1) = Boolean, int = Integer, varchar/text = String, datetime = Date. Keine Zeilen.

-- Firma und Benutzer: UPS4 (modMain), Obvoza.Common (UserLogIn, UserData, StandardAccounts),
-- ValdaTro (DatabaseConnection), ValbeRix (Lizenz), ZENTEDOR (MyWWS.Rechte)
CREATE TABLE IF NOT EXISTS [Firmenstamm] (
    [Nummer] varchar(10) NOT NULL, [Name] varchar(100), [Pfad] varchar(255),
    PRIMARY KEY ([Nummer])
);

CREATE TABLE IF NOT EXISTS [Firmenadresse] (
    [Name1] varchar(100), [Name2] varchar(100), [Straße] varchar(100), [Land] varchar(50),
    [Postleitzahl] varchar(20), [Ort] varchar(100), [EU_Nummer] varchar(30)
);

CREATE TABLE IF NOT EXISTS [Mitarbeiter] (
    [ID] int NOT NULL, [Name] varchar(100), [Name_1] varchar(100), [Kennwort] varchar(50),
    [EMail] varchar(100), [Durchwahl] varchar(50), [Fax] varchar(50), [Abteilung] varchar(100),
    [Ersatz1] varchar(100), [Ersatz2] varchar(50),
    [Adressenstamm] text, [Artikelstamm] text, [Formular] text, [Personalstamm] text, [WWS] text,
    [Auswertungen] text, [Standardeinstellungen] text,
    PRIMARY KEY ([ID])
);

CREATE TABLE IF NOT EXISTS [Mitarbeiter1] (
    [ID] int NOT NULL, [U1D] text, [U2D] text, [U1E] text, [U2E] text, [U1F] text, [U2F] text,
    [Produktion] text, [Projekte] text, [CRM] text,
    PRIMARY KEY ([ID])
);

CREATE TABLE IF NOT EXISTS [Standardkonten] (
    [Kostenstelle] varchar(20), [Kostenträger] varchar(20), [EK_Inland] varchar(20), [EK_Ausland_EG] varchar(20),
    [EK_Ausland_nicht_EG] varchar(20), [VK_Inland] varchar(20), [VK_Ausland_EG] varchar(20),
    [VK_Ausland_nicht_EG] varchar(20)
);

-- UPS4: Benachrichtigungs-Vorgaben je Benutzer (EmailNotificationSettings)
CREATE TABLE IF NOT EXISTS [UPS_Benutzer] (
    [WWSUserID] int NOT NULL, [EmailNotificationEnabled] tinyint unsigned, [EmailNotificationReason] int,
    [EmailAddressSource] tinyint unsigned, [EmailAddress] varchar(100), [EmailSubjectType] int,
    PRIMARY KEY ([WWSUserID])
);

-- ValbeRix: Lizenzen und Rechte
CREATE TABLE IF NOT EXISTS [Lizenz] (
    [Feld1] varchar(255), [Feld2] varchar(255), [Feld3] varchar(255), [Feld4] varchar(255)
);

CREATE TABLE IF NOT EXISTS [Lizenz_Module] (
    [FeldPID] int, [Feld1] varchar(255), [Feld2] varchar(255), [Feld4] varchar(255)
);

CREATE TABLE IF NOT EXISTS [Module_Mitarbeiter] (
    [MitarbeiterID] int, [PID] int, [Ersatz2] int
);

CREATE TABLE IF NOT EXISTS [EinstellungenAllgemein] (
    [NeueBerechtigungen] int
);

CREATE TABLE IF NOT EXISTS [Groups] (
    [ID] int NOT NULL,
    PRIMARY KEY ([ID])
);

CREATE TABLE IF NOT EXISTS [GroupPermissions] (
    [GroupID] int, [PermissionKey] varchar(255), [Refused] int
);

CREATE TABLE IF NOT EXISTS [UsersInGroup] (
    [GroupID] int, [UserID] int
);

CREATE TABLE IF NOT EXISTS [KopfFuß] (
    [StatictxtKundenname] varchar(255), [E_StatictxtKundenname] varchar(255), [F_StatictxtKundenname] varchar(255)
);

-- BelneLin: Grid-Layouts
CREATE TABLE IF NOT EXISTS [GridLayouts] (
    [LayoutID] int NOT NULL AUTO_INCREMENT, [UserID] int, [ProgrammName] varchar(255), [FormularName] varchar(255),
    [GridControlName] varchar(255), [GridViewName] varchar(255), [LayoutName] varchar(255), [Layout] longtext,
    PRIMARY KEY ([LayoutID])
);

CREATE TABLE IF NOT EXISTS [GridLayoutStatus] (
    [UserID] int, [ProgrammName] varchar(255), [FormularName] varchar(255), [GridContolName] varchar(255),
    [LastUsedLayoutID] int, [Sichtbar] int, [Groesse] int, [ZusaetzlicheFilter] tinyint unsigned,
    [Spaltenbeschriftung] tinyint unsigned, [Geloeschte] tinyint unsigned
);

-- ZENTEDOR: Übersetzungen (MyWWS.Sprachen)
CREATE TABLE IF NOT EXISTS [SpracheFelder] (
    [Sprache] varchar(50), [Progname] varchar(100), [Maskenname] varchar(100), [Feldname] varchar(100),
    [IndexWert] varchar(10), [Feldart] varchar(50), [GridRow] varchar(10), [GridCol] varchar(10),
    [SprachText] varchar(255), [Tooltip] varchar(255)
);

-- SelsaTor: Adressen, Ansprechpartner, Artikel, Projekte und ihre Einstellungen
CREATE TABLE IF NOT EXISTS [Adressenstamm] (
    [Kunden_Nr] varchar(20) NOT NULL, [Name1] varchar(100), [Name2] varchar(100), [Kurzbezeichnung] varchar(100),
    [Haupt_EMail] varchar(100), [Reserve13] varchar(100), [Reserve23] varchar(100), [Reserve33] varchar(100),
    [Reserve43] varchar(100), [Reserve53] varchar(100), [Reserve63] varchar(100), [Reserve73] varchar(100),
    [Reserve83] varchar(100), [Name2_1] varchar(100), [Name2_2] varchar(100), [Name2_3] varchar(100),
    [Name2_4] varchar(100), [Name2_5] varchar(100), [Name2_6] varchar(100), [Name2_7] varchar(100),
    [Name2_8] varchar(100), [Straße1] varchar(100), [Straße2] varchar(100), [Straße3] varchar(100),
    [Straße4] varchar(100), [Straße5] varchar(100), [Straße6] varchar(100), [Straße7] varchar(100),
    [Straße8] varchar(100), [Land1] varchar(100), [Land2] varchar(100), [Land3] varchar(100),
    [Land4] varchar(100), [Land5] varchar(100), [Land6] varchar(100), [Land7] varchar(100),
    [Land8] varchar(100), [PLZ1] varchar(100), [PLZ2] varchar(100), [PLZ3] varchar(100), [PLZ4] varchar(100),
    [PLZ5] varchar(100), [PLZ6] varchar(100), [PLZ7] varchar(100), [PLZ8] varchar(100), [Ort1] varchar(100),
    [Ort2] varchar(100), [Ort3] varchar(100), [Ort4] varchar(100), [Ort5] varchar(100), [Ort6] varchar(100),
    [Ort7] varchar(100), [Ort8] varchar(100), [Ust_ID_Nummer] varchar(100), [Ust_ID_Nummer2] varchar(100),
    [Ust_ID_Nummer3] varchar(100), [Ust_ID_Nummer4] varchar(100), [Ust_ID_Nummer5] varchar(100),
    [Ust_ID_Nummer6] varchar(100), [Ust_ID_Nummer7] varchar(100), [Ust_ID_Nummer8] varchar(100),
    [Kreditinstitut1] varchar(100), [Kreditinstitut2] varchar(100), [Kreditinstitut3] varchar(100),
    [Kreditinstitut4] varchar(100), [Kreditinstitut5] varchar(100), [Bankleitzahl1] varchar(100),
    [Bankleitzahl2] varchar(100), [Bankleitzahl3] varchar(100), [Bankleitzahl4] varchar(100),
    [Bankleitzahl5] varchar(100), [Kontonummer1] varchar(100), [Kontonummer2] varchar(100),
    [Kontonummer3] varchar(100), [Kontonummer4] varchar(100), [Kontonummer5] varchar(100),
    [IBAN1] varchar(100), [IBAN2] varchar(100), [IBAN3] varchar(100), [IBAN4] varchar(100),
    [IBAN5] varchar(100), [SWIFT1] varchar(100), [SWIFT2] varchar(100), [SWIFT3] varchar(100),
    [SWIFT4] varchar(100), [SWIFT5] varchar(100), [Branche] varchar(100), [Nebenbranchen] text,
    [Benutzer1] varchar(100), [Benutzer2] varchar(100), [Benutzer3] varchar(100), [Benutzer4] varchar(100),
    [Benutzer5] varchar(100), [Benutzer6] varchar(100), [Benutzer7] varchar(100), [Benutzer8] varchar(100),
    [Benutzer9] varchar(100), [Benutzer10] varchar(100), [BenutzerCombo1] varchar(100),
    [BenutzerCombo2] varchar(100), [BenutzerCombo3] varchar(100), [BenutzerCombo4] varchar(100),
    [BenutzerCombo5] varchar(100), [Notiz] text, [Firmenkennzeichen] varchar(100), [Zuordnung] varchar(100),
    [Mitarbeiter] varchar(100), [Postfach] varchar(100), [MitarbeiterKürzel] varchar(100),
    [Gegen_Kundennummer] varchar(100), [Kunden_Info] text, [Lieferanten_Info] text,
    [ZentraleTelefon] varchar(100), [ZentraleFax] varchar(100), [Vertreter] varchar(100), [Geloescht] int,
    PRIMARY KEY ([Kunden_Nr])
);

CREATE TABLE IF NOT EXISTS [Ansprechpartner] (
    [ID] int NOT NULL, [Kundennummer] varchar(20), [Inaktiv] tinyint(1), [Anrede] varchar(100),
    [Abteilung] varchar(100), [Vorname] varchar(100), [Name] varchar(100), [Land] varchar(100),
    [Vorwahl_Telefon] varchar(100), [Hauptwahl_Telefon] varchar(100), [Modem] varchar(100),
    [Handy] varchar(100), [Compuserve] varchar(100), [Vorwahl_Fax] varchar(100), [Hauptwahl_Fax] varchar(100),
    [Adresse] varchar(100), [EMail] varchar(100), [Internet] varchar(100), [Telefon_Privat] varchar(100),
    [Modem_Privat] varchar(100), [Handy_Privat] varchar(100), [Compuserve_Privat] varchar(100),
    [Fax_Privat] varchar(100), [Straße_Privat] varchar(100), [EMailPrivat] varchar(100),
    [PLZ_Privat] varchar(100), [Internet_Privat] varchar(100), [Ort_Privat] varchar(100),
    [Geburtstag] datetime, [APSprache] varchar(100), [Bildpfad] varchar(255), [SkypeUsername] varchar(100),
    [EMail_Betreff] varchar(100), [Notizen] text, [geschlecht] varchar(100), [Familienstand] varchar(100),
    [Ersatz1] varchar(100), [Ersatz2] varchar(100), [Ersatz3] varchar(100), [Ersatz4] varchar(100),
    [Ersatz5] varchar(100), [Angelegt_Am] datetime, [Angelegt_Von] varchar(100), [Bild] longblob,
    [VisitenkartenPfad] varchar(255),
    PRIMARY KEY ([ID])
);

CREATE TABLE IF NOT EXISTS [Zusatzadressen] (
    [Kunden_Nr] varchar(20), [Land] varchar(100)
);

CREATE TABLE IF NOT EXISTS [ZugriffAdressen] (
    [Kundennummer] varchar(20), [MitarbeiterID] int
);

CREATE TABLE IF NOT EXISTS [AdressenEinstellungen] (
    [EKVK] text,
    [Benutzer1] varchar(100), [Benutzer2] varchar(100), [Benutzer3] varchar(100), [Benutzer4] varchar(100),
    [Benutzer5] varchar(100), [Benutzer6] varchar(100), [Benutzer7] varchar(100), [Benutzer8] varchar(100),
    [Benutzer9] varchar(100), [Benutzer10] varchar(100), [Benutzer11] varchar(100), [Benutzer12] varchar(100),
    [Benutzer13] varchar(100), [Benutzer14] varchar(100), [Benutzer15] varchar(100),
    [TextList1] varchar(100), [TextList2] varchar(100), [TextList3] varchar(100), [TextList4] varchar(100),
    [TextList5] varchar(100)
);

CREATE TABLE IF NOT EXISTS [AdressenLaendereinschraenkung] (
    [laenderkennzeichen] varchar(100), [Mitarbeiternummer] int
);

CREATE TABLE IF NOT EXISTS [CRM_Mitarbeiter_Einstellungen] (
    [MitarbeiterID] int, [Vertreter] varchar(255)
);

CREATE TABLE IF NOT EXISTS [CRM_Mitarbeiter_Ver] (
    [MitarbeiterID] int, [Vertreter] varchar(255), [Adresse] int
);

CREATE TABLE IF NOT EXISTS [CRM_Email_Ausgangsserver] (
    [AusgangsaccountID] int NOT NULL, [MitarbeiterID] int, [Ausgangbenutzername] varchar(255), [Geloescht] int,
    PRIMARY KEY ([AusgangsaccountID])
);

CREATE TABLE IF NOT EXISTS [Projektstamm] (
    [ProjektNr] varchar(50), [Hauptprojekt] varchar(50), [Bezeichnung1] varchar(255), [Bezeichnung2] varchar(255),
    [Kennzeichen] int, [Ebene] int, [Position] int, [Beginn] datetime, [Ende] datetime, [IST_Beginn] datetime,
    [IST_Ende] datetime
);

CREATE TABLE IF NOT EXISTS [View_Artikelstamm_EKL_B] (
    [Artikelnummer] text, [Bezeichnung1] text, [Bezeichnung2] text, [Bezeichnung3] text, [Bezeichnung4] text,
    [Bezeichnung5] text, [Bezeichnung_Englisch] text, [Bezeichnung_Französisch] text, [Lagerbestand] text,
    [Reservierter_Bestand] text, [Gesamtbestand] text, [Mindestbestand] text, [Artikeleinheit] text,
    [Artikelgruppe] text, [Zeichnungsnummer] text, [Lagerort] text, [Preiseinheit] text,
    [Umrechnungsfaktor] text, [Verpackungseinheit] text, [Verpackungseinheit_Inhalt] text, [Gewicht] text,
    [Mehrwertsteuersatz] text, [Einkauf_Inland] text, [Einkauf_Ausland_EG] text,
    [Einkauf_Ausland_nicht_EG] text, [Verkauf_Inland] text, [Verkauf_Ausland_EG] text,
    [Verkauf_Ausland_nicht_EG] text, [Kostenstelle] text, [Kostenträger] text, [Meldungen] text, [Link] text,
    [Datum] datetime, [Benutzer] text, [Technische_Daten_1] text, [Technische_Daten_2] text,
    [Technische_Daten_3] text, [Technische_Daten_4] text, [Technische_Daten_5] text, [Technische_Daten_6] text,
    [Technische_Daten_7] text, [Technische_Daten_8] text, [Technische_Daten_9] text,
    [Technische_Daten_10] text, [Technische_Daten_11] text, [Technische_Daten_12] text,
    [Technische_Daten_13] text, [Technische_Daten_14] text, [Technische_Daten_15] text,
    [Technische_Daten_16] text, [Technische_Daten_17] text, [Technische_Daten_18] text,
    [Technische_Daten_19] text, [Technische_Daten_20] text, [BenutzerText1] text, [BenutzerText2] text,
    [BenutzerText3] text, [BenutzerText4] text, [BenutzerText5] text, [BenutzerText6] text,
    [BenutzerText7] text, [BenutzerText8] text, [BenutzerText9] text, [BenutzerText10] text,
    [BenutzerCombo1] text, [BenutzerCombo2] text, [BenutzerCombo3] text, [BenutzerCombo4] text,
    [BenutzerCombo5] text, [Inventur] text, [Inventurmenge] text, [Einstandspreis] text,
    [vorletzte_Inventurmenge] text, [vorletzter_Inventurpreis] text, [Inventur_Bewertungspreis] text,
    [AfASatz] text, [Art] text, [Verkaufspreis1] text, [Verkaufspreis2] text, [Verkaufspreis3] text,
    [Verkaufspreis4] text, [Verkaufspreis5] text, [Verkaufspreis6] text, [Verkaufspreis7] text,
    [Verkaufspreis8] text, [Verkaufspreis9] text, [Verkaufspreis10] text, [Rabatt_Staffel_Verkauf] text,
    [Preis_Staffel_Verkauf] text, [StücklisteMengeneinheit] text, [UmrechnungsfaktorME] text,
    [StandardNormteil] text, [Einkaufsteil] text, [Länge] text, [Breite] text, [Höhe] text,
    [UmrechnungsfaktorLBH] text, [ErgebnisLBH] text, [Notizen] text, [Berechnungsart] text,
    [Mindestpreis] text, [Seriennummer] text, [Buchung_gesperrt] text, [Buchung_gesperrt_TXT] text,
    [letzter_Zugriff] datetime, [letzter_Benutzer] text, [ART_Eingegebene_Menge] text,
    [Gesamtbestand_alt] text, [Hoechstbestand] text, [BildPfad] text, [DurchlaufTeil] text, [Warennummer] text,
    [Ursprungsregion] text, [ECommerce] text, [Provision] text, [EAN_Nummer] text,
    [Mindestfertigungsmenge] text, [PreiseinheitEK] text, [Mit_Seriennummer] text, [KeineInventur] text,
    [EinfügeversionVK] text, [EinfügeversionEK] text, [GrünerPunkt] text, [OhneRabatt] text,
    [Lager_Kasse] text, [KeinLager] text, [NoProv] text, [Vert2] text, [Lager_Reparatur] text, [Werkzeug] text,
    [Durchmesser] text, [BezMaterial] text, [Aktu_nein] text, [Ursprung] text, [Sperrbestand] text,
    [Revision1] text, [Revision2] text, [Kalkulation_Zu_Ab] text, [eclass] text, [vdamenge] text,
    [EKD_Nummer] text, [Mindestbestellmenge] text, [Wiederbeschaffungszeit] text, [Frachtkosten] text,
    [Letzter_Einkaufspreis] text, [Letzter_Warenzugang] datetime, [Einkaufspreis_Minimal] text,
    [Einkaufspreis_Durchschnitt] text, [Einkaufspreis_Maximal] text, [Verkaufspreis_Minimal] text,
    [Verkaufspreis_Durchschnitt] text, [Verkaufspreis_Maximal] text, [Verkaufspreisbenutzen] text,
    [Verkaufspreis_Zuschlag] text, [Verkaufspreis_Berechnen] text, [Ausgangspreis] text,
    [Kalkulierter_Preis] text, [Kalkulierter_Preis_Prozent] text, [Bemerkungen_Wareneingang] text,
    [Historie_Wareneingang] text, [Wareneingänge] text, [Mengeneinheit_Definition] text,
    [Einkaufspreis_incl_Fracht] text, [Zuschläge] text, [Status] text, [Preis_TMP] text,
    [ZuschlägeVorhanden] text, [EK_Sonstiges1] text, [EK_Sonstiges2] text, [EK_Sonstiges3] text,
    [EK_Sonstiges4] text, [EK_Sonstiges5] text, [EK_Sonstiges6] text, [EK_Sonstiges7] text,
    [EK_Sonstiges8] text, [EK_Sonstiges9] text, [EK_Sonstiges10] text, [EK_Sonstiges11] text,
    [EK_Sonstiges12] text, [EK_Sonstiges13] text, [EK_Sonstiges14] text, [EK_Sonstiges15] text,
    [EK_Sonstiges16] text, [EK_Sonstiges17] text, [EK_Sonstiges18] text, [EK_Sonstiges19] text,
    [EK_Sonstiges20] text, [Tagespreis] text, [Letzter_Zuschlag] text, [EK_Minimal_Bestand] text,
    [EK_Durchschnitt_Bestand] text, [EK_Maximal_Bestand] text, [FD_Nummer] text, [Hauptbaugruppe] text,
    [Fertigungszeit] text, [MGKZ] text, [FGKZ] text, [Rohmaterial] text, [MGK] text, [FGK] text,
    [Berechneter_Endpreis] text, [Einstandspreis_Lohn] text, [Fertigungsschritte] text,
    [Fertigungsschritte_Definition] text, [VK_Sonstiges1] text, [VK_Sonstiges2] text, [VK_Sonstiges3] text,
    [VK_Sonstiges4] text, [VK_Sonstiges5] text, [VK_Sonstiges6] text, [VK_Sonstiges7] text,
    [VK_Sonstiges8] text, [VK_Sonstiges9] text, [VK_Sonstiges10] text, [VK_Sonstiges11] text,
    [VK_Sonstiges12] text, [VK_Sonstiges13] text, [VK_Sonstiges14] text, [VK_Sonstiges15] text,
    [VK_Sonstiges16] text, [VK_Sonstiges17] text, [VK_Sonstiges18] text, [VK_Sonstiges19] text,
    [VK_Sonstiges20] text, [SL_Fusszeile] text, [Gewinn] text, [GleichzFertigung] text,
    [Datum_Änderung_EK] datetime, [LiefArt_Nummer] text, [Lieferant_EK] text, [Einkaufspreis_Lieferant] text,
    [Rabatt_Lieferant] text, [Gegen_Artikelnummer_EK] text, [Gegen_Bezeichnung1_EK] text,
    [Gegen_Bezeichnung2_EK] text, [Gegen_Bezeichnung3_EK] text, [Hauptlief] text,
    [Mindestbestellmenge_Lieferant] text, [Wiederbeschaffungszeit_Lief] text, [Lieferant_Name_EK] text,
    [Rückstandsmenge] text, [Rückstandsmenge_Rahmen] text, [Kdnr_VK] text, [Preis_VK] text, [Waehrung_VK] text,
    [Rabatt_VK] text, [Datum_VK] datetime, [Gegen_Artikelnummer_VK] text, [Gegen_Bezeichnung1_VK] text,
    [Gegen_Bezeichnung2_VK] text, [Gegen_Bezeichnung3_VK] text, [Gegen_Bezeichnung4_VK] text,
    [Ausschusslager] text
);

-- Anwendungssperre des angemeldeten Mitarbeiters: ValdaTro (License.ApplicationLock, ApplicationHandler)
CREATE TABLE IF NOT EXISTS [Anwendungssperre] (
    [MitarbeiterID] int, [Programm] varchar(100), [Rechner] varchar(100)
);
