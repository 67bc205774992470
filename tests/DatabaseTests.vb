Imports System.Configuration
Imports System.Data.Common
Imports System.Data.OleDb
Imports Universal4.Database
Imports Xunit
Imports ZENTEDOR

''' <summary>
''' Datenbank-Jobs auf dem SQL-Anywhere-Stand-in (MariaDB, stubs/SQLAnywhere): die .config der Tests
''' verbindet "Default" über den Anbieter iAnywhere.Data.SQLAnywhere.
''' </summary>
Public Class DatabaseTests
    Implements IDisposable

    Public Sub New()
        DatenbankStarten()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        DB = Nothing
    End Sub

    ''' <summary>Eine neue, geschlossene Verbindung über den Anbieter und den String "Default".</summary>
    Private Shared Function Verbindung() As DbConnection
        Dim cs As ConnectionStringSettings = ConfigurationManager.ConnectionStrings("Default")
        Dim c As DbConnection = DbProviderFactories.GetFactory(cs.ProviderName).CreateConnection
        c.ConnectionString = cs.ConnectionString
        Return c
    End Function

    ''' <summary>Führt die SQL-Befehle nacheinander aus (Tabellen leeren und füllen).</summary>
    Private Shared Sub Vorbereiten(ParamArray sql() As String)
        Using c As DbConnection = Verbindung()
            c.Open()
            For Each s As String In sql
                Using cmd As DbCommand = c.CreateCommand
                    cmd.CommandText = s
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Universal4_DBS_Aufrufe_auf_der_Standardverbindung()
        Vorbereiten("DELETE FROM [GridLayoutStatus]")
        DB = Verbindung()
        Dim zeile As New ArrayList
        DBSParameterAdd(zeile, 7, "[UserID]", OleDbType.Integer, 0, False)
        DBSParameterAdd(zeile, "UPS4", "[ProgrammName]", OleDbType.VarChar, 255, False)
        DBSParameterAdd(zeile, "frmMain", "[FormularName]", OleDbType.VarChar, 255, False)
        Assert.True(DBSInsert("[GridLayoutStatus]", zeile, False, False))
        Dim werte As New ArrayList, bedingung As New ArrayList
        DBSParameterAdd(werte, 3, "[LastUsedLayoutID]", OleDbType.Integer, 0, False)
        DBSParameterAdd(bedingung, 7, "[UserID]", OleDbType.Integer, 0, False)
        Assert.True(DBSExecute("UPDATE [GridLayoutStatus] " & Universal4.Database.DBParameter(werte).SetList & " WHERE [UserID] = ?", werte, False, True, bedingung))

        Dim dt As DataTable = Nothing
        Assert.True(DBSRead(dt, "SELECT [ProgrammName], [LastUsedLayoutID] FROM [GridLayoutStatus] WHERE [FormularName] = 'frmMain'"))
        Assert.Equal("UPS4", dt.Rows(0)("ProgrammName"))
        Assert.Equal(3, dt.Rows(0)("LastUsedLayoutID"))
        Assert.True(DBSTableCheck("GridLayoutStatus", "GridContolName"))
        Assert.False(DBSTableCheck("GridLayoutStatus", "GridControlName"))
        Assert.False(DBSRead(dt, "SELECT * FROM [GibtEsNicht]"))
        Assert.Null(dt)
    End Sub

    <Fact>
    Public Sub ZENTEDOR_NewID_Rechte_und_Sprachen()
        Vorbereiten("DELETE FROM [Mitarbeiter]", "DELETE FROM [Mitarbeiter1]", "DELETE FROM [SpracheFelder]")
        DB = Verbindung()
        Assert.Equal(1, MyDatenbank.NewID("Mitarbeiter", "ID"))
        Assert.Equal(-1, MyDatenbank.NewID("GibtEsNicht", "ID"))

        Vorbereiten("INSERT INTO [Mitarbeiter] ([ID], [Name], [Adressenstamm]) VALUES (41, 'Erika', 'Löschen\nNEIN\nBearbeiten\nJA')",
                    "INSERT INTO [Mitarbeiter1] ([ID], [CRM]) VALUES (41, 'Prozesse löschen\nNEIN')",
                    "INSERT INTO [SpracheFelder] ([Sprache], [Progname], [Maskenname], [Feldname], [IndexWert], [SprachText], [Tooltip]) VALUES ('Englisch', 'UPS4', 'frmMain', 'lblName', '1', 'Name', 'NULL')")
        Assert.Equal(42, MyDatenbank.NewID("[Mitarbeiter]", "[ID]"))
        Assert.False(MyWWS.Rechte.Adressenstamm(41, MyWWS.Rechte.AdressenRechte.Löschen))
        Assert.True(MyWWS.Rechte.Adressenstamm(41, "Bearbeiten"))
        Assert.True(MyWWS.Rechte.Adressenstamm(41, "Suchen"))
        Assert.False(MyWWS.Rechte.CRM(41, "Prozesse löschen"))

        Dim text As String = "Benennung", tipp As String = "Tipp"
        Assert.True(MyWWS.Sprachen.Laden(text, tipp, "Englisch", "UPS4", "frmMain", "lblName", 1))
        Assert.Equal("Name", text)
        Assert.Equal("Tipp", tipp)
        Assert.False(MyWWS.Sprachen.Laden(text, tipp, "Englisch", "UPS4", "frmMain", "lblName", 2))
    End Sub

End Class
