' Exercises the SelsaTor selection dialogs through their entry functions or forms, and checks what
' each one returns when it is cancelled or confirmed. The constructor takes the shared connection
' DB, clears and then inserts rows keyed in the 91xx range (customer numbers K91..), and Dispose
' deletes them again, clears DB and sets the first connection parameter back to keine. Each dialog
' is driven by a callback registered with BeiDialog before the call that opens it; Abbrechen is
' the shorthand for pressing its cancel button. One test switches the connection type to Universal
' partway through, and Dispose resets that as well.
Imports System.Reflection
Imports SelsaTor
Imports Universal4.Database
Imports Xunit

''' <summary>
''' Die Auswahl-Dialoge (001_SelsaTor): jeder öffnet sich über seinen Einstieg und gibt seine Auswahl
''' zurück. Was über ValdaTro (SQL Server/Access) liest, bleibt hier leer; was über Universal4 liest,
''' liest den Datenbank-Stand-in über die gemeinsame Verbindung DB (Zeilen 91xx, danach entfernt).
''' </summary>
Public Class SelsaTorTests
    Implements IDisposable

    Public Sub New()
        ' DB must be assigned before Aufräumen, because every DBSExecute in it runs over this
        ' connection.
        DB = StandInVerbindung()
        ' Cleaning before inserting removes rows left by a run that never reached Dispose, so the
        ' INSERTs below do not collide on existing keys.
        Aufräumen()
        DBSExecute("INSERT INTO Mitarbeiter (ID, Name, Abteilung) VALUES (9101, 'Anna Test', 'Versand'), (9102, 'Bernd Test', 'Einkauf'), (9103, 'Clara Test', 'Lager')")
        ' K9101 is caught by Land1 = CH and K9102 by Land3 = CH, while K9103 has only DE; the
        ' restriction test depends on exactly this split.
        DBSExecute("INSERT INTO Adressenstamm (Kunden_Nr, Name1, Land1, Land3) VALUES ('K9101', 'Schweiz AG', 'CH', NULL), ('K9102', 'Filiale', 'DE', 'CH'), ('K9103', 'Berlin GmbH', 'DE', NULL)")
        ' K9104 exists only as an additional address, yet it must still appear among the blocked
        ' customers.
        DBSExecute("INSERT INTO Zusatzadressen (Kunden_Nr, Land) VALUES ('K9104', 'CH')")
        ' Only employee 9101 gets a country restriction (CH); 9102 has none, which is why
        ' sqlGesperrteLänder(9102) is expected to be empty.
        DBSExecute("INSERT INTO AdressenLaendereinschraenkung (laenderkennzeichen, Mitarbeiternummer) VALUES ('CH', 9101)")
        ' This contact belongs to K9103, the one customer that stays visible for 9101, and it
        ' gives the e-mail selection at least one row.
        DBSExecute("INSERT INTO Ansprechpartner (ID, Kundennummer, Name, EMail) VALUES (9101, 'K9103', 'Muster', 'm@berlin.example')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Aufräumen()
        DB = Nothing
        ' Undoes the switch to Universal made in the restriction test; the other dialogs expect
        ' ValdaTro reads to stay empty without a connection type.
        DBConnectionParameter(0).Type = EnumConnectionType.keine
    End Sub

    Private Sub Aufräumen()
        ' The deletes mirror the inserts: ids are matched exactly and customer numbers by the K91
        ' prefix, which also catches K9104 in Zusatzadressen.
        DBSExecute("DELETE FROM Mitarbeiter WHERE ID IN (9101, 9102, 9103)")
        DBSExecute("DELETE FROM Adressenstamm WHERE Kunden_Nr LIKE 'K91%'")
        DBSExecute("DELETE FROM Zusatzadressen WHERE Kunden_Nr LIKE 'K91%'")
        DBSExecute("DELETE FROM AdressenLaendereinschraenkung WHERE Mitarbeiternummer = 9101")
        DBSExecute("DELETE FROM Ansprechpartner WHERE ID = 9101")
    End Sub

    ''' <summary>Schließt den Dialog T über seinen Knopf btnAbbrechen, sobald er offen ist.</summary>
    Private Shared Sub Abbrechen(Of T As Form)()
        ' Find(…, True) also searches nested containers; First throws if the form has no button
        ' named btnAbbrechen.
        BeiDialog(Of T)(Sub(f) f.Controls.Find("btnAbbrechen", True).OfType(Of Button).First.PerformClick())
    End Sub

    <Fact>
    Public Sub AnsprechpartnerAuswahl_abgebrochen_gibt_False_ohne_Zeilen()
        Dim zeilen As New List(Of DataRow)
        ' The handler is registered before the call because the entry function shows the dialog
        ' and returns only after it closes.
        Abbrechen(Of frmAnsprechpartnerAuswahl)()
        Assert.False(Ansprechpartner.AnsprechpartnerAuswahl(9101, True, zeilen, "K9103"))
        ' A cancelled selection must leave the caller's list untouched.
        Assert.Empty(zeilen)
    End Sub

    <Fact>
    Public Sub Ansprechpartner_Suchbegriff_filtert_über_alle_Spalten()
        ' The form is built directly rather than through the entry function, so that its private
        ' tables can be set by reflection before LoadData runs.
        Dim f As New frmAnsprechpartnerAuswahl(9101, False, New List(Of DataRow), "")
        ' Die Tabellen, die ValdaTro vom Server läse: ohne Verbindungsart lässt ExecuteSelect sie stehen
        Dim überschrift As New DataTable
        ' This builds 20 columns, Benutzer1..15 and TextList1..5; the single row fills only the
        ' first cell, which becomes the caption checked at the end.
        For Each Spalte As String In Enumerable.Range(1, 15).Select(Function(i) "Benutzer" & i).Concat(Enumerable.Range(1, 5).Select(Function(i) "TextList" & i))
            überschrift.Columns.Add(Spalte)
        Next
        überschrift.Rows.Add("Kundengruppe")
        Dim adressen As New DataTable
        adressen.Columns.Add("Kunden_Nr") : adressen.Columns.Add("Name")
        ' The apostrophe in one name checks that the search term's quote is doubled inside the
        ' filter expression.
        adressen.Rows.Add("K1", "O'Neil") : adressen.Rows.Add("K2", "Muster")
        ' The names must match the private fields exactly: GetField returns Nothing for an unknown
        ' name, and the SetValue call would then fail.
        For Each Wert In {("dtNoAccessAdresses", New DataTable), ("dtüberschrift", überschrift), ("dtAdressen", adressen)}
            GetType(frmAnsprechpartnerAuswahl).GetField(Wert.Item1, BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, Wert.Item2)
        Next
        ' LoadData is called with an empty string, after all three tables are in place.
        GetType(frmAnsprechpartnerAuswahl).GetMethod("LoadData", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {""})

        Dim filter As String = Nothing, gefunden As Integer
        ' gesucht wird eine Sekunde nach dem letzten Tastendruck
        BeiDialog(Of frmAnsprechpartnerAuswahl)(Sub(d)
                                                    ' The term is lower case while the row holds
                                                    ' capitals; the single hit asserted below shows that
                                                    ' the filter ignores case.
                                                    d.teSuchbegriff.Text = "o'neil"
                                                    BeiDialog(Of frmAnsprechpartnerAuswahl)(Sub(e)
                                                                                                filter = e.GV_Ansprechpartner.ActiveFilterString
                                                                                                gefunden = e.GV_Ansprechpartner.RowCount
                                                                                                e.btnAbbrechen.PerformClick()
                                                                                            End Sub, 2000)
                                                End Sub)
        f.ShowDialog()
        ' Every term wraps the search text in % on both sides, and the single quote appears
        ' doubled.
        Assert.StartsWith("[Kunden_Nr] Like '%o''neil%' OR [Name1] Like '%o''neil%' OR ", filter)
        ' There is one Like term per grid column: for example, 10 columns give 10 terms joined by
        ' 9 " OR " separators, so splitting yields 10 parts.
        Assert.Equal(f.GV_Ansprechpartner.Columns.Count - 1, filter.Split({" OR "}, StringSplitOptions.None).Length - 1)
        Assert.Equal(1, gefunden)
        ' The caption comes from the first cell of dtüberschrift, injected above.
        Assert.Equal("Kundengruppe", f.Benutzer1.Caption)
    End Sub

    <Fact>
    Public Sub Gesperrte_Länder_schränken_die_Adressen_ein()
        ' Runs the K91 query with the given restriction appended and returns the matching customer
        ' numbers in order, joined by commas.
        Dim Nummern = Function(Einschränkung As String)
                          Dim dt As DataTable = Nothing
                          ' The restriction is concatenated directly between the LIKE clause and
                          ' ORDER BY, so it must bring its own leading and trailing spaces; the
                          ' pattern on the next lines checks both.
                          Assert.True(DBSRead(dt, "SELECT Kunden_Nr FROM Adressenstamm WHERE Kunden_Nr LIKE 'K91%'" & Einschränkung & "ORDER BY Kunden_Nr"))
                          Return String.Join(",", dt.Rows.Cast(Of DataRow).Select(Function(r) r("Kunden_Nr")))
                      End Function
        ' With no restriction row the result is empty, so appending it leaves the query unchanged.
        Assert.Equal("", modAdresseneinschränken.sqlGesperrteLänder(9102))
        Dim Liste As String = modAdresseneinschränken.sqlGesperrteLänder(9101)
        ' The order of the list is not fixed, hence one character class per entry; each entry must
        ' be one of K9101, K9102 or K9104.
        Assert.Matches("^ AND NOT Kunden_Nr IN\('K910[124]','K910[124]','K910[124]'\) $", Liste)
        Assert.Equal("K9103", Nummern(Liste))
        Assert.True(modAdresseneinschränken.istAdresseGesperrt(9101, "K9104"))
        Assert.False(modAdresseneinschränken.istAdresseGesperrt(9101, "K9103"))

        ' Under Universal the blocked numbers come from a subquery instead of a literal list,
        ' tested against the column name passed in.
        DBConnectionParameter(0).Type = EnumConnectionType.Universal
        Assert.StartsWith(" AND NOT Ansprechpartner.Kundennummer IN(SELECT DISTINCT Kunden_Nr ", modAdresseneinschränken.sqlGesperrteLänder(9101, "Ansprechpartner.Kundennummer"))
        ' Both forms of the restriction must leave the same customer, K9103.
        Assert.Equal("K9103", Nummern(modAdresseneinschränken.sqlGesperrteLänder(9101)))
    End Sub

    <Fact>
    Public Sub ArtikelAuswahl_abgebrochen_gibt_False_ohne_Zeilen()
        Dim zeilen As New List(Of DataRow)
        Abbrechen(Of frmArtikelauswahl)()
        Assert.False(Artikel.ArtikelAuswahl(9101, True, zeilen))
        Assert.Empty(zeilen)
    End Sub

    <Fact>
    Public Sub MitarbeiterAuswahl_zeigt_nur_die_genannten_und_gibt_die_Wahl_zurück()
        Dim zeilen As New List(Of DataRow), angezeigt As Integer
        BeiDialog(Of frmMitarbeiterauswahl)(Sub(f)
                                                angezeigt = f.gvMitarbeiter.RowCount
                                                ' Only two rows are shown, so handles 0 and 1 cover
                                                ' every visible employee.
                                                f.gvMitarbeiter.SelectRow(0) : f.gvMitarbeiter.SelectRow(1)
                                                f.btnÜbernehmen.PerformClick()
                                            End Sub)
        ' zwei von dreien: Bernd Test (9102) bleibt außen vor
        Assert.True(Mitarbeiter.MitarbeiterAuswahl(9101, True, zeilen, New List(Of Integer) From {9101, 9103}))
        Assert.Equal(2, angezeigt)
        ' The returned rows keep the grid order.
        Assert.Equal({"Anna Test", "Clara Test"}, zeilen.Select(Function(r) CStr(r("Name"))))

        ' The list is cleared so the cancel case can be checked on the same object.
        zeilen.Clear()
        Abbrechen(Of frmMitarbeiterauswahl)()
        Assert.False(Mitarbeiter.MitarbeiterAuswahl(9101, True, zeilen))
        Assert.Empty(zeilen)
    End Sub

    <Fact>
    Public Sub Adresssuche_abgebrochen_ohne_Adressen()
        Dim adressen As New List(Of Adressen.Adresse)
        Abbrechen(Of frmAdresssuche)()
        ' frmAdresssuche is shown directly; cancelling yields DialogResult.Cancel and must add no
        ' address.
        Assert.Equal(DialogResult.Cancel, New frmAdresssuche(9101, True, adressen).ShowDialog())
        Assert.Empty(adressen)
    End Sub

    <Fact>
    Public Sub Projektauswahl_abgebrochen_ohne_Projekte()
        ' drChosen is given an empty list before showing, and cancelling must leave it empty.
        Dim f As New frmProjektauswahl With {.drChosen = New List(Of DataRow)}
        Abbrechen(Of frmProjektauswahl)()
        Assert.Equal(DialogResult.Cancel, f.ShowDialog())
        Assert.Empty(f.drChosen)
    End Sub

    <Fact>
    Public Sub Kontakt_Emailauswahl_liest_die_Ansprechpartner_abgebrochen_ohne_Wahl()
        Dim angezeigt As Integer
        BeiDialog(Of frmAP_Mailadr_Auswahl)(Sub(f)
                                                angezeigt = f.gvKontaktauswahl.RowCount
                                                f.btnAbbrechen.PerformClick()
                                            End Sub)
        Dim d As New frmAP_Mailadr_Auswahl
        Assert.Equal(DialogResult.Cancel, d.ShowDialog())
        ' Rows only need to exist here; the contact inserted in the constructor guarantees at
        ' least one.
        Assert.True(angezeigt > 0)
        ' When cancelled, _ChoosenDR stays Nothing.
        Assert.Null(d._ChoosenDR)
    End Sub

    <Fact>
    Public Sub Emailempfänger_einer_Firma_abgebrochen_ohne_Wahl()
        Dim f As New frmAPEmailvonFirma("K9103")
        Abbrechen(Of frmAPEmailvonFirma)()
        Assert.Equal(DialogResult.Cancel, f.ShowDialog())
        Assert.Empty(f._ChoosenAPEmail)
    End Sub

    <Fact>
    Public Sub Emailadresse_geschäftlich_oder_privat()
        Dim f As New frmAP_Mailadr_Selection("Muster", "m@firma.example", "m@privat.example")
        ' The private-address button both sets the choice and closes the dialog with OK.
        BeiDialog(Of frmAP_Mailadr_Selection)(Sub(d) d.SB_Chose_Priv_Adr.PerformClick())
        Assert.Equal(DialogResult.OK, f.ShowDialog())
        Assert.Equal("m@privat.example", f._ChoosenMailAdress)
    End Sub

    <Fact>
    Public Sub Emailaccount_ohne_Konten_nur_Abbrechen()
        ' A handler for any Form closes the message shown when the employee has no mail accounts;
        ' it is registered first so that it is already in place when that message appears.
        BeiDialog(Of Form)(Sub(meldung) meldung.Close())
        Dim f As New frmEmailAccountAuswahl(9101)
        Abbrechen(Of frmEmailAccountAuswahl)()
        Assert.Equal(DialogResult.Cancel, f.ShowDialog())
        ' -1 stands for "no outgoing account chosen".
        Assert.Equal(-1, f._ChoosenOutgoingAccountID)
    End Sub

    <Fact>
    Public Sub Mengenauswahl_gibt_die_Menge()
        Dim f As New frmMengenauswahl(True, 0.5D)
        BeiDialog(Of frmMengenauswahl)(Sub(d)
                                           d.SE_Menge.EditValue = 2.5D
                                           d.btnÜbernehmen.PerformClick()
                                       End Sub)
        Assert.Equal(DialogResult.OK, f.ShowDialog())
        ' _Menge holds the edited value, not the starting 0.5.
        Assert.Equal(2.5, f._Menge)
    End Sub

End Class
