' Wraps one ADO.NET DbConnection in a provider-neutral API for the three database kinds listed in
' ConnectionType. A Connect overload or one of the configuration factories picks a
' DbProviderFactory and builds the connection, then proves it by opening and closing it once; only
' after that is conType set. Callers build commands with GetCommand and AddParameter and run them
' through ExecCmd, ExecScalar, ReadData or ExecReader. Each of these attaches the current
' transaction and rewrites the SQL text for the connection kind through ConvertSQL. Open and Close
' keep a use count so nested callers share one open connection, and the transaction methods nest
' on a queue that holds a single real transaction.
Imports System
Imports System.Configuration
Imports System.Data.Common
Imports System.Data
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Web.Configuration

Public Class DataProvider
	Implements ICloneable, IDisposable

#Region " ConnectionType "

	''' <summary>
	''' None stays in conType until a connection test in tryConnect succeeds.
	''' </summary>
	Public Enum ConnectionType
		None
		Access
		SqlServer
		Sybase
	End Enum

#End Region

#Region " Private Ivars "

	''' <summary>
	''' Used by GetDataAdapter to create adapters and by Clone to create connections; set by the
	''' Connect overloads and replaced by the Factory setter.
	''' </summary>
	Private pf As DbProviderFactory = Nothing
	''' <summary>
	''' The single connection every command of this instance runs on; tryConnect sets it to Nothing
	''' when its test fails.
	''' </summary>
	Private cn As DbConnection = Nothing
	Private conType As ConnectionType = ConnectionType.None
	''' <summary>
	''' Holds one entry per unmatched BeginTransaction call, but every entry is the same
	''' DbTransaction object. Only the first call starts a real transaction, and only the dequeue
	''' that empties the queue commits or rolls it back, so Peek always yields the active
	''' transaction.
	''' </summary>
	Private Transes As New Queue(Of DbTransaction)
	Public cnString As String = Nothing
	''' <summary>
	''' Number of Open calls not yet matched by Close; the connection closes only when this returns
	''' to zero.
	''' </summary>
	Private cnInUse As Integer = 0

#End Region

#Region " IDisposable Support "

	''' <summary>
	''' Set after the first Dispose(Boolean) call so later calls do nothing.
	''' </summary>
	Private disposedValue As Boolean = False        ' Redundante Aufrufe erkennen

#End Region ' IDisposable Support


