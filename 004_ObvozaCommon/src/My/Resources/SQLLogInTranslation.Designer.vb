Namespace My.Resources

    '''<summary>
    '''  Eine stark typisierte Ressourcenklasse zum Suchen von lokalisierten Zeichenfolgen usw.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Class SQLLogInTranslation

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Sub New()
        End Sub

        '''<summary>
        '''  Gibt die zwischengespeicherte ResourceManager-Instanz zurück, die von dieser Klasse verwendet wird.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Obvoza.Common.SQLLogInTranslation", GetType(SQLLogInTranslation).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Überschreibt die CurrentUICulture-Eigenschaft des aktuellen Threads für alle
        '''  Ressourcenzuordnungen, die diese stark typisierte Ressourcenklasse verwenden.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend Shared ReadOnly Property cmdCancel_Text() As String
            Get
                Return ResourceManager.GetString("cmdCancel_Text", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property cmdLogIn_Text() As String
            Get
                Return ResourceManager.GetString("cmdLogIn_Text", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Error1_Text() As String
            Get
                Return ResourceManager.GetString("Error1_Text", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SQLLogIn_Text() As String
            Get
                Return ResourceManager.GetString("SQLLogIn_Text", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SQLServerGroupText() As String
            Get
                Return ResourceManager.GetString("SQLServerGroupText", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SQLServerLabel1Text() As String
            Get
                Return ResourceManager.GetString("SQLServerLabel1Text", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SQLServerLabel2Text() As String
            Get
                Return ResourceManager.GetString("SQLServerLabel2Text", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SQLServerLabel3Text() As String
            Get
                Return ResourceManager.GetString("SQLServerLabel3Text", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SQLServerLabel4Text() As String
            Get
                Return ResourceManager.GetString("SQLServerLabel4Text", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SybaseGroupText() As String
            Get
                Return ResourceManager.GetString("SybaseGroupText", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SybaseLabel1Text() As String
            Get
                Return ResourceManager.GetString("SybaseLabel1Text", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SybaseLabel2Text() As String
            Get
                Return ResourceManager.GetString("SybaseLabel2Text", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SybaseLabel3Text() As String
            Get
                Return ResourceManager.GetString("SybaseLabel3Text", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SybaseLabel4Text() As String
            Get
                Return ResourceManager.GetString("SybaseLabel4Text", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
