Imports System.Data.Common
Imports Obvoza.Data

''' <summary>
''' Being a structure, an instance made without this constructor holds Nothing in every account, not
''' "000000".
''' </summary>
Public Structure StandardAccounts
    ''' <summary>
    ''' Kostenstelle
    ''' </summary>
    Private _Kostenstelle As String
    ''' <summary>
    ''' Kostenträger
    ''' </summary>
    Private _Kostenträger As String
    ''' <summary>
    ''' Gutschriften Inland
    ''' </summary>
    Private _EK_Innland As String
    ''' <summary>
    ''' Gutschrifte EG - Ausland
    ''' </summary>
    Private _EK_Ausland_EG As String
    ''' <summary>
    ''' Gutschriften übriges Ausland
    ''' </summary>
    Private _EK_Ausland_nicht_EG As String
    ''' <summary>
    ''' Warenverkäufe Inland
    ''' </summary>
    Private _VK_Innland As String
    ''' <summary>
    ''' Warenverkäufe EG - Ausland
    ''' </summary>
    Private _VK_Ausland_EG As String
    ''' <summary>
    ''' Warenverkäufe übriges Ausland
    ''' </summary>
    Private _VK_Ausland_nicht_EG As String

    ''' <summary>
    ''' Reads the Standard Accounts from the Database
    ''' </summary>
    Public Sub New(ByVal Connection As Obvoza.Data.DataProvider)
        'Setzt dabei die Defaultwerte für den Falle, dass etwas schief gehen sollte
        Dim cmd As DbCommand = Nothing
        Dim MyTable As DataTable = Nothing
#If Not DEBUG Then
        ' Release builds log the error to ERROR.LOG and rethrow it wrapped in ObvozaException,
        ' so a failed read never yields a half-filled value. Debug builds let the original
        ' exception escape.
        Try
#End If
        cmd = Connection.GetCommand("SELECT [Kostenstelle], [Kostenträger], [EK_Inland], [EK_Ausland_EG], [EK_Ausland_nicht_EG], [VK_Inland], [VK_Ausland_EG], [VK_Ausland_nicht_EG] FROM [Standardkonten]")
        MyTable = Connection.ReadData(cmd)
        ' An empty Standardkonten table gives "000000" for every account, the same fallback each
        ' column read below uses.
        If MyTable.Rows.Count = 0 Then
            _Kostenstelle = "000000" 'Kostenstelle
            _Kostenträger = "000000" 'Kostenträger
            _EK_Innland = "000000" 'Gutschriften Inland
            _EK_Ausland_EG = "000000" 'Gutschrifte EG - Ausland
            _EK_Ausland_nicht_EG = "000000"
            _VK_Innland = "000000" 'Warenverkäufe Inland
            _VK_Ausland_EG = "000000" 'Warenverkäufe EG - Ausland
            _VK_Ausland_nicht_EG = "000000"
        Else
            ' Only the first row is read; any further rows in Standardkonten are ignored.
            _Kostenstelle = DataProvider.GetSaveValue(Of String)(MyTable.Rows(0)("Kostenstelle"), "000000")
            _Kostenträger = DataProvider.GetSaveValue(Of String)(MyTable.Rows(0)("Kostenträger"), "000000")
            _EK_Innland = DataProvider.GetSaveValue(Of String)(MyTable.Rows(0)("EK_Inland"), "000000")
            _EK_Ausland_EG = DataProvider.GetSaveValue(Of String)(MyTable.Rows(0)("EK_Ausland_EG"), "000000")
            _EK_Ausland_nicht_EG = DataProvider.GetSaveValue(Of String)(MyTable.Rows(0)("EK_Ausland_nicht_EG"), "000000")
            _VK_Innland = DataProvider.GetSaveValue(Of String)(MyTable.Rows(0)("VK_Inland"), "000000")
            _VK_Ausland_EG = DataProvider.GetSaveValue(Of String)(MyTable.Rows(0)("VK_Ausland_EG"), "000000")
            _VK_Ausland_nicht_EG = DataProvider.GetSaveValue(Of String)(MyTable.Rows(0)("VK_Ausland_nicht_EG"), "000000")
        End If
#If Not DEBUG Then
        Catch ex As System.Exception
            Universal4.FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
            Throw New ObvozaException(ex)
        Finally
#End If
        ' This cleanup sits in Finally only in release builds; in debug builds it is skipped when
        ' the read throws.
        If Not IsNothing(MyTable) Then MyTable.Dispose()
        If Not IsNothing(cmd) Then cmd.Dispose()
#If Not DEBUG Then
        End Try
#End If
    End Sub

    ''' <summary>
    ''' Kostenstelle
    ''' </summary>
    Public ReadOnly Property Kostenstelle() As String
        Get
            Return _Kostenstelle
        End Get
    End Property

    ''' <summary>
    ''' Kostenträger
    ''' </summary>
    Public ReadOnly Property Kostenträger() As String
        Get
            Return _Kostenträger
        End Get
    End Property

    ''' <summary>
    ''' Gutschriften Inland
    ''' </summary>
    Public ReadOnly Property EK_Innland() As String
        Get
            Return _EK_Innland
        End Get
    End Property

    ''' <summary>
    ''' Gutschrifte EG - Ausland
    ''' </summary>
    Public ReadOnly Property EK_Ausland_EG() As String
        Get
            Return _EK_Ausland_EG
        End Get
    End Property

    ''' <summary>
    ''' Gutschriften Ausland andere
    ''' </summary>
    Public ReadOnly Property EK_Ausland_nicht_EG() As String
        Get
            Return _EK_Ausland_nicht_EG
        End Get
    End Property

    ''' <summary>
    ''' Warenverkäufe Inland
    ''' </summary>
    Public ReadOnly Property VK_Innland() As String
        Get
            Return _VK_Innland
        End Get
    End Property

    ''' <summary>
    ''' Warenverkäufe EG - Ausland
    ''' </summary>
    Public ReadOnly Property VK_Ausland_EG() As String
        Get
            Return _VK_Ausland_EG
        End Get
    End Property

    ''' <summary>
    ''' Warenverkäufe Ausland andere
    ''' </summary>
    Public ReadOnly Property VK_Ausland_nicht_EG() As String
        Get
            Return _VK_Ausland_nicht_EG
        End Get
    End Property

End Structure
