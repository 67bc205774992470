Imports System.Windows.Forms
Namespace Access
Friend Class AccessConnector
    Inherits BaseConnector
    Protected myInfo As AccessConnectionInfo = Nothing
    Public Sub New()

        ' Dies ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        myInfo = New AccessConnectionInfo
        Call DoBinding()
    End Sub
    Public Sub New(ConnectionInfo As AccessConnectionInfo)

        ' Dies ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        myInfo = ConnectionInfo
        Call DoBinding()
    End Sub
    Public Overrides ReadOnly Property ConnectionInfo As BaseConnectionInfo
        Get
            Return myInfo
        End Get
    End Property
    Private Sub DoBinding()
        ' The typed path of the database file goes into DatabaseName on the connection info.
        txtDatabaseName.DataBindings.Add("Text", myInfo, "DatabaseName")
    End Sub
End Class
End Namespace
