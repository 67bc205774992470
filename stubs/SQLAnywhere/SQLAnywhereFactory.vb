' Stand-in für die DbProviderFactory des ADO.NET-Anbieters von SQL Anywhere
' (invariant name "iAnywhere.Data.SQLAnywhere"). Registriert in der .config unter
' system.data/DbProviderFactories; liefert Verbindungen, Befehle und Adapter, die an MariaDB
' (MySqlConnector) weiterreichen.
Imports System.Data.Common
Imports MySqlConnector

Public NotInheritable Class SQLAnywhereFactory
	Inherits DbProviderFactory

	''' <summary>Von DbProviderFactories über dieses Feld gefunden.</summary>
	Public Shared ReadOnly Instance As New SQLAnywhereFactory

	Public Overrides Function CreateConnection() As DbConnection
		Return New SQLAnywhereConnection
	End Function

	Public Overrides Function CreateCommand() As DbCommand
		Return New SQLAnywhereCommand
	End Function

	Public Overrides Function CreateParameter() As DbParameter
		Return New MySqlParameter
	End Function

	Public Overrides Function CreateDataAdapter() As DbDataAdapter
		Return New SQLAnywhereDataAdapter
	End Function

End Class

''' <summary>Stand-in für den DataAdapter: füllt über den Befehl der Stand-in-Verbindung.</summary>
Public NotInheritable Class SQLAnywhereDataAdapter
	Inherits DbDataAdapter
End Class
