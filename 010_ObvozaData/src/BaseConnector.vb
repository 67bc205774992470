''' <summary>
''' Basis der Connector-Steuerelemente (Access, SQL Server, SQL Anywhere): ein UserControl, das die
''' Verbindungsdaten eines Anbieters bearbeitet. ConnectionSettings zeigt immer einen davon.
''' </summary>
Public MustInherit Class BaseConnector
	Inherits System.Windows.Forms.UserControl

	''' <summary>
	''' Die bearbeiteten Verbindungsdaten.
	''' </summary>
	Public MustOverride ReadOnly Property ConnectionInfo() As BaseConnectionInfo

End Class
