Imports System.Windows.Forms
Namespace iAnywhere
Partial Class iAnywhereConnector
#Region "Declarations"
    Protected myInfo As iAnywhereConnectionInfo = Nothing
#End Region

#Region "Constructor"
    ''' <summary>
    ''' Default constructor
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        InitializeComponent()
        ' Must run after InitializeComponent, because it replaces the descriptions of the two
        ' radio items the designer creates.
        LoadText()
        ' The constructor creates an new object for the connection info
        myInfo = New iAnywhereConnectionInfo
        ' Determine the bindings
        DoBinding()
    End Sub
    ''' <summary>
    ''' Constructor with given connection info instance
    ''' </summary>
    ''' <param name="ConnectionInfo">Connection info instance</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal ConnectionInfo As iAnywhereConnectionInfo)
        InitializeComponent()
        LoadText()
        ' Connection info object will be assigned
        myInfo = ConnectionInfo
        ' Determine the bindings
        DoBinding()
    End Sub
#End Region

#Region "Properties"
    ''' <summary>
    ''' Overide ConnectionInfo
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Overrides ReadOnly Property ConnectionInfo() As BaseConnectionInfo
        Get
            Return myInfo
        End Get
    End Property
#End Region

#Region "Methods"
    ''' <summary>
    ''' Subroutine for loading text
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadText()
        Dim ResManager As New System.Resources.ResourceManager(Me.GetType)
        ' Items(0) is the True item and Items(1) the False item, in the order the designer adds
        ' them.
        rgSecurity.Properties.Items(0).Description = ResManager.GetString("optSecurityNT.Text")
        rgSecurity.Properties.Items(1).Description = ResManager.GetString("optSecurityServer.Text")
    End Sub
    ''' <summary>
    ''' Create bindings to correlated data from the connection info object
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DoBinding()
        ' Determine general settings
        Me.txtServerName.DataBindings.Add("Text", myInfo, "ServerName")        ' Servername
        ' OnPropertyChanged writes the choice to myInfo as soon as it changes, not only when the
        ' radio group is validated.
        Me.rgSecurity.DataBindings.Add("EditValue", myInfo, "IntegratedSecurity", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)                                     ' Integrated security

        ' Enabled is bound to IntegratedSecurity, but the Format handler replaces the value.
        Dim myBinding As New Binding("Enabled", myInfo, "IntegratedSecurity", False, DataSourceUpdateMode.Never)
        AddHandler myBinding.Format, AddressOf myBinding_Format
        Me.txtUserName.DataBindings.Add(myBinding)                                          ' User Id
        Me.txtUserName.DataBindings.Add("Text", myInfo, "UserName")

        ' A Binding can belong to one control only, so the password box needs its own instance
        ' with the same handler.
        myBinding = New Binding("Enabled", myInfo, "IntegratedSecurity", False, DataSourceUpdateMode.Never)
        AddHandler myBinding.Format, AddressOf myBinding_Format
        Me.txtPassword.DataBindings.Add(myBinding)                                          ' User password
        Me.txtPassword.DataBindings.Add("Text", myInfo, "Password")

    End Sub
    ''' <summary>
    ''' Callback for the custom-format event of the controls bindings
    ''' </summary>
    ''' <param name="sender">Sender control</param>
    ''' <param name="e">Custom event</param>
    ''' <remarks></remarks>
    Private Sub myBinding_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs)
        ' The value comes from the data source, not from e.Value, and is negated, so user name and
        ' password are editable only while IntegratedSecurity is False.
        e.Value = Not CType(CType(sender, Binding).DataSource, iAnywhereConnectionInfo).IntegratedSecurity
    End Sub

#End Region
End Class
End Namespace
