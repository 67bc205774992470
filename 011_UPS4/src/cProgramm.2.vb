Public Class cProgramm
    ''' <summary>
    ''' Field initializers run on every construction; AppSettings returns Nothing for a key missing
    ''' from the configuration file, and the property then returns Nothing too.
    ''' </summary>
    Dim pINI As String = System.Configuration.ConfigurationManager.AppSettings("Ini")
    ReadOnly Property INI() As String
        Get
            Return pINI
        End Get
    End Property


    Dim pLizenzDatei As String = System.Configuration.ConfigurationManager.AppSettings("Lizenz4")
    Public ReadOnly Property LizenzDatei() As String
        Get
            Return pLizenzDatei
        End Get
    End Property

    Dim pAutorisierungsDatei As String = System.Configuration.ConfigurationManager.AppSettings("Lizenz4Auth")
    Public ReadOnly Property AutorisierungsDatei() As String
        Get
            Return pAutorisierungsDatei
        End Get
    End Property


    Dim pUPSAuthFile As String = System.Configuration.ConfigurationManager.AppSettings("UPSAuth")
    Public ReadOnly Property UPSAuthenticationFile() As String
        Get
            Return pUPSAuthFile
        End Get
    End Property

    Public Sub New()
    End Sub

    Dim pEntwicklungsmodus As Boolean
    Public Property Entwicklungsmodus() As Boolean
        Get
            Entwicklungsmodus = pEntwicklungsmodus
        End Get
        Set(ByVal Value As Boolean)
            pEntwicklungsmodus = Value
        End Set
    End Property

    Public Function SetProgramInfo(ByVal lblCopyright As Windows.Forms.Label) As Boolean
        Dim ok As Boolean = True
        Dim Mode As String = ""
        Dim myVersion As Version = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version

#If DEBUG Then
        Mode = "Entwicklungsversion"
#Else
        Mode = "Produktivversion"
#End If
        Try
            lblCopyright.Text = lblCopyright.Text.Replace("Version", String.Format("Version {0}.{1}.{2}.{3}", myVersion.Major.ToString, myVersion.Minor.ToString, myVersion.Build.ToString, myVersion.Revision.ToString))
            ' If Datenbank is still Nothing, String.Replace removes each "DBS" instead of
            ' inserting a name.
            lblCopyright.Text = lblCopyright.Text.Replace("DBS", Datenbank)
        Catch ex As System.Exception
            Call Universal4.FileIO.WriteErrorLog(ex)
        End Try
        ' ok is never changed, so the result is True even when the label update failed and was
        ' only logged.
        SetProgramInfo = ok
    End Function

    Dim pProgramConfiguration As ProgramConfiguration
    Public ReadOnly Property ProgramConfiguration As ProgramConfiguration
        Get
            If pProgramConfiguration Is Nothing Then
                pProgramConfiguration = New ProgramConfiguration
            End If
            Return pProgramConfiguration
        End Get
    End Property


    ''' <summary>
    ''' Main sets this on the shared Programm to "Access", "Sybase" or "SQL Server" from the
    ''' connection type; for any other type it stays Nothing.
    ''' </summary>
    Dim pDatenbank As String
    Public Property Datenbank() As String
        Get
            Return pDatenbank
        End Get
        Set(ByVal Value As String)
            pDatenbank = Value
        End Set
    End Property
End Class
