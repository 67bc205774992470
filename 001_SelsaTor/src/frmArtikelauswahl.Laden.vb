' Runs an article selection dialog. It reads every row of an article view into a grid, restores
' the user's stored grid layout, and lets the user narrow the rows with a search word and take
' over one or more rows. Typing into the search box arms a timer, and the filter is applied only
' after about one second without further edits. The filter comes from a template string that holds
' a placeholder once per grid column. Chosen rows are collected in drChosen before the dialog
' closes with OK, and the layout is saved on closing unless it was reset.
Imports BelneLin
Imports Universal4
Imports ValdaTro
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraBars
Imports System.Text
Imports DevExpress.XtraBars.Docking

Partial Friend Class frmArtikelauswahl
    Inherits DevExpress.XtraEditors.XtraForm

    ' Um alle Spalten mit der zu filternden Zeichenkette abzugleichen
    Private Sub InitAndCreateFilterString()
        Try
            Dim sb As New StringBuilder
            ' Builds one Like clause per column and joins them with OR, so a row matches when any
            ' column contains the word. For columns A and B the result is "[A] Like
            ' '%#FILTERWORD#%' OR [B] Like '%#FILTERWORD#%'". With no columns the string stays
            ' empty.
            For fldCount As Integer = 0 To gvArtikelauswahl.Columns.Count - 1
                ' The last column gets no trailing OR, which would otherwise leave the expression
                ' incomplete.
                If fldCount = gvArtikelauswahl.Columns.Count - 1 Then
                    sb.Append("[" & gvArtikelauswahl.Columns(fldCount).FieldName.ToString & "] Like '%#FILTERWORD#%'")
                Else
                    sb.Append("[" & gvArtikelauswahl.Columns(fldCount).FieldName.ToString & "] Like '%#FILTERWORD#%' OR ")
                End If
            Next
            ' SetFilter substitutes the placeholder later, so this must run after the grid columns
            ' exist.
            ParameterFilterString = sb.ToString()
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
        End Try
    End Sub

    Private Sub LoadData()
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim sql As String = String.Empty
            Dim dt As New DataTable
            sql = "SELECT * FROM [View_Artikelstamm_EKL_B]"
            DBSRead(dt, sql, Nothing, False, True)
            gArtikelauswahl.DataSource = dt
            LoadLayoutFromDB(gArtikelauswahl, pUserID, "Auswahl.dll", Me.Name, "")
            ' Multi-selection follows pMultiselect and is set after the stored layout has been
            ' loaded.
            gvArtikelauswahl.OptionsSelection.MultiSelect = pMultiselect
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ' Artikel wird ausgewählt und übernommen
    Private Sub btnÜbernehmen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnÜbernehmen.Click
        Try
            Übernehmen()
        Catch ex As Exception

        End Try
    End Sub

    ' Auswahl wird abgebrochen
    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        ' Cancel leaves drChosen unchanged.
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ' Begriff zum Suchen wird über die Textbox eingegeben
    Private Sub btnSuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuchen.Click
        Try
            SetFilter()
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
        End Try
    End Sub

    ' Um zu Suchen wird der Filter auf die Spalten angewandt
    Private Sub SetFilter()
        Try
            Me.Cursor = Cursors.WaitCursor
            If teSuchbegriff.Text.Trim.ToString.Length > 0 Then
                ' Single quotes are doubled so the typed text stays inside the quoted pattern, for
                ' example O'Neil becomes O''Neil. The length test uses the trimmed text, so a
                ' whitespace-only entry clears the filter instead.
                gvArtikelauswahl.ActiveFilterString = ParameterFilterString.Replace("#FILTERWORD#", teSuchbegriff.Text.Replace("'", "''"))
            Else
                gvArtikelauswahl.ActiveFilterString = String.Empty
            End If
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub frmArtikelauswahl_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        SaveLayout()
    End Sub

    ' Das individuelle Layout des Benutzers speichern (Spaltenanordnung, Spaltenbreite, etc)
    Private Sub SaveLayout()
        Try
            ' The layout reset clears DoSaveLayout, so a deleted layout is not written again on
            ' closing.
            If DoSaveLayout = True Then
                SaveLayoutInDB(pUserID, "Auswahl.dll", Me.Name, gArtikelauswahl, "", False)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BBI_ResetLayout_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles BBI_ResetLayout.ItemClick
        Try
            DeleteLayoutFromDB(pUserID, "Auswahl.dll", Me.Name, gArtikelauswahl.Name, "LastUsedView")
            DevExpress.XtraEditors.XtraMessageBox.Show("Das Zurücksetzen des Layouts wird beim nächsten Aufruf dieser Auswahl wirksam.", "", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            ' Stops SaveLayout from storing the current layout on close, so the deletion takes
            ' effect the next time the dialog opens.
            DoSaveLayout = False
        Catch ex As Exception

        End Try
    End Sub

    Private Sub teSuchbegriff_EditValueChanging(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ChangingEventArgs) Handles teSuchbegriff.EditValueChanging
        Try
            ' Each change pushes the deadline one second ahead. The timer searches only once no
            ' change has arrived for that second, so fast typing leads to a single filter pass.
            timSuchZeit = Now.AddSeconds(1)
            lblSuche.Visible = True
            Me.Cursor = Cursors.WaitCursor
            If Not timSuche.Enabled = True Then
                timSuche.Enabled = True
            End If
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
        End Try
    End Sub

    Private Sub SucheDurchführen()
        Try
            ' Only empty text skips SetFilter. Whitespace-only text still reaches SetFilter, which
            ' clears the filter there.
            If teSuchbegriff.Text.Length > 0 Then
                SetFilter()
            Else
                gvArtikelauswahl.ActiveFilterString = ""
            End If
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
        End Try
    End Sub

    Private Sub timSuche_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timSuche.Tick
        Try
            ' Ticks before the deadline do nothing. The first tick after it runs the search and
            ' stops the timer until the next edit starts it again.
            If Now >= timSuchZeit Then
                SucheDurchführen()
                timSuche.Enabled = False
                lblSuche.Visible = False
                Me.Cursor = Cursors.Default
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Übernehmen()
        Try
            Dim SelectedRecords As Int32
            Dim SelectedRows() As Int32 = gvArtikelauswahl.GetSelectedRows
            ' Each selected row handle is turned into its DataRow and appended to drChosen before
            ' the result is set, so the caller finds the rows once the dialog returns OK.
            For Each SelectedRecords In SelectedRows
                Dim dr As DataRow = gvArtikelauswahl.GetDataRow(SelectedRecords)
                drChosen.Add(dr)
            Next
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
        End Try
    End Sub

    Private Sub gvArtikelauswahl_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles gvArtikelauswahl.MouseDown
        'Doppelklick mit der linken Maustaste auf eine Zeile wählt diese aus
        'und übernimmt Sie
        Try
            Dim hitInfo As GridHitInfo = gvArtikelauswahl.CalcHitInfo(e.Location)
            Select Case e.Button
                Case MouseButtons.Left
                    ' Only a left double-click on a data row counts. The row is selected first so
                    ' that Übernehmen picks it up through GetSelectedRows.
                    If e.Clicks = 2 AndAlso hitInfo.InRow Then
                        gvArtikelauswahl.SelectRow(hitInfo.RowHandle)
                        Übernehmen()
                    End If
            End Select
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
        Finally
            ' Resets the cursor here as well, since a pending search may have set the wait cursor.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
