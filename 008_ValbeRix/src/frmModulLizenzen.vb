' Shows, for one program ID, which employees are assigned to that program in the license tables,
' together with the user limit read from the module's encoded license field. The constructor
' stores the ID, sets the caption and loads the grid. The remove button deletes one assignment and
' reloads through the same load routine, so both paths depend on the stored ID. Loading reads the
' module row, decodes its license text, builds an in-memory table with one row per assigned
' employee and binds it to the grid. Errors in every path are written to the error log and are not
' shown to the user.
Imports System.Data
Imports DevExpress.Data.Summary
Imports Universal4
Imports ValbeRix.Lizenz.LizenzFunctions
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports EvdeLix.Crypto

''' <summary>
''' Aktuelle Übersicht der gelizenzierten Programme.
''' </summary>
Friend Class frmModulLizenzen

    ''' <summary>
    ''' Program this form was opened for. It stays -1 until the constructor sets it, and the remove
    ''' handler uses it again to delete and reload.
    ''' </summary>
    Private ProgrammID As Integer = -1


    ''' <summary>
    ''' Übersicht der gelizenzierten Programme (Erstellung des Control zur Anzeige)
    ''' </summary>
    Public Sub New(ByVal sProgrammID As Integer)

        Try
            ' Dieser Aufruf ist für den Designer erforderlich.
            InitializeComponent()

            ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
            ProgrammID = sProgrammID
            Me.Text = GetProgrammNameWithPID(ProgrammID)

            ' The grid is filled before the form is shown. An exception here is only logged, so
            ' the form still opens, possibly with an empty grid.
            Call GetLizenzInfos(ProgrammID)
        Catch ex As Exception
            FileIO.WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
        End Try
    End Sub

    ''' <summary>
    ''' Lädt alle eingetragenen Module und Informationen
    ''' </summary>
    Private Sub GetLizenzInfos(ByVal sProgrammID As Integer)


        Try

            Me.Cursor = Cursors.WaitCursor
            Dim dr As DataRow = Nothing
            ' The program-level values computed below are copied onto every employee row, so each
            ' grid row carries the same program text, limits and logged-in count.
            Dim dt As DataTable = New DataTable()
            With dt.Columns
                .Add("Name")
                .Add("MitarbeiterID", GetType(Integer))
                .Add("PID", GetType(Integer))
                .Add("ProgrammBezeichnung")
                .Add("MaxUsers", GetType(Integer))
                .Add("LoggedInUsers", GetType(Integer))
                .Add("FeldPID", GetType(Integer))
            End With

            dt.TableName = "Mitarbeiter"


            Dim dsModule As New DataSet
            dsModule.Reset()
            Dim strProgrammBezeichnung As String = ""
            Dim intMaxAnzahlUser As Integer = 0
            Dim intAngemeldeteUser As Integer = 0
            Dim intFeldPID As Integer = 0


            Dim KDNummer As String = ""
            Dim FirmaName As String = ""

            Dim dtModule As DataTable = Nothing
            Call Database.DBSRead(dtModule, "SELECT * FROM Lizenz_Module WHERE FeldPID = " & sProgrammID, Nothing, False, True)
            If dtModule.Rows.Count > 0 Then

                ' The full license in Feld1 takes precedence. The demo license in Feld2 is only
                ' read when Feld1 is empty. If neither field is filled, the limits stay at 0 and
                ' the text stays empty.
                If dtModule.Rows(0)("Feld1").ToString.Length > 0 Then

                    Dim decoded As String = KeyDecode(dtModule.Rows(0)("Feld1").ToString, SecKey)
                    Dim lizenzArray() As String = decoded.Split("|"c)

                    Call GetKDNummerFromFirmaLic(KDNummer, FirmaName)
                    ' The decoded Feld1 text is pipe-separated: customer number, program ID,
                    ' maximum users. Its values are only used when both the program ID and the
                    ' customer number match. Otherwise the defaults remain.
                    If lizenzArray(1) = Database.NINS(dtModule.Rows(0)("FeldPID"), "", "") And KDNummer = lizenzArray(0) Then
                        ' The text part is converted implicitly to Integer. A non-numeric value
                        ' throws, and the outer handler logs it before the grid is rebound.
                        intMaxAnzahlUser = lizenzArray(2)
                        intFeldPID = Database.NINI(dtModule.Rows(0)("FeldPID"), 0, 0)
                        strProgrammBezeichnung = GetProgrammNameWithPID(Database.NINI(dtModule.Rows(0)("FeldPID"), 0, 0)) & " // " & "Maximale Anzahl User: " & intMaxAnzahlUser.ToString & " // "
                        intAngemeldeteUser = GetAmountLoggedInUsers(Database.NINI(dtModule.Rows(0)("FeldPID"), 0, 0))
                    End If

                ElseIf dtModule.Rows(0)("Feld2").ToString.Length > 0 Then

                    Dim decoded As String = KeyDecode(dtModule.Rows(0)("Feld2").ToString, SecKey)
                    Dim lizenzArray() As String = decoded.Split("|"c)

                    ' The demo text is read as: index 1 holds the maximum users and index 2 holds
                    ' the end date, shown in short date format. Unlike the full license, no
                    ' program or customer check is made.
                    intMaxAnzahlUser = lizenzArray(1)
                    intFeldPID = Database.NINI(dtModule.Rows(0)("FeldPID"), 0, 0)
                    strProgrammBezeichnung = GetProgrammNameWithPID(Database.NINI(dtModule.Rows(0)("FeldPID"), 0, 0)) & " Demo (Testzeitraum bis " & Database.NINT(lizenzArray(2), Nothing, 0).ToString("d") & ") // " & "Maximale Anzahl User: " & intMaxAnzahlUser.ToString & " // "
                    intAngemeldeteUser = GetAmountLoggedInUsers(Database.NINI(dtModule.Rows(0)("FeldPID"), 0, 0))
                End If
            End If

            ' Returns one row per employee assignment for this program. With no assignments, the
            ' grid is bound to an empty table.
            Dim dtMitarbeiter As DataTable = Nothing
            Call Database.DBSRead(dtMitarbeiter, "SELECT Mitarbeiter.Name, Mitarbeiter.ID, Module_Mitarbeiter.PID " & _
                                                  "FROM Mitarbeiter, Module_Mitarbeiter " & _
                                                  "WHERE Module_Mitarbeiter.MitarbeiterID = MItarbeiter.ID AND PID = " & sProgrammID, Nothing, False, True)

            If dtMitarbeiter.Rows.Count > 0 Then
                For i As Integer = 0 To dtMitarbeiter.Rows.Count - 1
                    dr = dt.NewRow()

                    dr("ProgrammBezeichnung") = strProgrammBezeichnung
                    dr("MaxUsers") = intMaxAnzahlUser
                    dr("LoggedInUsers") = intAngemeldeteUser
                    dr("FeldPID") = intFeldPID
                    dr("Name") = Database.NINS(dtMitarbeiter.Rows(i)("Name"), "", "")
                    dr("MitarbeiterID") = Database.NINI(dtMitarbeiter.Rows(i)("ID"), 0, 0)
                    dr("PID") = Database.NINI(dtMitarbeiter.Rows(i)("PID"), 0, 0)
                    dt.Rows.Add(dr)
                Next
            End If

            ' Rebinding replaces the previous table, so a reload after a removal shows the current
            ' assignments.
            gcProgramme.DataSource = dt
            gvProgramme.ExpandAllGroups()

        Catch ex As Exception
            FileIO.WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
        Finally
            ' Runs on success and on error, so the wait cursor is always reset.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Schließt das Formular
    ''' </summary>
    Private Sub btnSchließen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSchließen.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Meldet den User aus dem Programm ab
    ''' </summary>
    Private Sub BarButtonItem1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        Try
            Dim MitarbeiterID As Integer = -1
            ' Only a positive ID leads to a delete, so a missing or zero value does nothing.
            MitarbeiterID = Database.NINI(gvProgramme.GetFocusedRowCellValue("MitarbeiterID"), 0, 0)
            If MitarbeiterID > 0 Then
                ' Deletes only this employee's assignment for the form's program, then rebuilds
                ' the grid so the row disappears.
                Call Database.DBSExecute("Delete FROM Module_Mitarbeiter Where MitarbeiterID = " & MitarbeiterID & " AND PID = " & ProgrammID, Nothing, False, True, Nothing)
                Call GetLizenzInfos(ProgrammID)
            End If
        Catch ex As Exception
            FileIO.WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
        End Try
    End Sub
End Class
