' Shows the Mitarbeiter table in a grid as a selection dialog, optionally limited to given IDs and
' filtered live by name or department. Confirming, by button or by a left double-click on a row,
' appends the selected DataRows to the list the caller passed in and closes the dialog with OK.
' The constructor stores that list and the user ID, loads the data, and only then sets multiselect
' on the grid view.
Imports System.Data.OleDb
Imports Universal4
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo

''' <summary>
''' Mitarbeiter auswählen: die gewählten Zeilen kommen in die Liste des Aufrufers (dr).
''' </summary>
Partial Friend Class frmMitarbeiterauswahl

    ''' <summary>
    ''' Holds the same List object the caller passed, so rows added in Übernehmen are visible to the
    ''' caller after the dialog closes.
    ''' </summary>
    Dim drChosen As List(Of DataRow)
    ''' <summary>
    ''' Used only to load this user's saved grid layout.
    ''' </summary>
    Dim pUserID As Int32

    Public Sub New(ByVal sUserID As Int32, ByVal Multiselect As Boolean, ByRef dr As List(Of DataRow), ByVal OnlyTheseIDs As List(Of Integer))

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        pUserID = sUserID
        drChosen = dr

        LoadData(OnlyTheseIDs)
        gvMitarbeiter.OptionsSelection.MultiSelect = Multiselect

    End Sub

    ' Mitarbeiter laden; mit OnlyTheseIDs nur diese
    Private Sub LoadData(ByVal OnlyTheseIDs As List(Of Integer))
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim dt As New DataTable
            Dim Parameter As New ArrayList
            Dim sql As String = "SELECT [ID], [Name], [Abteilung], [EMail], [Durchwahl] FROM [Mitarbeiter]"
            ' Nothing means no restriction; an empty list gives WHERE 1=0 and an empty grid. For
            ' IDs {4, 9} the parameters [ID0] and [ID1] are added and the SQL gets WHERE [ID] IN
            ' (?,?); the ? placeholders are positional, so list order and placeholder order must
            ' match.
            If OnlyTheseIDs IsNot Nothing Then
                ' Nur diese Mitarbeiter (eine leere Liste: keiner)
                For Each ID As Integer In OnlyTheseIDs
                    DBSParameterAdd(Parameter, ID, "[ID" & Parameter.Count & "]", OleDbType.Integer, 0)
                Next
                sql &= If(Parameter.Count > 0, " WHERE [ID] IN (" & String.Join(",", Enumerable.Repeat("?", Parameter.Count)) & ")", " WHERE 1=0")
            End If
            DBSRead(dt, sql & " ORDER BY [Name]", Parameter, False, True)
            gMitarbeiter.DataSource = dt
            ' The layout is keyed by user, "Auswahl.dll" and the form name, and is applied after
            ' the DataSource is set.
            LoadLayoutFromDB(gMitarbeiter, pUserID, "Auswahl.dll", Me.Name, "")
        Catch ex As Exception
            ' Errors are only logged, so the form still opens, possibly with an empty grid.
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub Übernehmen()
        Try
            ' GetSelectedRows returns grid row handles, and GetDataRow maps each one back to its
            ' row in the bound DataTable.
            For Each SelectedRow As Int32 In gvMitarbeiter.GetSelectedRows
                drChosen.Add(gvMitarbeiter.GetDataRow(SelectedRow))
            Next
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
        End Try
    End Sub

    Private Sub btnÜbernehmen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnÜbernehmen.Click
        Übernehmen()
    End Sub

    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub teSuchbegriff_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles teSuchbegriff.EditValueChanged
        ' Doubling single quotes keeps the text inside the filter's string literal, so a'b becomes
        ' 'a''b'. An empty search gives LIKE '%%', which drops the substring restriction.
        Dim suchText As String = teSuchbegriff.Text.Replace("'", "''")
        gvMitarbeiter.ActiveFilterString = "[Name] LIKE '%" & suchText & "%' OR [Abteilung] LIKE '%" & suchText & "%'"
    End Sub

    'Doppelklick mit der linken Maustaste auf eine Zeile wählt diese aus und übernimmt sie
    Private Sub gvMitarbeiter_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gvMitarbeiter.MouseDown
        Try
            Dim hitInfo As GridHitInfo = gvMitarbeiter.CalcHitInfo(e.Location)
            ' Only a left double-click inside a data row counts; clicks on headers or empty space
            ' are ignored.
            If e.Button = MouseButtons.Left AndAlso e.Clicks = 2 AndAlso hitInfo.InRow Then
                ' Selects the clicked row so Übernehmen includes it even if the click itself did
                ' not select it.
                gvMitarbeiter.SelectRow(hitInfo.RowHandle)
                Übernehmen()
            End If
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
        End Try
    End Sub

End Class
