Imports System.Text.RegularExpressions
Imports System.Configuration

Namespace Access
''' <summary>
''' Connection settings for an Access database file (Jet through OleDb). They are built into the
''' same connection string DataProvider.Connect uses for Access and parsed back from configuration.
''' </summary>
Public Class AccessConnectionInfo
	Inherits BaseConnectionInfo

#Region " Konstruktoren "

	Public Sub New()
		MyBase.New()

	End Sub

	Public Sub New(ByVal ConnectionSettings As ConnectionStringSettings)
		Me.New()
		SetConfigurationSettings(ConnectionSettings)
	End Sub

#End Region

#Region " Variablen "

	Protected myDatabaseName As String = String.Empty

#End Region

#Region " Properties "

	Public Overrides ReadOnly Property ProviderName() As String
		Get
			Return GetProviderName()
		End Get
	End Property

	''' <summary>
	''' Pfad der Access-Datenbankdatei.
	''' </summary>
	Public Property DatabaseName() As String
		Get
			Return Me.myDatabaseName
		End Get
		Set(ByVal Value As String)
			If Not (Me.myDatabaseName = Value) Then
				Me.myDatabaseName = Value
				Me.OnPropertyChanged("DatabaseName")
			End If
		End Set
	End Property

#End Region

#Region " Methoden "

	''' <summary>
	''' Gibt den Namen des Providers für Access-Datenbanken zurück.
	''' </summary>
	''' <returns>System.Data.OleDb</returns>
	Public Shared Function GetProviderName() As String

		Return "System.Data.OleDb"

	End Function

	Public Overrides Function GetConnectionString() As String
		Return "Provider=Microsoft.Jet.OleDb.4.0;Data Source=" & myDatabaseName
	End Function

	Public Overrides Sub SetConfigurationSettings(ByVal ConnectionSettings As System.Configuration.ConnectionStringSettings)
		Dim m As Match = Regex.Match(ConnectionSettings.ConnectionString, "Data Source\s*=\s*(?'DatabaseName'[^;]+)")
		If m.Groups("DatabaseName").Success Then myDatabaseName = m.Groups("DatabaseName").Value.Trim
	End Sub

#End Region

End Class
End Namespace
