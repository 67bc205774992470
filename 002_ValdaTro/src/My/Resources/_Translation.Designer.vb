Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class _Translation
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ValdaTro._Translation", GetType(_Translation).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend Shared ReadOnly Property Abort() As String
            Get
                Return ResourceManager.GetString("Abort", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Cancel() As String
            Get
                Return ResourceManager.GetString("Cancel", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property DB_AutoConnect() As String
            Get
                Return ResourceManager.GetString("DB_AutoConnect", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property DB_Change() As String
            Get
                Return ResourceManager.GetString("DB_Change", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property DB_ConnectionSettings() As String
            Get
                Return ResourceManager.GetString("DB_ConnectionSettings", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property DB_Database() As String
            Get
                Return ResourceManager.GetString("DB_Database", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property DB_Password() As String
            Get
                Return ResourceManager.GetString("DB_Password", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property DB_Platform() As String
            Get
                Return ResourceManager.GetString("DB_Platform", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property DB_ServerIP() As String
            Get
                Return ResourceManager.GetString("DB_ServerIP", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property DB_Servername() As String
            Get
                Return ResourceManager.GetString("DB_Servername", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property DB_TypeOfDatabase() As String
            Get
                Return ResourceManager.GetString("DB_TypeOfDatabase", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property DB_Username() As String
            Get
                Return ResourceManager.GetString("DB_Username", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property DB_WinAuth() As String
            Get
                Return ResourceManager.GetString("DB_WinAuth", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Firm() As String
            Get
                Return ResourceManager.GetString("Firm", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FirstNewNumber() As String
            Get
                Return ResourceManager.GetString("FirstNewNumber", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Ignore() As String
            Get
                Return ResourceManager.GetString("Ignore", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Name() As String
            Get
                Return ResourceManager.GetString("Name", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NewNumber() As String
            Get
                Return ResourceManager.GetString("NewNumber", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property No() As String
            Get
                Return ResourceManager.GetString("No", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NumberFrom() As String
            Get
                Return ResourceManager.GetString("NumberFrom", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NumberRange() As String
            Get
                Return ResourceManager.GetString("NumberRange", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NumberTo() As String
            Get
                Return ResourceManager.GetString("NumberTo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property OK() As String
            Get
                Return ResourceManager.GetString("OK", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Password() As String
            Get
                Return ResourceManager.GetString("Password", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Path() As String
            Get
                Return ResourceManager.GetString("Path", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Personell() As String
            Get
                Return ResourceManager.GetString("Personell", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Retry() As String
            Get
                Return ResourceManager.GetString("Retry", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SaveLogin() As String
            Get
                Return ResourceManager.GetString("SaveLogin", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property State() As String
            Get
                Return ResourceManager.GetString("State", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Yes() As String
            Get
                Return ResourceManager.GetString("Yes", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