#Region " ctor / dtor "

	'## Make Ctor protected:        
	<System.Diagnostics.DebuggerStepThrough()> _
	Protected Friend Sub New()
		' Leaves pf, cn and conType unset; a Connect overload must run before any other instance
		' member, because most of them dereference cn or pf.
		MyBase.New()

	End Sub

	''' <summary>
	''' Each public constructor connects at once, so any exception from the connection test
	''' propagates out of New and no instance is returned.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> _
	Public Sub New(ByVal connectionType As DataProvider.ConnectionType, ByVal database As String)
		Me.New()
		Connect(connectionType, database)
	End Sub


	<System.Diagnostics.DebuggerStepThrough()> _
	Public Sub New(ByVal connectionType As DataProvider.ConnectionType, ByVal dataSource As String, ByVal user As String, ByVal password As String) ' Sybase
		Me.New()
		Connect(connectionType, dataSource, user, password)
	End Sub

	<System.Diagnostics.DebuggerStepThrough()> _
	Public Sub New(ByVal connectionType As DataProvider.ConnectionType, ByVal server As String, ByVal database As String, ByVal user As String, ByVal password As String) ' sqlServer
		Me.New()
		Connect(connectionType, server, database, user, password)
	End Sub


#End Region

#Region " Properties "

	Public ReadOnly Property DatabaseType() As ConnectionType
		<System.Diagnostics.DebuggerStepThrough()> _
		Get
			Return conType
		End Get
	End Property


#End Region

#Region " Final Connect-Methods "

	''' <summary>
	''' Replaces only pf; cn and conType are left unchanged.
	''' </summary>
	Public Property Factory() As DbProviderFactory
		Get
			Return pf
		End Get
		Set(ByVal value As DbProviderFactory)
			pf = value
		End Set
	End Property

	''' <summary>
	''' Takes a connection the caller has already created and configured. The factory is looked up
	''' by the provider-name constant of the matching connection-info class, and a type not listed
	''' leaves pf as it was. The connection is stored and then tested.
	''' </summary>
	Friend Sub Connect(ByVal connectionType As ConnectionType, ByVal connection As DbConnection, ByVal connectionString As String)
		'Pf-Prepare nach Type
		Select Case connectionType
			Case ConnectionType.Access
				pf = DbProviderFactories.GetFactory(Access.AccessConnectionInfo.GetProviderName())
			Case ConnectionType.SqlServer
				pf = DbProviderFactories.GetFactory(SQLServer.SqlServerConnectionInfo.GetProviderName())
			Case ConnectionType.Sybase
				pf = DbProviderFactories.GetFactory(iAnywhere.iAnywhereConnectionInfo.GetProviderName())
		End Select
		cnString = connectionString
		cn = connection
		tryConnect(cn, connectionType)
	End Sub

	''' <summary>
	''' Rejects every type except SqlServer with ArgumentOutOfRangeException before any field
	''' changes. The values are joined into the string as given: server "srv", database "db", user
	''' "u" and password "p" give "Data Source=srv;Initial Catalog=db;UId=u;Pwd=p".
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> _
	Public Sub Connect(ByVal connectionType As ConnectionType, ByVal server As String, ByVal database As String, ByVal user As String, ByVal password As String) ' sqlServer

		Select Case connectionType
			Case ConnectionType.SqlServer
				pf = DbProviderFactories.GetFactory("System.Data.SqlClient")
			Case Else : Throw New System.ArgumentOutOfRangeException("connectionType")
		End Select

		cn = pf.CreateConnection
		cnString = "Data Source=" & server & ";Initial Catalog=" & database & ";UId=" & user & ";Pwd=" & password
		cn.ConnectionString = cnString

		tryConnect(cn, connectionType)
	End Sub


	''' <summary>
	''' Accepts only ConnectionType.Sybase and goes through the OleDb factory with a DSN-based
	''' string, so commands later use positional parameters (see ConvertSQL).
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> _
	Public Sub Connect(ByVal connectionType As DataProvider.ConnectionType, ByVal dataSource As String, ByVal user As String, ByVal password As String) ' Sybase

		Select Case connectionType
			Case ConnectionType.Sybase
				pf = DbProviderFactories.GetFactory("System.Data.OleDb")
			Case Else : Throw New System.ArgumentOutOfRangeException("connectionType")
		End Select

		cn = pf.CreateConnection
		cnString = "Provider=ASAProv;DSN=" & dataSource & ";Uid=" & user & ";Pwd=" & password
		cn.ConnectionString = cnString

		tryConnect(cn, connectionType)
	End Sub

	''' <summary>
	''' Accepts only ConnectionType.Access; the database argument is a file path that becomes the
	''' Data Source value of an OleDb string.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> _
	Public Sub Connect(ByVal connectionType As DataProvider.ConnectionType, ByVal database As String)
		Select Case connectionType
			Case ConnectionType.Access
				pf = DbProviderFactories.GetFactory("System.Data.OleDb")
			Case Else : Throw New System.ArgumentOutOfRangeException("connectionType")
		End Select

		pf = DbProviderFactories.GetFactory("System.Data.OleDb")
		cn = pf.CreateConnection
		cnString = "Provider=Microsoft.Jet.OleDb.4.0;Data Source=" & database
		cn.ConnectionString = cnString
		tryConnect(cn, connectionType)
	End Sub

#End Region

#Region " Connection Ini "

	''' <summary>
	''' The parameter is passed ByRef and shadows the field, so setting it to Nothing on failure
	''' clears the field cn itself. conType changes only after a successful open and close, and the
	''' exception is rethrown unchanged.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub tryConnect(ByRef cn As DbConnection, ByVal connectionType As DataProvider.ConnectionType)
		Try
			cn.Open()
			cn.Close()
			conType = connectionType
			'pf ist jetzt fertig prepariert und liefert uns im PF jedesmal die gleich funktionierenden Klassen
		Catch ex As Exception
			cn = Nothing
			Throw
		End Try
	End Sub

	''' <summary>
	''' Opens only from the Closed state but counts every call. Example: Open, Open, Close leaves
	''' cnInUse at 1 and the connection open, and a second Close brings it to 0 and closes it. If
	''' cn.Open throws, the count is not raised.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> _
  Public Function Open() As Boolean
		If cn.State = ConnectionState.Closed Then
			cn.Open()
		End If
		cnInUse += 1

		Return True
	End Function
	''' <summary>
	''' Each call must pair with an earlier Open; the connection closes only when the count reaches
	''' exactly zero.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> _
	Public Sub Close()
		cnInUse -= 1
		If cnInUse = 0 AndAlso cn.State <> ConnectionState.Closed Then
			cn.Close()
		End If
	End Sub

	''' <summary>
	''' For the first level, cn must already be open, because the transaction is begun on it. Only
	''' the first call's isolation level is used; nested calls re-enqueue the same transaction and
	''' ignore il.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> _
	Public Sub BeginTransaction(ByVal il As IsolationLevel)
		If Transes.Count = 0 Then
			Dim nt As DbTransaction = cn.BeginTransaction(il)
			Transes.Enqueue(nt)
		Else
			Transes.Enqueue(Transes.Peek)
		End If
	End Sub

	''' <summary>
	''' An inner call only drops one entry, and the real rollback and dispose happen when the
	''' outermost level is dequeued. Example: Begin, Begin, Rollback, Commit ends in a commit. With
	''' an empty queue, Dequeue throws InvalidOperationException.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> _
	Public Sub RollbackTransaction()
		Dim t As DbTransaction = Transes.Dequeue
		If Transes.Count = 0 Then
			t.Rollback()
			t.Dispose()
		End If
	End Sub

	''' <summary>
	''' Counts levels the same way as RollbackTransaction; commit and dispose run only when the last
	''' entry leaves the queue.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> _
	Public Sub CommitTransaction()
		Dim t As DbTransaction = Transes.Dequeue
		If Transes.Count = 0 Then
			t.Commit()
			t.Dispose()
		End If
	End Sub

#End Region

#Region " GetCommand "

	<System.Diagnostics.DebuggerStepThrough()> _
	Public Function GetCommand() As DbCommand
		Return GetCommand(Nothing)
	End Function
	''' <summary>
	''' The command is bound to cn but carries no transaction; the Exec and Read methods attach the
	''' active one just before running it.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> _
	Public Function GetCommand(ByVal commandText As String) As DbCommand
		Dim cmd As DbCommand = cn.CreateCommand
		With cmd
			.Connection = cn
			.CommandText = commandText
			.CommandType = CommandType.Text
			.Connection = cn
			.UpdatedRowSource = UpdateRowSource.None ' wichtig für Access, um unpredictable exception zu verhindern.
		End With
		Return cmd
	End Function

