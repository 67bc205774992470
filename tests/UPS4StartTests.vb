' Checks how UPS4 starts, in two ways. The runs through Sub Main copy the built UPS4 into a fresh
' temp folder and may add a "Default" connection string to the copy's config. They then launch the
' copy under mono, answer its windows with xdotool by title regex, wait for the process to end and
' delete the folder. The remaining tests build the forms inside the test process and set the
' shared con, Benutzer and Universal4.Database.DB themselves. xUnit creates the class anew for
' every test, so the constructor's clean-then-seed and Dispose's cleanup give each test employee
' 1101 and company 711 from a known state.
Imports System.Configuration
Imports System.IO
Imports System.Xml.Linq
Imports Obvoza.Data
Imports UPS4
Imports ValbeRix
Imports Xunit

''' <summary>
''' Start von UPS4 (011_UPS4) auf dem Datenbank-Stand-in. Die Läufe durch Sub Main starten UPS4.exe als
''' eigenen Prozess (eine Kopie mit eigener .config in einem Temp-Ordner) und bedienen seine Fenster mit
''' xdotool; die Lizenzprüfung weist dort ab. Was hinter der Prüfung liegt, testen die übrigen Tests im
''' Prozess: sie setzen con und Benutzer selbst. Mitarbeiter 1101 und Firma 711 gehören diesen Tests.
''' </summary>
Public Class UPS4StartTests
    Implements IDisposable

    ''' <summary>
    ''' Only the /BID run and the in-process frmMain test use this constant; the SQL strings in the
    ''' constructor, Aufräumen and Plätze repeat 1101 literally, so changing it means changing them
    ''' too.
    ''' </summary>
    Private Const BenutzerId As Integer = 1101

    Public Sub New()
        DatenbankStarten()
        ' con is not a member of this class: Ausführen and Plätze run on it, and the database
        ' dialog test shows the dialog replacing it, which is why that test rebuilds it from
        ' "Default" afterwards.
        con = DataProvider.GetFromConfiguration("Default")
        ' Cleaning before seeding removes rows an interrupted earlier run left behind, so the two
        ' inserts below do not meet existing rows for 1101 or 711.
        Aufräumen()
        ' The password stored here is the one the login run types into the login dialog.
        Ausführen("INSERT INTO [Mitarbeiter] ([ID], [Name], [Kennwort], [EMail]) VALUES (1101, 'ZZZZ Start', 'geheim', 'start@example.org')")
        Ausführen("INSERT INTO [Firmenstamm] ([Nummer], [Name], [Pfad]) VALUES ('711', 'Testfirma Start', '/daten/711')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Aufräumen()
    End Sub

    Private Sub Aufräumen()
        Ausführen("DELETE FROM [Mitarbeiter] WHERE [ID] = 1101")
        Ausführen("DELETE FROM [Firmenstamm] WHERE [Nummer] = '711'")
        ' The frmMain test seats 1101 in this table and expects closing to remove the row; this
        ' delete also covers a run that fails before that point.
        Ausführen("DELETE FROM [Module_Mitarbeiter] WHERE [MitarbeiterID] = 1101")
        ' Unlike the other deletes this empties the whole table, so LadeAbsender finds exactly the
        ' one address its test inserts.
        Ausführen("DELETE FROM [Firmenadresse]")
    End Sub

    Private Shared Sub Ausführen(sql As String)
        ' The statement is literal SQL without parameters, executed on the shared con.
        con.ExecCmd(con.GetCommand(sql))
    End Sub

    ''' <summary>Belegte Plätze des Mitarbeiters 1101 im UPS-Modul.</summary>
    Private Shared Function Plätze() As Integer
        ' COUNT(*) comes back as an Object and CInt turns it into the row count; 0 means 1101
        ' holds no row with PID 22.
        Return CInt(con.ExecScalar(con.GetCommand("SELECT COUNT(*) FROM [Module_Mitarbeiter] WHERE [MitarbeiterID] = 1101 AND [PID] = 22")))
    End Function

