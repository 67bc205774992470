' Runs database jobs of Universal4, ZENTEDOR and the Obvoza data layer against the connection
' string "Default" from the test configuration. The constructor makes sure the database is
' running. Each fact empties and fills its tables through Vorbereiten on a fresh connection, and
' Dispose clears the shared DB field and deletes the rows the facts insert. Facts that call the
' DBS and ZENTEDOR helpers first assign DB, while the DataProvider facts build their own provider
' from the configuration.
Imports System.Configuration
Imports System.Data.Common
Imports System.Data.OleDb
Imports Universal4.Database
Imports Xunit
Imports ZENTEDOR
Imports Obvoza.Data
Imports Obvoza.Data.iAnywhere
Imports Obvoza.Data.SQLServer

''' <summary>
''' Datenbank-Jobs auf dem SQL-Anywhere-Stand-in (MariaDB, stubs/SQLAnywhere): die .config der Tests
''' verbindet "Default" über den Anbieter iAnywhere.Data.SQLAnywhere.
''' </summary>
Public Class DatabaseTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for every fact, so this runs before each one; DatenbankStarten
    ''' returns at once after its first successful run.
    ''' </summary>
    Public Sub New()
        DatenbankStarten()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' DB is reset before the cleanup so that a connection assigned by one fact is not carried
        ' into the next.
        DB = Nothing
        ' The keys match exactly the rows the facts insert: IDs 1 to 4, 7 and 41 in Mitarbeiter,
        ' 41 in Mitarbeiter1, program UPS4 in SpracheFelder and user 7 in GridLayoutStatus.
        Vorbereiten("DELETE FROM [Mitarbeiter] WHERE [ID] IN (1, 2, 3, 4, 7, 41)", "DELETE FROM [Mitarbeiter1] WHERE [ID] = 41",
                    "DELETE FROM [SpracheFelder] WHERE [Progname] = 'UPS4'", "DELETE FROM [GridLayoutStatus] WHERE [UserID] = 7")
    End Sub

    ''' <summary>Eine neue, geschlossene Verbindung über den Anbieter und den String "Default".</summary>
    Private Shared Function Verbindung() As DbConnection
        ' The provider factory hands back an IDbConnection, and the cast lets callers work with
        ' DbCommand instead of IDbCommand.
        Return CType(StandInVerbindung(), DbConnection)
    End Function

    ''' <summary>Führt die SQL-Befehle nacheinander aus (Tabellen leeren und füllen).</summary>
    Private Shared Sub Vorbereiten(ParamArray sql() As String)
        ' Statements run in the given order on one connection, so a DELETE listed before an INSERT
        ' clears the table first; the first failing statement throws and the rest are skipped.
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
        ' Each call appends one value with its bracketed column name, OLE DB type and size (0 for
        ' integers), and the resulting list describes the single row for DBSInsert.
        DBSParameterAdd(zeile, 7, "[UserID]", OleDbType.Integer, 0, False)
        DBSParameterAdd(zeile, "UPS4", "[ProgrammName]", OleDbType.VarChar, 255, False)
        DBSParameterAdd(zeile, "frmMain", "[FormularName]", OleDbType.VarChar, 255, False)
        Assert.True(DBSInsert("[GridLayoutStatus]", zeile, False, False))
        Dim werte As New ArrayList, bedingung As New ArrayList
        DBSParameterAdd(werte, 3, "[LastUsedLayoutID]", OleDbType.Integer, 0, False)
        DBSParameterAdd(bedingung, 7, "[UserID]", OleDbType.Integer, 0, False)
        ' SetList builds the SET clause from werte, and the single ? in the WHERE clause takes the
        ' value 7 from bedingung; the read below expects LastUsedLayoutID 3.
        Assert.True(DBSExecute("UPDATE [GridLayoutStatus] " & Universal4.Database.DBParameter(werte).SetList & " WHERE [UserID] = ?", werte, False, True, bedingung))

        Dim dt As DataTable = Nothing
        Assert.True(DBSRead(dt, "SELECT [ProgrammName], [LastUsedLayoutID] FROM [GridLayoutStatus] WHERE [FormularName] = 'frmMain'"))
        Assert.Equal("UPS4", dt.Rows(0)("ProgrammName"))
        Assert.Equal(3, dt.Rows(0)("LastUsedLayoutID"))
        ' The check compares column names exactly: GridContolName exists in the table and
        ' GridControlName does not.
        Assert.True(DBSTableCheck("GridLayoutStatus", "GridContolName"))
        Assert.False(DBSTableCheck("GridLayoutStatus", "GridControlName"))
        ' A failing query returns False and sets dt to Nothing, replacing the table read above.
        Assert.False(DBSRead(dt, "SELECT * FROM [GibtEsNicht]"))
        Assert.Null(dt)
    End Sub

    <Fact>
    Public Sub ZENTEDOR_NewID_Rechte_und_Sprachen()
        Vorbereiten("DELETE FROM [Mitarbeiter]", "DELETE FROM [Mitarbeiter1]", "DELETE FROM [SpracheFelder]")
        DB = Verbindung()
        ' On an empty table NewID gives 1, and for a table that does not exist it gives -1 instead
        ' of throwing.
        Assert.Equal(1, MyDatenbank.NewID("Mitarbeiter", "ID"))
        Assert.Equal(-1, MyDatenbank.NewID("GibtEsNicht", "ID"))

        ' Rights are stored as text whose lines alternate between a right's name and JA or NEIN.
        Vorbereiten("INSERT INTO [Mitarbeiter] ([ID], [Name], [Adressenstamm]) VALUES (41, 'Erika', 'Löschen\nNEIN\nBearbeiten\nJA')",
                    "INSERT INTO [Mitarbeiter1] ([ID], [CRM]) VALUES (41, 'Prozesse löschen\nNEIN')",
                    "INSERT INTO [SpracheFelder] ([Sprache], [Progname], [Maskenname], [Feldname], [IndexWert], [SprachText], [Tooltip]) VALUES ('Englisch', 'UPS4', 'frmMain', 'lblName', '1', 'Name', 'NULL')")
        ' With ID 41 present the next ID is 42, and bracketed table and column names work as well
        ' as plain ones.
        Assert.Equal(42, MyDatenbank.NewID("[Mitarbeiter]", "[ID]"))
        ' Löschen is stored as NEIN and Bearbeiten as JA; Suchen is not listed at all yet is
        ' expected to be granted, so an absent entry counts as allowed.
        Assert.False(MyWWS.Rechte.Adressenstamm(41, MyWWS.Rechte.AdressenRechte.Löschen))
        Assert.True(MyWWS.Rechte.Adressenstamm(41, "Bearbeiten"))
        Assert.True(MyWWS.Rechte.Adressenstamm(41, "Suchen"))
        Assert.False(MyWWS.Rechte.CRM(41, "Prozesse löschen"))

        Dim text As String = "Benennung", tipp As String = "Tipp"
        ' Laden is expected to replace text with the stored SprachText but leave tipp as passed,
        ' since that row's Tooltip holds 'NULL'; IndexWert 2 has no row, so the second call
        ' returns False.
        Assert.True(MyWWS.Sprachen.Laden(text, tipp, "Englisch", "UPS4", "frmMain", "lblName", 1))
        Assert.Equal("Name", text)
        Assert.Equal("Tipp", tipp)
        Assert.False(MyWWS.Sprachen.Laden(text, tipp, "Englisch", "UPS4", "frmMain", "lblName", 2))
    End Sub

    ''' <summary>Eine Zeile für den AsyncLoader: liest Id und Name aus dem Leser.</summary>
    Public Class Benutzerzeile
        Implements IAsyncLoader
        Public Id As Integer, Name As String
        ''' <summary>
        ''' Columns are read by position, so a query must select the integer ID first and the name
        ''' second.
        ''' </summary>
        Public Sub Init(dr As DbDataReader) Implements IAsyncLoader.Init
            Id = dr.GetInt32(0)
            Name = dr.GetString(1)
        End Sub
    End Class

    <Fact>
    Public Sub DataProvider_aus_der_Konfiguration_schreibt_und_liest()
        Vorbereiten("DELETE FROM [Mitarbeiter]")
        ' The provider named in "Default" is expected to map to ConnectionType.Sybase.
        Dim con As DataProvider = DataProvider.GetFromConfiguration("Default")
        Assert.Equal(DataProvider.ConnectionType.Sybase, con.DatabaseType)
        ' Parameters here are named with @, unlike the positional ? of the DBS calls; the integer
        ' is added without a size and the strings with a size of 50.
        Dim cmd As DbCommand = con.GetCommand("INSERT INTO [Mitarbeiter] ([ID], [Name], [Kennwort]) VALUES (@Id, @Name, @Kennwort)")
        con.AddParameter(cmd, DbType.Int32, "@Id", 7)
        con.AddParameter(cmd, DbType.String, "@Name", 50, "Jörg Weiß")
        con.AddParameter(cmd, DbType.String, "@Kennwort", 50, "geheim")
        Assert.Equal(1, con.ExecCmd(cmd))

        ' The table is spelled MItarbeiter here and must still find the row just inserted.
        cmd = con.GetCommand("SELECT [Id], [Name] FROM [MItarbeiter] WHERE [Id] = @Id AND [Kennwort] = @Kennwort")
        con.AddParameter(cmd, DbType.Int32, "@Id", 7)
        con.AddParameter(cmd, DbType.String, "@Kennwort", 50, "geheim")
        Dim dt As DataTable = con.ReadData(cmd)
        Assert.Equal("Jörg Weiß", dt.Rows(0)("Name"))
        ' COUNT(*) comes back as a 64-bit integer, hence 1L.
        Assert.Equal(1L, con.ExecScalar(con.GetCommand("SELECT COUNT(*) FROM [Mitarbeiter]")))
        Using New DataManager(con)
            Using rdr As DbDataReader = con.ExecReader(con.GetCommand("SELECT [Name] FROM [Mitarbeiter]"))
                Assert.True(rdr.Read)
                Assert.Equal("Jörg Weiß", rdr.GetString(0))
            End Using
        End Using
        ' Only the second restriction, wwstest, is set, and the returned table list must contain
        ' ups_benutzer.
        Assert.Contains(con.GetSchema("Tables", New String() {Nothing, "wwstest", Nothing, Nothing}).Rows.Cast(Of DataRow), Function(r) CStr(r("TABLE_NAME")) = "ups_benutzer")
        ' An unknown name returns Nothing, whereas a known name whose connection fails throws.
        Assert.Null(DataProvider.GetFromConfiguration("GibtEsNicht"))
        Assert.ThrowsAny(Of Exception)(Function() DataProvider.GetFromConfiguration("FalschesKennwort"))
    End Sub

    <Fact>
    Public Sub Verschachtelte_Transaktionen_wirken_erst_aussen()
        Vorbereiten("DELETE FROM [Mitarbeiter]")
        Dim con As DataProvider = DataProvider.GetFromConfiguration("Default")
        Dim anzahl As Func(Of Object) = Function() con.ExecScalar(con.GetCommand("SELECT COUNT(*) FROM [Mitarbeiter]"))
        ' The inner BeginTransaction and RollbackTransaction run inside the DataManager's
        ' transaction and do not undo the insert; the count is already 1 and stays 1 after
        ' CommitTrans.
        Using dm As New DataManager(con)
            dm.BeginTrans(IsolationLevel.ReadCommitted)
            con.BeginTransaction(IsolationLevel.ReadCommitted)
            con.ExecCmd(con.GetCommand("INSERT INTO [Mitarbeiter] ([ID]) VALUES (1)"))
            con.RollbackTransaction()
            Assert.Equal(1L, anzahl())
            dm.CommitTrans()
        End Using
        Assert.Equal(1L, anzahl())

        ' Without CommitTrans, leaving this scope discards the second insert even though the inner
        ' transaction committed, so the count is still 1.
        Using dm As New DataManager(con)
            dm.BeginTrans(IsolationLevel.ReadCommitted)
            con.BeginTransaction(IsolationLevel.ReadCommitted)
            con.ExecCmd(con.GetCommand("INSERT INTO [Mitarbeiter] ([ID]) VALUES (2)"))
            con.CommitTransaction()
        End Using
        Assert.Equal(1L, anzahl())
    End Sub

    <Fact>
    Public Sub Clone_und_AsyncLoader_lesen_auf_eigener_Verbindung()
        Vorbereiten("DELETE FROM [Mitarbeiter]", "INSERT INTO [Mitarbeiter] ([ID], [Name]) VALUES (3, 'Anna'), (4, 'Bernd')")
        Dim con As DataProvider = DataProvider.GetFromConfiguration("Default")
        ' Clone is expected to keep the database type, and the loader below runs on the copy
        ' rather than on con.
        Dim kopie As DataProvider = CType(con.Clone, DataProvider)
        Assert.Equal(DataProvider.ConnectionType.Sybase, kopie.DatabaseType)
        Dim zeilen As List(Of Benutzerzeile) = Nothing
        ' Start returns at once; the callback receives the Benutzerzeile list built through Init,
        ' and the wait handle signals completion, waited on for at most ten seconds.
        Dim ergebnis As IAsyncResult = New AsyncLoader(Of Benutzerzeile)().Start(kopie, kopie.GetCommand("SELECT [ID], [Name] FROM [Mitarbeiter] ORDER BY [Name]"),
                                                                                  Sub(sender, daten) zeilen = daten)
        Assert.True(ergebnis.AsyncWaitHandle.WaitOne(10000))
        ' Rows arrive sorted by name, so the second entry is the one with ID 4.
        Assert.Equal({"Anna", "Bernd"}, zeilen.Select(Function(z) z.Name))
        Assert.Equal(4, zeilen(1).Id)
    End Sub

    <Fact>
    Public Sub ConnectionSettings_speichert_und_lädt_SQL_Anywhere_und_SQL_Server()
        ' LoadSettings fills ConnectionInfo with a type that follows the provider of the named
        ' connection, and SaveSettings writes it back under the given name.
        Using einstellungen As New ConnectionSettings
            einstellungen.LoadSettings("Default")
            Dim sa As iAnywhereConnectionInfo = CType(einstellungen.ConnectionInfo, iAnywhereConnectionInfo)
            Assert.Equal("WWS", sa.ServerName)
            sa.UserName = "versand"
            sa.Password = "ups4-neu;!"
            ' Saved under the new name Rundreise, which the next block loads back.
            einstellungen.SaveSettings("Rundreise")
        End Using
        Using einstellungen As New ConnectionSettings
            einstellungen.LoadSettings("Rundreise")
            Dim sa As iAnywhereConnectionInfo = CType(einstellungen.ConnectionInfo, iAnywhereConnectionInfo)
            Assert.Equal({"WWS", "versand", "ups4-neu;!"}, {sa.ServerName, sa.UserName, sa.Password})
            ' Ein ";" im Kennwort beginnt keinen neuen Schlüssel
            Assert.Equal("ups4-neu;!", New DbConnectionStringBuilder With {.ConnectionString = sa.GetConnectionString}("Password"))
            ' Ein zweites Laden mit anderem Anbieter zeigt dessen gespeicherte Verbindung
            einstellungen.LoadSettings("SqlServer")
            Dim sql As SqlServerConnectionInfo = CType(einstellungen.ConnectionInfo, SqlServerConnectionInfo)
            Assert.Equal({"wwsserver", "wws", "sa"}, {sql.ServerName, sql.DatabaseName, sql.UserName})
            sql.DatabaseName = "archiv"
            ' A server name with an instance part after a backslash must survive the round trip.
            sql.ServerName = "wwsserver\SQLEXPRESS"
            sql.Password = "ge-heim;!"
            ' This overwrites the Rundreise entry, so the last block reads back a
            ' SqlServerConnectionInfo instead of the SQL Anywhere one.
            einstellungen.SaveSettings("Rundreise")
        End Using
        Using einstellungen As New ConnectionSettings
            einstellungen.LoadSettings("Rundreise")
            Dim sql As SqlServerConnectionInfo = CType(einstellungen.ConnectionInfo, SqlServerConnectionInfo)
            Assert.Equal({"wwsserver\SQLEXPRESS", "archiv", "sa", "ge-heim;!"}, {sql.ServerName, sql.DatabaseName, sql.UserName, sql.Password})
        End Using
    End Sub

End Class
