' Stand-in für den Befehl des ADO.NET-Anbieters von SQL Anywhere: führt den Text mit
' positionellen "?"-Parametern über MySqlConnector auf der Stand-in-Verbindung aus.
Imports System.Data
Imports System.Data.Common
Imports MySqlConnector

Public NotInheritable Class SQLAnywhereCommand
	Inherits DbCommand

	Private ReadOnly Befehl As New MySqlCommand
	Private myConnection As SQLAnywhereConnection

	Public Overrides Property CommandText As String
		Get
			Return Befehl.CommandText
		End Get
		Set(ByVal value As String)
			Befehl.CommandText = value
		End Set
	End Property

	Public Overrides Property CommandTimeout As Integer
		Get
			Return Befehl.CommandTimeout
		End Get
		Set(ByVal value As Integer)
			Befehl.CommandTimeout = value
		End Set
	End Property

	Public Overrides Property CommandType As CommandType
		Get
			Return Befehl.CommandType
		End Get
		Set(ByVal value As CommandType)
			Befehl.CommandType = value
		End Set
	End Property

	Public Overrides Property UpdatedRowSource As UpdateRowSource
		Get
			Return Befehl.UpdatedRowSource
		End Get
		Set(ByVal value As UpdateRowSource)
			Befehl.UpdatedRowSource = value
		End Set
	End Property

	Public Overrides Property DesignTimeVisible As Boolean

	Protected Overrides Property DbConnection As DbConnection
		Get
			Return myConnection
		End Get
		Set(ByVal value As DbConnection)
			myConnection = DirectCast(value, SQLAnywhereConnection)
			' All command text goes unchanged to the MariaDB server through MySqlCommand. SQL
			' Anywhere syntax is neither translated nor run by SQL Anywhere, as it would be with
			' the real provider.
			Befehl.Connection = If(myConnection Is Nothing, Nothing, myConnection.Verbindung)
		End Set
	End Property

	Protected Overrides Property DbTransaction As DbTransaction
		Get
			Return Befehl.Transaction
		End Get
		Set(ByVal value As DbTransaction)
			Befehl.Transaction = DirectCast(value, MySqlTransaction)
		End Set
	End Property

	Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
		Get
			Return Befehl.Parameters
		End Get
	End Property

	Protected Overrides Function CreateDbParameter() As DbParameter
		Return Befehl.CreateParameter
	End Function

	Public Overrides Function ExecuteNonQuery() As Integer
		Return Befehl.ExecuteNonQuery
	End Function

	Public Overrides Function ExecuteScalar() As Object
		Return Befehl.ExecuteScalar
	End Function

	Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
		Return Befehl.ExecuteReader(behavior)
	End Function

	Public Overrides Sub Prepare()
		Befehl.Prepare()
	End Sub

	Public Overrides Sub Cancel()
		Befehl.Cancel()
	End Sub

	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then Befehl.Dispose()
		MyBase.Dispose(disposing)
	End Sub

End Class
