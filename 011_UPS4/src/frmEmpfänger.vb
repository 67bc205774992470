Imports System.Data.Common
Imports Obvoza.Data

''' <summary>
''' Die Empfängersuche: Adressen aus dem Adressenstamm der WWS, gesucht nach Kundennummer oder
''' Name; die gewählte Adresse wird eine PostalAddress.
''' </summary>
Public Class frmEmpfänger

    ''' <summary>
    ''' Die Spalten in der Reihenfolge, in der PostalAddress sie liest: Kundennummer, Id (der
    ''' Adressenstamm hat keine, PostalAddress setzt dann -1), Name1, Name2 und das Name2 der
    ''' ersten Adresse für ein leeres Name2, dann Straße, PLZ, Ort und Land der ersten Adresse
    ''' und die USt-IdNr.
    ''' </summary>
    Private Const Abfrage As String = "SELECT [Kunden_Nr], NULL AS [Id], [Name1], [Name2], [Name2_1], [Straße1], [PLZ1], [Ort1], [Land1], [Ust_ID_Nummer] " & _
                                      "FROM Adressenstamm " & _
                                      "WHERE ([Geloescht] <> 1 OR [Geloescht] IS NULL) AND ([Kunden_Nr] LIKE @Kundennummer OR [Name1] LIKE @Name) " & _
                                      "ORDER BY [Name1]"

    Private _con As DataProvider
    Private _dtAdressen As DataTable
    Private _adresse As PostalAddress

    Private Sub New(ByVal Verbindung As DataProvider)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        _con = Verbindung
        LoadText()
        AdressenLaden()

    End Sub

    ''' <summary>
    ''' Zeigt die Suche; gibt die gewählte Adresse zurück, Nothing bei Abbrechen.
    ''' </summary>
    Public Shared Function SelectPostalAddress(ByVal Verbindung As DataProvider) As PostalAddress
        Using f As New frmEmpfänger(Verbindung)
            If f.ShowDialog = DialogResult.OK Then Return f._adresse
        End Using
        Return Nothing
    End Function

    Private Sub LoadText()
        Me.Text = My.Resources.frmEmpfängerTranslation.frm_Caption
        colCustomerNumber.Caption = My.Resources.frmEmpfängerTranslation.colCustomerNumber_Caption
        colName1.Caption = My.Resources.frmEmpfängerTranslation.colName1_Caption
        colName2.Caption = My.Resources.frmEmpfängerTranslation.colName2_Caption
        colStreet.Caption = My.Resources.frmEmpfängerTranslation.colStreet_Caption
        colPostalCode.Caption = My.Resources.frmEmpfängerTranslation.colPostalCode_Caption
        colCity.Caption = My.Resources.frmEmpfängerTranslation.colCity_Caption
        colCountry.Caption = My.Resources.frmEmpfängerTranslation.colCountry_Caption
        colTaxId.Caption = My.Resources.frmEmpfängerTranslation.colTaxId_Caption
        cmdOk.Text = My.Resources.frmEmpfängerTranslation.cmdOk_Text
        cmdCancel.Text = My.Resources.frmEmpfängerTranslation.cmdCancel_Text
    End Sub

    Private Sub AdressenLaden()
        Try
            Using cmd As DbCommand = _con.GetCommand(Abfrage)
                Dim Suche As String = "%" & txtSuchbegriff.Text & "%"
                _con.AddParameter(cmd, DbType.String, "@Kundennummer", Suche)
                _con.AddParameter(cmd, DbType.String, "@Name", Suche)
                _dtAdressen = _con.ReadData(cmd)
            End Using
            grEmpfänger.DataSource = _dtAdressen
        Catch ex As Exception
            Universal4.FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
        End Try
    End Sub

    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        AdressenLaden()
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Dim Zeile As DataRow = gvEmpfänger.GetDataRow(gvEmpfänger.FocusedRowHandle)
        If Zeile Is Nothing Then Exit Sub

        ' PostalAddress liest aus einem Reader: die gewählte Zeile allein in einer Tabelle
        Dim Auswahl As DataTable = _dtAdressen.Clone
        Auswahl.ImportRow(Zeile)
        Using dr As DataTableReader = Auswahl.CreateDataReader
            dr.Read()
            _adresse = New PostalAddress(dr)
        End Using
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
