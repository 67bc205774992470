' Builds a two-level license overview for a grid: one row per licensed program module, showing its
' licensed count and its logged-in users, and under each module the employees assigned to it. Two
' in-memory tables are filled from several database reads. They are joined in a DataSet by a
' relation from the module's FeldPID to the employee's PID, and the parent table is bound to the
' grid. The constructor runs the whole load once, after designer initialization. The only other
' handler closes the form.
Imports DevExpress.XtraGrid.Views.Grid
Imports Dbs = Universal4.Database


Friend Class frmAllModulLizenzes
    Sub New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        GetLizenzInfos()
    End Sub
    Private Sub GetLizenzInfos()

        Try
            Cursor = Cursors.WaitCursor
            Dim r As DataRow = Nothing
            Dim ds As DataSet
            ' dtModule gets one row per program, with Feld3 holding the licensed count taken from
            ' the license data, and dtMitarbeiter gets the child rows keyed by PID.
            Dim dtModule, dtMitarbeiter, dtLizenzModule, dtLizenz, dtModuleMitarbeiter As DataTable
            dtModule = New DataTable
            With dtModule.Columns
                .Add("ProgrammBezeichnung")
                .Add("Feld3", GetType(Integer))
                .Add("LoggedInUsers", GetType(Integer))
                .Add("FeldPID", GetType(Integer))

            End With
            dtModule.TableName = "Module"

            dtMitarbeiter = New DataTable
            With dtMitarbeiter.Columns
                .Add("Name")
                .Add("MitarbeiterID", GetType(Integer))
                .Add("PID", GetType(Integer))
            End With
            dtMitarbeiter.TableName = "Mitarbeiter"

            ds = New DataSet
            ds.Reset()

            Dim dtLoggedInUsers As DataTable = Nothing
            Dim iAnzahlLoggedInUsers As Integer
            ' Every employee row whose Ersatz2 matches '1' is counted into the main-system
            ' LoggedInUsers value and also listed as a child of that entry.
            Dbs.DBSRead(dtLoggedInUsers, "SELECT Mitarbeiter.Name, Mitarbeiter.ID FROM Mitarbeiter WHERE Ersatz2 LIKE '1'", Nothing, False, True)
            iAnzahlLoggedInUsers = dtLoggedInUsers.Rows.Count

            For Each row As DataRow In dtLoggedInUsers.Rows
                r = dtMitarbeiter.NewRow
                r("Name") = Dbs.NINS(row("Name"), "", "")
                r("MitarbeiterID") = Dbs.NINI(row("ID"), 0, 0)
                ' PID 1 matches the FeldPID given to the main-system row below, so these employees
                ' appear under it.
                r("PID") = 1
                dtMitarbeiter.Rows.Add(r)
            Next


            dtLizenz = Nothing
            Dbs.DBSRead(dtLizenz, "SELECT * FROM LIZENZ", Nothing, False, True)
            ' Only the first LIZENZ row is used; with no row, the main-system entry is missing
            ' while its employees remain in the child table without a parent.
            If dtLizenz.Rows.Count > 0 Then
                r = dtModule.NewRow
                r("Feld3") = Dbs.NINI(dtLizenz.Rows(0).Item("Feld3"), 0, 0)
                r("FeldPID") = 1
                r("ProgrammBezeichnung") = "Warenwirtschaftsystem"
                r("LoggedInUsers") = iAnzahlLoggedInUsers
                dtModule.Rows.Add(r)
            End If

            dtLizenzModule = Nothing
            Dbs.DBSRead(dtLizenzModule, "SELECT * FROM Lizenz_Module", Nothing, False, True)

            If dtLizenzModule.Rows.Count > 0 Then
                For i As Integer = 0 To dtLizenzModule.Rows.Count - 1
                    ' A non-empty Feld1 is handled as a full license and Feld2 is checked only
                    ' when Feld1 is empty; rows with both empty are skipped.
                    If dtLizenzModule.Rows(i).Item("Feld1").ToString.Length > 0 Then
                        'Lizenz vollversion
                        Dim strLizenzNummer As String = EvdeLix.Crypto.KeyDecode(dtLizenzModule.Rows(i).Item("Feld1").ToString, SecKey)
                        ' The decoded full-license string is read as customer number, program ID
                        ' and licensed count in fields 0, 1 and 2; fewer fields raise an exception
                        ' that ends the whole load in the Catch.
                        Dim strLizenzParts() As String = strLizenzNummer.Split("|"c)

                        Dim KDNummerFromLic As String = ""
                        Dim KDTextFromLic As String = ""
                        Lizenz.LizenzFunctions.GetKDNummerFromFirmaLic(KDNummerFromLic, KDTextFromLic)

                        ' The module is listed only when the decoded program ID equals the row's
                        ' FeldPID and the customer number matches the company license; otherwise
                        ' it is left out without notice.
                        If strLizenzParts(1) = Dbs.NINS(dtLizenzModule.Rows(i).Item("FeldPID"), "", "") And KDNummerFromLic = strLizenzParts(0) Then
                            r = dtModule.NewRow
                            r("Feld3") = strLizenzParts(2)
                            r("FeldPID") = Dbs.NINI(dtLizenzModule.Rows(i).Item("FeldPID"), 0, 0)
                            r("ProgrammBezeichnung") = Lizenz.LizenzFunctions.GetProgrammNameWithPID(Dbs.NINI(dtLizenzModule.Rows(i).Item("FeldPID"), 0, 0))
                            ' Logged-in users for a module are counted per program ID by the
                            ' library, not from the table read above.
                            r("LoggedInUsers") = Lizenz.LizenzFunctions.GetAmountLoggedInUsers(Dbs.NINI(dtLizenzModule.Rows(i).Item("FeldPID"), 0, 0))
                            dtModule.Rows.Add(r)
                        End If
                    ElseIf dtLizenzModule.Rows(i).Item("Feld2").ToString.Length > 0 Then
                        'Lizenz Demo
                        Dim strLizenzNummer As String = EvdeLix.Crypto.KeyDecode(dtLizenzModule.Rows(i).Item("Feld2").ToString, SecKey)
                        ' Demo strings carry the count in field 1 and the trial end date in field
                        ' 2.
                        Dim strLizenzParts() As String = strLizenzNummer.Split("|"c)
                        r = dtModule.NewRow
                        r("Feld3") = strLizenzParts(1)
                        r("FeldPID") = Dbs.NINI(dtLizenzModule.Rows(i).Item("FeldPID"), 0, 0)
                        ' An end date on or before today marks the trial as expired, so an end
                        ' date equal to today already shows as expired, while tomorrow shows the
                        ' short date.
                        If Dbs.NINT(strLizenzParts(2), Nothing, Nothing) <= Today Then
                            r("ProgrammBezeichnung") = Lizenz.LizenzFunctions.GetProgrammNameWithPID(Dbs.NINI(dtLizenzModule.Rows(i).Item("FeldPID"), 0, 0)) & " Demo (Testzeitraum abgelaufen)"
                        Else
                            r("ProgrammBezeichnung") = Lizenz.LizenzFunctions.GetProgrammNameWithPID(Dbs.NINI(dtLizenzModule.Rows(i).Item("FeldPID"), 0, 0)) & " Demo (Testzeitraum bis " & Dbs.NINT(strLizenzParts(2), Nothing, Nothing).ToString("d") & ")"
                        End If
                        r("LoggedInUsers") = Lizenz.LizenzFunctions.GetAmountLoggedInUsers(Dbs.NINI(dtLizenzModule.Rows(i).Item("FeldPID"), 0, 0))
                        dtModule.Rows.Add(r)
                    End If
                Next
            End If

            dtModuleMitarbeiter = Nothing
            ' Assignments come from an implicit join, so an employee assigned to three modules
            ' yields three child rows, one per PID.
            Dbs.DBSRead(dtModuleMitarbeiter, "SELECT Mitarbeiter.Name, Mitarbeiter.ID, Module_Mitarbeiter.PID FROM Mitarbeiter, Module_Mitarbeiter WHERE Module_Mitarbeiter.MitarbeiterID = MItarbeiter.ID", Nothing, False, True)
            If dtModuleMitarbeiter.Rows.Count > 0 Then
                For i As Integer = 0 To dtModuleMitarbeiter.Rows.Count - 1

                    r = dtMitarbeiter.NewRow
                    r("Name") = Dbs.NINS(dtModuleMitarbeiter.Rows(i).Item("Name"), "", "")
                    r("MitarbeiterID") = Dbs.NINI(dtModuleMitarbeiter.Rows(i).Item("ID"), 0, 0)
                    r("PID") = Dbs.NINI(dtModuleMitarbeiter.Rows(i).Item("PID"), 0, 0)
                    dtMitarbeiter.Rows.Add(r)

                Next
            End If


            With ds
                .Tables.Add(dtModule)
                .Tables.Add(dtMitarbeiter)
                ' Passing False creates no constraints, so child PIDs without a module row or
                ' repeated FeldPID values do not throw.
                .Relations.Add("Mitarbeiter", dtModule.Columns("FeldPID"), dtMitarbeiter.Columns("PID"), False)
            End With

            ' Binding only the Module table lets the grid reach the employees through the
            ' "Mitarbeiter" relation as detail rows.
            gcProgramme.DataSource = ds.Tables("Module")


        Catch ex As Exception
            ' Any failure is logged and the form stays open; if it happens before the binding, the
            ' grid remains unbound.
            Universal4.FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
        Finally
            ' The wait cursor is reset here so it is restored after an error as well.
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnSchließen_Click(sender As Object, e As EventArgs) Handles btnSchließen.Click
        Close()
    End Sub
End Class