#End Region

#Region " GetAdapter "

	<System.Diagnostics.DebuggerStepThrough()> _
	Public Function GetDataAdapter() As DbDataAdapter
		Return GetDataAdapter(Nothing)
	End Function
	''' <summary>
	''' Builds the adapter from pf, not from cn; a Nothing command gives an adapter with no select
	''' command.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> _
	Public Function GetDataAdapter(ByVal command As DbCommand) As DbDataAdapter
		Dim da As DbDataAdapter = Nothing
		da = pf.CreateDataAdapter
		da.SelectCommand = command
		Return da
	End Function

#End Region

#Region " AddParameter "

	''' <summary>
	''' Size -1 tells the full overload to leave Size unset, and a Nothing value leaves Value
	''' unassigned.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> _
	Public Function AddParameter(ByVal command As DbCommand, ByVal type As DbType, ByVal name As String) As DbParameter
		If IsNothing(command) Then Throw New ArgumentNullException("command")
		Return AddParameter(command, type, name, -1, Nothing)
	End Function
	<System.Diagnostics.DebuggerStepThrough()> _
	Public Function AddParameter(ByVal command As DbCommand, ByVal type As DbType, ByVal name As String, ByVal value As Object) As DbParameter
		If IsNothing(command) Then Throw New ArgumentNullException("command")
		Return AddParameter(command, type, name, -1, value)
	End Function
	''' <summary>
	''' Type mapping depends on conType. For Access, DateTime is set as OleDbType.Date through a
	''' cast that needs the command to create OleDbParameter objects. For Sybase, String becomes
	''' AnsiString; every other case passes the type through. A DBNull value is assigned as given,
	''' unlike Nothing. The parameter is both added and returned, so callers can adjust it.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> _
	Public Function AddParameter(ByVal command As DbCommand, ByVal type As DbType, ByVal name As String, ByVal size As Integer, ByVal value As Object) As DbParameter
		Dim param As DbParameter = Nothing
		If IsNothing(command) Then Throw New ArgumentNullException("command")
		param = command.CreateParameter()
		With param
			' wichtig für Access, wegen datetime -> dbdate mapping
			If conType = DataProvider.ConnectionType.Access AndAlso type = DbType.DateTime Then
				CType(param, OleDb.OleDbParameter).OleDbType = OleDb.OleDbType.Date
			ElseIf conType = DataProvider.ConnectionType.Sybase AndAlso type = DbType.String Then
				param.DbType = DbType.AnsiString
			Else
				.DbType = type
			End If
			.Direction = ParameterDirection.Input
			.ParameterName = name
			If size <> -1 Then .Size = size
			If Not IsNothing(value) Then .Value = value
		End With

		command.Parameters.Add(param)
		Return param
	End Function

#End Region

#Region " ExecCmd "

	''' <summary>
	''' conOwner becomes True only after Open succeeds, so the Finally calls Close only for a
	''' counted Open and cnInUse stays balanced when Open throws. ConvertSQL rewrites CommandText in
	''' place, so the caller's command keeps the converted text afterwards.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> _
	Public Function ExecCmd(ByVal command As DbCommand) As Integer
		Dim conOwner As Boolean = False
		Try
			Open()
			conOwner = True
			If Transes.Count <> 0 Then
				command.Transaction = Transes.Peek
			End If
			ConvertSQL(command)
			Return command.ExecuteNonQuery
		Finally
			If conOwner Then Close()
		End Try
	End Function

#End Region

#Region " ReadData "

	''' <summary>
	''' Falls back to the fixed table name "Tabelle1".
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> _
	Public Function ReadData(ByVal command As DbCommand) As DataTable
		Return ReadData(command, "Tabelle1")
	End Function

	''' <summary>
	''' Runs inside a DataManager scope, converts the SQL, and fills a new table whose Locale is the
	''' current thread culture. The table is named after the fill, and the adapter is disposed when
	''' the inner Using ends.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> _
	Public Function ReadData(ByVal command As DbCommand, ByVal tableName As String) As DataTable
		Dim da As DbDataAdapter = Nothing
		Dim dt As DataTable = Nothing
		Using New DataManager(Me)
			ConvertSQL(command)
			da = GetDataAdapter(command)
			Using da
				If Transes.Count <> 0 Then  'eventuell Transaction holen
					command.Transaction = Transes.Peek
				End If
				dt = New DataTable
				dt.Locale = Threading.Thread.CurrentThread.CurrentCulture
				da.Fill(dt)
			End Using
			dt.TableName = tableName
			Return dt
		End Using
	End Function


	''' <summary>
	''' Fills the caller's table, so existing rows and columns stay and new ones are added to them.
	''' It uses the same conOwner pattern as ExecCmd to keep the use count balanced.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> _
	Public Sub ReadData(ByVal command As DbCommand, ByVal table As DataTable)
		Dim da As DbDataAdapter = Nothing
		Dim conOwner As Boolean = False

		Try
			Open()
			conOwner = True
			ConvertSQL(command)
			da = GetDataAdapter(command)
			If Transes.Count <> 0 Then  'eventuell Transaction holen
				command.Transaction = Transes.Peek
			End If
			da.Fill(table)
		Finally
			If conOwner Then Close()
			da = Nothing
		End Try

	End Sub


