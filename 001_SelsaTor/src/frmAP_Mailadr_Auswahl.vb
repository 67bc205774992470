' Shows contact persons joined with their customers' address records in a grid, lets the user
' narrow the list with a search text and hands back one chosen row. The data is loaded once in the
' constructor; searching only sets a filter on the already loaded grid view and runs no new query.
' A caller opens the form as a dialog and reads _ChoosenDR after a DialogResult of OK.
Imports DevExpress.XtraEditors

Public Class frmAP_Mailadr_Auswahl
    ''' <summary>
    ''' Only the Übernehmen click sets this, so after Cancel it keeps whatever value it had before.
    ''' </summary>
    Public _ChoosenDR As DataRow

    Public Sub New()
        InitializeComponent()

        Try

            ' If loading fails, the error is logged and shown, but the form still opens with an
            ' empty grid.
            Cursor = Cursors.WaitCursor
            KontakteLaden()

        Catch ex As Exception
            Universal4.FileIO.WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
            XtraMessageBox.Show("Die Ansprechpartner konnten nicht geladen werden." & vbCrLf & ex.Message, "Fehler beim Laden", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Finally

            Cursor = Cursors.Default

        End Try

    End Sub


    Private Sub KontakteLaden()

        Dim dt As New DataTable
        Dim filter As String = String.Empty

        ' Contacts with no matching customer number are left out by the join, and a Geloescht
        ' value of NULL counts as not deleted.
        filter = "SELECT Adressenstamm.[Name1], Adressenstamm.[PLZ1], Adressenstamm.[Ort1], Ansprechpartner.[Kundennummer], Ansprechpartner.[Name], " & _
                "Ansprechpartner.[Abteilung], Ansprechpartner.[Vorname], Ansprechpartner.[ID], Ansprechpartner.[EMail], Ansprechpartner.[EMailPrivat], Ansprechpartner.[Bildpfad], Ansprechpartner.[Anrede] " & _
                "FROM Ansprechpartner, Adressenstamm " & _
                "WHERE (Adressenstamm.Geloescht <> 1 OR Adressenstamm.Geloescht IS NULL) AND " & _
                "Adressenstamm.[Kunden_Nr] = Ansprechpartner.[Kundennummer]"

        Universal4.Database.DBSRead(dt, filter, Nothing, False, True)

        ' With no rows, the grid gets no data source at all.
        If dt.Rows.Count > 0 Then
            gKontaktauswahl.DataSource = dt
        End If

    End Sub

    Private Sub btnÜbernehmen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnÜbernehmen.Click

        If gvKontaktauswahl.SelectedRowsCount < 1 Then
            XtraMessageBox.Show("Sie haben keinen Ansprechpartner ausgewählt", "Keine Auswahl getroffen", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim a() As Integer = gvKontaktauswahl.GetSelectedRows
        Dim aR As DataRow

        If a Is Nothing Then Exit Sub

        ' Only the first entry of the selection is used, so a multi-row selection returns a single
        ' row.
        For Each Zahl As Integer In a
            aR = gvKontaktauswahl.GetDataRow(Zahl)
            Me._ChoosenDR = aR
            Exit For
        Next

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnSuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuchen.Click

        Try
            SetFilter()
        Catch ex As Exception
            Universal4.FileIO.WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
        End Try

    End Sub

    Private Sub SetFilter()
        Dim filter As String
        Try
            ' Doubling single quotes keeps the text inside the quoted LIKE literal, so O'Brien
            ' becomes O''Brien.
            Dim suchText As String = Replace(teSuchbegriff.Text, "'", "''")
            filter = "[Name1] LIKE '%" & suchText & "%' OR [Name] LIKE '%" & suchText & "%' OR [Vorname] LIKE '%" & suchText & "%' OR [Abteilung] LIKE '%" & suchText & "%' OR [Ort1] LIKE '%" & suchText & "%' OR [PLZ1] LIKE '%" & suchText & "%' OR [Kundennummer] LIKE '%" & suchText & "%'"
            gvKontaktauswahl.ActiveFilterString = filter
        Catch ex As Exception
            Universal4.FileIO.WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
        End Try

    End Sub

    ''' <summary>
    ''' Runs on every edit, so the filter follows typing; the search button applies the same filter
    ''' again.
    ''' </summary>
    Private Sub teSuchbegriff_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles teSuchbegriff.EditValueChanged
        SetFilter()
    End Sub


End Class
