' Exercises Universal4's helpers without a database connection: the NIN converters, INI reading
' and writing, the error log, codepage reading, OleDb parameter lists, DBS calls on a missing
' connection, file name cleanup and the InputBox. Each test creates the files it needs and deletes
' them. The INI test writes the standard INI next to the test executable and removes it in
' Finally. For the InputBox, a BeiDialog handler is set up before each Show and answers the dialog
' that Show opens.
Imports System.IO
Imports System.Data.OleDb
Imports Universal4.Database
Imports Universal4.FileIO
Imports Xunit

Public Class Universal4Tests

    ''' <summary>
    ''' Modul = 19 lets the test check that NINI returns an enum's underlying value.
    ''' </summary>
    Private Enum Programm
        Modul = 19
    End Enum

    <Fact>
    Public Sub NIN_Hilfen_bei_DBNull_Nothing_und_Werten()
        Assert.Equal("", NINS(DBNull.Value))
        ' The calls show the argument pattern: value, result for Nothing or DBNull, result when
        ' conversion fails; NINI("abc", 0, -1) gives -1 and NINI(DBNull.Value, 120, 0) gives 120.
        Assert.Equal("leer", NINS(Nothing, "leer", "fehler"))
        Assert.Equal("12", NINS(12))
        Assert.Equal(120, NINI(DBNull.Value, 120, 0))
        Assert.Equal(7, NINI("07"))
        Assert.Equal(19, NINI(Programm.Modul))
        Assert.Equal(-1, NINI("abc", 0, -1))
        ' The comma is read as the decimal separator, so "2,5" gives 2.5.
        Assert.Equal(2.5, NIND("2,5"))
        Assert.Equal(0.0, NIND(DBNull.Value))
        Assert.True(NINB(DBNull.Value, True))
        Assert.True(NINB(1))
        Assert.False(NINB("False", True))
        ' An empty string counts like a missing value and returns the default True.
        Assert.True(NINB("", True))
        ' Dates are read as day.month.year.
        Assert.Equal(New Date(2024, 12, 25), NINT("25.12.2024"))
        Assert.Equal(Nothing, NINT("kein Datum", Nothing, 0))
        Assert.Equal(New Date(2000, 1, 1), NINT(DBNull.Value, New Date(2000, 1, 1)))
    End Sub

    <Fact>
    Public Sub INI_lesen_und_schreiben_mit_Sektionen_und_Vorgaben()
        Dim datei As String = Path.GetTempFileName
        File.WriteAllLines(datei, {"[Vorgabe]", "Firmenname = Muster GmbH ", ";Paketbezeichnung=alt", "[WorldShip]", "XMLpfad=/tmp/xml"})
        ' Key lookup ignores case and the value is trimmed: "Firmenname = Muster GmbH " yields
        ' "Muster GmbH".
        Assert.Equal("Muster GmbH", INIRead(datei, "Vorgabe", "firmenname"))
        ' The key appears only in a line starting with ";", so it is not read and the default ""
        ' comes back.
        Assert.Equal("", INIRead(datei, "Vorgabe", "Paketbezeichnung", "", TextEncodings.Default, True, False))
        ' A key is looked up only in its own section: XMLpfad sits under [WorldShip], so [Vorgabe]
        ' returns the default.
        Assert.Equal("XML", INIRead(datei, "Vorgabe", "XMLpfad", "XML"))
        Assert.Equal("/tmp/xml", INIRead(datei, "WorldShip", "XMLpfad", "XML"))
        ' A missing file also yields the default instead of an error.
        Assert.Equal("fehlt", INIRead(datei & ".fehlt", "Vorgabe", "Firmenname", "fehlt"))
        File.Delete(datei)

        ' Die Standard-INI liegt neben dem Programm und heißt wie es
        Dim standard As String = Path.ChangeExtension(Application.ExecutablePath, ".ini")
        File.WriteAllLines(standard, {"[Connection]", "WinAuth=True", "", "[Andere]", "AutoConnect=1"})
        Try
            INISWrite("Connection", "AutoConnect", False)
            INISWrite("Connection", "WinAuth", False)
            INISWrite("Neu", "Wert", 5)
            Assert.False(NINB(INISRead("Connection", "WinAuth", True, , True, False)))
            Assert.Equal("False", INISRead("Connection", "AutoConnect"))
            Assert.Equal("1", INISRead("Andere", "AutoConnect"))
            Assert.Equal("5", INISRead("Neu", "Wert"))
            Assert.Equal("x", INISRead("Neu", "Fehlt", "x"))
            ' Writes work as follows: an existing key is replaced in place, and a new key goes
            ' after the last key of its section, before the blank line. A new section is appended
            ' at the end, and False and 5 are written as "False" and "5". The AutoConnect in
            ' [Andere] stays untouched.
            Assert.Equal({"[Connection]", "WinAuth=False", "AutoConnect=False", "", "[Andere]", "AutoConnect=1", "[Neu]", "Wert=5"}, File.ReadAllLines(standard))
        Finally
            ' The file sits next to the test executable, so it is removed even when an assert
            ' fails.
            File.Delete(standard)
        End Try
    End Sub

    <Fact>
    Public Sub WriteErrorLog_schreibt_und_wirft_nie()
        Dim datei As String = Path.GetTempFileName
        ' The fifth argument decides between appending and starting anew: two calls with False
        ' keep both entries, the later call with True removes the first.
        WriteErrorLog(New InvalidOperationException("erster Fehler"), "SELECT 1", True, datei, False)
        WriteErrorLog(New ArgumentException("zweiter Fehler"), Nothing, False, datei, False)
        Dim inhalt As String = File.ReadAllText(datei)
        Assert.Contains("erster Fehler", inhalt)
        Assert.Contains("SELECT 1", inhalt)
        ' The full type name before the message is the form that Exception.ToString produces.
        Assert.Contains("System.ArgumentException: zweiter Fehler", inhalt)
        WriteErrorLog(New Exception("neu"), Nothing, True, datei, True)
        Assert.DoesNotContain("erster Fehler", File.ReadAllText(datei))
        File.Delete(datei)

        ' Kein Fehler aus dem Fehlerprotokoll: kein Fehlerobjekt, ein Ordner als Datei
        WriteErrorLog(Nothing)
        WriteErrorLog(New Exception("x"), Nothing, True, Path.GetTempPath, False)
        WriteErrorLog("Meldung", "Herkunft")
    End Sub

    <Fact>
    Public Sub FileRead_mit_Codepage_1252()
        Dim datei As String = Path.GetTempFileName
        File.WriteAllBytes(datei, {&H43, &H6F, &H64, &H65, &H20, &HE4, &HF6, &HFC, &HDF, &H80})
        Assert.Equal("Code äöüß€", FileRead(datei, 0, TextEncodings.Windows_Western_CodePage_1252, True))
        ' The second argument is a start offset: from 5 the result is the asserted text without
        ' its first five characters.
        Assert.Equal("äöüß€", FileRead(datei, 5, TextEncodings.Windows_Western_CodePage_1252, True))
        File.Delete(datei)
        ' A file that no longer exists gives "" rather than an exception.
        Assert.Equal("", FileRead(datei, 0, TextEncodings.Windows_Western_CodePage_1252, True))
    End Sub

    <Fact>
    Public Sub DBParameter_baut_Spalten_Werte_und_SET_Liste()
        Dim liste As New ArrayList
        DBSParameterAdd(liste, "Code", "Feld1", OleDbType.VarChar, 255, False)
        DBSParameterAdd(liste, Nothing, "Feld2", OleDbType.VarChar, 255, False)
        DBSParameterAdd(liste, 19, "FeldPID", OleDbType.Integer, 0, False)
        With DBParameter(liste)
            ' Column names are joined with ", ", values become positional "?" markers as OleDb
            ' uses, and SetList pairs each column with its marker for an UPDATE.
            Assert.Equal("Feld1, Feld2, FeldPID", .ParameterList)
            Assert.Equal("?,?,?", .ValueList)
            Assert.Equal("SET Feld1=?, Feld2=?, FeldPID=?", .SetList)
        End With
        Dim parameter As IDataParameter = CType(liste(2), IDataParameter)
        ' Entries keep the order they were added in, so index 2 is FeldPID, typed Int32 from
        ' OleDbType.Integer.
        Assert.Equal(DbType.Int32, parameter.DbType)
        Assert.Equal(Of Object)(19, parameter.Value)
        ' A Nothing value is stored as DBNull.Value.
        Assert.Equal(DBNull.Value, CType(liste(1), IDataParameter).Value)
    End Sub

    <Fact>
    Public Sub DBS_Aufrufe_ohne_Verbindung_melden_Fehler()
        ' Ohne DBSConnect (z.B. Sybase in UPS4) scheitern die Aufrufe still: Tabelle Nothing, Ergebnis False
        Dim tabelle As New DataTable
        Assert.False(DBRead(Nothing, tabelle, "SELECT 1"))
        ' tabelle is passed by reference: DBRead replaced the caller's new DataTable with Nothing.
        Assert.Null(tabelle)
        Assert.False(DBExecute(Nothing, "DELETE FROM X"))
        Assert.Equal(EnumConnectionType.keine, DBConnect(Nothing, "/gibt/es/nicht.mdb"))
        ' Date formats per connection type: SQL gives a quoted 'yyyyMMdd HH:mm:ss' string, Access
        ' a #MM/dd/yyyy HH:mm:ss# literal, as traced here for 25 December 2024, 13:05:09.
        Assert.Equal("'20241225 13:05:09'", DBDate(New Date(2024, 12, 25, 13, 5, 9), EnumConnectionType.SQL, 0))
        Assert.Equal("#12/25/2024 13:05:09#", DBDate(New Date(2024, 12, 25, 13, 5, 9), EnumConnectionType.Access))
        Assert.True(IsFrameWorkInstalled(4))
    End Sub

    <Fact>
    Public Sub GenerateFileName_lässt_nur_zulässige_Zeichen()
        ' Leading and trailing spaces and the trailing dot are trimmed, and '/', '?' and '*' are
        ' dropped; letters including ä, digits, '_', '-' and the inner space stay.
        Assert.Equal("Mein Layout_1-ä", GenerateFileName(" Mein Layout/_1-ä?*. ", False, False, False))
    End Sub

    <Fact>
    Public Sub InputBox_gibt_Eingabe_oder_bei_Abbrechen_leer_zurück()
        BeiDialog(Of Form)(Sub(f)
                               f.Controls.OfType(Of TextBox).First.Text = "Neues Layout"
                               ' Clicking the AcceptButton returns the typed text, not the default
                               ' "Vorgabe".
                               f.AcceptButton.PerformClick()
                           End Sub)
        Assert.Equal("Neues Layout", Universal4.InputBox.Show("Name?", "Layout speichern", "Vorgabe", Universal4.InputBox.InputBoxIcon.Asterisk, ContentAlignment.MiddleCenter, Nothing, Universal4.InputBox.Colors.Black, Nothing, Nothing, Nothing, 400, 300, 0, ChrW(0)))
        ' Cancel returns "", not the default.
        BeiDialog(Of Form)(Sub(f) f.CancelButton.PerformClick())
        Assert.Equal("", Universal4.InputBox.Show("Name?", "Layout speichern", "Vorgabe", Universal4.InputBox.InputBoxIcon.Asterisk, ContentAlignment.MiddleCenter, Nothing, Universal4.InputBox.Colors.Black, Nothing, Nothing, Nothing, 400, 300, 0, ChrW(0)))
    End Sub

End Class
