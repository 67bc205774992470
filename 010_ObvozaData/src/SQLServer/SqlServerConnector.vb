' Binds the controls of a SQL Server connection editor to a connection-info object, which is
' either created fresh or passed in. Both constructors load the localized captions for the
' security options before binding. The integrated-security flag reaches the radio group through an
' integer property, and the user-name and password boxes are enabled only while that flag is off.
' The dropdown's server list is filled once, when it first opens.
Imports System.Windows.Forms, System.ComponentModel, System.Data.Sql
Namespace SQLServer
Friend Class SqlServerConnector
    Inherits BaseConnector
    ''' <summary>
    ''' Every binding in DoBinding reads and writes this object, and ConnectionInfo returns it.
    ''' </summary>
    Protected myInfo As SqlServerConnectionInfo = Nothing
    Public Sub New()

        ' Dies ist für den Designer erforderlich.
        InitializeComponent()
        Call LoadText()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        myInfo = New SqlServerConnectionInfo
        Call DoBinding()
    End Sub
    Public Sub New(ConnectionInfo As SqlServerConnectionInfo)

        ' Dies ist für den Designer erforderlich.
        InitializeComponent()
        Call LoadText()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        myInfo = ConnectionInfo
        Call DoBinding()
    End Sub
    Public Overrides ReadOnly Property ConnectionInfo As BaseConnectionInfo
        Get
            Return myInfo
        End Get
    End Property
    ''' <summary>
    ''' Any nonzero value written switches integrated security on, not only 1; only 0 switches it
    ''' off.
    ''' </summary>
    Public Property internalWrapper As Integer   'Convert True/False to 0/1
        Get
            If myInfo.IntegratedSecurity Then Return 1
            Return 0
        End Get
        Set(value As Integer)
            If value = 0 Then myInfo.IntegratedSecurity = False : Return
            myInfo.IntegratedSecurity = True
        End Set
    End Property

    Private Sub LoadText()
        ' Item 0 gets the integrated-security caption and item 1 the SQL Server login caption, so
        ' the radio group must already hold at least two items.
        Dim ResManager As New Resources.ResourceManager("Obvoza.Data.SqlServerConnectorTranslation", Me.GetType.Assembly)
        rgSecurity.Properties.Items(0).Description = ResManager.GetString("optSecurityNT_Text")
        rgSecurity.Properties.Items(1).Description = ResManager.GetString("optSecuritySqlServer_Text")
    End Sub
    Private Sub DoBinding()
        cmbServerName.DataBindings.Add("Text", myInfo, "ServerName")
        ' Binds to Me rather than myInfo so the radio group sees the integer wrapper, and
        ' OnPropertyChanged writes each selection back at once.
        rgSecurity.DataBindings.Add("EditValue", Me, "internalWrapper", False, DataSourceUpdateMode.OnPropertyChanged)
        ' Never stops the inverted Enabled value from being written back into IntegratedSecurity.
        Dim myBinding As Binding = New Binding("Enabled", myInfo, "IntegratedSecurity", False, DataSourceUpdateMode.Never)
        AddHandler myBinding.Format, New ConvertEventHandler(AddressOf myBinding_Format)
        txtUserName.DataBindings.Add(myBinding)
        txtUserName.DataBindings.Add("Text", myInfo, "UserName")

        ' A new Binding object is created because one Binding can belong to only one control.
        myBinding = New Binding("Enabled", myInfo, "IntegratedSecurity", False, DataSourceUpdateMode.Never)
        AddHandler myBinding.Format, New ConvertEventHandler(AddressOf myBinding_Format)
        txtPassword.DataBindings.Add(myBinding)
        txtPassword.DataBindings.Add("Text", myInfo, "Password")


        txtDatabaseName.DataBindings.Add("Text", myInfo, "DatabaseName")
    End Sub

    Private Sub myBinding_Format(sender As Object, e As System.Windows.Forms.ConvertEventArgs)
        ' Reads the flag from the bound object, not from e.Value, and inverts it, so True disables
        ' the login boxes.
        e.Value = Not CType(CType(sender, Binding).DataSource, SqlServerConnectionInfo).IntegratedSecurity
    End Sub

    Private Sub cmbServerName_QueryPopUp(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmbServerName.QueryPopUp
        ' Tag serves as a cache marker, so later popups skip the slow network enumeration.
        If cmbServerName.Tag Is Nothing Then
            cmbServerName.Cursor = Cursors.WaitCursor
            cmbServerName.Refresh()
            Dim myList As DataTable = SqlDataSourceEnumerator.Instance.GetDataSources
            Dim strInstance As String
            cmbServerName.Properties.Items.BeginUpdate()
            For Each row As DataRow In myList.Rows
                ' With the empty default, a row with no instance name shows just the server, such
                ' as SRV01, and a named instance shows SRV01\SQLEXPRESS.
                strInstance = DataProvider.GetSaveValue(Of String)(row("InstanceName"), String.Empty)
                If strInstance.Length = 0 Then
                    strInstance = CStr(row("Servername"))
                Else
                    strInstance = CStr(row("Servername")) & "\" & strInstance
                End If
                cmbServerName.Properties.Items.Add(strInstance)
            Next
            cmbServerName.Properties.Items.EndUpdate()
            cmbServerName.Tag = myList
            cmbServerName.Cursor = Cursors.Default
        End If
    End Sub
End Class
End Namespace
