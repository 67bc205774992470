''' <summary>
''' Holds one company's contact record in ten private fields, including ID, name, address, phone,
''' fax, e-mail, country and kdnr. Values arrive in one of two ways. The write-only indexed Firma
''' property maps a column position to a field and runs every text through MakeTextValid from
''' modMain. The named properties read and write the fields without any conversion.
''' </summary>
Public Class cFirma
    Dim pID As Integer
    Dim pName As String
    Dim pStraße As String
    Dim pPostleitzahl As String
    Dim pOrt As String
    Dim pTelefon As String
    Dim pFax As String
    Dim pEmail As String
    Dim pLand As String
    Dim pkdnr As String

    Public Sub New()
    End Sub


    ''' <summary>
    ''' Index 0 goes to ID, then Name, Straße, Postleitzahl, Ort, Telefon, Fax, Email and Land, and
    ''' 9 goes to kdnr; any other index is ignored without error. Example: index 4 with "München"
    ''' stores "MUEnchen".
    ''' </summary>
    Public WriteOnly Property Firma(ByVal Index As Integer) As String
        Set(ByVal Value As String)
            Select Case Index
                ' CInt throws for text that is not numeric, including an empty string, so index 0
                ' must carry a number.
                Case 0 : pID = CInt(Value)
                Case 1 : pName = MakeTextValid(Value)
                Case 2 : pStraße = MakeTextValid(Value)
                Case 3 : pPostleitzahl = MakeTextValid(Value)
                Case 4 : pOrt = MakeTextValid(Value)
                Case 5 : pTelefon = MakeTextValid(Value)
                Case 6 : pFax = MakeTextValid(Value)
                Case 7 : pEmail = MakeTextValid(Value)
                Case 8 : pLand = MakeTextValid(Value)
                Case 9 : pkdnr = MakeTextValid(Value)
            End Select
        End Set
    End Property

    Public Property ID() As Integer
        Get
            ID = pID
        End Get
        Set(ByVal Value As Integer)
            pID = Value
        End Set
    End Property

    ''' <summary>
    ''' Like every named setter here, this one stores the value unchanged, so umlauts set this way
    ''' are kept, unlike values passed through Firma.
    ''' </summary>
    Public Property Name() As String
        Get
            Name = pName
        End Get
        Set(ByVal Value As String)
            pName = Value
        End Set
    End Property

    Public Property Kdnr() As String
        Get
            Kdnr = pkdnr
        End Get
        Set(ByVal Value As String)
            pkdnr = Value
        End Set
    End Property

    Public Property Straße() As String
        Get
            Straße = pStraße
        End Get
        Set(ByVal Value As String)
            pStraße = Value
        End Set
    End Property

    Public Property Postleitzahl() As String
        Get
            Postleitzahl = pPostleitzahl
        End Get
        Set(ByVal Value As String)
            pPostleitzahl = Value
        End Set
    End Property

    Public Property Ort() As String
        Get
            Ort = pOrt
        End Get
        Set(ByVal Value As String)
            pOrt = Value
        End Set
    End Property

    Public Property Telefon() As String
        Get
            Telefon = pTelefon
        End Get
        Set(ByVal Value As String)
            pTelefon = Value
        End Set
    End Property


    Public Property Fax() As String
        Get
            Fax = pFax
        End Get
        Set(ByVal Value As String)
            pFax = Value
        End Set
    End Property

    Public Property Email() As String
        Get
            Email = pEmail
        End Get
        Set(ByVal Value As String)
            pEmail = Value
        End Set
    End Property

    Public Property Land() As String
        Get
            Land = pLand
        End Get
        Set(ByVal Value As String)
            pLand = Value
        End Set
    End Property
End Class
