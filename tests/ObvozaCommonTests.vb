' Drives the Obvoza common dialogs and data classes through a DataProvider built from the
' "Default" connection string. The constructor first removes leftovers with Aufräumen and then
' inserts one company and two staff members, one with a plain password and one already encrypted;
' Dispose removes them again. The dialog facts show a form modally and operate it from a BeiDialog
' timer, finding controls by name. The assertions after ShowDialog check values captured inside
' those callbacks.
Imports System.Data.Common
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports Obvoza.Common
Imports Obvoza.Data
Imports Xunit

''' <summary>
''' Anmeldung, Mitarbeitersuche, Standardkonten und Benutzerdaten (004_ObvozaCommon) auf dem
''' Datenbank-Stand-in. Die Tests legen eigene Zeilen an (Firma 701, Mitarbeiter 7001/7002) und
''' entfernen sie wieder.
''' </summary>
Public Class ObvozaCommonTests
    Implements IDisposable

    Private ReadOnly con As DataProvider

    Public Sub New()
        DatenbankStarten()
        con = DataProvider.GetFromConfiguration("Default")
        Aufräumen()
        ' 7002 speichert das Passwort so, wie UserLogIn es verschlüsselt: "§" und jedes Zeichen um 128 verschoben
        Dim verschlüsselt As String = ChrW(167) & String.Concat("anders".Select(Function(c) Chr(Asc(c) + 128)))
        Ausführen("INSERT INTO [Firmenstamm] ([Nummer], [Name], [Pfad]) VALUES ('701', 'Testfirma Obvoza', '/daten/701')")
        ' Durchwahl and Fax hold the text '-12' and '-99', which UserData is expected to return
        ' unchanged.
        Ausführen("INSERT INTO [Mitarbeiter] ([ID], [Name], [Name_1], [Kennwort], [EMail], [Durchwahl], [Fax], [Ersatz1]) VALUES (7001, 'Obvoza Anna', 'Anna', @Kennwort, 'anna@example.org', '-12', '-99', 'BB')", "geheim")
        ' The encrypted value goes in as a parameter, so its shifted characters reach the database
        ' without being placed in the SQL text.
        Ausführen("INSERT INTO [Mitarbeiter] ([ID], [Name], [Kennwort]) VALUES (7002, 'Obvoza Bernd', @Kennwort)", verschlüsselt)
        Ausführen("INSERT INTO [Mitarbeiter1] ([ID], [U1D], [U2D], [U1E], [U2E], [U1F], [U2F]) VALUES (7001, 'Mit freundlichen Grüßen', 'Anna', 'Kind regards', 'Anna E', 'Cordialement', 'Anna F')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Aufräumen()
    End Sub

    ''' <summary>
    ''' Each delete names only the test keys, so other rows stay untouched; cost centre K701 covers
    ''' the row inserted by the accounts fact.
    ''' </summary>
    Private Sub Aufräumen()
        Ausführen("DELETE FROM [Firmenstamm] WHERE [Nummer] = '701'")
        Ausführen("DELETE FROM [Mitarbeiter] WHERE [ID] IN (7001, 7002)")
        Ausführen("DELETE FROM [Mitarbeiter1] WHERE [ID] = 7001")
        Ausführen("DELETE FROM [Standardkonten] WHERE [Kostenstelle] = 'K701'")
    End Sub

    Private Sub Ausführen(sql As String, Optional kennwort As String = Nothing)
        Dim cmd As DbCommand = con.GetCommand(sql)
        If kennwort IsNot Nothing Then con.AddParameter(cmd, DbType.String, "@Kennwort", 50, kennwort)
        con.ExecCmd(cmd)
    End Sub

    ''' <summary>
    ''' Find searches nested containers; indexing the result throws when no control has the name,
    ''' and DirectCast throws when the control is not a T.
    ''' </summary>
    Private Shared Function Steuerelement(Of T As Control)(f As Form, name As String) As T
        Return DirectCast(f.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>Wählt den Benutzer, gibt das Passwort ein und drückt Anmelden.</summary>
    Private Shared Sub Anmelden(f As UserLogIn, userId As Integer, passwort As String)
        Dim liste As ListBox = Steuerelement(Of ListBox)(f, "lstUser")
        ' The list items carry the user ID in ImageIndex, which is how a user is picked by ID
        ' here.
        liste.SelectedItem = liste.Items.Cast(Of ImageListBoxItem).First(Function(i) i.ImageIndex = userId)
        Steuerelement(Of Control)(f, "txtPassword").Text = passwort
        Steuerelement(Of Button)(f, "cmdLogIn").PerformClick()
    End Sub

    <Fact>
    Public Sub UserLogIn_prüft_das_Passwort_und_meldet_den_Benutzer_an()
        Dim angemeldet As Integer = -1, meldung As String = Nothing, offen As Boolean, benutzer As String() = Nothing
        Using f As New UserLogIn(con)
            AddHandler f.UserLoginSelected, Sub(s, e) angemeldet = e.UserId
            ' The callback runs once the login form is visible, and it arms the message-box
            ' handler before the wrong password so that the error box gets answered.
            BeiDialog(Of UserLogIn)(
                Sub(d)
                    Dim firmen As ComboBox = Steuerelement(Of ComboBox)(d, "cmbCompany")
                    firmen.SelectedItem = firmen.Items.Cast(Of ImageComboBoxItem).First(Function(i) i.Description = "Testfirma Obvoza")
                    benutzer = Steuerelement(Of ListBox)(d, "lstUser").Items.Cast(Of Object).Select(Function(i) i.ToString).ToArray
                    ' falsches Passwort: Fehlermeldung bestätigen, der Dialog bleibt offen
                    BeiDialog(Of Boxes4.ExtMessageBox)(Sub(m)
                                                           meldung = Steuerelement(Of Label)(m, "Message").Text
                                                           Steuerelement(Of Button)(m, "btnRight").PerformClick()
                                                       End Sub)
                    ' The first attempt gives 7002 the plain password of 7001, which must fail and
                    ' leave the form visible; the second, with the right password, closes it with
                    ' OK.
                    Anmelden(d, 7002, "geheim")
                    offen = d.Visible
                    Anmelden(d, 7002, "anders")
                End Sub)
            Assert.Equal(DialogResult.OK, f.ShowDialog())
            Assert.Contains("Obvoza Anna", benutzer)
            Assert.Equal("Das Passwort ist falsch. Bitte versuchen Sie es noch einmal.", meldung)
            Assert.True(offen)
            Assert.Equal(7002, angemeldet)
            Assert.Equal(7002, f.SelectedUserId)
            ' A successful login also initialises FirmData with the chosen company's path.
            Assert.Equal("/daten/701", FirmData.Pfad)
        End Using

        ' Klartext-Passwort
        Using f As New UserLogIn(con)
            ' The stored unencrypted password is accepted exactly as typed.
            BeiDialog(Of UserLogIn)(Sub(d) Anmelden(d, 7001, "geheim"))
            Assert.Equal(DialogResult.OK, f.ShowDialog())
            Assert.Equal(7001, f.SelectedUserId)
        End Using

        ' An unknown company number throws ObvozaException.
        Assert.Throws(Of ObvozaException)(Sub() FirmData.Init(con, "999"))
    End Sub

    <Fact>
    Public Sub WWSUserSearch_liefert_den_gewählten_Mitarbeiter_und_sein_Layout()
        Dim gewählt As Integer = -1, wiederhergestellt As Boolean
        Using f As New WWSUserSearch(con)
            AddHandler f.UserSelected, Sub(s, e) gewählt = e.UserID
            BeiDialog(Of WWSUserSearch)(
                Sub(d)
                    Dim ansicht As GridView = DirectCast(Steuerelement(Of GridControl)(d, "grOverView").MainView, GridView)
                    ' die Liste lädt im Hintergrund
                    Dim ende As Date = Now.AddSeconds(10)
                    ' Polls for up to ten seconds and pumps messages so the background load can
                    ' fill the grid; if it stays empty, First below throws.
                    Do While ansicht.RowCount = 0 AndAlso Now < ende
                        Application.DoEvents()
                    Loop
                    Dim zeile As Integer = Enumerable.Range(0, ansicht.RowCount).First(Function(h) CStr(ansicht.GetDataRow(h)("Name")) = "Obvoza Bernd")
                    ansicht.FocusedRowHandle = zeile
                    ' The layout string is taken before the width and visibility changes, so
                    ' restoring it must bring column 0 back and undo the width of 333.
                    Dim layout As String = d.SaveSettingsToString()
                    ansicht.Columns(1).Width = 333
                    ansicht.Columns(0).Visible = False
                    d.ResotreSettingsFromString(layout)
                    wiederhergestellt = ansicht.Columns(0).Visible AndAlso ansicht.Columns(1).Width <> 333
                    ' OK is expected to raise UserSelected with the ID of the focused row.
                    Steuerelement(Of Button)(d, "cmdOk").PerformClick()
                End Sub, 500)
            Assert.Equal(DialogResult.OK, f.ShowDialog())
            Assert.True(wiederhergestellt)
            Assert.Equal(7002, gewählt)
            Assert.Equal(7002, f.SelectedWWSUserId)
        End Using
    End Sub

    <Fact>
    Public Sub StandardAccounts_liest_die_Konten_mit_Vorgabe_000000()
        ' No value is inserted for EK_Ausland_nicht_EG, and that property is expected to read
        ' 000000.
        Ausführen("INSERT INTO [Standardkonten] ([Kostenstelle], [Kostenträger], [EK_Inland], [EK_Ausland_EG], [VK_Inland], [VK_Ausland_EG], [VK_Ausland_nicht_EG]) VALUES ('K701', 'T1', '3400', '3425', '8400', '8125', '8120')")
        Dim konten As New StandardAccounts(con)
        Assert.Equal({"K701", "T1", "3400", "3425", "000000", "8400", "8125", "8120"},
                     {konten.Kostenstelle, konten.Kostenträger, konten.EK_Innland, konten.EK_Ausland_EG, konten.EK_Ausland_nicht_EG, konten.VK_Innland, konten.VK_Ausland_EG, konten.VK_Ausland_nicht_EG})
        ' leere Tabelle: jedes Konto "000000"
        Aufräumen()
        Assert.Equal("000000", New StandardAccounts(con).VK_Ausland_EG)
    End Sub

    <Fact>
    Public Sub UserData_liest_Kontaktdaten_und_Unterschriften()
        Dim anna As New UserData(con, 7001)
        Assert.Equal({"Obvoza Anna", "Anna", "-12", "-99", "anna@example.org", "BB"}, {anna.UserName, anna.Name1, anna.DirectNo, anna.Fax, anna.Email, anna.BackUp1})
        ' An empty language gives the German signature, Englisch gives the E column, and Sign2
        ' reads the second signature of the given language.
        Assert.Equal({"Mit freundlichen Grüßen", "Kind regards", "Anna F"}, {anna(""), anna("Englisch"), anna.Sign2("Französisch")})
        ' ohne Zeile in Mitarbeiter1 bleiben die Unterschriften leer
        Dim bernd As New UserData(con, 7002)
        Assert.Equal({"Obvoza Bernd", ""}, {bernd.UserName, bernd("Englisch")})
    End Sub

End Class
