Imports System.Data.Common
Imports System.Data.OleDb
Imports System.Data.SqlClient

''' <summary>
''' Datenbankzugriff: die Standardverbindung (DBS-Aufrufe) und dieselben Aufrufe auf einer übergebenen
''' Verbindung (DB-Aufrufe), dazu die NIN-Hilfen für DBNull/Nothing. Gelesen und geschrieben wird nur über
''' IDbConnection/IDbCommand/IDbDataParameter, also mit jedem ADO.NET-Anbieter. Parameter stehen im SQL als
''' "?" und werden der Reihe nach gebunden. Jede Funktion fängt ihre Fehler selbst, schreibt sie ins
''' ERROR.LOG und meldet sie nur über ihr Ergebnis.
''' </summary>
Public Module Database

#Region "Typen"
    ''' <summary>
    ''' Art der Verbindung. Die Namen für SQL Server und für Access sind jeweils gleichwertig.
    ''' </summary>
    Public Enum EnumConnectionType
        keine = 0
        SQLServer = 1
        SQL = 1
        MSSQL = 1
        Sql2005 = 1
        Access = 2
        Access97 = 2
        MSAccess = 2
        Universal = 3
        SQLCE35 = 4
        SQLCE40 = 5
        SQLite = 6
        ''' <summary>Die Verbindung, wie sie übergeben wird.</summary>
        Standard = 7
    End Enum

    ''' <summary>
    ''' Die Werte einer Verbindung (bei Access steht die Datei in Database).
    ''' </summary>
    Public Structure DBConnectionParameterData
        Dim Type As EnumConnectionType
        Dim Server As String
        Dim Database As String
        Dim User As String
        Dim Password As String
    End Structure

    ''' <summary>
    ''' Die Teile eines SQL-Befehls aus einer Parameterliste: "a, b", "?,?" und "SET a=?, b=?".
    ''' </summary>
    Public Structure DBParameterData
        Dim ParameterList As String
        Dim ValueList As String
        Dim SetList As String
    End Structure
#End Region

#Region "Standardverbindung"
    ''' <summary>
    ''' Die Standardverbindung der DBS-Aufrufe (von DBSConnect gesetzt).
    ''' </summary>
    Public DB As IDbConnection = Nothing

    ''' <summary>
    ''' Die Werte der Standardverbindung stehen in Index 0.
    ''' </summary>
    Public DBConnectionParameter(0) As DBConnectionParameterData

    ''' <summary>
    ''' Art der Standardverbindung.
    ''' </summary>
    Public ReadOnly Property DBSConnectionType As EnumConnectionType
        Get
            Return DBConnectionParameter(0).Type
        End Get
    End Property

    ''' <summary>
    ''' Verbindet die Standardverbindung mit einer Access-Datenbankdatei.
    ''' </summary>
    ''' <returns>Access, oder keine, wenn keine Verbindung möglich ist.</returns>
    Public Function DBSConnect(ByVal Datei As String) As EnumConnectionType
        Dim Verbindung As IDbConnection = Nothing
        Dim Art As EnumConnectionType = DBConnect(Verbindung, Datei)
        Return StandardSetzen(Verbindung, Art, "", Datei, "", "")
    End Function

    ''' <summary>
    ''' Verbindet die Standardverbindung mit einem Server (SQL Server, mit Benutzer oder Windows-Anmeldung).
    ''' </summary>
    ''' <returns>Die Art der Verbindung, oder keine, wenn keine Verbindung möglich ist.</returns>
    Public Function DBSConnect(ByVal Server As String, ByVal Database As String, ByVal User As String, ByVal Password As String, Optional ByVal ConnectionType As EnumConnectionType = EnumConnectionType.SQLServer, Optional ByVal WindowsAuthentication As Boolean = False) As EnumConnectionType
        Dim Verbindung As IDbConnection = Nothing
        Dim Art As EnumConnectionType = DBConnect(Verbindung, Server, Database, User, Password, ConnectionType, WindowsAuthentication)
        Return StandardSetzen(Verbindung, Art, Server, Database, User, Password)
    End Function

    Private Function StandardSetzen(ByVal Verbindung As IDbConnection, ByVal ConnectionType As EnumConnectionType, ByVal Server As String, ByVal Database As String, ByVal User As String, ByVal Password As String) As EnumConnectionType
        If ConnectionType <> EnumConnectionType.keine Then
            DB = Verbindung
            With DBConnectionParameter(0)
                .Type = ConnectionType
                .Server = Server
                .Database = Database
                .User = User
                .Password = Password
            End With
        End If
        Return ConnectionType
    End Function

    ''' <summary>
    ''' Füllt die Verbindung des Aufrufers mit einer Access-Datenbankdatei (Jet OLE DB). Die Verbindung
    ''' wird zur Probe geöffnet und geschlossen zurückgegeben.
    ''' </summary>
    Public Function DBConnect(ByRef Connection As IDbConnection, ByVal Datei As String) As EnumConnectionType
        Try
            Return Prüfen(Connection, New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & Datei & ";"), EnumConnectionType.Access)
        Catch ex As Exception
            WriteErrorLog(ex, Datei, True)
            Return EnumConnectionType.keine
        End Try
    End Function

    ''' <summary>
    ''' Füllt die Verbindung des Aufrufers: SQL Server über SqlClient, SQL Server CE und SQLite über den
    ''' installierten ADO.NET-Anbieter (Datei in Database).
    ''' </summary>
    Public Function DBConnect(ByRef Connection As IDbConnection, ByVal Server As String, ByVal Database As String, ByVal User As String, ByVal Password As String, Optional ByVal ConnectionType As EnumConnectionType = EnumConnectionType.SQLServer, Optional ByVal WindowsAuthentication As Boolean = False) As EnumConnectionType
        Try
            Select Case ConnectionType
                Case EnumConnectionType.SQLServer
                    Dim Verbindungstext As New SqlConnectionStringBuilder
                    Verbindungstext.DataSource = Server
                    Verbindungstext.InitialCatalog = Database
                    If WindowsAuthentication Then
                        Verbindungstext.IntegratedSecurity = True
                    Else
                        Verbindungstext.UserID = User
                        Verbindungstext.Password = Password
                    End If
                    Return Prüfen(Connection, New SqlConnection(Verbindungstext.ConnectionString), ConnectionType)
                Case EnumConnectionType.SQLCE35, EnumConnectionType.SQLCE40, EnumConnectionType.SQLite
                    Dim Anbieter As String = If(ConnectionType = EnumConnectionType.SQLite, "System.Data.SQLite", "System.Data.SqlServerCe." & If(ConnectionType = EnumConnectionType.SQLCE35, "3.5", "4.0"))
                    Dim Verbindung As IDbConnection = DbProviderFactories.GetFactory(Anbieter).CreateConnection
                    Verbindung.ConnectionString = "Data Source=" & Database & If(String.IsNullOrEmpty(Password), "", ";Password=" & Password)
                    Return Prüfen(Connection, Verbindung, ConnectionType)
            End Select
        Catch ex As Exception
            WriteErrorLog(ex, Server & " " & Database, True)
        End Try
        Return EnumConnectionType.keine
    End Function

    Private Function Prüfen(ByRef Connection As IDbConnection, ByVal Verbindung As IDbConnection, ByVal ConnectionType As EnumConnectionType) As EnumConnectionType
        Verbindung.Open()
        Verbindung.Close()
        Connection = Verbindung
        Return ConnectionType
    End Function
