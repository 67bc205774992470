' Stand-in für die Verbindung des ADO.NET-Anbieters von SQL Anywhere. Sie nimmt den
' Verbindungsstring des Programms ("DataSourceName=<dsn>; Charset=UTF8;Integrated=No;
' User Id=<u>; Password=<p>") und löst den Datenquellennamen wie ein ODBC-DSN über eine
' Einstellung auf: appSettings-Schlüssel "SQLAnywhere.DSN.<dsn>" mit Server (Socket oder Host)
' und Datenbank des MariaDB-Servers, an den sie über MySqlConnector weiterreicht.
Imports System.Configuration
Imports System.Data
Imports System.Data.Common
Imports MySqlConnector

Public NotInheritable Class SQLAnywhereConnection
	Inherits DbConnection

	Friend ReadOnly Verbindung As New MySqlConnection
	Private myConnectionString As String = String.Empty

	Public Overrides Property ConnectionString As String
		Get
			Return myConnectionString
		End Get
		Set(ByVal value As String)
			myConnectionString = If(value, String.Empty)
			Verbindung.ConnectionString = Übersetzen(myConnectionString)
		End Set
	End Property

	''' <summary>
	''' Macht aus dem SQL-Anywhere-String einen MySqlConnector-String: der DSN liefert Server und
	''' Datenbank, User Id und Password kommen dazu; Integrated=True meldet den Benutzer des
	''' Betriebssystems ohne Kennwort an.
	''' </summary>
	Private Shared Function Übersetzen(ByVal connectionString As String) As String
		If connectionString.Length = 0 Then Return String.Empty
		Dim Teile As New DbConnectionStringBuilder With {.ConnectionString = connectionString}
		Dim Dsn As String = CStr(Teile("DataSourceName"))
		Dim Ziel As String = ConfigurationManager.AppSettings("SQLAnywhere.DSN." & Dsn)
		If Ziel Is Nothing Then Throw New ArgumentException("Datenquellenname nicht gefunden: " & Dsn)
		Dim Ergebnis As New MySqlConnectionStringBuilder(Ziel)
		If Teile.ContainsKey("Integrated") AndAlso String.Equals(CStr(Teile("Integrated")), "True", StringComparison.OrdinalIgnoreCase) Then
			Ergebnis.UserID = Environment.UserName
		Else
			If Teile.ContainsKey("User Id") Then Ergebnis.UserID = CStr(Teile("User Id"))
			If Teile.ContainsKey("Password") Then Ergebnis.Password = CStr(Teile("Password"))
		End If
		Return Ergebnis.ConnectionString
	End Function

	Public Overrides ReadOnly Property Database As String
		Get
			Return Verbindung.Database
		End Get
	End Property

	Public Overrides ReadOnly Property DataSource As String
		Get
			Return Verbindung.DataSource
		End Get
	End Property

	Public Overrides ReadOnly Property ServerVersion As String
		Get
			Return Verbindung.ServerVersion
		End Get
	End Property

	Public Overrides ReadOnly Property State As ConnectionState
		Get
			Return Verbindung.State
		End Get
	End Property

	Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
		Verbindung.ChangeDatabase(databaseName)
	End Sub

	Public Overrides Sub Open()
		Verbindung.Open()
	End Sub

	Public Overrides Sub Close()
		Verbindung.Close()
	End Sub

	Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
		Return Verbindung.BeginTransaction(isolationLevel)
	End Function

	Protected Overrides Function CreateDbCommand() As DbCommand
		Return New SQLAnywhereCommand With {.Connection = Me}
	End Function

	Public Overrides Function GetSchema(ByVal collectionName As String, ByVal restrictionValues() As String) As DataTable
		Return Verbindung.GetSchema(collectionName, restrictionValues)
	End Function

	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then Verbindung.Dispose()
		MyBase.Dispose(disposing)
	End Sub

End Class
