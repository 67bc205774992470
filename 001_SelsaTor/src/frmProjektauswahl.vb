' Lets the user pick one or more projects from a tree of project master rows and hands them back
' through drChosen. ProjekteLaden queries the rows, optionally filtered by a search term, then
' numbers them and links each to a parent row so the tree list can nest them. Typing in the search
' box starts a timer, and the reload runs only after a one-second pause since the last keystroke.
' Confirming by button or by double-click copies the selected nodes into drChosen and closes with
' OK, while cancelling closes with Cancel.
Imports System.Data.SqlClient
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraTreeList
Imports Universal4

Public Class frmProjektauswahl
    Dim dtprojekte As DataTable
    ''' <summary>
    ''' Deadline for the pending search; each keystroke pushes it one second past the current time.
    ''' </summary>
    Dim timSuchZeit As DateTime
    Dim ParameterFilterString As String

    ''' <summary>
    ''' Receives one row per selected node; those rows belong to a local table holding only four
    ''' columns.
    ''' </summary>
    Public drChosen As System.Collections.Generic.List(Of DataRow)

    Private Sub ProjekteLaden(Optional ByVal Filter As String = "")
        Try
            Dim strSQL As String = ""

            Dim strFilter As String = ""
            If Filter.Length > 0 Then
                ' Doubling single quotes keeps the term inside the SQL literals, so O'Neil becomes
                ' O''Neil.
                Dim strWert As String = Filter.Replace("'", "''")
                strFilter = " AND (ProjektNr LIKE '%" & strWert & "%' OR Hauptprojekt LIKE '%" & strWert & "%' OR Bezeichnung1 LIKE '%" & strWert & "%' OR Bezeichnung2 LIKE '%" & strWert & "%') "
            End If
            ' Only rows with Kennzeichen 0 are loaded. The ordering matters because the parent
            ' lookup below only scans earlier rows.
            strSQL = "SELECT * FROM Projektstamm WHERE Kennzeichen = 0 " & strFilter & " ORDER BY Hauptprojekt, Position"

            ' Unbinds the tree before the table is replaced and extended with columns.
            Me.tlProjekte.DataSource = Nothing
            ValdaTro.ExecuteSelect.ExecuteSelect(dtprojekte, strSQL, True)
            If Not IsNothing(dtprojekte) Then
                ' These are synthetic keys. ProjektID is the row index plus one, ParentID 0 means
                ' top level, and KZID 1 marks a row that found a parent.
                dtprojekte.Columns.Add("ProjektID", GetType(System.Int32))
                dtprojekte.Columns.Add("ParentID", GetType(System.Int32))
                dtprojekte.Columns.Add("KZID", GetType(System.Int32))
                For i = 0 To dtprojekte.Rows.Count - 1
                    dtprojekte.Rows(i)("ProjektID") = i + 1
                    dtprojekte.Rows(i)("ParentID") = 0
                    dtprojekte.Rows(i)("KZID") = 0
                    ' Ebene 1 stays at the root. Ebene 2 attaches to the nearest earlier row whose
                    ' ProjektNr equals its Hauptprojekt. Deeper levels attach to the nearest
                    ' earlier row with the same Hauptprojekt and an Ebene one lower. For example,
                    ' with rows P1/Ebene 1 (id 1), Ebene 2 under P1 (id 2) and Ebene 3 under P1,
                    ' the third row scans back, hits id 2 and gets ParentID 2. Without a match,
                    ' ParentID stays 0 and the row shows at the top level.
                    Select Case NINI(dtprojekte.Rows(i)("Ebene"), 0, 0)
                        Case 1
                            'Oberprojekte
                        Case 2
                            For k = i - 1 To 0 Step -1
                                If NINS(dtprojekte.Rows(i)("Hauptprojekt"), "", "") = NINS(dtprojekte.Rows(k)("ProjektNr"), "", "") Then
                                    dtprojekte.Rows(i)("ParentID") = NINI(dtprojekte.Rows(k)("ProjektID"), 0, 0)
                                    dtprojekte.Rows(i)("KZID") = 1
                                    Exit For
                                End If
                            Next
                        Case Else
                            For k = i - 1 To 0 Step -1
                                If NINS(dtprojekte.Rows(i)("Hauptprojekt"), "", "") = NINS(dtprojekte.Rows(k)("Hauptprojekt"), "", "") AndAlso NINI(dtprojekte.Rows(i)("Ebene"), 0, 0) - 1 = NINI(dtprojekte.Rows(k)("Ebene"), 0, 0) Then
                                    dtprojekte.Rows(i)("ParentID") = NINI(dtprojekte.Rows(k)("ProjektID"), 0, 0)
                                    dtprojekte.Rows(i)("KZID") = 1
                                    Exit For
                                End If
                            Next
                    End Select
                Next
                Me.tlProjekte.DataSource = dtprojekte
            End If
            Me.tlProjekte.ExpandAll()

        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
        End Try
    End Sub

    Private Sub teSuchbegriff_EditValueChanging(sender As System.Object, e As DevExpress.XtraEditors.Controls.ChangingEventArgs) Handles teSuchbegriff.EditValueChanging
        Try
            timSuchZeit = Now.AddSeconds(1)
            lblSuche.Visible = True
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            ' Leaving an already running timer alone means repeated keystrokes only move the
            ' deadline.
            If Not timSuche.Enabled Then timSuche.Enabled = True
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
        End Try
    End Sub

    Private Sub timSuche_Tick(sender As System.Object, e As System.EventArgs) Handles timSuche.Tick
        Try
            ' Ticks before the deadline do nothing. Once it has passed, the search runs once and
            ' the timer stops until the next keystroke.
            If Now >= timSuchZeit Then
                SucheDurchführen()
                timSuche.Enabled = False
                lblSuche.Visible = False
                Me.Cursor = System.Windows.Forms.Cursors.Default
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SucheDurchführen()
        Try
            ' An empty search box skips the filter and reloads every row with Kennzeichen 0.
            ProjekteLaden(teSuchbegriff.Text)
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
        End Try
    End Sub

    Private Sub btnÜbernehmen_Click(sender As System.Object, e As System.EventArgs) Handles btnÜbernehmen.Click
        Try
            Übernehmen()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Übernehmen()
        Try
            Dim dr As DataRow
            Dim dt As New DataTable
            dt.Columns.Add("ProjektNr")
            dt.Columns.Add("Bezeichnung1")
            dt.Columns.Add("Bezeichnung2")
            dt.Columns.Add("Hauptprojekt")

            ' Each selected node yields one row. With nothing selected, nothing is added, but the
            ' dialog still closes with OK.
            Dim col As DevExpress.XtraTreeList.TreeListMultiSelection = Me.tlProjekte.Selection
            For Each tlNode As DevExpress.XtraTreeList.Nodes.TreeListNode In col
                dr = dt.NewRow
                dr("ProjektNr") = tlNode.Item("ProjektNr")
                dr("Bezeichnung1") = tlNode.Item("Bezeichnung1")
                dr("Bezeichnung2") = tlNode.Item("Bezeichnung2")
                dr("Hauptprojekt") = tlNode.Item("Hauptprojekt")
                drChosen.Add(dr)
            Next


            Me.DialogResult = System.Windows.Forms.DialogResult.OK


            Me.Close()
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
        End Try
    End Sub

    Private Sub btnAbbrechen_Click(sender As System.Object, e As System.EventArgs) Handles btnAbbrechen.Click
        Try
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub tlProjekte_MouseDown(sender As Object, e As MouseEventArgs) Handles tlProjekte.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                If e.Clicks = 2 Then
                    ' Only a left double-click that lands on a node confirms; double-clicks on
                    ' empty space are ignored.
                    Dim tlHit As TreeListHitInfo = tlProjekte.CalcHitInfo(e.Location)
                    If Not IsNothing(tlHit.Node) Then
                        Übernehmen()
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