#End Region

#Region "Lesen und Ausführen"
    ''' <summary>
    ''' Liest das Ergebnis einer Abfrage auf der Standardverbindung in eine neue Tabelle.
    ''' </summary>
    Public Function DBSRead(ByRef Table As DataTable, ByVal SQL As String, Optional ByVal ParameterList As ArrayList = Nothing, Optional ByVal InsertBrackets As Boolean = False, Optional ByVal AutoCloseConnection As Boolean = True) As Boolean
        Return DBRead(DB, Table, SQL, ParameterList, InsertBrackets, AutoCloseConnection, DBSConnectionType)
    End Function

    ''' <summary>
    ''' Liest das Ergebnis einer Abfrage in eine neue Tabelle; vorher gelesene Zeilen bleiben nicht stehen.
    ''' Geht es schief, ist die Tabelle Nothing.
    ''' </summary>
    ''' <param name="ConnectionType">Die Art der Verbindung; gelesen wird über die Verbindung selbst, welcher Art sie auch ist.</param>
    Public Function DBRead(ByVal Connection As IDbConnection, ByRef Table As DataTable, ByVal SQL As String, Optional ByVal ParameterList As ArrayList = Nothing, Optional ByVal InsertBrackets As Boolean = False, Optional ByVal AutoCloseConnection As Boolean = True, Optional ByVal ConnectionType As EnumConnectionType = EnumConnectionType.Standard) As Boolean
        Dim Gelesen As New DataTable
        Dim Erfolg As Boolean = Ausführen(Connection, SQL, InsertBrackets, AutoCloseConnection, Sub(Befehl) Call New Tabellenleser().Lesen(Gelesen, Befehl), ParameterList)
        Table = If(Erfolg, Gelesen, Nothing)
        Return Erfolg
    End Function

    ''' <summary>
    ''' Führt einen Befehl (INSERT, UPDATE, DELETE, ...) auf der Standardverbindung aus.
    ''' </summary>
    Public Function DBSExecute(ByVal SQL As String, Optional ByVal ParameterList As ArrayList = Nothing, Optional ByVal InsertBrackets As Boolean = False, Optional ByVal AutoCloseConnection As Boolean = True, Optional ByVal ConstraintList As ArrayList = Nothing) As Boolean
        Return DBExecute(DB, SQL, ParameterList, InsertBrackets, AutoCloseConnection, DBSConnectionType, ConstraintList)
    End Function

    ''' <summary>
    ''' Führt einen Befehl aus. Die Werte der Parameterliste und danach die der Bedingungsliste füllen der
    ''' Reihe nach die "?" im SQL.
    ''' </summary>
    Public Function DBExecute(ByVal Connection As IDbConnection, ByVal SQL As String, Optional ByVal ParameterList As ArrayList = Nothing, Optional ByVal InsertBrackets As Boolean = False, Optional ByVal AutoCloseConnection As Boolean = True, Optional ByVal ConnectionType As EnumConnectionType = EnumConnectionType.Standard, Optional ByVal ConstraintList As ArrayList = Nothing) As Boolean
        Return Ausführen(Connection, SQL, InsertBrackets, AutoCloseConnection, Sub(Befehl) Befehl.ExecuteNonQuery(), ParameterList, ConstraintList)
    End Function

    ''' <summary>
    ''' Fügt eine Zeile aus der Parameterliste (Spaltennamen und Werte) in die Tabelle der Standardverbindung ein.
    ''' </summary>
    Public Function DBSInsert(ByVal Tabelle As String, ByVal ParameterList As ArrayList, Optional ByVal InsertBrackets As Boolean = False, Optional ByVal AutoCloseConnection As Boolean = True) As Boolean
        Return DBInsert(DB, Tabelle, ParameterList, InsertBrackets, AutoCloseConnection)
    End Function

    ''' <summary>
    ''' Fügt eine Zeile aus der Parameterliste (Spaltennamen und Werte) in die Tabelle ein.
    ''' </summary>
    Public Function DBInsert(ByVal Connection As IDbConnection, ByVal Tabelle As String, ByVal ParameterList As ArrayList, Optional ByVal InsertBrackets As Boolean = False, Optional ByVal AutoCloseConnection As Boolean = True) As Boolean
        Dim Teile As DBParameterData = DBParameter(ParameterList)
        Return DBExecute(Connection, "INSERT INTO " & Tabelle & " (" & Teile.ParameterList & ") VALUES (" & Teile.ValueList & ")", ParameterList, InsertBrackets, AutoCloseConnection)
    End Function

    ''' <summary>
    ''' Prüft, ob die Tabelle der Standardverbindung die Spalte hat.
    ''' </summary>
    Public Function DBSTableCheck(ByVal Tabelle As String, ByVal Spalte As String) As Boolean
        Dim Tabellenkopf As DataTable = Nothing
        Return DBSRead(Tabellenkopf, "SELECT * FROM " & Tabelle & " WHERE 1=0") AndAlso Tabellenkopf.Columns.Contains(Spalte)
    End Function

    ''' <summary>
    ''' Erstellt den Befehl auf der Verbindung (geöffnet) und bindet die Parameter der Listen der Reihe nach.
    ''' SqlClient kennt keine "?": dort werden sie zu @P1, @P2, ...
    ''' </summary>
    Private Function BefehlErstellen(ByVal Connection As IDbConnection, ByVal SQL As String, ByVal InsertBrackets As Boolean, ByVal ParamArray Listen() As ArrayList) As IDbCommand
        If Connection.State = ConnectionState.Closed Then Connection.Open()
        Dim Befehl As IDbCommand = Connection.CreateCommand
        Dim Nummer As Integer = 0
        For Each Liste As ArrayList In Listen
            If Liste Is Nothing Then Continue For
            For Each Parameter As IDataParameter In Liste
                Dim Neu As IDbDataParameter = Befehl.CreateParameter
                Nummer += 1
                Neu.ParameterName = If(TypeOf Befehl Is SqlCommand, "@P" & Nummer, If(InsertBrackets, "[" & Parameter.ParameterName.Trim("["c, "]"c) & "]", Parameter.ParameterName))
                Neu.DbType = Parameter.DbType
                Neu.Value = Parameter.Value
                Befehl.Parameters.Add(Neu)
            Next
        Next
        If TypeOf Befehl Is SqlCommand AndAlso Nummer > 0 Then
            Dim Teile() As String = SQL.Split("?"c)
            SQL = Teile(0)
            For i As Integer = 1 To Teile.Length - 1
                SQL &= "@P" & i & Teile(i)
            Next
        End If
        Befehl.CommandText = SQL
        Return Befehl
    End Function

    ''' <summary>
    ''' Führt die Aktion mit dem Befehl aus; ein Fehler kommt ins ERROR.LOG (mit dem SQL) und ergibt False.
    ''' </summary>
    Private Function Ausführen(ByVal Connection As IDbConnection, ByVal SQL As String, ByVal InsertBrackets As Boolean, ByVal AutoCloseConnection As Boolean, ByVal Aktion As Action(Of IDbCommand), ByVal ParamArray Listen() As ArrayList) As Boolean
        Try
            Using Befehl As IDbCommand = BefehlErstellen(Connection, SQL, InsertBrackets, Listen)
                Aktion(Befehl)
            End Using
            Return True
        Catch ex As Exception
            WriteErrorLog(ex, SQL, True)
            Return False
        Finally
            Try
                If AutoCloseConnection AndAlso Connection IsNot Nothing AndAlso Connection.State <> ConnectionState.Closed Then Connection.Close()
            Catch ex As Exception
                WriteErrorLog(ex, Nothing, True)
            End Try
        End Try
    End Function

    ''' <summary>
    ''' Füllt eine Tabelle aus dem Ergebnis des Befehls wie ein DataAdapter (ohne Schlüssel, doppelte Spaltennamen werden nummeriert).
    ''' </summary>
    Private Class Tabellenleser
        Inherits DataAdapter

        Public Sub Lesen(ByVal Table As DataTable, ByVal Befehl As IDbCommand)
            Using Leser As IDataReader = Befehl.ExecuteReader
                Fill(Table, Leser)
            End Using
        End Sub
    End Class
