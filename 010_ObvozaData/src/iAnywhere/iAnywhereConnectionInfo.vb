Imports System.Text.RegularExpressions
Imports System.Configuration
Imports System.Math

Namespace iAnywhere
''' <summary>
''' Connection settings for the SQL Anywhere provider. They are built into a DSN-style connection
''' string and parsed back from configuration.
''' </summary>
Public Class iAnywhereConnectionInfo
	Inherits BaseConnectionInfo

#Region " Konstruktoren "

	Public Sub New()
		MyBase.new()

	End Sub

	Public Sub New(ByVal ConnectionSettings As ConnectionStringSettings)
		Me.New()
		' The parser writes the fields directly, so no PropertyChanged is raised while loading
		' from configuration.
		SetConfigurationSettings(ConnectionSettings)
	End Sub

#End Region

#Region " Variablen "

	Protected myServerName As String = String.Empty
	Protected myIntegratedSecurity As Boolean = False
	Protected myUserName As String = String.Empty
	Protected myPassword As String = String.Empty

#End Region

#Region " Properties "

	''' -----------------------------------------------------------------------------
	''' <summary>
	''' Ruft den Namen des Providers (iAnywhere.Data.SQLAnywhere) ab, der eine Verbindung 
	''' mit dem Sybase Server herstellt.
	''' </summary>
	''' <value></value>
	''' <remarks></remarks>
	''' -----------------------------------------------------------------------------
	Public Overrides ReadOnly Property ProviderName() As String
		Get
			Return GetProviderName()
		End Get
	End Property

	''' -----------------------------------------------------------------------------
	''' <summary>
	''' Datasource Name Server Dienstname angeben
	''' </summary>
	''' <value></value>
	''' <remarks></remarks>
	''' -----------------------------------------------------------------------------
	Public Overloads Property ServerName() As String
		Get
			Return Me.myServerName
		End Get
		Set(ByVal Value As String)
			' PropertyChanged is raised only when the value actually differs. Assigning the same
			' name again stays silent.
			If Not (Me.myServerName = Value) Then
				Me.myServerName = Value
				Me.OnPropertyChanged("ServerName")
			End If
		End Set
	End Property

	''' -----------------------------------------------------------------------------
	''' <summary>
	''' Integrierte Sicherheit in ConnectionString verwenden.
	''' </summary>
	''' <value></value>
	''' <remarks></remarks>
	''' -----------------------------------------------------------------------------
	Public Property IntegratedSecurity() As Boolean
		Get
			Return Me.myIntegratedSecurity

		End Get
		Set(ByVal Value As Boolean)
			If Not (Me.myIntegratedSecurity = Value) Then
				Me.myIntegratedSecurity = Value
				Me.OnPropertyChanged("IntegratedSecurity")

			End If

		End Set
	End Property

	''' -----------------------------------------------------------------------------
	''' <summary>
	''' UserID für den Zugriff auf die Datenbank.
	''' </summary>
	''' <value></value>
	''' <remarks></remarks>
	''' -----------------------------------------------------------------------------
	Public Property UserName() As String
		Get
			Return Me.myUserName
		End Get
		Set(ByVal Value As String)
			If Not (Me.myUserName = Value) Then
				Me.myUserName = Value
				Me.OnPropertyChanged("UserName")
			End If
		End Set
	End Property

	''' -----------------------------------------------------------------------------
	''' <summary>
	''' Password für den Zugriff auf die Datenbank.
	''' </summary>
	''' <value></value>
	''' <remarks></remarks>
	''' -----------------------------------------------------------------------------
	Public Property Password() As String
		Get
			Return Me.myPassword
		End Get
		Set(ByVal Value As String)
			If Not (Me.myPassword = Value) Then
				Me.myPassword = Value
				Me.OnPropertyChanged("Password")
			End If
		End Set
	End Property

#End Region

