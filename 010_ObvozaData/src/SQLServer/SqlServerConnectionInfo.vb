Imports System.Text.RegularExpressions
Imports System.Configuration

Namespace SQLServer
''' <summary>
''' Holds the parts of a SQL Server connection string, builds the string and parses it back from
''' configuration.
''' </summary>
Public Class SqlServerConnectionInfo
    Inherits BaseConnectionInfo

#Region "Declarations"
    Protected myServerName As String = String.Empty
    Protected myDatabaseName As String = String.Empty
    Protected myIntegratedSecurity As Boolean = False
    Protected myUserName As String = String.Empty
    Protected myPassword As String = String.Empty
#End Region

#Region "Constructor"
    ''' <summary>
    ''' Constructor
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Constructor with given connection selttings
    ''' </summary>
    ''' <param name="ConnectionSettings">General settings for database connections</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal ConnectionSettings As ConnectionStringSettings)
        ' ConnectionSettings must not be Nothing, because its ConnectionString is read directly.
        SetConfigurationSettings(ConnectionSettings)
    End Sub
#End Region

#Region "Properties"
    ''' <summary>
    ''' Name of the used database provider
    ''' </summary>
    ''' <value></value>
    ''' <returns>Database provider</returns>
    ''' <remarks></remarks>
    Public Overrides ReadOnly Property ProviderName() As String
        Get
            Return GetProviderName()
        End Get
    End Property
    ''' <summary>
    ''' Database server name
    ''' </summary>
    ''' <value></value>
    ''' <returns>Database server name</returns>
    ''' <remarks></remarks>
    Public Property ServerName() As String
        Get
            Return myServerName
        End Get
        Set(ByVal value As String)
            ' Unchanged values raise no event, which keeps two-way bindings from looping. VB
            ' string comparison treats Nothing as equal to "", so assigning Nothing to an empty
            ' name changes nothing.
            If myServerName <> value Then
                myServerName = value
                OnPropertyChanged("ServerName")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Database name
    ''' </summary>
    ''' <value></value>
    ''' <returns>Database name</returns>
    ''' <remarks></remarks>
    Public Property DatabaseName() As String
        Get
            Return myDatabaseName
        End Get
        Set(ByVal value As String)
            If myDatabaseName <> value Then
                myDatabaseName = value
                OnPropertyChanged("DatabaseName")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Security option
    ''' </summary>
    ''' <value></value>
    ''' <returns>TRUE, if integrated sercurity is in use</returns>
    ''' <remarks></remarks>
    Public Property IntegratedSecurity() As Boolean
        Get
            Return myIntegratedSecurity
        End Get
        Set(ByVal value As Boolean)
            If myIntegratedSecurity <> value Then
                myIntegratedSecurity = value
                OnPropertyChanged("IntegratedSecurity")
            End If
        End Set
    End Property
    ''' <summary>
    ''' User name
    ''' </summary>
    ''' <value></value>
    ''' <returns>User name</returns>
    ''' <remarks></remarks>
    Public Property UserName() As String
        Get
            Return myUserName
        End Get
        Set(ByVal value As String)
            If myUserName <> value Then
                myUserName = value
                OnPropertyChanged("UserName")
            End If
        End Set
    End Property
    ''' <summary>
    ''' User password
    ''' </summary>
    ''' <value></value>
    ''' <returns>User password</returns>
    ''' <remarks></remarks>
    Public Property Password() As String
        Get
            Return myPassword
        End Get
        Set(ByVal value As String)
            If myPassword <> value Then
                myPassword = value
                OnPropertyChanged("Password")
            End If
        End Set
    End Property
#End Region

#Region "Methods"
    ''' <summary>
    ''' Shared function for the class name of the specific database provider
    ''' </summary>
    ''' <value></value>
    ''' <returns>Name of provider class</returns>
    ''' <remarks></remarks>
    Public Shared Function GetProviderName() As String
        ' This is the ADO.NET invariant name of the SQL Server provider, and ProviderName returns
        ' the same value.
        Return "System.Data.SqlClient"
    End Function
    ''' <summary>
    ''' Function for generating a connection string.
    ''' </summary>
    ''' <returns>Connectionstring of all parts</returns>
    ''' <remarks></remarks>
    Public Overrides Function GetConnectionString() As String
        ' With server "srv" and database "db", this builds "Data Source=srv; Initial
        ' Catalog=db;Integrated Security=SSPI". Without integrated security it builds "...;User
        ' Id=u; Password=p". User name and password with ';' or a leading quote are put in
        ' quotes (Maskieren), so they start no new key.
        Dim myConnectionString As String = String.Empty
        ' First part (Server name and database name)
        myConnectionString = "Data Source=" & _
                                 ServerName & _
                                 "; Initial Catalog=" & _
                                 DatabaseName & _
                                 ";"
        ' Second part (User security)
        If IntegratedSecurity Then
            myConnectionString &= "Integrated Security=SSPI"
        Else
            myConnectionString &= "User Id=" & _
                                      Maskieren(UserName) & _
                                      "; Password=" & _
                                      Maskieren(Password)
        End If
        Return myConnectionString
    End Function
    ''' <summary>
    ''' Function for populating the object.
    ''' </summary>
    ''' <param name="ConnectionSettings">Settings for database connections</param>
    ''' <remarks></remarks>
    Public Overrides Sub SetConfigurationSettings(ByVal ConnectionSettings As ConnectionStringSettings)
        ' Serverame
        Dim ResultMatch As Match
        ' The name runs up to the next ';' or the end of the string, so names such as "srv\inst"
        ' or "srv.local" match. If no name is found, the field keeps its previous value.
        ' GetConnectionString always writes ';' after the server and database names.
        ResultMatch = Regex.Match(ConnectionSettings.ConnectionString, "Data Source\s*=\s*(?'ServerName'[^;]+?)\s*(?:;|$)")
        If ResultMatch.Groups("ServerName").Success Then
            myServerName = ResultMatch.Groups("ServerName").Value
        End If
        ' Database name
        ResultMatch = Regex.Match(ConnectionSettings.ConnectionString, "Initial Catalog\s*=\s*(?'DatabaseName'[^;]+?)\s*(?:;|$)")
        If ResultMatch.Groups("DatabaseName").Success Then
            myDatabaseName = ResultMatch.Groups("DatabaseName").Value
        End If
        ' Use integrated security ?
        If Regex.IsMatch(ConnectionSettings.ConnectionString, "Integrated Security\s*=\s*(?i:SSPI|true)\s*(?:;|$)") Then
            myIntegratedSecurity = True
        Else
            myIntegratedSecurity = False
            ' Username
            ResultMatch = Regex.Match(ConnectionSettings.ConnectionString, "User Id\s*=\s*(?'UserName'""(?:[^""]|"""")*""|[\w\s]*)[;$]")
            If ResultMatch.Groups("UserName").Success Then
                myUserName = Demaskieren(ResultMatch.Groups("UserName").Value)
            End If
            ' Userpassword
            ResultMatch = Regex.Match(ConnectionSettings.ConnectionString, "Password\s*=\s*(?'Password'""(?:[^""]|"""")*""|[^;]*?)\s*(?:;|$)")
            If ResultMatch.Groups("Password").Success Then
                myPassword = Demaskieren(ResultMatch.Groups("Password").Value)
            End If
        End If
    End Sub
#End Region
End Class
End Namespace
