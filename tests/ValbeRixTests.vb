' Drives ValbeRix's licence checks and forms on Universal4's shared DB connection. The constructor
' sets DB and clears the test rows; Dispose clears them again and resets DB to Nothing, so each
' test starts without licence rows for the module. Forms are answered by BeiDialog handlers set up
' before the call that opens them. A handler may register another one before clicking a button
' that opens a second dialog. Angemeldet seeds employee 8001 with a right and one module seat, the
' state the seat and administration tests build on.
Imports System.IO
Imports Universal4.Database
Imports ValbeRix
Imports Xunit

''' <summary>
''' Modul-Lizenzprüfung und Lizenzformulare (008_ValbeRix) auf dem Datenbank-Stand-in, über Universal4s
''' gemeinsame Verbindung DB. Ohne Lizenz des Herstellers weist User_Anmelden ab; kein Test erzeugt eine
''' gültige Lizenz. Die Tests legen eigene Zeilen an (Mitarbeiter 8001, Modul UPS) und entfernen sie wieder.
''' </summary>
Public Class ValbeRixTests
    Implements IDisposable

    Private Const Benutzer As Integer = 8001
    ''' <summary>
    ''' Concatenated into SQL, the enum value becomes its number, so the statements filter on the
    ''' module's numeric ID.
    ''' </summary>
    Private Const Modul As Lizenz.ProgrammType = Lizenz.ProgrammType.UPSModul

    ''' <summary>Ein Lizenzfeld, das mit dem Schlüssel nicht lesbar ist (48 Nullbytes in Base64).</summary>
    Private Shared ReadOnly Fremd As String = Convert.ToBase64String(New Byte(47) {})

    Public Sub New()
        ' DB must be set before Aufräumen, since DBSExecute runs on it.
        DB = StandInVerbindung()
        Aufräumen()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Aufräumen()
        ' Resetting DB keeps this connection from carrying over into tests that run after this
        ' class.
        DB = Nothing
    End Sub

    Private Sub Aufräumen()
        ' Removes every licence row of the module, not only rows these tests created, so each test
        ' starts with no module licence.
        DBSExecute("DELETE FROM Lizenz_Module WHERE FeldPID = " & Modul)
        DBSExecute("DELETE FROM Module_Mitarbeiter WHERE MitarbeiterID = " & Benutzer)
        DBSExecute("DELETE FROM Mitarbeiter WHERE ID = " & Benutzer)
        DBSExecute("DELETE FROM Lizenz WHERE Feld4 = 'T8001'")
    End Sub

    ''' <summary>Mitarbeiter 8001 mit dem Recht "Firmenstamm" (JA/NEIN) und einem belegten Platz im Modul.</summary>
    Private Shared Sub Angemeldet(firmenstamm As String)
        ' WWS lists the right's name and value, "Ende" and a further "NEIN", separated by \n; the
        ' administration test shows NEIN refusing and JA admitting.
        DBSExecute("INSERT INTO Mitarbeiter (ID, Name, Ersatz2, WWS) VALUES (" & Benutzer & ", 'Lizenz Lotte', '1', 'Firmenstamm\n" & firmenstamm & "\nEnde\nNEIN')")
        ' One seat row makes the module count 8001 as logged in.
        DBSExecute("INSERT INTO Module_Mitarbeiter (MitarbeiterID, PID, Ersatz2) VALUES (" & Benutzer & ", " & Modul & ", 1)")
    End Sub

    <Fact>
    Public Sub Ohne_Modullizenz_sagt_frmNoLizenz_warum_und_Abbrechen_gibt_Abbruch()
        ' freigeben starts as True so the assert proves the handler saw a hidden button.
        Dim text As String = Nothing, freigeben As Boolean = True
        BeiDialog(Of frmNoLizenz)(Sub(f)
                                      text = f.lblMeldung.Text
                                      freigeben = f.btnFreigeben.Visible
                                      f.btnAbbrechen.PerformClick()
                                  End Sub)
        ' With no Lizenz_Module row, User_Anmelden opens frmNoLizenz, and Abbrechen turns into
        ' Abbruch.
        Assert.Equal(Lizenz.ErgebnisAnmeldung.Abbruch, Lizenz.User_Anmelden(Benutzer, Modul))
        Assert.Contains("'UPS Modul' ist keine gültige Lizenz", text)
        Assert.False(freigeben)
        ' The refused login took no seat.
        Assert.False(Lizenz.AmILoggedIn(Benutzer, Modul))
    End Sub

    <Fact>
    Public Sub Lizenzfelder_die_der_Schlüssel_nicht_liest_werden_abgewiesen()
        ' gezeigt counts how often frmNoLizenz opened.
        Dim gezeigt As Integer = 0, text As String = Nothing
        BeiDialog(Of frmNoLizenz)(Sub(f)
                                      gezeigt += 1
                                      text = f.lblMeldung.Text
                                      f.btnAbbrechen.PerformClick()
                                  End Sub)
        ' Probelizenz (Feld2) unlesbar: Abbruch ohne Dialog
        DBSExecute("INSERT INTO Lizenz_Module (FeldPID, Feld1, Feld2) VALUES (" & Modul & ", '', '" & Fremd & "')")
        Assert.Equal(Lizenz.ErgebnisAnmeldung.Abbruch, Lizenz.User_Anmelden(Benutzer, Modul))
        ' An unreadable trial licence ends the login without the dialog.
        Assert.Equal(0, gezeigt)

        ' Dauerlizenz (Feld1) unlesbar: keine gültige Lizenz
        DBSExecute("UPDATE Lizenz_Module SET Feld1 = '" & Fremd & "' WHERE FeldPID = " & Modul)
        Assert.Equal(Lizenz.ErgebnisAnmeldung.Abbruch, Lizenz.User_Anmelden(Benutzer, Modul))
        ' An unreadable permanent licence shows the dialog once, with the invalid-licence text.
        Assert.Equal(1, gezeigt)
        Assert.Contains("keine gültige Lizenz", text)
        ' IsProgramLicenced also reports no licence for customer T8001.
        Assert.False(Lizenz.IsProgramLicenced("T8001", Modul))
    End Sub

    <Fact>
    Public Sub Volle_Plätze_Mitarbeiter_freigeben_löscht_den_Platz_und_OK_heißt_nochmal_versuchen()
        Angemeldet("JA")
        ' The starting values -1 and Nothing show whether the nested handler ran.
        Dim vorher As Integer = -1, nachher As Integer = -1, name As Object = Nothing
        ' The outer handler registers the frmModulLizenzen handler before clicking Freigeben,
        ' because that click opens frmModulLizenzen from inside frmNoLizenz.
        BeiDialog(Of frmNoLizenz)(Sub(f)
                                      BeiDialog(Of frmModulLizenzen)(Sub(m)
                                                                         vorher = m.gvProgramme.RowCount
                                                                         name = m.gvProgramme.GetFocusedRowCellValue("Name")
                                                                         ' The button is item BarButtonItem1 of the ToolStrip
                                                                         ' that is the first control in barDockControlTop;
                                                                         ' clicking it frees the seat of the listed user, and
                                                                         ' the grid drops from 1 row to 0.
                                                                         DirectCast(m.barDockControlTop.Controls(0), ToolStrip).Items("BarButtonItem1").PerformClick()
                                                                         nachher = m.gvProgramme.RowCount
                                                                         m.Close()
                                                                     End Sub)
                                      f.btnFreigeben.PerformClick()
                                  End Sub)
        ' frmNoLizenz is built directly in the mode for a full module; once a seat was freed it
        ' closes with OK.
        Assert.Equal(DialogResult.OK, New frmNoLizenz(Benutzer, Modul, frmNoLizenz.eModus.MaximaleUserÜberschritten).ShowDialog())
        Assert.Equal({1, 0}, {vorher, nachher})
        Assert.Equal("Lizenz Lotte", name)
        Assert.False(Lizenz.AmILoggedIn(Benutzer, Modul))
        ' The module now counts no logged-in users.
        Assert.Equal(0, Lizenz.LizenzFunctions.GetAmountLoggedInUsers(Modul))
    End Sub

    <Fact>
    Public Sub Lizenzverwaltung_nur_mit_Recht_Firmenstamm_und_Übersicht_aus_den_Tabellen()
        Angemeldet("NEIN")
        Dim meldung As Form = Nothing
        ' The handler takes whatever form opens first and closes it.
        BeiDialog(Of Form)(Sub(f)
                               meldung = f
                               f.Close()
                           End Sub)
        Lizenz.ShowLoggedInUsers(Benutzer, Modul)
        Assert.NotNull(meldung)
        ' Without the Firmenstamm right, ShowLoggedInUsers shows a form other than
        ' frmModulLizenzen.
        Assert.IsNotType(Of frmModulLizenzen)(meldung)

        ' Grants the right by rewriting WWS with JA.
        DBSExecute("UPDATE Mitarbeiter SET WWS = 'Firmenstamm\nJA\nEnde\nNEIN' WHERE ID = " & Benutzer)
        ' Feld3 holds the 5 the overview must show; Feld4 'T8001' lets Aufräumen find the row
        ' again.
        DBSExecute("INSERT INTO Lizenz (Feld1, Feld2, Feld3, Feld4) VALUES ('Testkunde', '1', '5', 'T8001')")
        Dim wws As DataRow = Nothing, mitarbeiter As String() = Nothing
        BeiDialog(Of frmAllModulLizenzes)(Sub(f)
                                              wws = f.gvProgramme.GetDataRow(0)
                                              ' The employees are reached through the DataSet
                                              ' relation "Mitarbeiter" of the first grid row.
                                              mitarbeiter = wws.GetChildRows("Mitarbeiter").Select(Function(r) CStr(r("Name"))).ToArray
                                              f.btnSchließen.PerformClick()
                                          End Sub)
        Lizenz.ShowAllLizenzes(Benutzer)
        Assert.Equal("Warenwirtschaftsystem", wws("ProgrammBezeichnung"))
        ' Assert.Equal compares as Object here, so Feld3 must come back as the Integer 5, not as
        ' the string that was inserted.
        Assert.Equal(5, wws("Feld3"))
        Assert.Contains("Lizenz Lotte", mitarbeiter)
    End Sub

    <Fact>
    Public Sub WWS_Lizenzierung_liest_keine_fremde_Lizenzdatei_und_Ergebnisliste_zeigt_die_Zeilen()
        Dim datei As String = Path.Combine(Path.GetTempPath(), "fremd.liz")
        ' The licence file holds the unreadable Fremd field.
        File.WriteAllText(datei, Fremd)
        Dim kunde As String = Nothing
        BeiDialog(Of frmWWSLizenzierung)(Sub(f)
                                             kunde = f.txtKundennummer.Text & f.txtCode1.Text
                                             f.btnSchliessen.PerformClick()
                                         End Sub)
        Lizenz.WWSLizenzierung(datei)
        File.Delete(datei)
        ' Customer number and first code field stay empty, so nothing was taken from the foreign
        ' file.
        Assert.Equal("", kunde)

        Dim dt As New DataTable
        ' Only the two columns given here reach frmResultList, with one row whose IsError is 1.
        dt.Columns.Add("ProgrammBezeichnung")
        dt.Columns.Add("IsError", GetType(Integer))
        dt.Rows.Add("UPS Modul", 1)
        Dim zeilen As Integer = -1
        BeiDialog(Of frmResultList)(Sub(f)
                                        zeilen = f.gv_LizResult.RowCount
                                        f.btnÜbernehmen.PerformClick()
                                    End Sub)
        ' Übernehmen closes the list with OK after the grid showed its one row.
        Assert.Equal(DialogResult.OK, New frmResultList(dt).ShowDialog())
        Assert.Equal(1, zeilen)
    End Sub

End Class
