' Loads the contacts and addresses a user may see into a selection grid and returns the rows the
' user picks. LoadData builds one SQL query step by step: a base join chosen by database type,
' then AND clauses for blocked customer numbers, an optional single customer, blocked countries
' and the user's representative settings. It also sets grid captions from the
' AdressenEinstellungen table and stores a per-column search template. SetFilter uses that
' template, so LoadData must run before any search. Übernehmen hands the selected rows to the
' caller through drChosen and closes the dialog with OK.
Imports Universal4
Imports ValdaTro
Imports DevExpress

Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils.Win
Imports DevExpress.XtraGrid.Locations
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors.Repository
Imports BelneLin


Partial Friend Class frmAnsprechpartnerAuswahl
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Fills dtAdressen and binds it to the grid. An empty Kundennummer loads every visible
    ''' address; a non-empty one limits the result to that customer. Errors are logged, not
    ''' rethrown, so on failure the grid keeps its previous data source.
    ''' </summary>
    Private Sub LoadData(Optional ByVal Kundennummer As String = "")
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim sql As String = ""
            Dim objDBParam As Database.DBConnectionParameterData

            ' Only the first connection parameter decides the SQL dialect. Both base queries end
            ' in a WHERE clause, so every later filter can be added as " AND ...". The Access
            ' variant uses a LEFT OUTER JOIN, so it also returns addresses that have no contact.
            objDBParam = Database.DBConnectionParameter(0)
            Select Case objDBParam.Type
                Case Database.EnumConnectionType.MSSQL
                    sql = "SELECT Ansprechpartner.*, Adressenstamm.* FROM Adressenstamm, Ansprechpartner WHERE (NOT Adressenstamm.Geloescht = 1 OR Adressenstamm.Geloescht IS NULL) AND Adressenstamm.Kunden_Nr = Ansprechpartner.Kundennummer"
                Case Database.EnumConnectionType.MSAccess
                    sql = "SELECT Adressenstamm.*, Ansprechpartner.* FROM Adressenstamm LEFT OUTER JOIN Ansprechpartner ON Adressenstamm.Kunden_Nr = Ansprechpartner.Kundennummer WHERE (NOT Adressenstamm.Geloescht = 1 OR Adressenstamm.Geloescht IS NULL)"
            End Select

            'Gesperrte Datensätze ausblenden
            Dim SBuilder As System.Text.StringBuilder
            ' Loads the customer numbers this user may not access. dtNoAccessAdresses is cleared
            ' again in the Finally block.
            ExecuteSelect.ExecuteSelect(dtNoAccessAdresses, "SELECT Kundennummer FROM ZugriffAdressen WHERE MitarbeiterID = " & CStr(pUserID), True)

            If dtNoAccessAdresses.Rows.Count > 0 Then
                SBuilder = New System.Text.StringBuilder
                SBuilder.Append(" AND Adressenstamm.Kunden_Nr NOT IN (")
                ' Builds a quoted NOT IN list, doubling single quotes. For the numbers K1 and K2
                ' this gives " AND Adressenstamm.Kunden_Nr NOT IN ('K1','K2')". Only the last
                ' entry closes the bracket.
                For i As Integer = 0 To dtNoAccessAdresses.Rows.Count - 1
                    If i = dtNoAccessAdresses.Rows.Count - 1 Then
                        SBuilder.Append("'" & NINS(dtNoAccessAdresses.Rows(i).Item("Kundennummer")).Replace("'", "''") & "')")
                    Else
                        SBuilder.Append("'" & NINS(dtNoAccessAdresses.Rows(i).Item("Kundennummer")).Replace("'", "''") & "',")
                    End If
                Next

                ' If the list does not end with a closing bracket, " AND 0=1" makes the query
                ' return no rows, and the SQL built so far is logged.
                If SBuilder.ToString.EndsWith(")") Then
                    sql = sql & SBuilder.ToString
                Else
                    sql = sql & " AND 0=1"
                    FileIO.WriteErrorLog("Fehler beim SBuilder (Ermitteln der gesp.Adressen), NoAceesSB endete ohne Klammer" & Chr(13) & Chr(10) & "SQL:" & Chr(13) & Chr(10) & sql, "SelsaTor.frmAnsprechpartnerAuswahl.LoadData(" & Kundennummer & ")")
                End If
            End If

            If Kundennummer.Length > 0 Then
                sql = sql & " AND Adressenstamm.Kunden_Nr = '" & Kundennummer.Replace("'", "''") & "'"
            End If

            ' Adds the country restriction for this user. It filters on the contact's customer
            ' number, not on the address's.
            sql = sql & sqlGesperrteLänder(pUserID, "Ansprechpartner.Kundennummer")


            'Adressenliste nach Vertreter filtern:
            Dim dt As New DataTable
            ' A representative set in the user's settings restricts the addresses to those whose
            ' Vertreter contains that text. The test is a substring match, because of the % on
            ' both sides. An empty value or the value "## NEW ##" adds no filter.
            ExecuteSelect.ExecuteSelect(dt, "SELECT Vertreter FROM CRM_Mitarbeiter_Einstellungen WHERE MitarbeiterID = " & CStr(pUserID), True)
            If (dt.Rows.Count > 0) Then
                If (NINS(dt.Rows(0).Item("Vertreter")).Length > 0) Then
                    If (NINS(dt.Rows(0).Item("Vertreter")) <> "## NEW ##") Then
                        sql = sql & " AND Adressenstamm.Vertreter Like " & "'%" & NINS(dt.Rows(0).Item("Vertreter")).Replace("'", "''") & "%'"
                    End If
                End If
            End If

            ' Any error in this block is swallowed. The query then runs without the representative
            ' OR group, but the other filters stay.
            Try

                Dim strSql As String = ""
                Dim drVertreter As DataRow

                'Adressenliste nach dem/n beim Mitarbeiter eingetragenen Vertreter filtern:
                ExecuteSelect.ExecuteSelect(dt, "SELECT Vertreter FROM CRM_Mitarbeiter_Ver WHERE Adresse = 1 AND MitarbeiterID = " & CStr(pUserID), True)

                If dt.Rows.Count > 0 Then
                    strSql &= " AND ("

                    ' Each non-empty representative adds an OR term. The trailing " OR " (4
                    ' characters) is cut off afterwards. With one representative A the group
                    ' becomes " AND ( Adressenstamm.Vertreter Like '%A%' )".
                    For Each drVertreter In dt.Rows
                        If NINS(drVertreter.Item("Vertreter")).Length > 0 Then
                            strSql = strSql & " Adressenstamm.Vertreter Like " & "'%" & NINS(drVertreter.Item("Vertreter")).Replace("'", "''") & "%' OR "
                        End If
                    Next

                    ' If no representative was non-empty, strSql is just " AND (" (6 characters).
                    ' It is not trimmed, and with " )" it becomes " AND ( )" (8 characters). The
                    ' length check below then drops it, so empty rows never produce an empty
                    ' bracket.
                    If (strSql.Length > 9) Then
                        strSql = strSql.Substring(0, strSql.Length - 4)
                    End If

                    strSql &= " )"

                    If (strSql.Length > 8) Then
                        sql = sql & strSql
                    End If
                End If
            Catch ex As Exception

            End Try

            ' The finished query is run only here; every earlier step only changes the SQL text.
            ExecuteSelect.ExecuteSelect(dtAdressen, sql, True)

            'Überschrift neu setzen (Wenn BenutzerEinstellungen gesetzt waren)
            ExecuteSelect.ExecuteSelect(dtüberschrift, "SELECT * FROM AdressenEinstellungen", True)

            ' The loop does two things for each grid column: it may replace the caption and it
            ' adds one term to the search template. Only the first row of the settings table is
            ' read. If that table is empty, the first matching column throws, the outer Catch logs
            ' it, and the grid is not bound.
            Dim temp As New System.Text.StringBuilder
            For c As Integer = 0 To GV_Ansprechpartner.Columns.Count - 1
                Select Case GV_Ansprechpartner.Columns(c).FieldName
                    ' A caption is replaced only when the stored text is not blank and differs
                    ' from its placeholder. The placeholder is "Benutzerdefiniert" here and for
                    ' BenutzerCombo and Ersatz1.
                    Case "Benutzer1"
                        If Not (NINS(dtüberschrift.Rows(0).Item("Benutzer1")) = "Benutzerdefiniert") And (NINS(dtüberschrift.Rows(0).Item("Benutzer1")).Trim.Length > 0) Then
                            GV_Ansprechpartner.Columns(c).Caption = NINS(dtüberschrift.Rows(0).Item("Benutzer1"))
                        End If
                    Case "Benutzer2"
                        If Not (NINS(dtüberschrift.Rows(0).Item("Benutzer2")) = "Benutzerdefiniert") And (NINS(dtüberschrift.Rows(0).Item("Benutzer2")).Trim.Length > 0) Then
                            GV_Ansprechpartner.Columns(c).Caption = NINS(dtüberschrift.Rows(0).Item("Benutzer2"))
                        End If
                    Case "Benutzer3"
                        If Not (NINS(dtüberschrift.Rows(0).Item("Benutzer3")) = "Benutzerdefiniert") And (NINS(dtüberschrift.Rows(0).Item("Benutzer3")).Trim.Length > 0) Then
                            GV_Ansprechpartner.Columns(c).Caption = NINS(dtüberschrift.Rows(0).Item("Benutzer3"))
                        End If
                    Case "Benutzer4"
                        If Not (NINS(dtüberschrift.Rows(0).Item("Benutzer4")) = "Benutzerdefiniert") And (NINS(dtüberschrift.Rows(0).Item("Benutzer4")).Trim.Length > 0) Then
                            GV_Ansprechpartner.Columns(c).Caption = NINS(dtüberschrift.Rows(0).Item("Benutzer4"))
                        End If
                    Case "Benutzer5"
                        If Not (NINS(dtüberschrift.Rows(0).Item("Benutzer5")) = "Benutzerdefiniert") And (NINS(dtüberschrift.Rows(0).Item("Benutzer5")).Trim.Length > 0) Then
                            GV_Ansprechpartner.Columns(c).Caption = NINS(dtüberschrift.Rows(0).Item("Benutzer5"))
                        End If
                    Case "Benutzer6"
                        If Not (NINS(dtüberschrift.Rows(0).Item("Benutzer6")) = "Benutzerdefiniert") And (NINS(dtüberschrift.Rows(0).Item("Benutzer6")).Trim.Length > 0) Then
                            GV_Ansprechpartner.Columns(c).Caption = NINS(dtüberschrift.Rows(0).Item("Benutzer6"))
                        End If
                    Case "Benutzer7"
                        If Not (NINS(dtüberschrift.Rows(0).Item("Benutzer7")) = "Benutzerdefiniert") And (NINS(dtüberschrift.Rows(0).Item("Benutzer7")).Trim.Length > 0) Then
                            GV_Ansprechpartner.Columns(c).Caption = NINS(dtüberschrift.Rows(0).Item("Benutzer7"))
                        End If
                    Case "Benutzer8"
                        If Not (NINS(dtüberschrift.Rows(0).Item("Benutzer8")) = "Benutzerdefiniert") And (NINS(dtüberschrift.Rows(0).Item("Benutzer8")).Trim.Length > 0) Then
                            GV_Ansprechpartner.Columns(c).Caption = NINS(dtüberschrift.Rows(0).Item("Benutzer8"))
                        End If
                    Case "Benutzer9"
                        If Not (NINS(dtüberschrift.Rows(0).Item("Benutzer9")) = "Benutzerdefiniert") And (NINS(dtüberschrift.Rows(0).Item("Benutzer9")).Trim.Length > 0) Then
                            GV_Ansprechpartner.Columns(c).Caption = NINS(dtüberschrift.Rows(0).Item("Benutzer9"))
                        End If
                    Case "Benutzer10"
                        If Not (NINS(dtüberschrift.Rows(0).Item("Benutzer10")) = "Benutzerdefiniert") And (NINS(dtüberschrift.Rows(0).Item("Benutzer10")).Trim.Length > 0) Then
                            GV_Ansprechpartner.Columns(c).Caption = NINS(dtüberschrift.Rows(0).Item("Benutzer10"))
                        End If
                    ' The combo columns BenutzerCombo1 to 5 take their captions from the settings
                    ' columns Benutzer11 to Benutzer15.
                    Case "BenutzerCombo1"
                        If Not (NINS(dtüberschrift.Rows(0).Item("Benutzer11")) = "Benutzerdefiniert") And (NINS(dtüberschrift.Rows(0).Item("Benutzer11")).Trim.Length > 0) Then
                            GV_Ansprechpartner.Columns(c).Caption = NINS(dtüberschrift.Rows(0).Item("Benutzer11"))
                        End If
                    Case "BenutzerCombo2"
                        If Not (NINS(dtüberschrift.Rows(0).Item("Benutzer12")) = "Benutzerdefiniert") And (NINS(dtüberschrift.Rows(0).Item("Benutzer12")).Trim.Length > 0) Then
                            GV_Ansprechpartner.Columns(c).Caption = NINS(dtüberschrift.Rows(0).Item("Benutzer12"))
                        End If
                    Case "BenutzerCombo3"
                        If Not (NINS(dtüberschrift.Rows(0).Item("Benutzer13")) = "Benutzerdefiniert") And (NINS(dtüberschrift.Rows(0).Item("Benutzer13")).Trim.Length > 0) Then
                            GV_Ansprechpartner.Columns(c).Caption = NINS(dtüberschrift.Rows(0).Item("Benutzer13"))
                        End If
                    Case "BenutzerCombo4"
                        If Not (NINS(dtüberschrift.Rows(0).Item("Benutzer14")) = "Benutzerdefiniert") And (NINS(dtüberschrift.Rows(0).Item("Benutzer14")).Trim.Length > 0) Then
                            GV_Ansprechpartner.Columns(c).Caption = NINS(dtüberschrift.Rows(0).Item("Benutzer14"))
                        End If
                    Case "BenutzerCombo5"
                        If Not (NINS(dtüberschrift.Rows(0).Item("Benutzer15")) = "Benutzerdefiniert") And (NINS(dtüberschrift.Rows(0).Item("Benutzer15")).Trim.Length > 0) Then
                            GV_Ansprechpartner.Columns(c).Caption = NINS(dtüberschrift.Rows(0).Item("Benutzer15"))
                        End If

                    ' Ersatz1 to 5 read TextList1 to 5. From Ersatz2 on, the placeholder is
                    ' "Überschrift n" instead of "Benutzerdefiniert".
                    Case "Ersatz1"
                        If Not (NINS(dtüberschrift.Rows(0).Item("TextList1")) = "Benutzerdefiniert") And (NINS(dtüberschrift.Rows(0).Item("TextList1")).Trim.Length > 0) Then
                            GV_Ansprechpartner.Columns(c).Caption = NINS(dtüberschrift.Rows(0).Item("TextList1"))
                        End If
                    Case "Ersatz2"
                        If Not (NINS(dtüberschrift.Rows(0).Item("TextList2")) = "Überschrift 2") And (NINS(dtüberschrift.Rows(0).Item("TextList2")).Trim.Length > 0) Then
                            GV_Ansprechpartner.Columns(c).Caption = NINS(dtüberschrift.Rows(0).Item("TextList2"))
                        End If
                    Case "Ersatz3"
                        If Not (NINS(dtüberschrift.Rows(0).Item("TextList3")) = "Überschrift 3") And (NINS(dtüberschrift.Rows(0).Item("TextList3")).Trim.Length > 0) Then
                            GV_Ansprechpartner.Columns(c).Caption = NINS(dtüberschrift.Rows(0).Item("TextList3"))
                        End If
                    Case "Ersatz4"
                        If Not (NINS(dtüberschrift.Rows(0).Item("TextList4")) = "Überschrift 4") And (NINS(dtüberschrift.Rows(0).Item("TextList4")).Trim.Length > 0) Then
                            GV_Ansprechpartner.Columns(c).Caption = NINS(dtüberschrift.Rows(0).Item("TextList4"))
                        End If
                    Case "Ersatz5"
                        If Not (NINS(dtüberschrift.Rows(0).Item("TextList5")) = "Überschrift 5") And (NINS(dtüberschrift.Rows(0).Item("TextList5")).Trim.Length > 0) Then
                            GV_Ansprechpartner.Columns(c).Caption = NINS(dtüberschrift.Rows(0).Item("TextList5"))
                        End If
                End Select

                ' The template OR-joins a LIKE term for every column. For the fields Name and Ort
                ' it reads "[Name] Like '%#FILTERWORD#%' OR [Ort] Like '%#FILTERWORD#%'". The last
                ' column gets no trailing OR.
                If c = GV_Ansprechpartner.Columns.Count - 1 Then
                    temp.Append("[" & GV_Ansprechpartner.Columns(c).FieldName.ToString & "] Like " & "'%" & "#FILTERWORD#" & "%'")
                Else
                    temp.Append("[" & GV_Ansprechpartner.Columns(c).FieldName.ToString & "] Like " & "'%" & "#FILTERWORD#" & "%' OR ")
                End If
            Next

            ' Stored for SetFilter, which replaces #FILTERWORD# with the search text.
            ParameterFilterString = temp.ToString

            GC_Ansprechpartner.DataSource = dtAdressen

        Catch ex As Exception
            FileIO.WriteErrorLog(ex)
        Finally
            ' The helper tables are cleared even after an error. A failure during clearing is
            ' ignored so that the cursor is still reset.
            Try
                dtNoAccessAdresses.Clear()
                dtüberschrift.Clear()
            Catch ex2 As Exception

            End Try
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Adds the DataRow behind every selected grid row to drChosen and closes with OK, so the
    ''' caller reads the choice from drChosen. Rows are added to drChosen, and drChosen is not
    ''' cleared first.
    ''' </summary>
    Private Sub Übernehmen()
        Try
            Dim drDummy As DataRow
            Dim selectedRowHandles() As Integer
            selectedRowHandles = GV_Ansprechpartner.GetSelectedRows()
            Dim selectedRowHandle As Integer
            For Each selectedRowHandle In selectedRowHandles
                drDummy = GV_Ansprechpartner.GetDataRow(selectedRowHandle)
                drChosen.Add(drDummy)
            Next
            ' Setting DialogResult before Close lets a ShowDialog caller tell a confirmed
            ' selection from a cancel.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            FileIO.WriteErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Übernehmen already logs its own errors, so this handler's Catch only covers errors thrown
    ''' outside it.
    ''' </summary>
    Private Sub btnÜbernehmen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnÜbernehmen.Click
        Try
            Übernehmen()
        Catch ex As Exception
            FileIO.WriteErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Closes with Cancel and adds nothing to drChosen.
    ''' </summary>
    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' The search runs only on this button, not while the user types.
    ''' </summary>
    Private Sub btnSuchen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSuchen.Click
        Try
            SetFilter()
        Catch ex As Exception
            FileIO.WriteErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' A search term that is empty or only spaces removes the grid filter. Otherwise single quotes
    ''' are doubled and the term is put into every column's LIKE term. The untrimmed text is used,
    ''' so "Müller " with its trailing space is also matched with that space.
    ''' </summary>
    Private Sub SetFilter()
        Try
            If teSuchbegriff.Text.Trim.ToString.Length > 0 Then
                GV_Ansprechpartner.ActiveFilterString = ParameterFilterString.Replace("#FILTERWORD#", teSuchbegriff.Text.Replace("'", "''"))
            Else
                GV_Ansprechpartner.ActiveFilterString = String.Empty
            End If
        Catch ex As Exception
            FileIO.WriteErrorLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the grid layout for this user under this form's name, but only when DoSaveLayout is
    ''' set. Errors while saving are ignored, so closing always goes on.
    ''' </summary>
    Private Sub frmAnsprechpartnerAuswahl_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        Try
            Try
                If (DoSaveLayout = True) Then
                    SELDARIOLayout.SaveLayoutInDB(pUserID, "Auswahl.dll", Me.Name, GC_Ansprechpartner, "", False)
                End If
            Catch ex As Exception

            End Try
        Finally
            ' The cursor is reset in Finally, even if saving the layout failed.
            Me.Cursor = Cursors.Default
        End Try
    End Sub
End Class
