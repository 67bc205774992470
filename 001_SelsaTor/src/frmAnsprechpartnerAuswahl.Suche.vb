' Partial code of a contact-person selection form that restores and resets the grid layout,
' debounces typing in the search box through a timer, and takes over a row on double-click. A
' created-since date editor adds or replaces an [Angelegt_Am] clause inside the grid's active
' filter string without discarding other conditions. The keystroke handler, the timer tick and the
' search routine share the deadline in timSuchZeit, so the search runs only after typing pauses.
Imports Universal4.Enumerations
Imports Universal4.FileIO
Imports BelneLin.SELDARIOLayout
Imports BelneLin.Layout
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraBars
Imports ValdaTro.DBFunctions
Imports Universal4.Global
Imports Universal4.Helfer
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.Data.SqlClient


Partial Friend Class frmAnsprechpartnerAuswahl
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Layout "

    Private Sub LoadLayout()
        Try
            LoadLayoutFromDB(GC_Ansprechpartner, pUserID, "Auswahl.dll", Me.Name, "")
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
        End Try
    End Sub

    Private Sub BBI_ResetLayout_ItemClick(ByVal sender As Object, ByVal e As ItemClickEventArgs) Handles BBI_ResetLayout.ItemClick
        Try
            ' Deletes the stored "LastUsedView" entry for this grid, user and form; the message
            ' tells the user the reset applies the next time the selection opens.
            DeleteLayoutFromDB(pUserID, "Auswahl.dll", Me.Name, GC_Ansprechpartner.Name, "LastUsedView")
            XtraMessageBox.Show("Das Zurücksetzen des Layouts wird beim nächsten Aufruf dieser Auswahl wirksam.", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            DoSaveLayout = False
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
        End Try
    End Sub

#End Region


    Private Sub teSuchbegriff_EditValueChanging(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ChangingEventArgs) Handles teSuchbegriff.EditValueChanging
        Try
            ' Each keystroke pushes the deadline one second ahead, so continuous typing keeps
            ' delaying the search until the user pauses.
            timSuchZeit = Now.AddSeconds(1)
            lblSuche.Visible = True

            Cursor = Cursors.WaitCursor
            If timSuche.Enabled = False Then timSuche.Enabled = True
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
        End Try
    End Sub

    Private Sub SucheDurchführen()
        Try
            If teSuchbegriff.Text.Length > 0 Then
                SetFilter()
            Else
                ' An empty search text clears the whole active filter, including any created-since
                ' clause added by the date editor.
                GV_Ansprechpartner.ActiveFilterString = ""
            End If
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
        End Try
    End Sub

    Private Sub GV_Ansprechpartner_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GV_Ansprechpartner.MouseDown
        Try
            Dim ghi As GridHitInfo

            Try
                ghi = GV_Ansprechpartner.CalcHitInfo(e.Location)

                Select Case e.Button
                    Case MouseButtons.Left
                        ' Only a left double-click on a data row counts; clicks on headers or
                        ' empty space fall through.
                        If e.Clicks = 2 AndAlso ghi.InRow Then
                            GV_Ansprechpartner.SelectRow(ghi.RowHandle)

                            Übernehmen()
                        End If
                End Select
            Catch ex As Exception
                WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
            End Try

        Finally
            ' The Finally block resets the cursor on every mouse-down, even when the double-click
            ' path throws.
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub timSuche_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timSuche.Tick
        Try
            ' The timer may tick many times before the deadline passes; the search runs once, then
            ' the timer stops and the wait indicators are cleared.
            If Now >= timSuchZeit Then
                SucheDurchführen()
                timSuche.Enabled = False
                lblSuche.Visible = False
                Cursor = Cursors.Default
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub beiAPseit_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles beiAPseit.EditValueChanged
        Try
            Dim StrFilter As String = ""
            If GV_Ansprechpartner.ActiveFilterString.Length > 0 Then
                StrFilter = GV_Ansprechpartner.ActiveFilterString

                If StrFilter.Contains("And [Angelegt_Am]") = True Then
                    ' 33 is the length of "And [Angelegt_Am] >= " plus a 12-character
                    ' "#MM/dd/yyyy#" literal from FilterDate: 4 + 13 + 4 + 12.
                    StrFilter = StrFilter.Remove(StrFilter.IndexOf("And [Angelegt_Am]"), 33)
                    StrFilter = StrFilter.Trim()
                Else
                    If StrFilter.Contains("[Angelegt_Am]") Then
                        ' 29 is the same clause without the leading "And ": 13 + 4 + 12. If the
                        ' clause came first, the remaining text starts with "And", which the next
                        ' step strips.
                        StrFilter = StrFilter.Remove(StrFilter.IndexOf("[Angelegt_Am]"), 29)
                        StrFilter = StrFilter.Trim()
                    End If
                End If
                If StrFilter.StartsWith("And") = True Then
                    StrFilter = StrFilter.Remove(0, 3)
                End If
                ' Removes a dangling " And" left when the date clause was the last condition.
                If StrFilter.EndsWith(" And") = True Then
                    StrFilter = StrFilter.Remove(StrFilter.Length - 4, 4)
                End If
            End If

            ' A cleared date editor only removes the date clause and keeps the remaining filter.
            If IsNothing(beiAPseit.EditValue) = False AndAlso beiAPseit.EditValue.ToString.Length > 0 Then
                If StrFilter.Length > 0 Then
                    StrFilter = StrFilter + " And "
                End If
                StrFilter = StrFilter + "[Angelegt_Am] >= " + FilterDate(CDate(beiAPseit.EditValue))
            End If
            GV_Ansprechpartner.ActiveFilterString = StrFilter
            ' Updates the auto-filter row cells so they match the rebuilt filter string.
            GV_Ansprechpartner.GuessAutoFilterRowValuesFromFilter()
        Catch ex As Exception
        End Try
    End Sub

    Private Function FilterDate(ByVal d As Date) As String
        Try
            If IsNothing(d) = True Then
                Return ""
            End If

            If IsDate(d) = False Then
                Return ""
            End If

            ' Month and day are padded to two digits, giving the 12-character literal for
            ' four-digit years that the removal lengths above depend on.
            FilterDate = "#" + d.Month.ToString.PadLeft(2, "0"c) + "/" + d.Day.ToString.PadLeft(2, "0"c) + "/" + CStr(d.Year) + "#"
            Exit Function
        Catch ex As Exception
            Return ""
        End Try
    End Function

End Class