#End Region

#Region " General Exec-Methods "

	''' <summary>
	''' Uses the same open/close ownership as ExecCmd; the result is the first column of the first
	''' row, or Nothing when no row comes back.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> _
	Public Function ExecScalar(ByVal command As DbCommand) As Object
		Dim conOwner As Boolean = False 'true, wenn wir die verbindung aufgemacht haben
		Try
			Open()
			conOwner = True
			If Transes.Count <> 0 Then  'eventuell Transaction holen
				command.Transaction = Transes.Peek
			End If
			ConvertSQL(command)
			Return command.ExecuteScalar
		Finally
			If conOwner Then Close()
		End Try
	End Function

	''' <summary>
	''' Runs with CommandBehavior.SingleResult, so the returned reader exposes only the first result
	''' set.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> _
	Public Function ExecReader(ByVal command As DbCommand) As DbDataReader

		Using New DataManager(Me)
			' -----------dbTrans
			If Transes.Count <> 0 Then
				command.Transaction = Transes.Peek
			End If
			ConvertSQL(command)
			ExecReader = command.ExecuteReader(CommandBehavior.SingleResult)
		End Using

	End Function

#End Region

#Region " Updater "

	''' <summary>
	''' For each of the four adapter commands that is set, rewrites its SQL for conType and attaches
	''' the active transaction. An adapter built by the caller then runs in the same way as commands
	''' passed to the Exec methods, and commands that are Nothing are skipped.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> _
	Public Sub MakeAdapterValid(ByVal adapter As DbDataAdapter)
		If Not IsNothing(adapter.SelectCommand) Then
			ConvertSQL(adapter.SelectCommand)
			If Transes.Count <> 0 Then
				adapter.SelectCommand.Transaction = Transes.Peek
			End If
		End If
		If Not IsNothing(adapter.InsertCommand) Then
			ConvertSQL(adapter.InsertCommand)
			If Transes.Count <> 0 Then
				adapter.InsertCommand.Transaction = Transes.Peek
			End If
		End If
		If Not IsNothing(adapter.UpdateCommand) Then
			ConvertSQL(adapter.UpdateCommand)
			If Transes.Count <> 0 Then
				adapter.UpdateCommand.Transaction = Transes.Peek
			End If
		End If
		If Not IsNothing(adapter.DeleteCommand) Then
			ConvertSQL(adapter.DeleteCommand)
			If Transes.Count <> 0 Then
				adapter.DeleteCommand.Transaction = Transes.Peek
			End If
		End If
	End Sub