#Region " Methoden "

	''' <summary>
	''' Gibt den Namen des Providers für den Sybase SQL Anywhere Server zurück.
	''' </summary>
	''' <returns>iAnywhere.Data.SQLAnywhere</returns>
	''' <remarks></remarks>
	Public Shared Function GetProviderName() As String

		Return "iAnywhere.Data.SQLAnywhere"

	End Function

	''' -----------------------------------------------------------------------------
	''' <summary>
	''' Liefert den erwarteten Connection String .
	''' </summary>
	''' <returns>Der normierte Connection String</returns>
	''' <remarks>Die Methode muss alle Eigenschaften einbeziehen und diese in die entsprechende
	''' Form bringen um zu einem korrekten Connection String zu kommen.</remarks>
	''' -----------------------------------------------------------------------------
	Public Overrides Function GetConnectionString() As String

		Dim ConnString As String = String.Empty

		' ------------------------------ IntegratedSecurity ------------------------
		If myIntegratedSecurity Then
			' Integrated security leaves out User Id and Password completely. For example,
			' ServerName "dbdev" gives "DataSourceName=dbdev; Charset=UTF8; Integrated=True".
			ConnString = "DataSourceName=" & myServerName & "; Charset=UTF8; Integrated=True"
		Else
			' User name and password go between the fixed "; " separators; one with ";" or a leading
			' quote is put in quotes (Maskieren).
			ConnString = "DataSourceName=" & myServerName & "; Charset=UTF8;Integrated=No; User Id=" & Maskieren(myUserName) & "; Password=" & Maskieren(myPassword)
		End If
		Return ConnString
	End Function

	''' -----------------------------------------------------------------------------
	''' <summary>
	''' Zerlegt den ConnectionString in die Einzelteile und hinterlegt diese zur weiteren
	''' Verwendung in den Eigenschaften
	''' </summary>
	''' <param name="ConnectionSettings"></param>
	''' <remarks>Bei dem Connection String handelt es sich um:
	''' DataSourceName=sybase_000000_dbdev; Charset=UTF8; Integrated=True
	''' oder
	''' DataSourceName=sybase_000000_dbdev; Charset=UTF8; Integrated=No; User Id=1234567; Password=secret
	''' </remarks>
	''' -----------------------------------------------------------------------------
	Public Overrides Sub SetConfigurationSettings(ByVal ConnectionSettings As System.Configuration.ConnectionStringSettings)

		' All patterns below are case-sensitive. A key written in different case is not
		' recognised, and its field keeps its previous value.
		Dim m As Match

		' ------------------------------ ServerName ------------------------
		m = Regex.Match(ConnectionSettings.ConnectionString, "DataSourceName\s*=\s*(?'ServerName'\w+)[;$]")
		' The name is taken only if it consists of letters, digits or underscores and is directly
		' followed by ";". Otherwise myServerName keeps its previous value.
		If m.Groups("ServerName").Success Then myServerName = m.Groups("ServerName").Value


		' ------------------------------ IntegratedSecurity ------------------------
		If Regex.IsMatch(ConnectionSettings.ConnectionString, "Integrated\s*=\s*True$") Then
			' Integrated mode is detected only when "Integrated=True" ends the string. If it
			' appears anywhere else, the credential branch below is taken.
			myIntegratedSecurity = True
		Else
			myIntegratedSecurity = False

			' ------------------------------ User ------------
			m = Regex.Match(ConnectionSettings.ConnectionString, "User Id\s*=\s*(?'UserName'""(?:[^""]|"""")*""|[\w\s]*)[;$]")
			' The user name may contain letters, digits, underscores and spaces, or be quoted by
			' Maskieren, and must be followed by ";". With "User Id=1234567; Password=x" this yields "1234567".
			If m.Groups("UserName").Success Then myUserName = Demaskieren(m.Groups("UserName").Value)

			' ------------------------------ Password ------------
			m = Regex.Match(ConnectionSettings.ConnectionString, "Password\s*=\s*(?'Password'.*)$")
			' The password must be the last entry in the string and takes every character up to
			' its end. If it doesn't match, the old value is kept.
			If m.Groups("Password").Success Then myPassword = Demaskieren(m.Groups("Password").Value)

		End If

	End Sub
#End Region

End Class
End Namespace
