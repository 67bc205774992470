''' <summary>
''' Holds program-wide settings as plain read/write properties over private fields, with no checks
''' on assigned values. Admin, KillMe and Entwicklungsmodus start false, the two database strings
''' start as Nothing until assigned, and NameIntern and Skin start with fixed names. The INI path is
''' built once, when the field is initialized, from the startup folder and the initial cNameIntern,
''' so changing NameIntern later leaves INI unchanged unless INI is set too. cDemo starts true and
''' has no property here.
''' </summary>
Public Class cProgramm
    Private cDemo As Boolean = True
    Private cAdmin As Boolean = False
    Private cKillMe As Boolean = False
    Private cEntwicklungsmodus As Boolean = False
    Private cDatenbankIntern As String = Nothing
    Private cDatenbank As String = Nothing
    Private cNameIntern As String = "UPS4"
    Private cSkin As String = "Money Twins"
    Private cINI As String = Application.StartupPath & "\" & cNameIntern & ".ini"

    Public Property Admin() As Boolean
        Get
            Admin = cAdmin
        End Get
        Set(ByVal Value As Boolean)
            cAdmin = Value
        End Set
    End Property

    Public Property KillMe() As Boolean
        Get
            KillMe = cKillMe
        End Get
        Set(ByVal Value As Boolean)
            cKillMe = Value
        End Set
    End Property

    Public Property Entwicklungsmodus() As Boolean
        Get
            Entwicklungsmodus = cEntwicklungsmodus
        End Get
        Set(ByVal Value As Boolean)
            cEntwicklungsmodus = Value
        End Set
    End Property

    Public Property DatenbankIntern() As String
        Get
            DatenbankIntern = cDatenbankIntern
        End Get
        Set(ByVal Value As String)
            cDatenbankIntern = Value
        End Set
    End Property

    Public Property Datenbank() As String
        Get
            Datenbank = cDatenbank
        End Get
        Set(ByVal Value As String)
            cDatenbank = Value
        End Set
    End Property

    Public Property NameIntern() As String
        Get
            NameIntern = cNameIntern
        End Get
        Set(ByVal Value As String)
            cNameIntern = Value
        End Set
    End Property

    Public Property Skin() As String
        Get
            Skin = cSkin
        End Get
        Set(ByVal Value As String)
            cSkin = Value
        End Set
    End Property

    Public Property INI() As String
        Get
            INI = cINI
        End Get
        Set(ByVal Value As String)
            cINI = Value
        End Set
    End Property
End Class