#Region "Läufe durch Sub Main (eigener Prozess)"
    ''' <summary>
    ''' Kopiert UPS4 mit seiner .config in einen Temp-Ordner; "Default" wird gesetzt, wenn angegeben.
    ''' </summary>
    Private Shared Function Programmkopie(Optional verbindung As String = Nothing) As String
        Dim basis As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        ' Walks four levels up from the test output folder and reuses its last two folder names,
        ' so the copy comes from the matching UPS4 build; for a base directory R/t/bin/Debug/x the
        ' source is R/011_UPS4/src/bin/Debug/x.
        Dim quelle As String = Path.Combine(basis.Parent.Parent.Parent.Parent.FullName, "011_UPS4", "src", "bin", basis.Parent.Name, basis.Name)
        ' The GUID in "N" format (32 hex digits, no hyphens) gives each copy its own folder, so
        ' the two cases of one test and repeated runs never share files.
        Dim ziel As String = Path.Combine(Path.GetTempPath, "ups4start-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(ziel)
        ' Copies only the files directly in the build folder; subfolders are not copied.
        For Each datei As String In Directory.GetFiles(quelle)
            File.Copy(datei, Path.Combine(ziel, Path.GetFileName(datei)))
        Next
        ' Without a connection string the copied config stays as built, which is the case without
        ' "Default" that the first start test needs.
        If verbindung IsNot Nothing Then
            Dim config As XDocument = XDocument.Load(Path.Combine(ziel, "UPS4.exe.config"))
            ' Element returns Nothing when the config has no connectionStrings element, and this
            ' line then throws; the new entry uses the SQL Anywhere provider name.
            config.Root.Element("connectionStrings").Add(New XElement("add", New XAttribute("name", "Default"),
                New XAttribute("providerName", "iAnywhere.Data.SQLAnywhere"), New XAttribute("connectionString", verbindung)))
            ' der Datenquellenname WWS zeigt wie bei den Tests auf deren Datenbank
            config.Root.Element("appSettings").Element("add").@value = ConfigurationManager.AppSettings("SQLAnywhere.DSN.WWS")
            config.Save(Path.Combine(ziel, "UPS4.exe.config"))
        End If
        Return ziel
    End Function

    Private Shared Function Starten(ordner As String, Optional argumente As String = "") As Process
        ' The working directory is the copy, so mono loads UPS4.exe and its edited config from
        ' there; UseShellExecute must be False for the environment variable below to reach the
        ' process.
        Dim info As New ProcessStartInfo("mono", "UPS4.exe " & argumente) With {.WorkingDirectory = ordner, .UseShellExecute = False}
        ' MONO_IOMAP=all lets mono resolve file paths regardless of letter case and of backslashes
        ' versus slashes.
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        Return Process.Start(info)
    End Function

    ''' <summary>xdotool mit Zeitlimit; gibt die Fenster-IDs (oder die Ausgabe) zurück.</summary>
    Private Shared Function Xdotool(argumente As String) As String
        ' The timeout command ends any xdotool call after 60 seconds, so a hanging search cannot
        ' stall the test; standard output is redirected to read the window IDs.
        Dim info As New ProcessStartInfo("timeout", "60 xdotool " & argumente) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using p As Process = Process.Start(info)
            ' Reading all output before WaitForExit keeps a full output pipe from blocking the
            ' child while the test waits on it.
            Dim ausgabe As String = p.StandardOutput.ReadToEnd
            p.WaitForExit()
            ' Trim drops the trailing newline, so an empty result means no window matched.
            Return ausgabe.Trim
        End Using
    End Function

    ''' <summary>Wartet auf das Fenster mit dem Titel und drückt dort die Tasten vorher, tippt die Eingabe und drückt die Taste.</summary>
    Private Shared Sub Eingeben(titel As String, text As String, taste As String, Optional vorher As String = Nothing)
        ' ohne --sync: xdotool bricht ab, wenn während der Suche ein Fenster verschwindet
        Dim fenster As String = ""
        ' Polls every half second for up to 60 seconds; because each search may itself run up to
        ' the xdotool timeout, the loop can last somewhat longer.
        Dim ende As Date = Now.AddSeconds(60)
        Do While fenster = "" AndAlso Now < ende
            Threading.Thread.Sleep(500)
            ' xdotool treats the title as a regular expression, which is why callers anchor it
            ' with ^ and $; --limit 1 keeps the result to one ID.
            fenster = Xdotool("search --onlyvisible --limit 1 --name """ & titel & """")
        Loop
        Assert.False(fenster = "", "kein Fenster " & titel)
        Threading.Thread.Sleep(1500)
        Xdotool("windowfocus " & fenster)
        ' Order per window: the optional keys in vorher, then the typed text, then the final key;
        ' the login run uses vorher to move through the list to the password field.
        If vorher IsNot Nothing Then Xdotool("key " & vorher)
        ' An empty text skips typing; --delay 50 spaces the characters 50 ms apart.
        If text <> "" Then Xdotool("type --delay 50 " & text)
        Xdotool("key " & taste)
    End Sub

    Private Shared Sub Beendet(programm As Process)
        ' Waits at most 30 seconds for UPS4 to exit after the last key, then releases the Process
        ' object.
        Assert.True(programm.WaitForExit(30000), "UPS4 läuft noch")
        programm.Dispose()
    End Sub

    <Fact>
    Public Sub Ohne_oder_mit_gestörter_Verbindung_Default_öffnet_der_Start_frmDBsetup()
        ' Two cases that must both end in the database connect dialog: a copy with no "Default"
        ' entry and one whose "Default" has a wrong password; after Escape the program must exit.
        For Each verbindung As String In {Nothing, "DataSourceName=WWS; Charset=UTF8;Integrated=No; User Id=ups4; Password=falsch"}
            Dim ordner As String = Programmkopie(verbindung)
            Dim programm As Process = Starten(ordner)
            Eingeben("^Datenbank - Verbinden$", "", "Escape")
            Beendet(programm)
            Directory.Delete(ordner, True)
        Next
    End Sub

    <Fact>
    Public Sub Nach_der_Anmeldung_weist_die_Lizenzprüfung_mit_frmNoLizenz_ab_und_das_Programm_endet()
        Dim ordner As String = Programmkopie("DataSourceName=WWS; Charset=UTF8;Integrated=No; User Id=ups4; Password=ups4")
        ' Anmeldedialog: der letzte Benutzer der Liste (1101, "ZZZZ Start") mit seinem Passwort
        Dim programm As Process = Starten(ordner)
        Eingeben("^Benutzer anmelden$", "geheim", "Return", "shift+Tab End Tab")
        ' After a successful login the licence check opens the "Keine Lizenz" window; Escape
        ' closes it and UPS4 must end.
        Eingeben("^Keine Lizenz$", "", "Escape")
        Beendet(programm)

        ' /BID überspringt die Anmeldung
        programm = Starten(ordner, "/BID=" & BenutzerId)
        Eingeben("^Keine Lizenz$", "", "Escape")
        ' A search without --limit that returns nothing shows that no login window opened.
        Assert.Equal("", Xdotool("search --onlyvisible --name ""^Benutzer anmelden$"""))
        Beendet(programm)
        ' After both refused starts employee 1101 holds no PID 22 row, so a rejected start leaves
        ' no seat behind.
        Assert.Equal(0, Plätze())
        Directory.Delete(ordner, True)
    End Sub
#End Region

#Region "Dialog Datenbank"
    <Fact>
    Public Sub frmDBsetup_speichert_Default_verbindet_und_weist_ein_falsches_Kennwort_ab()
        ' The dialog writes the "Default" connection into the test host's own config file, so its
        ' exact bytes are saved here and written back in Finally.
        Dim datei As String = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None).FilePath
        Dim gesichert As Byte() = File.ReadAllBytes(datei)
        Try
            ' Clearing con lets the asserts below prove that the dialog assigned a new connection.
            con = Nothing
            Dim meldung As String = Nothing, offen As Boolean
            Using f As New frmDBsetup With {.Start = True}
                ' The handler is set up before the ShowDialog below opens the form, and then
                ' drives the open dialog.
                BeiDialog(Of frmDBsetup)(
                    Sub(d)
                        ' wie der Benutzer: ins Feld tippen, das Feld verlassen, Verbinden
                        Dim Kennwort As Control = d.Controls.Find("txtPassword", True).First
                        ' Moving focus to cmdOK before the click makes the password field lose
                        ' focus first, as a user's click would.
                        Dim Tippen = Sub(text As String)
                                         Kennwort.Focus()
                                         Kennwort.Text = text
                                         d.cmdOK.Focus()
                                         d.cmdOK.PerformClick()
                                     End Sub
                        ' The failed connection attempt shows a message box; this handler keeps
                        ' its text and closes it so the dialog carries on.
                        BeiMeldung(Sub(m, text)
                                       meldung = text
                                       m.Close()
                                   End Sub)
                        Tippen("falsch")
                        ' Read between the two attempts: after the wrong password the dialog must
                        ' still be visible.
                        offen = d.Visible
                        Tippen("ups4")
                    End Sub)
                Assert.Equal(DialogResult.OK, f.ShowDialog())
            End Using
            Assert.Contains("Access denied", meldung)
            Assert.True(offen)
            Assert.Equal(DataProvider.ConnectionType.Sybase, con.DatabaseType)
            ' EndsWith checks only the credentials part of the string the dialog saved.
            Assert.EndsWith("User Id=ups4; Password=ups4", ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None).ConnectionStrings.ConnectionStrings("Default").ConnectionString)
        Finally
            File.WriteAllBytes(datei, gesichert)
            ' con is rebuilt from the restored config so later tests and Dispose work on the
            ' original connection.
            con = DataProvider.GetFromConfiguration("Default")
        End Try
    End Sub
#End Region

#Region "Hinter der Lizenzprüfung"
    <Fact>
    Public Sub frmMain_öffnet_mit_seinem_Menü_und_gibt_beim_Schließen_den_Platz_im_Modul_frei()
        ' Setting Benutzer directly replaces the login that the Sub Main runs go through.
        Benutzer = New cBenutzer(BenutzerId, "ZZZZ Start", "start@example.org", "", "", "")
        ' Universal4.Database.DB gets the Connection of a command built on a clone of con.
        Universal4.Database.DB = CType(con.Clone, DataProvider).GetCommand.Connection
        ' Seats 1101 in PID 22 as a passed licence check would, so closing the main form has a row
        ' to free.
        Ausführen("INSERT INTO [Module_Mitarbeiter] ([MitarbeiterID], [PID], [Ersatz2]) VALUES (1101, 22, 1)")
        ' Starts as True so the assert after the menu click passes only if the handler ran and saw
        ' Start False.
        Dim start As Boolean = True
        Using f As New frmMain
            f.Show()
            Assert.True(f.IsMdiContainer)
            Assert.Equal("UPS-Versand", f.Text)
            Assert.Equal({"Datei", "Fenster"}, f.mnuMain.Items.Cast(Of ToolStripItem).Select(Function(i) i.Text))
            Assert.Equal({"Sendung", "Einstellungen", "Beenden"}, f.mnuFile.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text))
            Assert.Equal({"Datenbank", "Programm", "Benutzer"}, f.mnuFileSettings.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text))
            ' With mnuWindow as MdiWindowListItem, the "Fenster" menu lists the open MDI children.
            Assert.Same(f.mnuWindow, f.mnuMain.MdiWindowListItem)

            f.mnuFileShipment.PerformClick()
            Assert.IsType(Of frmShipment)(Assert.Single(f.MdiChildren))

            BeiDialog(Of frmDBsetup)(Sub(d)
                                         start = d.Start
                                         d.cmdCancel.PerformClick()
                                     End Sub)
            ' Opened from the menu, the dialog carries Start False, unlike the start-up use with
            ' Start True.
            f.mnuFileSettingsDatabase.PerformClick()
            Assert.False(start)

            Assert.Equal(1, Plätze())
            ' Beenden must delete the seat row, dropping the count from 1 to 0.
            f.mnuFileClose.PerformClick()
            Assert.Equal(0, Plätze())
        End Using
    End Sub

    <Fact>
    Public Sub LadeAbsender_liest_die_Firmenadresse()
        ' Name1 and Name2 are joined with one space, umlauts become uppercase two-letter forms and
        ' ß becomes SS: 'Müller' plus 'Söhne' gives "MUEller SOEhne" and 'Hauptstraße 1' gives
        ' "HauptstraSSe 1"; the other fields pass through unchanged.
        Ausführen("INSERT INTO [Firmenadresse] ([Name1], [Name2], [Straße], [Land], [Postleitzahl], [Ort], [EU_Nummer]) VALUES ('Müller', 'Söhne', 'Hauptstraße 1', 'DE', '10115', 'Berlin', 'DE123456789')")
        LadeAbsender()
        Assert.Equal({"MUEller SOEhne", "HauptstraSSe 1", "DE", "10115", "Berlin", "DE123456789"},
                     {UPS.Absender.Name, UPS.Absender.Straße, UPS.Absender.Land, UPS.Absender.Postleitzahl, UPS.Absender.Ort, UPS.Absender.UstId})
    End Sub

    <Fact>
    Public Sub Die_Länderliste_hat_ihre_244_Namen()
        ' Counts distinct non-empty descriptions, so duplicates count once and entries without a
        ' description are left out; the dictionary itself may hold more entries.
        Assert.Equal(244, Countries.Values.Select(Function(c) c.Description).Where(Function(d) Not String.IsNullOrEmpty(d)).Distinct.Count)
        Assert.Equal("Deutschland", Countries("DE").Description)
    End Sub
#End Region

End Class
