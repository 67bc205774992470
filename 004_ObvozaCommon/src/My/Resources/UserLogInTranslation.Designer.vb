Option Strict On
Option Explicit On


Namespace My.Resources
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0")>  _
    Friend Class UserLogInTranslation
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        Friend Sub New()
            MyBase.New()
        End Sub
        
        '<summary>
        '  Gibt die zwischengespeicherte ResourceManager-Instanz zurück, die von dieser Klasse verwendet wird.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Obvoza.Common.UserLogInTranslation", GetType(UserLogInTranslation).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '<summary>
        '  Überschreibt die CurrentUICulture-Eigenschaft des aktuellen Threads für alle
        '  Ressourcenzuordnungen, die diese stark typisierte Ressourcenklasse verwenden.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property
        
        '<summary>
        '  Sucht eine lokalisierte Zeichenfolge, die Abbrechen ähnelt.
        '</summary>
        Friend Shared ReadOnly Property cmdCancel_Text() As String
            Get
                Return ResourceManager.GetString("cmdCancel_Text", resourceCulture)
            End Get
        End Property
        
        '<summary>
        '  Sucht eine lokalisierte Zeichenfolge, die Anmelden ähnelt.
        '</summary>
        Friend Shared ReadOnly Property cmdLogIn_Text() As String
            Get
                Return ResourceManager.GetString("cmdLogIn_Text", resourceCulture)
            End Get
        End Property
        
        '<summary>
        '  Sucht die lokalisierte Fehlermeldung bei falschem Kennwort.
        '</summary>
        Friend Shared ReadOnly Property Error1_Text() As String
            Get
                Return ResourceManager.GetString("Error1_Text", resourceCulture)
            End Get
        End Property
        
        '<summary>
        '  Sucht eine lokalisierte Zeichenfolge, die Firma: ähnelt.
        '</summary>
        Friend Shared ReadOnly Property lblCompany_Text() As String
            Get
                Return ResourceManager.GetString("lblCompany_Text", resourceCulture)
            End Get
        End Property
        
        '<summary>
        '  Sucht eine lokalisierte Zeichenfolge, die Passwort: ähnelt.
        '</summary>
        Friend Shared ReadOnly Property lblPassword_Text() As String
            Get
                Return ResourceManager.GetString("lblPassword_Text", resourceCulture)
            End Get
        End Property
        
        '<summary>
        '  Sucht eine lokalisierte Zeichenfolge, die Benutzer: ähnelt.
        '</summary>
        Friend Shared ReadOnly Property lblUser_Text() As String
            Get
                Return ResourceManager.GetString("lblUser_Text", resourceCulture)
            End Get
        End Property
        
        '<summary>
        '  Sucht eine lokalisierte Zeichenfolge, die Benutzer anmelden ähnelt.
        '</summary>
        Friend Shared ReadOnly Property UserLogIn_Text() As String
            Get
                Return ResourceManager.GetString("UserLogIn_Text", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
