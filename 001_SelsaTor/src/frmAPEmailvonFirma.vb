' Lists a customer's contact persons that have a non-blank e-mail in a grid and lets the user pick
' several. On confirm, the selected rows are appended to _ChoosenAPEmail and the dialog returns
' OK, so callers read that list after ShowDialog.
Imports ValdaTro.ExecuteSelect
Public Class frmAPEmailvonFirma


  Public _ChoosenAPEmail As New List(Of DataRow)

  Public Sub New(KDNummer As String)
    InitializeComponent()
    LoadData(KDNummer)

  End Sub

  Private Sub LoadData(KDNummer As String)

    Dim dt As New DataTable
    ' Single quotes are doubled so that a customer number such as O'Neil stays inside the string
    ' literal.
    Dim SQL As String = "select Name,Vorname,Abteilung,EMail from ansprechpartner where Kundennummer = '" & _
                         Replace(KDNummer, "'", "''") & "' AND (EMAIL <> '' AND EMAIL <> ' ')"
    ExecuteSelect(dt, SQL, True)
    GC_AP.DataSource = dt

  End Sub

  Private Sub btnÜbernehmen_Click(sender As Object, e As EventArgs) Handles btnÜbernehmen.Click

    Dim iarArtSelectedAnsprechp() As Integer = GV_AP.GetSelectedRows
    If iarArtSelectedAnsprechp Is Nothing Then Exit Sub

    Dim datrowAP As DataRow
    For Each ZeilenNummer As Integer In iarArtSelectedAnsprechp
      datrowAP = GV_AP.GetDataRow(ZeilenNummer)
      _ChoosenAPEmail.Add(datrowAP)
    Next

    Me.DialogResult = Windows.Forms.DialogResult.OK
    Me.Close()
  End Sub

  Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
    Me.DialogResult = Windows.Forms.DialogResult.Cancel
    Me.Close()
  End Sub
End Class
