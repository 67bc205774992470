Imports System.Data.Common
Imports Obvoza.Data

''' <summary>
''' Stammdaten der beim Anmelden gewählten Firma aus [Firmenstamm]; gilt für den ganzen Prozess.
''' </summary>
Public Class FirmData
    Private Shared _Nummer As String = Nothing
    Private Shared _Name As String = Nothing
    Private Shared _Pfad As String = Nothing

    ''' <summary>
    ''' Alle Mitglieder sind Shared, es werden keine Instanzen erzeugt.
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Liest die Firma mit der Nummer aus dem Firmenstamm. Lässt sie sich nicht laden, wird der Fehler
    ''' ins ERROR.LOG geschrieben und als ObvozaException geworfen.
    ''' </summary>
    Public Shared Sub Init(ByVal Connection As DataProvider, ByVal Nummer As String)
        Dim cmd As DbCommand = Nothing
        Dim MyTable As DataTable = Nothing
        Try
            cmd = Connection.GetCommand("SELECT [Nummer], [Name], [Pfad] FROM [Firmenstamm] WHERE [Nummer] = @Nummer")
            Connection.AddParameter(cmd, DbType.String, "@Nummer", 10, Nummer)
            MyTable = Connection.ReadData(cmd)
            If MyTable.Rows.Count = 0 Then Throw New RowNotInTableException("Firma " & Nummer & " nicht im Firmenstamm.")
            _Nummer = DataProvider.GetSaveValue(Of String)(MyTable.Rows(0)("Nummer"), "")
            _Name = DataProvider.GetSaveValue(Of String)(MyTable.Rows(0)("Name"), "")
            _Pfad = DataProvider.GetSaveValue(Of String)(MyTable.Rows(0)("Pfad"), "")
        Catch ex As System.Exception
            Universal4.FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
            Throw New ObvozaException(ex)
        Finally
            If Not IsNothing(MyTable) Then MyTable.Dispose()
            If Not IsNothing(cmd) Then cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Firmennummer
    ''' </summary>
    Public Shared ReadOnly Property Nummer() As String
        Get
            Return _Nummer
        End Get
    End Property

    ''' <summary>
    ''' Firmenname
    ''' </summary>
    Public Shared ReadOnly Property Name() As String
        Get
            Return _Name
        End Get
    End Property

    ''' <summary>
    ''' Datenpfad der Firma
    ''' </summary>
    Public Shared ReadOnly Property Pfad() As String
        Get
            Return _Pfad
        End Get
    End Property

End Class