#End Region

#Region " Schema "

	''' <summary>
	''' Wraps cn.GetSchema in the same counted open/close; the collection name and restrictions go
	''' to the provider unchanged.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> _
	Public Function GetSchema(ByVal CollectionName As String, ByVal RestrictionValues() As String) As DataTable
		Dim conOwner As Boolean = False

		Try
			Open()
			conOwner = True
			GetSchema = cn.GetSchema(CollectionName, RestrictionValues)
		Finally
			If conOwner Then Close()
		End Try
	End Function

#End Region

#Region " Shared Helpers "

	<System.Diagnostics.DebuggerStepThrough()> _
	<Obsolete("Diese Methode wird in späteren Versionen der Assembly eventuell nicht mehr verfügbar sein.")> _
	Public Shared Function NinS(ByVal value As Object) As String
		Return NinS(value, "")
	End Function

	''' <summary>
	''' DBNull or Nothing give defaultValue (an empty string in the shorter overload); any other
	''' value goes through CStr.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> _
	<Obsolete("Diese Methode wird in späteren Versionen der Assembly eventuell nicht mehr verfügbar sein.")> _
	Public Shared Function NinS(ByVal value As Object, ByVal defaultValue As String) As String
		If IsDBNull(value) OrElse value Is Nothing Then Return defaultValue
		Return CStr(value)
	End Function

	<System.Diagnostics.DebuggerStepThrough()> _
	<Obsolete("Diese Methode wird in späteren Versionen der Assembly eventuell nicht mehr verfügbar sein.")> _
	Public Shared Function NinD(ByVal value As Object) As Double
		Return NinD(value, 0)
	End Function

	''' <summary>
	''' Non-numeric values also give the default. Other values are turned to text and parsed with
	''' the current thread culture.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> _
	<Obsolete("Diese Methode wird in späteren Versionen der Assembly eventuell nicht mehr verfügbar sein.")> _
	Public Shared Function NinD(ByVal value As Object, ByVal defaultValue As Double) As Double
		If IsDBNull(value) OrElse value Is Nothing OrElse Not IsNumeric(value) Then Return defaultValue
		Return Double.Parse(value.ToString, Threading.Thread.CurrentThread.CurrentCulture)
	End Function

	<System.Diagnostics.DebuggerStepThrough()> _
	<Obsolete("Diese Methode wird in späteren Versionen der Assembly eventuell nicht mehr verfügbar sein.")> _
	Public Shared Function NinB(ByVal value As Object) As Boolean
		Return NinB(value, False)
	End Function

	''' <summary>
	''' DBNull or Nothing give the default; other values go through CBool, which throws
	''' InvalidCastException when the value cannot convert.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> _
	<Obsolete("Diese Methode wird in späteren Versionen der Assembly eventuell nicht mehr verfügbar sein.")> _
	Public Shared Function NinB(ByVal value As Object, ByVal defaultValue As Boolean) As Boolean
		If IsDBNull(value) OrElse value Is Nothing Then Return defaultValue
		Return CBool(value)
	End Function

	''' <summary>
	''' DBNull or Nothing give DefaultValue; otherwise CType converts to T and throws if no
	''' conversion exists.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> _
	Public Shared Function GetSaveValue(Of T)(ByVal Value As Object, ByVal DefaultValue As T) As T
		If IsDBNull(Value) OrElse Value Is Nothing Then Return DefaultValue
		Return CType(Value, T)
	End Function

	<System.Diagnostics.DebuggerStepThrough()> _
	Public Shared Function GenerateInsertString(ByVal cmd As DbCommand, ByVal tableName As String) As String
		Dim fieldSql As New StringBuilder
		Dim paramSql As New StringBuilder
		Dim param As DbParameter
		If IsNothing(cmd) Then Throw New ArgumentNullException("cmd")
		For Each param In cmd.Parameters
			fieldSql.Append(", [" & param.SourceColumn & "]")
			paramSql.Append(", " & param.ParameterName)
		Next
		Return "INSERT INTO [" & tableName & "] (" + fieldSql.ToString().Substring(2) _
			+ ") VALUES (" + paramSql.ToString().Substring(2) + ")"
	End Function

	<System.Diagnostics.DebuggerStepThrough()> _
	Public Shared Function GenerateUpdateString(ByVal cmd As DbCommand, ByVal tableName As String) As String
		Dim sql As New StringBuilder
		Dim param As DbParameter
		If IsNothing(cmd) Then Throw New ArgumentNullException("cmd")
		For Each param In cmd.Parameters
			sql.Append(", [" & param.SourceColumn & "] = " & param.ParameterName)
		Next
		Return "UPDATE [" & tableName & "] SET " & sql.ToString().Substring(2)
	End Function

	Private Sub ConvertSQL(ByVal cmd As DbCommand)
		Select Case conType
			Case ConnectionType.Access
				cmd.CommandText = ConvertSQLToAccess(cmd.CommandText)
			Case ConnectionType.Sybase
				Dim p As DbParameter
				For Each p In cmd.Parameters
					cmd.CommandText = Regex.Replace(cmd.CommandText, p.ParameterName & "\b", "?")
				Next
		End Select
	End Sub

	''' <summary>
	''' A match must be preceded by a space and cannot start at index 0, because the loop needs
	''' start &gt; 0. Trace for "SELECT CAST(x AS INT) FROM t": start is 6, brPos 20, and asPos 17,
	''' which gives the type "INT". Remove(13, 7) drops " AS INT", and the Remove and Insert at 7
	''' swap CAST for CINT, giving "SELECT CINT(x) FROM t". Other types stay unchanged, and the
	''' search resumes after start.
	''' </summary>
	Private Shared Function ConvertSQLToAccess(ByVal SqlString As String) As String
		Dim start As Integer = SqlString.IndexOf(" CAST(", StringComparison.OrdinalIgnoreCase)
		Dim brPos As Integer = 0
		Dim asPos As Integer = 0
		Dim type As String
		While start > 0
			brPos = SqlString.IndexOf(")", start)
			asPos = SqlString.LastIndexOf(" AS ", brPos, StringComparison.OrdinalIgnoreCase) + 4
			type = SqlString.Substring(asPos, brPos - asPos).ToUpper(Threading.Thread.CurrentThread.CurrentCulture)
			Select Case type
				Case "INT"
					SqlString = SqlString.Remove(asPos - 4, brPos - asPos + 4)
					SqlString = SqlString.Remove(start + 1, 4)
					SqlString = SqlString.Insert(start + 1, "CINT")
			End Select
			start = SqlString.IndexOf(" CAST(", start + 1, StringComparison.OrdinalIgnoreCase)
		End While
		Return SqlString
	End Function