#End Region

#Region "Parameter"
    ''' <summary>
    ''' Hängt einen Parameter (Wert, Spaltenname, Typ, Größe) an die Liste an.
    ''' </summary>
    Public Sub DBSParameterAdd(ByRef ParameterList As ArrayList, ByVal Wert As Object, ByVal Name As String, ByVal Typ As OleDbType, ByVal Größe As Integer, Optional ByVal IsNullable As Boolean = False)
        ParameterList.Add(New Listenparameter With {.ParameterName = Name, .DbType = DbTypeVon(Typ), .Size = Größe, .IsNullable = IsNullable, .Value = If(Wert, DBNull.Value)})
    End Sub

    ''' <summary>
    ''' Wie DBSParameterAdd; gebunden wird der Parameter erst beim Ausführen auf der Verbindung.
    ''' </summary>
    Public Sub DBParameterAdd(ByVal Connection As IDbConnection, ByRef ParameterList As ArrayList, ByVal Wert As Object, ByVal Name As String, ByVal Typ As OleDbType, ByVal Größe As Integer, Optional ByVal IsNullable As Boolean = False)
        DBSParameterAdd(ParameterList, Wert, Name, Typ, Größe, IsNullable)
    End Sub

    ''' <summary>
    ''' Ein Parameter der Listen, unabhängig vom Anbieter: BefehlErstellen überträgt ihn auf den Befehl.
    ''' </summary>
    Private Class Listenparameter
        Implements IDbDataParameter

        Public Property DbType As DbType Implements IDataParameter.DbType
        Public Property Direction As ParameterDirection = ParameterDirection.Input Implements IDataParameter.Direction
        Public Property IsNullable As Boolean Implements IDataParameter.IsNullable
        Public Property ParameterName As String Implements IDataParameter.ParameterName
        Public Property SourceColumn As String Implements IDataParameter.SourceColumn
        Public Property SourceVersion As DataRowVersion = DataRowVersion.Current Implements IDataParameter.SourceVersion
        Public Property Value As Object Implements IDataParameter.Value
        Public Property Precision As Byte Implements IDbDataParameter.Precision
        Public Property Scale As Byte Implements IDbDataParameter.Scale
        Public Property Size As Integer Implements IDbDataParameter.Size
    End Class

    ''' <summary>
    ''' Der DbType zum OleDbType der Aufrufer.
    ''' </summary>
    Private Function DbTypeVon(ByVal Typ As OleDbType) As DbType
        Select Case Typ
            Case OleDbType.Integer : Return DbType.Int32
            Case OleDbType.SmallInt : Return DbType.Int16
            Case OleDbType.BigInt : Return DbType.Int64
            Case OleDbType.UnsignedTinyInt : Return DbType.Byte
            Case OleDbType.Boolean : Return DbType.Boolean
            Case OleDbType.Double : Return DbType.Double
            Case OleDbType.Single : Return DbType.Single
            Case OleDbType.Currency, OleDbType.Decimal, OleDbType.Numeric : Return DbType.Decimal
            Case OleDbType.Date, OleDbType.DBDate, OleDbType.DBTimeStamp : Return DbType.DateTime
            Case OleDbType.Char, OleDbType.VarChar, OleDbType.LongVarChar : Return DbType.AnsiString
            Case OleDbType.WChar, OleDbType.VarWChar, OleDbType.LongVarWChar, OleDbType.BSTR : Return DbType.String
            Case OleDbType.Binary, OleDbType.VarBinary, OleDbType.LongVarBinary : Return DbType.Binary
            Case Else : Return DbType.Object
        End Select
    End Function

    ''' <summary>
    ''' Spaltenliste, Werteliste ("?") und SET-Liste zu einer Parameterliste.
    ''' </summary>
    Public Function DBParameter(ByVal ParameterList As ArrayList) As DBParameterData
        Dim Teile As New DBParameterData With {.ParameterList = "", .ValueList = "", .SetList = ""}
        For Each Parameter As IDataParameter In ParameterList
            If Teile.ValueList.Length > 0 Then
                Teile.ParameterList &= ", "
                Teile.ValueList &= ","
                Teile.SetList &= ", "
            End If
            Teile.ParameterList &= Parameter.ParameterName
            Teile.ValueList &= "?"
            Teile.SetList &= Parameter.ParameterName & "=?"
        Next
        Teile.SetList = "SET " & Teile.SetList
        Return Teile
    End Function

    ''' <summary>
    ''' Ein Datum als SQL-Text: Access #MM/dd/yyyy HH:mm:ss#, sonst 'yyyyMMdd HH:mm:ss'. Modus 1: nur das Datum.
    ''' </summary>
    Public Function DBDate(ByVal Datum As Date, ByVal ConnectionType As EnumConnectionType, Optional ByVal Modus As Integer = 0) As String
        Dim Uhrzeit As String = If(Modus = 1, "", " HH:mm:ss")
        If ConnectionType = EnumConnectionType.Access Then
            Return Datum.ToString("\#MM\/dd\/yyyy" & Uhrzeit & "\#", Globalization.CultureInfo.InvariantCulture)
        End If
        Return Datum.ToString("\'yyyyMMdd" & Uhrzeit & "\'", Globalization.CultureInfo.InvariantCulture)
    End Function
