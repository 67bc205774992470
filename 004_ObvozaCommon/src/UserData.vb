' Loads one employee's name, contact fields, backup and signature texts from the database when
' constructed, then exposes them read-only. The constructor stores the connection and id, then
' calls readUserData, which runs one parameterized query joining Mitarbeiter with Mitarbeiter1 and
' copies the first returned row into the private fields. Sign1 and Sign2 pick a signature by
' language name. A shared StandardUser slot holds one instance that callers set and read.
Imports System.Data.Common
Imports Obvoza.Data

Public Class UserData
    Implements IDisposable
    Private cn As Obvoza.Data.DataProvider = Nothing
    ''' <summary>
    ''' Replaced by the constructor argument before any read; -1 is only the initial value.
    ''' </summary>
    Private _UserId As Integer = -1
    Private _UserName As String = Nothing
    Private _Name1 As String = Nothing
    Private _DirectNo As String = Nothing
    Private _Fax As String = Nothing
    Private _Email As String = Nothing
    Private _BackUp1 As String = Nothing
    Private _Sign1German As String = Nothing
    Private _Sign2German As String = Nothing
    Private _Sign1English As String = Nothing
    Private _Sign2English As String = Nothing
    Private _Sign1French As String = Nothing
    Private _Sign2French As String = Nothing
    ''' <summary>
    ''' cn and _UserId must be assigned before readUserData runs, because the query uses both.
    ''' </summary>
    Public Sub New(ByVal Connection As Obvoza.Data.DataProvider, ByVal UserId As Integer)
        cn = Connection
        _UserId = UserId
        'Benötigte Daten einlesen
        readUserData()
    End Sub

    Private Sub readUserData()
        Dim cmd As DbCommand = Nothing
        Dim data As System.Data.DataRow
        Dim mytable As DataTable = Nothing
        data = Nothing
#If Not DEBUG Then
        Try
#End If
        ' The LEFT JOIN still returns the employee row when Mitarbeiter1 has no matching Id; the
        ' signature columns are then NULL.
        cmd = cn.GetCommand("SELECT M1.[Name], M1.[Name_1], M1.[Durchwahl], M1.[Fax], M1.[Email], M1.[Ersatz1], M2.[U1D], M2.[U2D], M2.[U1E], M2.[U2E], M2.[U1F], M2.[U2F] FROM [Mitarbeiter] AS M1 LEFT JOIN [Mitarbeiter1] AS M2 ON M2.[Id] = M1.[Id] WHERE M1.[ID] = @Id")
        ' The id is bound as an Int32 parameter rather than concatenated into the SQL text.
        cn.AddParameter(cmd, DbType.Int32, "@Id", _UserId)
        mytable = cn.ReadData(cmd)
        ' With zero rows no field is assigned, so every string property returns Nothing rather
        ' than "". With several rows only the first is used.
        If mytable.Rows.Count <> 0 Then
            data = mytable.Rows(0)
            ' Each column goes through DataProvider.GetSaveValue with "" passed as the fallback
            ' value.
            _UserName = DataProvider.GetSaveValue(Of String)(data("Name"), "")
            _Name1 = DataProvider.GetSaveValue(Of String)(data("Name_1"), "")
            _DirectNo = DataProvider.GetSaveValue(Of String)(data("Durchwahl"), "")
            _Fax = DataProvider.GetSaveValue(Of String)(data("Fax"), "")
            _Email = DataProvider.GetSaveValue(Of String)(data("Email"), "")
            _BackUp1 = DataProvider.GetSaveValue(Of String)(data("Ersatz1"), "")
            _Sign1German = DataProvider.GetSaveValue(Of String)(data("U1D"), "")
            _Sign2German = DataProvider.GetSaveValue(Of String)(data("U2D"), "")
            _Sign1English = DataProvider.GetSaveValue(Of String)(data("U1E"), "")
            _Sign2English = DataProvider.GetSaveValue(Of String)(data("U2E"), "")
            _Sign1French = DataProvider.GetSaveValue(Of String)(data("U1F"), "")
            _Sign2French = DataProvider.GetSaveValue(Of String)(data("U2F"), "")
        End If