#End Region

#Region " Erzeugung aus App.Config "

	''' -----------------------------------------------------------------------------
	''' <summary>
	''' Diese Methode sucht den passenden Abschnitt der Daten Provider relevanten 
	''' Daten aus der App.Config oder Web.Config
	''' </summary>
	''' <param name="SectionName">Bezeichnung der Datenbanksection</param>
	''' <returns>gibt eine Referenz auf das Datenbankobjekt mit den richtigen Connection Daten zurück</returns>
	''' <remarks>Der Connectionstring wird wie bei einer normalen Instanzierung zusammengestellt und kann mitgegeben bzw. modifiziert 
	''' werden</remarks>
	''' -----------------------------------------------------------------------------
	Public Shared Function GetFromConfiguration(ByVal SectionName As String) As DataProvider

		' Open Configuration file for read.
		Dim cfg As Configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)

		' Get the connectionStrings section.
		Dim cs As ConnectionStringSettings = cfg.ConnectionStrings.ConnectionStrings.Item(SectionName)
		' An unknown SectionName returns Nothing rather than throwing.
		Dim objDataProvider As New DataProvider
		Dim objDbConnectionInfo As BaseConnectionInfo = Nothing
		Dim pf As DbProviderFactory = Nothing
		Dim c As DbConnection = Nothing

		' Null Referenz Abfangen:
		If (cs Is Nothing) Then
			Return Nothing
		End If

		' DbProviderFactory ermitteln
		pf = DbProviderFactories.GetFactory(cs.ProviderName)

		' DbConnection erstellen
		c = pf.CreateConnection
		' The configured string is used as is, not rebuilt from its parts.
		c.ConnectionString = cs.ConnectionString

		' DbConnectionInfo, DbProviderFactory und DbConnectionString an entsprechende Klassen weiterleiten:
		Select Case cs.ProviderName

			' The Case values are the provider-name constants of the info classes. A provider not
			' listed here still returns an instance, but one that was never connected, with
			' conType None and cn Nothing.
			Case Access.AccessConnectionInfo.GetProviderName()
				objDbConnectionInfo = New Access.AccessConnectionInfo(cs)
				objDataProvider.Connect(ConnectionType.Access, c, cs.ConnectionString)

			Case SQLServer.SqlServerConnectionInfo.GetProviderName()
				objDbConnectionInfo = New SQLServer.SqlServerConnectionInfo(cs)
				objDataProvider.Connect(ConnectionType.SqlServer, c, cs.ConnectionString)

			Case iAnywhere.iAnywhereConnectionInfo.GetProviderName()
				objDbConnectionInfo = New iAnywhere.iAnywhereConnectionInfo(cs)
				objDataProvider.Connect(ConnectionType.Sybase, c, cs.ConnectionString)

		End Select

		' Datenbankprovider zurückgeben
		objDataProvider.Factory = pf
		Return objDataProvider

	End Function

	''' <summary>
	''' Follows the same steps as GetFromConfiguration, but reads the web configuration at Path; the
	''' same Nothing and unconnected-instance outcomes apply.
	''' </summary>
	Public Shared Function GetFromWebConfiguration(ByVal Path As String, ByVal SectionName As String) As DataProvider

		' Open Configuration file for read.
		Dim cfg As Configuration = WebConfigurationManager.OpenWebConfiguration(Path)

		' Get the connectionStrings section.
		Dim cs As ConnectionStringSettings = cfg.ConnectionStrings.ConnectionStrings.Item(SectionName)
		Dim objDataProvider As New DataProvider
		Dim objDbConnectionInfo As BaseConnectionInfo = Nothing
		Dim pf As DbProviderFactory = Nothing
		Dim c As DbConnection = Nothing

		' Null Referenz Abfangen:
		If (cs Is Nothing) Then
			Return Nothing
		End If

		' DbProviderFactory ermitteln
		pf = DbProviderFactories.GetFactory(cs.ProviderName)

		' DbConnection erstellen
		c = pf.CreateConnection
		c.ConnectionString = cs.ConnectionString

		' DbConnectionInfo, DbProviderFactory und DbConnectionString an entsprechende Klassen weiterleiten:
		Select Case cs.ProviderName

			Case Access.AccessConnectionInfo.GetProviderName()
				objDbConnectionInfo = New Access.AccessConnectionInfo(cs)
				objDataProvider.Connect(ConnectionType.Access, c, cs.ConnectionString)

			Case SQLServer.SqlServerConnectionInfo.GetProviderName()
				objDbConnectionInfo = New SQLServer.SqlServerConnectionInfo(cs)
				objDataProvider.Connect(ConnectionType.SqlServer, c, cs.ConnectionString)

			Case iAnywhere.iAnywhereConnectionInfo.GetProviderName()
				objDbConnectionInfo = New iAnywhere.iAnywhereConnectionInfo(cs)
				objDataProvider.Connect(ConnectionType.Sybase, c, cs.ConnectionString)

		End Select

		' Datenbankprovider zurückgeben
		objDataProvider.Factory = pf
		Return objDataProvider
	End Function

