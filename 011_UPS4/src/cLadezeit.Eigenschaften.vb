Partial Public Class cLadezeit
    Dim pLadebeginn As Date
    Dim pLadeende As Date
    Dim pLadedauer As TimeSpan
    Dim pTag As Date

    Public Sub New()
    End Sub

    Public Property Tag() As Date
        Get
            Tag = pTag
        End Get
        Set(ByVal Value As Date)
            pTag = Value
        End Set
    End Property

    Public Property Ladebeginn() As Date
        Get
            Ladebeginn = pLadebeginn
        End Get
        Set(ByVal Value As Date)
            pLadebeginn = Value
        End Set
    End Property

    Public Property Ladeende() As Date
        Get
            Ladeende = pLadeende
        End Get
        Set(ByVal Value As Date)
            pLadeende = Value
        End Set
    End Property

    Public Property LadeDauer() As TimeSpan
        Get
            LadeDauer = pLadedauer
        End Get
        Set(ByVal Value As TimeSpan)
            pLadedauer = Value
        End Set
    End Property
End Class
