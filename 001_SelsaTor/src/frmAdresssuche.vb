' Lets a user pick one or several addresses from the Adressenstamm table. Each constructor first
' builds extra SQL conditions in SQLLIMIT: supplier customer-number ranges, then representative
' restrictions for the user. Only after that does it load the table, so the fragment must be
' finished before AdressenLaden runs. Typing or clicking search only filters the loaded rows in
' the grid and runs no new query. On accept, single-select mode stores the chosen DataRow in
' _ChoosenAdress, while multi-select mode appends Adresse objects to the list the caller passed
' in.
Imports Universal4
Imports ValdaTro

Public Class frmAdresssuche

    ''' <summary>
    ''' Holds the selected grid row in single-select mode and stays Nothing when no row was
    ''' selected.
    ''' </summary>
    Public _ChoosenAdress As DataRow
    ''' <summary>
    ''' Refers to the caller's list from the second constructor; btnÜbernehmen adds to it, so the
    ''' caller sees the results in its own list. It is Nothing when the first constructor was used.
    ''' </summary>
    Private _ChoosenAdresses As List(Of Adressen.Adresse)

    Private pUserID As Int32

    ''' <summary>
    ''' Text appended after the base WHERE clause; each piece starts with " AND " so pieces can
    ''' simply be concatenated.
    ''' </summary>
    Private SQLLIMIT As String = ""

    Dim dtAdressen As New DataTable

    ''' <summary>
    ''' Verfügbare Adressen auflisten
    ''' </summary>
    Public Sub New(ByVal sUserID As Int32, Optional ByVal NurLieferanten As Boolean = False)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        pUserID = sUserID
        ' Must run before VertreterEinschränkung, because NurLiefAnzeigen assigns SQLLIMIT while
        ' VertreterEinschränkung appends to it.
        If NurLieferanten = True Then
            NurLiefAnzeigen()
        End If

        Call VertreterEinschränkung()

        AdressenLaden()

    End Sub


    Public Sub New(ByVal sUserID As Int32, ByVal multiselect As Boolean, ByRef ADR As List(Of Adressen.Adresse))

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        pUserID = sUserID
        _ChoosenAdresses = ADR
        Call VertreterEinschränkung()

        AdressenLaden()
        ' Set after loading; btnÜbernehmen reads this flag to decide which result field to fill.
        gvAdressen.OptionsSelection.MultiSelect = multiselect

    End Sub

    Private Sub btnSuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuchen.Click

        SetFilter()

    End Sub

    ''' <summary>
    ''' The setting text has lines split by CR and fields split by tab; each line starting with
    ''' "Lieferanten" that has at least three fields adds a range on Kunden_Nr, e.g.
    ''' "Lieferanten&lt;TAB&gt;70000&lt;TAB&gt;79999" gives (Kunden_Nr &gt;= '70000' AND Kunden_Nr
    ''' &lt;= '79999'), compared as strings.
    ''' </summary>
    Private Sub NurLiefAnzeigen()

        Try
            Dim strSQL As String = "SELECT EKVK FROM AdressenEinstellungen WHERE EKVK LIKE '%Lieferant%'"
            Dim dt As New DataTable
            Dim teiler As String = ""

            ExecuteSelect.ExecuteSelect(dt, strSQL, True)

            If dt.Rows.Count > 0 Then
                SQLLIMIT = " AND ("
                teiler = dt.Rows(0)("EKVK")
                Dim Zeilen() As String = teiler.Split(vbCr)
                For Each line In Zeilen
                    If line.Trim.StartsWith("Lieferanten") Then
                        Dim parts() As String = line.Split(vbTab)
                        If parts.Length >= 3 Then
                            ' " AND (" is 6 characters, so a length of 7 or more means a range is
                            ' already present and needs an OR separator.
                            If SQLLIMIT.Length >= 7 Then SQLLIMIT &= " OR "

                            SQLLIMIT &= " (Kunden_Nr >= '" & parts(1).Replace("'", "''") & "' AND Kunden_Nr <= '" & parts(2).Replace("'", "''") & "') "

                        End If
                    End If
                Next
                ' Ohne Lieferantenbereich bleibt die Liste uneingeschränkt.
                If SQLLIMIT.Length >= 7 Then SQLLIMIT &= ")" Else SQLLIMIT = ""
            End If

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Adds up to two representative conditions: one LIKE from CRM_Mitarbeiter_Einstellungen,
    ''' skipped when empty or equal to "## NEW ##", then an OR group from CRM_Mitarbeiter_Ver rows
    ''' with Adresse = 1.
    ''' </summary>
    Private Sub VertreterEinschränkung()
        Try

            Dim dt As DataTable = New DataTable
            Dim strSQL As String = "SELECT Vertreter FROM CRM_Mitarbeiter_Einstellungen WHERE MitarbeiterID = " & pUserID
            ExecuteSelect.ExecuteSelect(dt, strSQL, True)

            If dt.Rows.Count > 0 Then

                If (Database.NINS(dt.Rows(0)("Vertreter"), "", "")).Length > 0 Then
                    If Database.NINS(dt.Rows(0)("Vertreter"), "", "") <> "## NEW ##" Then

                        SQLLIMIT = SQLLIMIT & " AND Adressenstamm.Vertreter Like '%" & Database.NINS(dt.Rows(0)("Vertreter"), "", "").Replace("'", "''") & "%'"


                    End If
                End If
            End If

            Try
                Dim VertreterCond As String = ""

                ExecuteSelect.ExecuteSelect(dt, "SELECT Vertreter FROM CRM_Mitarbeiter_Ver WHERE Adresse = 1 AND MitarbeiterID = " & pUserID, True)
                If dt.Rows.Count > 0 Then
                    VertreterCond = VertreterCond & " AND ("
                    For Each z As DataRow In dt.Rows
                        If (Database.NINS(z("Vertreter"), "", "")).Length > 0 Then

                            VertreterCond = VertreterCond & " Adressenstamm.Vertreter Like '%" & Database.NINS(z("Vertreter"), "", "").Replace("'", "''") & "%' OR "
                        End If
                    Next
                    ' " AND (" has 6 characters, so more than 9 means at least one term was added;
                    ' the trailing " OR " (4 characters) is then cut off.
                    If VertreterCond.Length > 9 Then VertreterCond = VertreterCond.Substring(0, VertreterCond.Length - 4)

                    VertreterCond = VertreterCond & " )"
                    ' An empty group " AND ( )" is exactly 8 characters, so only a group with at
                    ' least one term is appended.
                    If VertreterCond.Length > 8 Then SQLLIMIT = SQLLIMIT & VertreterCond
                End If


            Catch ex As Exception

            End Try
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Filters the already loaded rows in the grid, matching the search text anywhere in name,
    ''' street, city, postcode or customer number; single quotes are doubled so the criterion stays
    ''' well formed.
    ''' </summary>
    Private Sub SetFilter()

        Try

            Dim sFilterString As String = "[Name1] LIKE '%" & teSuchbegriff.Text.Replace("'", "''") & "%' OR " & _
                                            "[Straße1] LIKE '%" & teSuchbegriff.Text.Replace("'", "''") & "%' OR " & _
                                            "[Ort1] LIKE '%" & teSuchbegriff.Text.Replace("'", "''") & "%' OR " & _
                                            "[PLZ1] LIKE '%" & teSuchbegriff.Text.Replace("'", "''") & "%' OR " & _
                                            "[Kunden_Nr] LIKE '%" & teSuchbegriff.Text.Replace("'", "''") & "%'"
            gvAdressen.ActiveFilterString = sFilterString

        Catch ex As Exception

        End Try

    End Sub

    Private Sub AdressenLaden()
        Try

            Dim strSQL As String = String.Empty
            ' Rows with Geloescht = 1 are excluded and NULL counts as not deleted; SQLLIMIT and
            ' the blocked-country condition are appended as further conditions.
            strSQL = "SELECT [Kunden_Nr], [Name1], [Straße1], [PLZ1], [Ort1], [Land1], [Haupt_EMail] AS ZentraleEMail, [ZentraleTelefon], [ZentraleFax] FROM Adressenstamm WHERE (Geloescht <> 1 OR Geloescht IS NULL) " & SQLLIMIT
            strSQL = strSQL & modAdresseneinschränken.sqlGesperrteLänder(pUserID, "Kunden_Nr")

            ExecuteSelect.ExecuteSelect(dtAdressen, strSQL, True)

            gAdressen.DataSource = dtAdressen

        Catch ex As Exception
        End Try
    End Sub

    Private Sub teSuchbegriff_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles teSuchbegriff.EditValueChanged

        SetFilter()

    End Sub

    Private Sub btnÜbernehmen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnÜbernehmen.Click

        Try


            Try

                Dim selection() As Integer = gvAdressen.GetSelectedRows

                ' In single-select mode the loop keeps the last selected row.
                If gvAdressen.OptionsSelection.MultiSelect = False Then
                    If selection Is Nothing Then Exit Try
                    For Each ac As Int32 In selection

                        _ChoosenAdress = gvAdressen.GetDataRow(ac)

                    Next
                Else
                    ' Copies each selected row into a new Adresse, converting every column through
                    ' Database.NINS.
                    If selection IsNot Nothing Then
                        Dim row As DataRow
                        Dim ADR As Adressen.Adresse
                        For Each ac As Int32 In selection
                            row = gvAdressen.GetDataRow(ac)
                            ADR = New Adressen.Adresse
                            ADR.Kunden_Nr = Database.NINS(row("Kunden_Nr"), "", "")
                            ADR.Name1 = Database.NINS(row("Name1"), "", "")
                            ADR.Straße1 = Database.NINS(row("Straße1"), "", "")
                            ADR.PLZ1 = Database.NINS(row("PLZ1"), "", "")
                            ADR.Ort1 = Database.NINS(row("Ort1"), "", "")
                            ADR.Land1 = Database.NINS(row("Land1"), "", "")
                            ADR.ZentraleEMail = Database.NINS(row("ZentraleEMail"), "", "")
                            ADR.ZentraleTelefon = Database.NINS(row("ZentraleTelefon"), "", "")
                            ADR.ZentraleFax = Database.NINS(row("ZentraleFax"), "", "")

                            _ChoosenAdresses.Add(ADR)
                        Next

                    End If

                End If

            Catch ex As Exception
            End Try


            ' Closes with OK even when nothing was selected or copying failed, so the caller has
            ' to check the result fields.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnAbbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        ' Cancel leaves _ChoosenAdress and the caller's list untouched.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

        Me.Close()

    End Sub
End Class