#End Region

#Region "NIN: Null in ..."
    ''' <summary>
    ''' Wert als Text; DBNull/Nothing ergibt WennNull, ein nicht umwandelbarer Wert WennFehler.
    ''' </summary>
    Public Function NINS(ByVal Wert As Object, Optional ByVal WennNull As String = "", Optional ByVal WennFehler As String = "") As String
        Return NIN(Wert, WennNull, WennFehler, Function(w) CStr(w))
    End Function

    ''' <summary>
    ''' Wert als Integer (auch aus Text und Enum); DBNull/Nothing ergibt WennNull, ein nicht umwandelbarer Wert WennFehler.
    ''' </summary>
    Public Function NINI(ByVal Wert As Object, Optional ByVal WennNull As Integer = 0, Optional ByVal WennFehler As Integer = 0) As Integer
        Return NIN(Wert, WennNull, WennFehler, Function(w) CInt(w))
    End Function

    ''' <summary>
    ''' Wert als Double; DBNull/Nothing ergibt WennNull, ein nicht umwandelbarer Wert WennFehler.
    ''' </summary>
    Public Function NIND(ByVal Wert As Object, Optional ByVal WennNull As Double = 0, Optional ByVal WennFehler As Double = 0) As Double
        Return NIN(Wert, WennNull, WennFehler, Function(w) CDbl(w))
    End Function

    ''' <summary>
    ''' Wert als Boolean (Zahl oder Text "True"/"False"); DBNull/Nothing und nicht umwandelbare Werte ergeben Vorgabe.
    ''' </summary>
    Public Function NINB(ByVal Wert As Object, Optional ByVal Vorgabe As Boolean = False) As Boolean
        Return NIN(Wert, Vorgabe, Vorgabe, Function(w) CBool(w))
    End Function

    ''' <summary>
    ''' Wert als Datum (auch aus Text); DBNull/Nothing ergibt WennNull, ein nicht umwandelbarer Wert WennFehler,
    ''' wenn das ein Datum ist, sonst WennNull.
    ''' </summary>
    Public Function NINT(ByVal Wert As Object, Optional ByVal WennNull As Date = Nothing, Optional ByVal WennFehler As Object = Nothing) As Date
        Return NIN(Wert, WennNull, If(TypeOf WennFehler Is Date, CDate(WennFehler), WennNull), Function(w) CDate(w))
    End Function

    Private Function NIN(Of T)(ByVal Wert As Object, ByVal WennNull As T, ByVal WennFehler As T, ByVal Umwandeln As Func(Of Object, T)) As T
        If Wert Is Nothing OrElse IsDBNull(Wert) Then Return WennNull
        Try
            Return Umwandeln(Wert)
        Catch ex As Exception
            Return WennFehler
        End Try
    End Function
#End Region

#Region "System"
    ''' <summary>
    ''' Prüft, ob das .NET Framework der Version (z.B. 4) oder höher läuft.
    ''' </summary>
    Public Function IsFrameWorkInstalled(ByVal Version As Integer) As Boolean
        Return Environment.Version.Major >= Version
    End Function
#End Region

End Module