#If Not DEBUG Then
        Catch ex As System.Exception
            ' In release builds the exception is logged and not rethrown, so the constructor
            ' returns normally with the fields read so far and the rest left Nothing.
            Universal4.FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
        Finally
#End If
        ' In release builds this cleanup sits in Finally and runs on success and on failure; in
        ' debug builds it runs only when no exception occurs.
        If Not IsNothing(cmd) Then cmd.Dispose()
        If Not IsNothing(mytable) Then
            mytable.Dispose()
            mytable = Nothing
        End If
        If Not IsNothing(data) Then
            data = Nothing
        End If
#If Not DEBUG Then
        End Try
#End If
    End Sub


    ''' <summary>
    ''' Gibt die Id des Benutzers zurück
    ''' </summary>
    Public ReadOnly Property UserId() As Integer
        Get
            Return _UserId
        End Get
    End Property

    ''' <summary>
    ''' Volle Name des Mitarbeiters
    ''' </summary>
    Public ReadOnly Property UserName() As String
        Get
            Return _UserName
        End Get
    End Property

    ''' <summary>
    ''' Vornamen des Mitarbeiters
    ''' </summary>
    Public ReadOnly Property Name1() As String
        Get
            Return _Name1
        End Get
    End Property

    ''' <summary>
    ''' Direktnummer des Mitarbeiters
    ''' </summary>
    Public ReadOnly Property DirectNo() As String
        Get
            Return _DirectNo
        End Get
    End Property

    ''' <summary>
    ''' Faxnummer des Mitarbeiters
    ''' </summary>
    Public ReadOnly Property Fax() As String
        Get
            Return _Fax
        End Get
    End Property

    ''' <summary>
    ''' Emailadresse des Mitarbeiters
    ''' </summary>
    Public ReadOnly Property Email() As String
        Get
            Return _Email
        End Get
    End Property

    ''' <summary>
    ''' Abkürzung des Backups des Mitarbeiters
    ''' </summary>
    Public ReadOnly Property BackUp1() As String
        Get
            Return _BackUp1
        End Get
    End Property

    ''' <summary>
    ''' 1. Unterschrift Sprache auswählen
    ''' </summary>
    Default Public ReadOnly Property Sign1(ByVal Language As String) As String
        Get
            ' Only the exact strings "Englisch" and "Französisch" select another language; any
            ' other value, such as "Deutsch", "" or Nothing, returns the German signature. Because
            ' this property is Default, user("Englisch") returns _Sign1English.
            Select Case Language
                Case "Englisch" : Return _Sign1English
                Case "Französisch" : Return _Sign1French
            End Select
            Return _Sign1German
        End Get
    End Property

    ''' <summary>
    ''' 2. Unterschrift
    ''' </summary>
    Public ReadOnly Property Sign2(ByVal Language As String) As String
        Get
            ' Same language rule as Sign1, but this property is not the default, so it must be
            ' called by name.
            Select Case Language
                Case "Englisch" : Return _Sign2English
                Case "Französisch" : Return _Sign2French
            End Select
            Return _Sign2German
        End Get
    End Property


    ''' <summary>
    ''' Starts as Nothing; this class never assigns it itself.
    ''' </summary>
    Private Shared _StandardUser As UserData

    Public Shared Property StandardUser() As UserData
        Get
            Return _StandardUser
        End Get
        Set(ByVal value As UserData)
            _StandardUser = value
        End Set
    End Property

#Region " IDisposable Support "
    Private disposedValue As Boolean

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' No resources are released here, and the connection cn passed to the constructor is not
        ' disposed, so its owner keeps responsibility for it.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

#End Region

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

End Class
