' Answers per-user permission checks and fetches translated captions and tooltips for screen
' fields. Rechte reads one joined row of permission texts for a user from the Mitarbeiter and
' Mitarbeiter1 tables and keeps it in shared fields, so repeated checks for the same user reuse
' it. Each public check names one column of that row, and Finden scans the column text as
' alternating name/value lines. The enum overloads turn an enum value into its stored permission
' name and then call the string overload. Sprachen builds a WHERE clause from language, program,
' mask and field keys, and copies the first matching SpracheFelder row into ByRef caption and
' tooltip variables.
Imports Universal4

#Region "NAMESPACES"
#End Region

'******************************************************************************************************************************
'*********************************************** CLASS -MyWWS- ****************************************************************
'******************************************************************************************************************************
Public Class MyWWS

#Region "ENUM"
    '*** ENUM - RECHTE - *****************************************************************
    Public Class Rechte
        ''' <summary>
        ''' Permission names for the address master data, checked in the Adressenstamm column. Only
        ''' the numeric value is used, and only as a Select Case key in the Adressenstamm overload
        ''' that maps each member to the exact label text stored in the database.
        ''' </summary>
        Enum AdressenRechte As Byte
            NeuAnlegenAllgemein = 1
            Löschen = 2
            Bearbeiten = 3
            Suchen = 4
            AusgabeAufDenDrucker = 5
            KurzinfoAdresse = 6
            DatensatzAusAdressenListeEntfernen = 7
            DatensatzDuplizieren = 8
            NummernkreiseAuflisten = 9
            AuflistungNachVertretergebieten = 10
            KarteAnschrift = 11
            KarteTelefonverbindungen = 12
            KarteFirmenangaben = 13
            KarteBankverbindungen = 14
            KarteZahlungsbedingungen = 15
            KarteVersandVerpackung = 16
            KarteNotizen = 17
            KarteStatistik = 18
            KarteBenutzerdefiniert1 = 19
            KarteRabattAllgemein = 20
            KarteExternes = 21
            KarteNichtBelegt = 22
            KarteVertreter = 23
            KarteBenutzerdefiniert2 = 24
            KarteMeldungen = 25
            ÄndernEinerBestehendenAdressenNummer = 26
            StammdateninfoAufDruckerAusgeben = 27
            DefinitionDerNummernkreise = 28
            DefinitionVertreterUndProvisionssätze = 29
            DefinitionAuswahlfelderBrancheUndWeitereAngaben = 30
            DefinitionDatenbankfeldbezeichnungAufBenutzerdefiniert = 31
            DefinitionAuswahlfelderBenutzerdefiniert1 = 32
            DefinitionAuswahlfelderBenutzerdefiniert2 = 33
            VersandVerpackungsbedingungenÄndern = 34
            ZahlungsbedingungenÄndern = 35
            SpeichernErlaubt = 36
            AlsLieferantZugelassenKennzeichen = 37
        End Enum
        ''' <summary>
        ''' Permission names for the article master data, checked in the Artikelstamm column. Each
        ''' member is mapped to its stored label by the Artikelstamm overload. Adding a member
        ''' without adding a matching Case leaves its label empty, and every check for it then
        ''' returns False.
        ''' </summary>
        Enum ArtikelRechte As Byte
            NeuAnlegen = 1
            Löschen = 2
            Bearbeiten = 3
            Suchen = 4
            AusgabeAufDenDrucker = 5
            SchnellinfoArtikel = 6
            DuplizierenEinesArtikels = 7
            SuchenMitVordefiniertenSuchdialogen = 8
            SuchenNachArtikelgruppenNummernkreisen = 9
            Lagerbuchungen = 10
            Verkaufspreise = 11
            EinkaufspreiseUndLieferanten = 12
            ArtikelstammblattDrucken = 13
            ArtikelnummerÄndern = 14
            HierarchiebaumAnzeigen = 15
            FertigungsdatenPflegen = 16
            EinkaufsdatenPflegen = 17
            DefinitionDerMengenUndPreiseinheiten = 18
            DefinitionDerNummernkreise = 19
            DatenbankfeldbezeichnungAufBenutzerdefiniert = 20
            AuswahlfelderAufBenutzerdefiniert = 21
            DatenbankfeldbezeichnungAufKalkulation = 22
            DatenbankfeldbezeichnungAufTechnischeDaten = 23
            DatenbankfeldbezeichnungAufVerkaufspreise = 24
            DefinitionDerMaterialgruppen = 25
            DatenbankfeldbezeichnungAufSonstiges = 26
            EinstellungenAusgabeStücklisteDrucken = 27
            EinstellungenPreisübernahmeInDieStückliste = 28
            ArtikelnummernNachNummernkreisenAnlegen_BeiNeinNachAuswahlSystem = 29
            KarteAllgemein = 30
            KarteBenutzerdefiniert = 31
            KarteDrucken = 32
            KarteExternes = 33
            KarteFremdsprache = 34
            KarteInventur = 35
            KarteKonten = 36
            KarteSonstiges = 37
            KarteStatistik = 38
            KarteTechnischeDaten = 39
            KarteVerkaufspreise = 40
            KarteWeitereBezeichnungen = 41
            KarteBestelldatenEK = 42
            KarteHistorieEK = 43
            KarteLieferantenEK = 44
            KarteAllgemeinFertigung = 45
            KarteKalkulationFertigung = 46
            KarteSonstigesFertigung = 47
            KarteStücklisteFertigung = 48
            Fertigungsschritte = 49
            SpeichernErlaubt = 50
        End Enum
        ''' <summary>
        ''' Permission names for the CRM column. The CRM overload maps each member to its label, so
        ''' a new member also needs a new Case there.
        ''' </summary>
        Enum CRMRechte As Byte
            AktivitätenNeuAnlegen = 1
            AktivitätenAnzeigen = 2
            AktivitätenBearbeiten = 3
            AktivitätenLöschen = 4
            ErledigteAktivitätenBearbeiten = 5
            VerkaufschanceNeuAnlegen = 6
            VerkaufschanceAnzeigen = 7
            VerkaufschanceBearbeiten = 8
            VerkaufschanceLöschen = 9
            ProzesseNeuAnlegen = 10
            ProzesseAnzeigen = 11
            ProzesseBearbeiten = 12
            ProzesseLöschen = 13
            VerteilerlistenNeuAnlegen = 14
            VerteilerlistenAnzeigen = 15
            VerteilerlistenBearbeiten = 16
            VerteilerlistenLöschen = 17
            ZugriffAufAlleEmailsInAktivitäten = 18
            ZugriffAufAlleBriefeInAktivitäten = 19
            ZugriffAufAlleAuswertungenBerichte = 20
        End Enum

        ''' <summary>
        ''' Holds the single cached permission row of the user last loaded by Laden. It is shared by
        ''' every check in the process, so only one user's permissions are cached at a time. Nothing
        ''' means no valid row is cached.
        ''' </summary>
        Private Shared dt As DataTable = Nothing
        ''' <summary>
        ''' The user ID that dt was last loaded for. Laden compares it with the requested ID to
        ''' decide whether to query again.
        ''' </summary>
        Private Shared dtUserID As Int32
        ''' <summary>
        ''' Makes sure dt holds exactly one permission row for UserID and returns whether it does.
        ''' It returns True without a database call when the cache already matches the user. Finden
        ''' relies on it to guarantee that Rows(0) exists before it reads from dt.
        ''' </summary>
        Private Shared Function Laden(ByVal UserID As Int32) As Boolean
            Try
                ' A reload happens when nothing is cached or when a different user is asked for.
                ' Alternating between two users therefore queries the database on every switch.
                If dt Is Nothing OrElse dtUserID <> UserID Then
                    ' The ID is recorded before the read. A later call for the same user does not
                    ' query again unless dt is Nothing at that point.
                    dtUserID = UserID
                    ' The column aliases in this SELECT are the names the public checks pass to
                    ' Finden, such as Gesamtzugriffe for Mitarbeiter.WWS and Benutzerstamm for
                    ' Mitarbeiter.Personalstamm. Renaming an alias breaks the matching check. The
                    ' CRM column has no alias and keeps its own name. UserID is an Int32 and is
                    ' appended to the SQL as a number.
                    If Database.DBSRead(dt, MyText.FastStringBuilder( _
                                        "SELECT Mitarbeiter.Adressenstamm AS Adressenstamm, ", _
                                        "Mitarbeiter.Artikelstamm AS Artikelstamm, ", _
                                        "Mitarbeiter.Formular AS Formulare, ", _
                                        "Mitarbeiter.Personalstamm AS Benutzerstamm, ", _
                                        "Mitarbeiter.WWS AS Gesamtzugriffe, ", _
                                        "Mitarbeiter.Auswertungen AS Auswertungen, ", _
                                        "Mitarbeiter.Standardeinstellungen AS Standardeinstellungen, ", _
                                        "Mitarbeiter1.Produktion AS Produktion, ", _
                                        "Mitarbeiter1.Projekte AS Projekte, ", _
                                        "Mitarbeiter1.CRM ", _
                                        "FROM Mitarbeiter, ", _
                                        "Mitarbeiter1 ", _
                                        "WHERE Mitarbeiter.ID = Mitarbeiter1.ID AND Mitarbeiter.ID = " & UserID)) Then
                        ' The two tables are joined on ID, so a user missing from either table
                        ' yields zero rows. Only exactly one row counts as a loaded user.
                        If dt IsNot Nothing AndAlso dt.Rows.Count = 1 Then
                            Return True
                        Else
                            ' Clearing the cache on zero or several rows forces the next call to
                            ' query again instead of reusing a bad result.
                            dt = Nothing
                            Return False
                        End If
                    Else
                        Return False
                    End If
                Else
                    ' This is the cached path: the same user was already loaded, so no query is
                    ' run.
                    Return True
                End If
            Catch ex As Exception
                ' Any exception while loading is logged and reported as "not loaded". Finden then
                ' denies the permission.
                Universal4.FileIO.WriteErrorLog(ex)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Looks up one permission by name in one column of the cached row. The column text holds
        ''' pairs of lines, a permission name followed by its value. A name whose value is JA is
        ''' allowed, and a name with any other value is denied. A name that does not appear, or an
        ''' empty column, is allowed. A failed load, an empty name or column argument, or an
        ''' exception is denied.
        ''' </summary>
        Private Shared Function Finden(ByVal UserID As Int32, ByVal Berechtigung As String, ByVal DataTableColumn As String) As Boolean
            Try
                ' Laden must succeed first. It guarantees that dt holds exactly one row, so
                ' dt.Rows(0) below cannot go out of range.
                If Laden(UserID) = True Then
                    ' An empty name is denied. This is the path taken when an enum overload
                    ' received a value it has no Case for.
                    If Berechtigung <> "" AndAlso DataTableColumn <> "" Then
                        ' The raw column value is read through Database.NINS and compared as a
                        ' string. An empty result means no permissions are defined for this area.
                        Dim var As String = Database.NINS(dt.Rows(0)(DataTableColumn))
                        If var <> "" Then
                            ' Carriage returns are removed before splitting on line feeds, so text
                            ' with CRLF or LF line endings gives the same list. For example,
                            ' "Löschen" CRLF "NEIN" CRLF "Suchen" CRLF "JA" becomes the four
                            ' entries Löschen, NEIN, Suchen, JA.
                            Dim FindNames() As String = var.Replace(vbCr, "").Split(CChar(vbLf))
                            Dim i As Int32
                            ' The loop steps over name positions 0, 2, 4 and so on. Stopping at
                            ' Length - 2 ensures FindNames(i + 1) exists. A final name line
                            ' without a value is ignored, and such a permission counts as not
                            ' found, which allows it.
                            For i = 0 To FindNames.Length - 2 Step 2
                                ' The match trims whitespace and ignores case, so "löschen "
                                ' matches the stored "Löschen". With duplicate names, the first
                                ' pair in the text decides.
                                If FindNames(i).Trim.ToUpper = Berechtigung.Trim.ToUpper Then
                                    ' In the example above, Löschen has the value NEIN and is
                                    ' denied, Suchen has JA and is allowed, and Bearbeiten does
                                    ' not appear and is allowed. Any value other than JA denies,
                                    ' including an empty line or a misspelling.
                                    If (FindNames(i + 1).Trim.ToUpper = "JA") Then
                                        'Berechtigung gefunden und JA
                                        Return True
                                    Else
                                        'Berechtigung gefunden und NEIN
                                        Return False
                                    End If
                                End If
                            Next
                            'Berechtigung nicht gefunden! Also erlauben
                            Return True
                        Else
                            'Das Recht ist nicht definiert
                            Return True
                        End If
                    Else
                        'Berechtigung ohne Namen oder kein DataTableColumn
                        Return False
                    End If
                Else
                    'User nicht gefunden
                    Return False
                End If
            Catch ex As Exception
                ' An unexpected error, for example a column name missing from dt, is logged and
                ' the permission is denied.
                Universal4.FileIO.WriteErrorLog(ex)
                'Zur Sicherheit return Nein
                Return False
            End Try
        End Function


        ''' <summary>
        ''' Checks a permission by its stored name in the address master data column. Unknown names
        ''' are allowed, as described for Finden.
        ''' </summary>
        Public Shared Function Adressenstamm(ByVal UserId As Int32, ByVal Berechtigung As String) As Boolean
            Try
                Return Finden(UserId, Berechtigung, "Adressenstamm")
            Catch ex As Exception
                Universal4.FileIO.WriteErrorLog(ex)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Typed entry point for address permissions. Each Case text must match the name stored in
        ''' the Adressenstamm column, apart from surrounding whitespace and letter case, or Finden
        ''' treats the permission as not found and allows it.
        ''' </summary>
        Public Shared Function Adressenstamm(ByVal UserId As Int32, ByVal Berechtigung As AdressenRechte) As Boolean
            Try
                Dim strTMP As String = ""
                ' A value with no matching Case leaves strTMP empty. The string overload then
                ' returns False through Finden's empty-name rule.
                Select Case Berechtigung
                    Case AdressenRechte.NeuAnlegenAllgemein
                        strTMP = "Neu anlegen allgemein"
                    Case AdressenRechte.Löschen
                        strTMP = "Löschen"
                    Case AdressenRechte.Bearbeiten
                        strTMP = "Bearbeiten"
                    Case AdressenRechte.Suchen
                        strTMP = "Suchen"
                    Case AdressenRechte.AusgabeAufDenDrucker
                        strTMP = "Ausgabe auf den Drucker"
                    Case AdressenRechte.KurzinfoAdresse
                        strTMP = "Kurzinfo Adresse"
                    Case AdressenRechte.DatensatzAusAdressenListeEntfernen
                        strTMP = "Datensatz aus Adressen-Liste entfernen"
                    Case AdressenRechte.DatensatzDuplizieren
                        strTMP = "Datensatz duplizieren"
                    Case AdressenRechte.NummernkreiseAuflisten
                        strTMP = "Nummernkreise auflisten"
                    Case AdressenRechte.AuflistungNachVertretergebieten
                        strTMP = "Auflistung nach Vertretergebieten"
                    Case AdressenRechte.KarteAnschrift
                        strTMP = "Karte Anschrift"
                    Case AdressenRechte.KarteTelefonverbindungen
                        strTMP = "Karte Telefonverbindungen"
                    Case AdressenRechte.KarteFirmenangaben
                        strTMP = "Karte Firmenangaben"
                    Case AdressenRechte.KarteBankverbindungen
                        strTMP = "Karte Bankverbindungen"
                    Case AdressenRechte.KarteZahlungsbedingungen
                        strTMP = "Karte Zahlungsbedingungen"
                    Case AdressenRechte.KarteVersandVerpackung
                        strTMP = "Karte Versand / Verpackung"
                    Case AdressenRechte.KarteNotizen
                        strTMP = "Karte Notizen"
                    Case AdressenRechte.KarteStatistik
                        strTMP = "Karte Statistik"
                    Case AdressenRechte.KarteBenutzerdefiniert1
                        strTMP = "Karte Benutzerdefiniert 1"
                    Case AdressenRechte.KarteRabattAllgemein
                        strTMP = "Karte Rabatt allgemein"
                    Case AdressenRechte.KarteExternes
                        strTMP = "Karte Externes..."
                    Case AdressenRechte.KarteNichtBelegt
                        strTMP = "Karte NICHT BELEGT"
                    Case AdressenRechte.KarteVertreter
                        strTMP = "Karte Vertreter"
                    Case AdressenRechte.KarteBenutzerdefiniert2
                        strTMP = "Karte Benutzerdefiniert 2"
                    Case AdressenRechte.KarteMeldungen
                        strTMP = "Karte Meldungen"
                    Case AdressenRechte.ÄndernEinerBestehendenAdressenNummer
                        strTMP = "Ändern einer bestehenden Adressen-Nummer"
                    Case AdressenRechte.StammdateninfoAufDruckerAusgeben
                        strTMP = "Stammdateninfo auf Drucker ausgeben"
                    Case AdressenRechte.DefinitionDerNummernkreise
                        strTMP = "Definition der Nummernkreise"
                    Case AdressenRechte.DefinitionVertreterUndProvisionssätze
                        strTMP = "Definition Vertreter und Provisionssätze"
                    Case AdressenRechte.DefinitionAuswahlfelderBrancheUndWeitereAngaben
                        strTMP = "Definition Auswahlfelder 'Branche' und 'weitere Angaben'"
                    Case AdressenRechte.DefinitionDatenbankfeldbezeichnungAufBenutzerdefiniert
                        strTMP = "Definition Datenbankfeldbez. auf 'Benutzerdefiniert'"
                    Case AdressenRechte.DefinitionAuswahlfelderBenutzerdefiniert1
                        strTMP = "Definition Auswahlfelder BENUTZERDEFINIERT 1"
                    Case AdressenRechte.DefinitionAuswahlfelderBenutzerdefiniert2
                        strTMP = "Definition Auswahlfelder BENUTZERDEFINIERT 2"
                    Case AdressenRechte.VersandVerpackungsbedingungenÄndern
                        strTMP = "Versand-/Verpackungsbedingungen ändern"
                    Case AdressenRechte.ZahlungsbedingungenÄndern
                        strTMP = "Zahlungsbedingungen ändern"
                    Case AdressenRechte.SpeichernErlaubt
                        strTMP = "Speichern erlaubt"
                    Case AdressenRechte.AlsLieferantZugelassenKennzeichen
                        strTMP = "'Als Lieferant zugelassen'-Kennzeichen"
                End Select
                ' Delegates to the string overload, which also catches and logs its own errors.
                Return Adressenstamm(UserId, strTMP)
            Catch ex As Exception
                Universal4.FileIO.WriteErrorLog(ex)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Checks an article permission by its stored name in the Artikelstamm column.
        ''' </summary>
        Public Shared Function Artikelstamm(ByVal UserId As Int32, ByVal Berechtigung As String) As Boolean
            Try
                Return Finden(UserId, Berechtigung, "Artikelstamm")
            Catch ex As Exception
                Universal4.FileIO.WriteErrorLog(ex)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Typed entry point for article permissions. The label texts here, including abbreviations
        ''' such as "Datenbankfeldbez." and "(Fert.)", are compared against the stored names, so
        ''' they must be kept exactly as stored.
        ''' </summary>
        Public Shared Function Artikelstamm(ByVal UserId As Int32, ByVal Berechtigung As ArtikelRechte) As Boolean
            Try
                Dim strTMP As String = ""
                Select Case Berechtigung
                    Case ArtikelRechte.NeuAnlegen
                        strTMP = "Neu anlegen"
                    Case ArtikelRechte.Löschen
                        strTMP = "Löschen"
                    Case ArtikelRechte.Bearbeiten
                        strTMP = "Bearbeiten"
                    Case ArtikelRechte.Suchen
                        strTMP = "Suchen"
                    Case ArtikelRechte.AusgabeAufDenDrucker
                        strTMP = "Ausgabe auf den Drucker"
                    Case ArtikelRechte.SchnellinfoArtikel
                        strTMP = "Schnellinfo Artikel"
                    Case ArtikelRechte.DuplizierenEinesArtikels
                        strTMP = "Duplizieren eines Artikels"
                    Case ArtikelRechte.SuchenMitVordefiniertenSuchdialogen
                        strTMP = "Suchen mit vordef. Suchdialogen"
                    Case ArtikelRechte.SuchenNachArtikelgruppenNummernkreisen
                        strTMP = "Suchen nach Artikelgruppen / Nummernkreisen"
                    Case ArtikelRechte.Lagerbuchungen
                        strTMP = "Lagerbuchungen"
                    Case ArtikelRechte.Verkaufspreise
                        strTMP = "Verkaufspreise"
                    Case ArtikelRechte.EinkaufspreiseUndLieferanten
                        strTMP = "Einkaufspreise und Lieferanten"
                    Case ArtikelRechte.ArtikelstammblattDrucken
                        strTMP = "Artikelstammblatt drucken"
                    Case ArtikelRechte.ArtikelnummerÄndern
                        strTMP = "Artikelnummer ändern"
                    Case ArtikelRechte.HierarchiebaumAnzeigen
                        strTMP = "Hierarchiebaum anzeigen"
                    Case ArtikelRechte.FertigungsdatenPflegen
                        strTMP = "Fertigungsdaten pflegen"
                    Case ArtikelRechte.EinkaufsdatenPflegen
                        strTMP = "Einkaufsdaten pflegen"
                    Case ArtikelRechte.DefinitionDerMengenUndPreiseinheiten
                        strTMP = "Definition der Mengen- und Preiseinheiten"
                    Case ArtikelRechte.DefinitionDerNummernkreise
                        strTMP = "Definition der Nummernkreise"
                    Case ArtikelRechte.DatenbankfeldbezeichnungAufBenutzerdefiniert
                        strTMP = "Datenbankfeldbez. auf BENUTZERDEFINIERT"
                    Case ArtikelRechte.AuswahlfelderAufBenutzerdefiniert
                        strTMP = "Auswahlfelder auf BENUTZERDEFINIERT"
                    Case ArtikelRechte.DatenbankfeldbezeichnungAufKalkulation
                        strTMP = "Datenbankfeldbez. auf KALKULATION"
                    Case ArtikelRechte.DatenbankfeldbezeichnungAufTechnischeDaten
                        strTMP = "Datenbankfeldbez. auf TECHNISCHE DATEN"
                    Case ArtikelRechte.DatenbankfeldbezeichnungAufVerkaufspreise
                        strTMP = "Datenbankfeldbez. auf VERKAUFSPREISE"
                    Case ArtikelRechte.DefinitionDerMaterialgruppen
                        strTMP = "Definition der Materialgruppen"
                    Case ArtikelRechte.DatenbankfeldbezeichnungAufSonstiges
                        strTMP = "Datenbankfeldbez. auf SONSTIGES"
                    Case ArtikelRechte.EinstellungenAusgabeStücklisteDrucken
                        strTMP = "Einstellungen Ausgabe Stückliste drucken"
                    Case ArtikelRechte.EinstellungenPreisübernahmeInDieStückliste
                        strTMP = "Einstellungen Preisübernahme in die Stückliste"
                    Case ArtikelRechte.ArtikelnummernNachNummernkreisenAnlegen_BeiNeinNachAuswahlSystem
                        strTMP = "Artikelnummern nach Nummernkreisen anlegen -> bei Nein nach Auswahl-System"
                    Case ArtikelRechte.KarteAllgemein
                        strTMP = "Karte Allgemein"
                    Case ArtikelRechte.KarteBenutzerdefiniert
                        strTMP = "Karte Benutzerdefiniert"
                    Case ArtikelRechte.KarteDrucken
                        strTMP = "Karte Drucken"
                    Case ArtikelRechte.KarteExternes
                        strTMP = "Karte Externes..."
                    Case ArtikelRechte.KarteFremdsprache
                        strTMP = "Karte Fremdsprache"
                    Case ArtikelRechte.KarteInventur
                        strTMP = "Karte Inventur"
                    Case ArtikelRechte.KarteKonten
                        strTMP = "Karte Konten"
                    Case ArtikelRechte.KarteSonstiges
                        strTMP = "Karte Sonstiges"
                    Case ArtikelRechte.KarteStatistik
                        strTMP = "Karte Statistik"
                    Case ArtikelRechte.KarteTechnischeDaten
                        strTMP = "Karte Technische Daten"
                    Case ArtikelRechte.KarteVerkaufspreise
                        strTMP = "Karte Verkaufspreise"
                    Case ArtikelRechte.KarteWeitereBezeichnungen
                        strTMP = "Karte Weitere Bezeichnungen"
                    Case ArtikelRechte.KarteBestelldatenEK
                        strTMP = "Karte Bestelldaten (EK)"
                    Case ArtikelRechte.KarteHistorieEK
                        strTMP = "Karte Historie (EK)"
                    Case ArtikelRechte.KarteLieferantenEK
                        strTMP = "Karte Lieferanten (EK)"
                    Case ArtikelRechte.KarteAllgemeinFertigung
                        strTMP = "Karte Allgemein (Fert.)"
                    Case ArtikelRechte.KarteKalkulationFertigung
                        strTMP = "Karte Kalkulation (Fert.)"
                    Case ArtikelRechte.KarteSonstigesFertigung
                        strTMP = "Karte Sonstiges (Fert.)"
                    Case ArtikelRechte.KarteStücklisteFertigung
                        strTMP = "Karte Stückliste (Fert.)"
                    Case ArtikelRechte.Fertigungsschritte
                        strTMP = "Fertigungsschritte"
                    Case ArtikelRechte.SpeichernErlaubt
                        strTMP = "Speichern erlaubt"
                End Select
                ' Any value not listed above reaches this call with an empty name and is denied.
                Return Artikelstamm(UserId, strTMP)
            Catch ex As Exception
                Universal4.FileIO.WriteErrorLog(ex)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Form permissions are read from Mitarbeiter.Formular through the Formulare alias.
        ''' </summary>
        Public Shared Function Formulare(ByVal UserId As Int32, ByVal Berechtigung As String) As Boolean
            Try
                Return Finden(UserId, Berechtigung, "Formulare")
            Catch ex As Exception
                Universal4.FileIO.WriteErrorLog(ex)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' User master permissions come from Mitarbeiter.Personalstamm through the Benutzerstamm
        ''' alias.
        ''' </summary>
        Public Shared Function Benutzerstamm(ByVal UserId As Int32, ByVal Berechtigung As String) As Boolean
            Try
                Return Finden(UserId, Berechtigung, "Benutzerstamm")
            Catch ex As Exception
                Universal4.FileIO.WriteErrorLog(ex)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Overall access permissions come from Mitarbeiter.WWS through the Gesamtzugriffe alias.
        ''' </summary>
        Public Shared Function Gesamtzugriffe(ByVal UserId As Int32, ByVal Berechtigung As String) As Boolean
            Try
                Return Finden(UserId, Berechtigung, "Gesamtzugriffe")
            Catch ex As Exception
                Universal4.FileIO.WriteErrorLog(ex)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Reads the Auswertungen column of Mitarbeiter. Only the string form exists, so callers
        ''' pass the stored name directly.
        ''' </summary>
        Public Shared Function Auswertungen(ByVal UserId As Int32, ByVal Berechtigung As String) As Boolean
            Try
                Return Finden(UserId, Berechtigung, "Auswertungen")
            Catch ex As Exception
                Universal4.FileIO.WriteErrorLog(ex)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Reads the Standardeinstellungen column of Mitarbeiter. It follows the same name/value
        ''' rules as every other check.
        ''' </summary>
        Public Shared Function Standardeinstellungen(ByVal UserId As Int32, ByVal Berechtigung As String) As Boolean
            Try
                Return Finden(UserId, Berechtigung, "Standardeinstellungen")
            Catch ex As Exception
                Universal4.FileIO.WriteErrorLog(ex)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Reads the Produktion column, which comes from the second table, Mitarbeiter1, in the
        ''' joined row.
        ''' </summary>
        Public Shared Function Produktion(ByVal UserId As Int32, ByVal Berechtigung As String) As Boolean
            Try
                Return Finden(UserId, Berechtigung, "Produktion")
            Catch ex As Exception
                Universal4.FileIO.WriteErrorLog(ex)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Reads the Projekte column from Mitarbeiter1.
        ''' </summary>
        Public Shared Function Projekte(ByVal UserId As Int32, ByVal Berechtigung As String) As Boolean
            Try
                Return Finden(UserId, Berechtigung, "Projekte")
            Catch ex As Exception
                Universal4.FileIO.WriteErrorLog(ex)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Reads the CRM column. Its result name is the unaliased column name from the SELECT.
        ''' </summary>
        Public Shared Function CRM(ByVal UserId As Int32, ByVal Berechtigung As String) As Boolean
            Try
                Return Finden(UserId, Berechtigung, "CRM")
            Catch ex As Exception
                Universal4.FileIO.WriteErrorLog(ex)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Typed entry point for CRM permissions. It maps each member to its stored label and then
        ''' calls the string overload.
        ''' </summary>
        Public Shared Function CRM(ByVal UserId As Int32, ByVal Berechtigung As CRMRechte) As Boolean
            Try
                Dim strTMP As String = ""
                Select Case Berechtigung
                    Case CRMRechte.AktivitätenNeuAnlegen
                        strTMP = "Aktivitäten neu anlegen"
                    Case CRMRechte.AktivitätenAnzeigen
                        strTMP = "Aktivitäten anzeigen"
                    Case CRMRechte.AktivitätenBearbeiten
                        strTMP = "Aktivitäten bearbeiten"
                    Case CRMRechte.AktivitätenLöschen
                        strTMP = "Aktivitäten löschen"
                    Case CRMRechte.ErledigteAktivitätenBearbeiten
                        strTMP = "Erledigte Aktivitäten bearbeiten"
                    Case CRMRechte.VerkaufschanceNeuAnlegen
                        strTMP = "Verkaufschance neu anlegen"
                    Case CRMRechte.VerkaufschanceAnzeigen
                        strTMP = "Verkaufschance anzeigen"
                    Case CRMRechte.VerkaufschanceBearbeiten
                        strTMP = "Verkaufschance bearbeiten"
                    Case CRMRechte.VerkaufschanceLöschen
                        strTMP = "Verkaufschance löschen"
                    Case CRMRechte.ProzesseNeuAnlegen
                        strTMP = "Prozesse neu anlegen"
                    Case CRMRechte.ProzesseAnzeigen
                        strTMP = "Prozesse anzeigen"
                    Case CRMRechte.ProzesseBearbeiten
                        strTMP = "Prozesse bearbeiten"
                    Case CRMRechte.ProzesseLöschen
                        strTMP = "Prozesse löschen"
                    Case CRMRechte.VerteilerlistenNeuAnlegen
                        strTMP = "Verteilerlisten neu anlegen"
                    Case CRMRechte.VerteilerlistenAnzeigen
                        strTMP = "Verteilerlisten anzeigen"
                    Case CRMRechte.VerteilerlistenBearbeiten
                        strTMP = "Verteilerlisten bearbeiten"
                    Case CRMRechte.VerteilerlistenLöschen
                        strTMP = "Verteilerlisten löschen"
                    Case CRMRechte.ZugriffAufAlleEmailsInAktivitäten
                        strTMP = "Zugriff auf alle E-Mails in Aktivitäten"
                    Case CRMRechte.ZugriffAufAlleBriefeInAktivitäten
                        strTMP = "Zugriff auf alle Briefe in Aktivitäten"
                    Case CRMRechte.ZugriffAufAlleAuswertungenBerichte
                        strTMP = "Zugriff auf alle Auswertungen / Berichte"
                End Select
                ' An unmapped value arrives here with an empty name and is denied.
                Return CRM(UserId, strTMP)
            Catch ex As Exception
                Universal4.FileIO.WriteErrorLog(ex)
                Return False
            End Try
        End Function
    End Class

#End Region

#Region "Sprachen"
    ''' <summary>
    ''' Looks up translated field captions and tooltips. Each call queries the database directly and
    ''' nothing is cached.
    ''' </summary>
    Public Class Sprachen
        ''' <summary>
        ''' Doubles every single quote so a value can sit inside a quoted SQL string literal. For
        ''' example, Mask'A becomes Mask''A. Nothing is passed through unchanged.
        ''' </summary>
        Private Shared Function SQLText(ByVal Value As String) As String
            If Value Is Nothing Then Return Nothing
            Return Value.Replace("'", "''")
        End Function
        ''' <summary>
        ''' Runs a query on SpracheFelder with the given WHERE clause and uses only the first row,
        ''' even if several rows match. Caption and ToolTip are changed only when their trimmed
        ''' stored text is not the word NULL in any letter case. Otherwise the caller's current
        ''' values stay as defaults.
        ''' </summary>
        Private Shared Function Laden(ByRef Caption As String, ByRef ToolTip As String, ByVal SQL_WHERE As String) As Boolean
            Try
                Dim dt As DataTable = Nothing
                ' The True/False result of DBSRead is not checked. The decision rests only on
                ' whether dt ended up with rows.
                Database.DBSRead(dt, MyText.FastStringBuilder("SELECT [SprachText], [Tooltip] FROM [SpracheFelder] WHERE ", SQL_WHERE))
                ' With no matching row it returns False and leaves both ByRef values untouched.
                If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                    Dim TMPCaption As String = Database.NINS(dt.Rows(0)("SprachText")).Trim
                    Dim TMPToolTip As String = Database.NINS(dt.Rows(0)("Tooltip")).Trim
                    ' Caption and tooltip are decided separately, so a row can translate only one
                    ' of the two.
                    If TMPCaption.ToUpper <> "NULL" Then Caption = TMPCaption
                    If TMPToolTip.ToUpper <> "NULL" Then ToolTip = TMPToolTip
                    ' True means a row was found, even if both of its texts were NULL and nothing
                    ' was changed.
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Universal4.FileIO.WriteErrorLog(ex)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Looks up a field by language, program, mask, field name and index. The Int32 FeldIndex
        ''' is written inside quotes, so the clause reads, for example, [IndexWert] = '3'. The 7th
        ''' parameter's type, Int32 here and String in the next overload, decides which overload a
        ''' call uses.
        ''' </summary>
        Public Shared Function Laden(ByRef Caption As String, ByRef ToolTip As String, ByVal Sprache As String, ByVal ProgrammName As String, ByVal MaskenName As String, ByVal FeldName As String, ByVal FeldIndex As Int32) As Boolean
            Try
                Return Laden(Caption, ToolTip, MyText.FastStringBuilder( _
                "[Sprache] = '", SQLText(Sprache), "'", _
                " AND [Progname] = '", SQLText(ProgrammName), "'", _
                " AND [Maskenname] = '", SQLText(MaskenName), "'", _
                " AND [Feldname] = '", SQLText(FeldName), "'", _
                " AND [IndexWert] = '", FeldIndex, "'"))
            Catch ex As Exception
                Universal4.FileIO.WriteErrorLog(ex)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Looks up a field by language, program, mask, field name and field kind, without an
        ''' index. Every string key goes through SQLText before it is quoted.
        ''' </summary>
        Public Shared Function Laden(ByRef Caption As String, ByRef ToolTip As String, ByVal Sprache As String, ByVal ProgrammName As String, ByVal MaskenName As String, ByVal FeldName As String, ByVal FeldArt As String) As Boolean
            Try
                Return Laden(Caption, ToolTip, MyText.FastStringBuilder( _
                "[Sprache] = '", SQLText(Sprache), "'", _
                " AND [Progname] = '", SQLText(ProgrammName), "'", _
                " AND [Maskenname] = '", SQLText(MaskenName), "'", _
                " AND [Feldname] = '", SQLText(FeldName), "'", _
                " AND [Feldart] = '", SQLText(FeldArt), "'"))
            Catch ex As Exception
                Universal4.FileIO.WriteErrorLog(ex)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Combines both filters and matches on the index and the field kind together. A row must
        ''' satisfy every condition to be found.
        ''' </summary>
        Public Shared Function Laden(ByRef Caption As String, ByRef ToolTip As String, ByVal Sprache As String, ByVal ProgrammName As String, ByVal MaskenName As String, ByVal FeldName As String, ByVal FeldIndex As Int32, ByVal FeldArt As String) As Boolean
            Try
                Return Laden(Caption, ToolTip, MyText.FastStringBuilder( _
                "[Sprache] = '", SQLText(Sprache), "'", _
                " AND [Progname] = '", SQLText(ProgrammName), "'", _
                " AND [Maskenname] = '", SQLText(MaskenName), "'", _
                " AND [Feldname] = '", SQLText(FeldName), "'", _
                " AND [IndexWert] = '", FeldIndex, "'", _
                " AND [Feldart] = '", SQLText(FeldArt), "'"))
            Catch ex As Exception
                Universal4.FileIO.WriteErrorLog(ex)
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Looks up a grid cell by row and column number together with the field kind. Both numbers
        ''' are quoted in the clause in the same way as IndexWert.
        ''' </summary>
        Public Shared Function Laden(ByRef Caption As String, ByRef ToolTip As String, ByVal Sprache As String, ByVal ProgrammName As String, ByVal MaskenName As String, ByVal FeldName As String, ByVal GridZeile As Int32, ByVal GridSpalte As Int32, ByVal FeldArt As String) As Boolean
            Try
                Return Laden(Caption, ToolTip, MyText.FastStringBuilder( _
                "[Sprache] = '", SQLText(Sprache), "'", _
                " AND [Progname] = '", SQLText(ProgrammName), "'", _
                " AND [Maskenname] = '", SQLText(MaskenName), "'", _
                " AND [Feldname] = '", SQLText(FeldName), "'", _
                " AND [GridRow] = '", GridZeile, "'", _
                " AND [GridCol] = '", GridSpalte, "'", _
                " AND [Feldart] = '", SQLText(FeldArt), "'"))
            Catch ex As Exception
                Universal4.FileIO.WriteErrorLog(ex)
                Return False
            End Try
        End Function
    End Class
#End Region

End Class
'******************************************************************************************************************************
'********************************************* CLASS -MyWWS- ******************************************************************
'******************************************************************************************************************************

#Region "NAMESPACES"
#End Region