#End Region

#Region " ICloneable "

	''' <summary>
	''' The copy shares pf and takes cnString and conType, but gets its own unopened connection, an
	''' empty transaction queue and a zero use count. Its connection is not tested.
	''' </summary>
	<System.Diagnostics.DebuggerStepThrough()> _
	Public Function Clone() As Object Implements System.ICloneable.Clone
		Dim nCB As New DataProvider
		With nCB
			.cn = pf.CreateConnection
			.pf = pf
			.cnString = cnString
			.cn.ConnectionString = .cnString
			.conType = conType
		End With
		Return nCB
	End Function

#End Region

#Region " IDisposable Support "

	''' <summary>
	''' Because every queue entry is the same object, disposing the one at Peek ends the transaction
	''' without committing it. disposedValue is set even when disposing is False.
	''' </summary>
	Protected Overridable Sub Dispose(ByVal disposing As Boolean)
		If Not Me.disposedValue Then
			If disposing Then
				If Transes.Count <> 0 Then
					Transes.Peek.Dispose()
					Transes.Clear()
				End If
				If cn IsNot Nothing Then cn.Dispose()
			End If

		End If
		Me.disposedValue = True
	End Sub

	<System.Diagnostics.DebuggerStepThrough()> _
	Public Sub Dispose() Implements IDisposable.Dispose
		' Diesen Code nicht ändern. Bereinigungscode in Dispose(ByVal disposing As Boolean) einfügen.
		Dispose(True)
		If Me.disposedValue Then GC.SuppressFinalize(Me)
	End Sub

#End Region

End Class
