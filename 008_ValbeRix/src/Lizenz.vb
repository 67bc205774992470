' Handles per-module licensing: it decides whether an employee may open a module, imports license
' files, and extends trial periods. Each module has one row in Lizenz_Module, keyed by its numeric
' ID in FeldPID. Feld1 holds an encrypted permanent code and Feld2 an encrypted trial code.
' Writing either one clears the other. Each open session is one row in Module_Mitarbeiter,
' inserted by LogInUser with Ersatz2 = 1, counted by GetAmountLoggedInUsers and removed by
' User_Abmelden. ImportLizenzFile passes every code from a .liz file through CheckLizenzCode,
' which validates it and then calls SaveLizenzNew or ExtendTrial to store it.
Imports System.Data.OleDb
Imports EvdeLix
Imports Universal4
Imports Universal4.Database
Imports Universal4.FileIO
Imports DevExpress.XtraBars
Imports System.Linq
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars.Docking


''' <summary>
''' All members are Shared, so callers use the class without an instance. The only shared mutable
''' state is TempFile, used across one import.
''' </summary>
Public Class Lizenz

    ''' <summary>
    ''' These numbers are the module IDs stored in Lizenz_Module.FeldPID and Module_Mitarbeiter.PID,
    ''' and compared with the ID carried inside license codes. IDs up to 19 are refused by
    ''' SaveLizenzNew and by the trial path, so only the values from 20 up can be licensed here.
    ''' Display names come from GetProgrammNameWithPID, not from these member names.
    ''' </summary>
    Public Enum ProgrammType
        Warenwirtschaftssystem = 1
        Finanzbuchhaltung = 2
        Kostenrechnung = 3
        Anlagenrechnung = 4
        CRMModul = 20
        Reklamationsmodul = 21
        UPSModul = 22
        DPDModul = 23
        ATLASSchnittstelle = 24
        Preisentwicklung = 25
        Service = 26
        Lieferantenbewertung = 27
        Stücklistenkalkulation = 28
        Stücklistenmanager = 29
        GroberLeitstand = 30
        Maschinendaten = 31
        Produktionsplan = 32
        VorMitundNachkalkulation = 33
        Materialleitstand = 34
        FeinerLeitstand = 35
        Schichtkalender = 36
        Werkzeugverwaltung = 37
        Angebotskalulation = 38
        Plantafel = 40
        Rechteverwaltung = 44
        Reparaturen = 45
        DHLLogistik = 46
        Kostenkontrolle = 47
        AuftragsverwaltungBDE = 48
        BriroRio = 49
        Lieferantenerklärung = 50
        Auftragsverwaltung = 51
        WWSSprachen = 52
        EShop_Server4 = 53
        ContainerPlanung = 54
        ContainerPlanungService = 55
        Fertigungsschritte = 56
        Materialgruppen = 59
        Reportgenerator = 60
        Teilzahlungen = 61
        Umsatzstatistik = 62
        Arbeitspapiere = 64
        Auftragsstatus = 65
        LeitstandPlantafel = 66
        LagerbestandZukunft = 68
    End Enum

    ''' <summary>
    ''' Outcome of User_Anmelden. NochEinmalVersuchen is returned whenever a frmNoLizenz dialog is
    ''' closed with OK, so the caller can run the login again.
    ''' </summary>
    Public Enum ErgebnisAnmeldung
        Erfolgreich = 1
        NochEinmalVersuchen = 2
        Abbruch = 3
    End Enum

    Private ModuleDT As DataTable
    ''' <summary>
    ''' Shared so that the Finally block of ImportLizenzFile sees the path set inside its Try. It
    ''' stays empty until the first import writes the file, and File.Exists on an empty path is
    ''' False, so a cancelled first import deletes nothing.
    ''' </summary>
    Private Shared TempFile As String = ""

#Region "Anmelden / Abmelden"
    ' Anmeldefunktion für Modul (Kontingentlizenzierung überprüfen)
    Public Shared Function User_Anmelden(ByVal MitarbeiterID As Integer, ByVal Programm As ProgrammType) As ErgebnisAnmeldung
        ' The decision tree reads the module's license row; a non-empty Feld1 (permanent) takes
        ' precedence over Feld2 (trial). Each branch that cannot confirm a license shows
        ' frmNoLizenz in a matching mode, then maps OK to NochEinmalVersuchen and any other result
        ' to Abbruch. Any exception, for example a malformed decoded trial string, is logged and
        ' turned into Abbruch.
        Try
            ' MaxNutzer is filled either ByRef by LizCodeValid or from the second field of the
            ' decoded trial string.
            Dim MaxNutzer As Integer = 0 'Gebuchte Nutzeranzahl
            Dim CurrentNutzer As Integer = 0 'Aktuell angemeldete Nutzer
            Dim LizData As DataTable = Nothing
            Dim LizCode1 As String
            Dim LizCode2 As String
            ' The enum is concatenated as its integer value, so the query filters on the numeric
            ' module ID.
            DBSRead(LizData, "SELECT Feld1, Feld2 FROM Lizenz_Module Where FeldPID = " & Programm, Nothing, False)
            ' With no row at all the module was never licensed, and the Else at the end shows
            ' OhneLizenz.
            If LizData.Rows.Count > 0 Then
                LizCode1 = LizData.Rows(0)("Feld1").ToString
                LizCode2 = LizData.Rows(0)("Feld2").ToString
                ' A row whose two code fields are both empty is treated like a missing row.
                If LizCode1.Length > 0 Or LizCode2.Length > 0 Then ' Lizenzcode vorhanden
                    If LizCode1.Length > 0 Then ' Lizenzcode ist dauerlizenziert
                        ' LizCodeValid decodes Feld1 and checks its customer number against
                        ' Firma.lic and its module ID against Programm. On success it fills
                        ' MaxNutzer with the seat quota.
                        If LizCodeValid(LizCode1, Programm, MaxNutzer) = True Then
                            ' PR1007 - Modul bereits anderweitig im Einsatz?
                            Dim UserData As DataTable = Nothing
                            ' An existing row for this employee and module means the employee
                            ' already holds a seat, for example from a session that never logged
                            ' out.
                            DBSRead(UserData, "SELECT Ersatz2 FROM Module_Mitarbeiter Where MitarbeiterID = " & MitarbeiterID & " AND PID = " & Programm, Nothing, False)
                            If UserData.Rows.Count > 0 Then
                                ' Answering Yes returns success without inserting another row, so
                                ' the seat count stays unchanged. No answers cancel the login.
                                If XtraMessageBox.Show("Sie sind bereits im Modul angemeldet." & vbNewLine & vbNewLine & _
                                            "Möchten Sie die Sperre aufheben? " & vbNewLine & vbNewLine & _
                                            "Hinweis: Sie sollten nie mit dem selben Benutzer gleichzeitig angemeldet sein, da dies sonst zu Programmstörungen und Fehlern führt.", _
                                            "Sperre aufheben", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                                    Return ErgebnisAnmeldung.Erfolgreich
                                Else
                                    Return ErgebnisAnmeldung.Abbruch
                                End If
                            Else
                                ' Only rows with Ersatz2 = 1 are counted. The current employee is
                                ' not among them, because the check above found no row for them.
                                CurrentNutzer = LizenzFunctions.GetAmountLoggedInUsers(Programm)
                                ' PR1006 - maximale Benutzeranzahl überschritten
                                If CurrentNutzer >= MaxNutzer Then
                                    Dim frmX As New frmNoLizenz(MitarbeiterID, Programm, frmNoLizenz.eModus.MaximaleUserÜberschritten)
                                    If frmX.ShowDialog = DialogResult.OK Then
                                        Return ErgebnisAnmeldung.NochEinmalVersuchen
                                    Else
                                        Return ErgebnisAnmeldung.Abbruch
                                    End If
                                Else
                                    ' The seat is taken by inserting a row. User_Abmelden must
                                    ' delete it later, or the seat stays occupied for the next
                                    ' quota check.
                                    If LogInUser(MitarbeiterID, Programm) Then
                                        Return ErgebnisAnmeldung.Erfolgreich
                                    Else
                                        Return ErgebnisAnmeldung.Abbruch
                                    End If
                                End If
                            End If
                        Else
                            ' A permanent code is present but does not belong to this customer or
                            ' this module.
                            Dim frmX As New frmNoLizenz(MitarbeiterID, Programm, frmNoLizenz.eModus.OhneLizenz)
                            If frmX.ShowDialog = DialogResult.OK Then
                                Return ErgebnisAnmeldung.NochEinmalVersuchen
                            Else
                                Return ErgebnisAnmeldung.Abbruch
                            End If
                        End If
                    Else
                        ' Trial branch: Feld2 decodes to "ModuleID|Users|Expiry", the layout
                        ' written by ExtendTrial.
                        Dim LizInhalt As String
                        LizInhalt = EvdeLix.Crypto.KeyDecode(LizCode2, SecKey)
                        Dim LizInhaltSplit As String() = LizInhalt.Split(CChar("|"))
                        ' The first field must equal the module ID, or OhneLizenz is shown. A
                        ' non-numeric field makes CDbl throw, and the Catch then returns Abbruch.
                        If CDbl(LizInhaltSplit(0)) = Programm Then
                            ' The trial counts only while today is strictly before the expiry
                            ' date. On the expiry day itself the TestzeitraumAbgelaufen dialog
                            ' appears. With expiry on the 10th and today the 8th, the message
                            ' below reports 2 days.
                            If Now.Date < NINT(LizInhaltSplit(2)).Date Then
                                Dim DateDifference As TimeSpan = NINT(LizInhaltSplit(2)).Date - Now.Date
                                XtraMessageBox.Show("Der Testzeitraum für dieses Modul beträgt noch " + DateDifference.Days.ToString() + " Tage.")
                                Dim UserData2 As DataTable = Nothing
                                DBSRead(UserData2, "SELECT Ersatz2 FROM Module_Mitarbeiter Where MitarbeiterID = " & MitarbeiterID & " AND PID = " & Programm, Nothing, False)
                                ' Unlike the permanent branch, finding no existing row falls
                                ' through to the quota check instead of ending in an Else.
                                If UserData2.Rows.Count > 0 Then
                                    If XtraMessageBox.Show("Sie sind bereits im Modul angemeldet." & vbNewLine & vbNewLine & _
                                                "Möchten Sie die Sperre aufheben? " & vbNewLine & vbNewLine & _
                                                "Hinweis: Sie sollten nie mit dem selben Benutzer gleichzeitig angemeldet sein, da dies sonst zu Programmstörungen und Fehlern führt.", _
                                                "Sperre aufheben", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                                        Return ErgebnisAnmeldung.Erfolgreich
                                    Else
                                        Return ErgebnisAnmeldung.Abbruch
                                    End If
                                End If
                                ' The quota comes from the decoded trial string. ExtendTrial
                                ' writes the user count taken from the code, or 2 by default.
                                MaxNutzer = CInt(LizInhaltSplit(1))
                                ' PR1007 - Modul bereits anderweitig im Einsatz?
                                CurrentNutzer = LizenzFunctions.GetAmountLoggedInUsers(Programm)
                                ' PR1006 - maximale Benutzeranzahl überschritten
                                If CurrentNutzer >= MaxNutzer Then
                                    Dim frmX As New frmNoLizenz(MitarbeiterID, Programm, frmNoLizenz.eModus.MaximaleUserÜberschritten)
                                    If frmX.ShowDialog = DialogResult.OK Then
                                        Return ErgebnisAnmeldung.NochEinmalVersuchen
                                    Else
                                        Return ErgebnisAnmeldung.Abbruch
                                    End If
                                Else
                                    If LogInUser(MitarbeiterID, Programm) Then
                                        Return ErgebnisAnmeldung.Erfolgreich
                                    Else
                                        Return ErgebnisAnmeldung.Abbruch
                                    End If
                                End If
                            Else
                                ' Reached when the trial expiry date is today or earlier.
                                Dim frmX As New frmNoLizenz(MitarbeiterID, Programm, frmNoLizenz.eModus.TestzeitraumAbgelaufen)
                                If frmX.ShowDialog = DialogResult.OK Then
                                    Return ErgebnisAnmeldung.NochEinmalVersuchen
                                Else
                                    Return ErgebnisAnmeldung.Abbruch
                                End If
                            End If
                        Else
                            Dim frmX As New frmNoLizenz(MitarbeiterID, Programm, frmNoLizenz.eModus.OhneLizenz)
                            If frmX.ShowDialog = DialogResult.OK Then
                                Return ErgebnisAnmeldung.NochEinmalVersuchen
                            Else
                                Return ErgebnisAnmeldung.Abbruch
                            End If
                        End If

                    End If
                Else
                    Dim frmX As New frmNoLizenz(MitarbeiterID, Programm, frmNoLizenz.eModus.OhneLizenz)
                    If frmX.ShowDialog = DialogResult.OK Then
                        Return ErgebnisAnmeldung.NochEinmalVersuchen
                    Else
                        Return ErgebnisAnmeldung.Abbruch
                    End If
                End If
            Else 'Für dieses Modul ist noch keine Lizenz vorhanden
                Dim frmX As New frmNoLizenz(MitarbeiterID, Programm, frmNoLizenz.eModus.OhneLizenz)
                If frmX.ShowDialog = DialogResult.OK Then
                    Return ErgebnisAnmeldung.NochEinmalVersuchen
                Else
                    Return ErgebnisAnmeldung.Abbruch
                End If
            End If

        Catch ex As Exception
            ' Logged without a dialog. The caller only sees Abbruch.
            FileIO.WriteErrorLog(ex, Nothing, False)
            Return ErgebnisAnmeldung.Abbruch
        End Try
    End Function

    ' Überprüft, ob ein Code gültig ist und liefert gleich die max anzahl an Usern zurück
    Private Shared Function LizCodeValid(ByVal sCode As String, ByVal sProgramm As ProgrammType, ByRef MaxUser As Integer) As Boolean
        ' Expects the decoded code in the layout "Kundennummer|ModuleID|MaxUsers" that
        ' SaveLizenzNew encrypts into Feld1. MaxUser is written only when both the customer and
        ' the module match.
        Try
            Dim sKDNummer As String
            Dim sKDName As String
            Dim DecCode As String = EvdeLix.Crypto.KeyDecode(sCode, SecKey)
            Dim myOptions As StringSplitOptions = Nothing
            Dim Split() As String = DecCode.Split(CChar("|"))
            ' The string must split into at least two fields before they are indexed.
            If Split.Length <= 1 Then Return False

            sKDNummer = "" : sKDName = ""
            ' If Firma.lic cannot be read, both values stay empty. Then only a decoded code with
            ' an empty customer field can match.
            LizenzFunctions.GetKDNummerFromFirmaLic(sKDNummer, sKDName)

            ' The module ID is compared numerically, and the customer number as an exact string
            ' without trimming.
            If CDbl(Split(1)) = sProgramm And sKDNummer = Split(0) Then
                MaxUser = CInt(Split(2))
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            ' After logging, the function reaches its end without a Return, so VB yields the
            ' default False.
            FileIO.WriteErrorLog(ex, Nothing, True)
        End Try
    End Function

    ' Nutzer als angemeldet registrieren
    Private Shared Function LogInUser(ByVal MitarbeiterID As Integer, ByVal ProgrammID As Integer) As Boolean
        ' Each call inserts a new row even if one exists. User_Anmelden avoids duplicates by
        ' checking Module_Mitarbeiter first. Ersatz2 = 1 is the marker GetAmountLoggedInUsers
        ' counts as an occupied seat.
        Try
            Dim myList As ArrayList

            'Eintrag zur internen User-liste hinzufügen
            myList = New ArrayList
            myList.Clear()

            ' The order of these DBSParameterAdd calls fixes the order of the column and value
            ' lists used in the INSERT below.
            DBSParameterAdd(myList, 1, "Ersatz2", OleDbType.Integer, 0, False)                      'Aktuellen Benutzer speichern
            DBSParameterAdd(myList, MitarbeiterID, "MitarbeiterID", OleDbType.Integer, 0, False)    'angemeldeten Mitarbeiter speichern
            DBSParameterAdd(myList, ProgrammID, "PID", OleDbType.Integer, 0, False)                 'Programmtyp speichern
            DBSExecute("INSERT INTO Module_Mitarbeiter (" & DBParameter(myList).ParameterList & ") VALUES (" & DBParameter(myList).ValueList & ")", myList)

            Return True
        Catch ex As Exception
            FileIO.WriteErrorLog(ex, Nothing, False)
            ' False makes User_Anmelden return Abbruch even though the quota allowed the login.
            Return False
        End Try
    End Function

    'Nutzer als abgemeldet registrieren
    Public Shared Function User_Abmelden(ByVal MitarbeiterID As Integer, ByVal Programm As ProgrammType) As Boolean
        ' Deletes every row for this employee and module, so duplicate rows are cleared as well.
        ' It returns True even when no row existed, because deleting nothing is not an error.
        Try
            DBSExecute("Delete FROM Module_Mitarbeiter Where MitarbeiterID = " & MitarbeiterID & " AND PID = " & Programm, Nothing, False)
            Return True
        Catch ex As Exception
            FileIO.WriteErrorLog(ex, Nothing, False)
            Return False
        End Try
    End Function

    Public Shared Function AmILoggedIn(ByVal UserID As Integer, ByVal ProgID As ProgrammType) As Boolean
        ' True when at least one session row exists. On any exception it also returns True, so
        ' callers treat a failed lookup as logged in.
        Try
            Dim dt As DataTable
            Dim bLoggedIn As Boolean = True
            dt = New DataTable()
            Dim DataResult As Boolean = DBSRead(dt, "SELECT MitarbeiterID FROM Module_Mitarbeiter WHERE MitarbeiterID = " & UserID & " AND PID = " & ProgID, Nothing, False)
            If dt.Rows.Count > 0 Then
                'Ich bin angemeldet.
                bLoggedIn = True
            Else
                'Ich bin nicht angemeldet.
                bLoggedIn = False
            End If
            '5.1.3 Tabelle leeren und freigeben
            dt.Clear()
            dt.Rows.Clear()
            dt.Columns.Clear()
            dt = Nothing

            Return bLoggedIn
        Catch ex As Exception
            Return True
        End Try
    End Function
#End Region

#Region "Kontingentlizenzierung - User freischalten"

    ' PR 2007 - Benutzer freischalten
    Public Shared Sub ShowLoggedInUsers(ByVal UserID As Integer, ByVal sProgrammID As ProgrammType)
        ' Only employees who pass FirmenstammRechte reach frmModulLizenzen, which receives the
        ' module ID as an integer. Everyone else gets a message box and nothing else changes.
        Try
            'PR5002 - Lizenzverwaltung nur für Benutzer mit Rechten
            If FirmenstammRechte(UserID) Then
                Dim frmX As New frmModulLizenzen(CInt(sProgrammID))
                frmX.ShowDialog()
            Else
                XtraMessageBox.Show("Sie besitzen nicht ausreichend Rechte um auf den Firmenstamm zuzugreifen.")
            End If
        Catch ex As Exception
            FileIO.WriteErrorLog(ex, Nothing, False)
        End Try
    End Sub

    ' Übersicht aller Modullizenzen
    Public Shared Sub ShowAllLizenzes(ByVal UserID As Integer)
        ' Same permission gate as ShowLoggedInUsers, but it opens the overview of all module
        ' licenses.
        Try
            'PR5002 - Lizenzverwaltung nur für Benutzer mit Rechten
            If FirmenstammRechte(UserID) Then
                Dim frmX As New frmAllModulLizenzes()
                frmX.ShowDialog()
            Else
                XtraMessageBox.Show("Sie besitzen nicht ausreichend Rechte um auf den Firmenstamm zuzugreifen.")
            End If
        Catch ex As Exception
            FileIO.WriteErrorLog(ex, Nothing, False)
        End Try
    End Sub

#End Region

#Region "Lizenzierung"
    ''' <summary>
    ''' Return value of ImportLizenzFile. It tells whether the module that started the import is now
    ''' unlocked, not whether any code in the file succeeded.
    ''' </summary>
    Public Enum LizResult
        ModulWurdeLizenziert = 1
        ModulWurdeNichtLizenziert = 2
    End Enum

    'Lizenzierung über WWS
    Public Shared Function ImportLizenzFile(StartedProgrammID As ProgrammType) As LizResult
        ' The flow is: pick a .liz file, decode it with SecKey, and write the text to a temporary
        ' file. A single-line file is handled as one code. Otherwise every "Code = " line with a
        ' module ID above 19 is checked, and the results are listed. Codes for other modules may
        ' be stored as well, but the return value reflects only StartedProgrammID.
        Try
            'Dialog zum FileSelect
            Dim LizFile As String
            Dim Dialog As New OpenFileDialog
            Dialog.Filter = "Lizenzdateien (*.liz) |*.liz"
            LizFile = String.Empty
            If Dialog.ShowDialog = DialogResult.OK Then
                LizFile = Dialog.FileName
                ' EndsWith is case-sensitive here, so a file named with an uppercase ".LIZ"
                ' extension is rejected.
                If Not LizFile.EndsWith(".liz") Then
                    Return LizResult.ModulWurdeNichtLizenziert
                End If
            Else
                Return LizResult.ModulWurdeNichtLizenziert
            End If


            'Codes einlesen
            Dim sCodes As String
            Dim CodeArray() As String
            Dim KDNummer As String
            Dim KDName As String
            ' The whole file is decoded in one step into plain text lines.
            sCodes = Crypto.FileDecode(LizFile, SecKey)
            'Temporäre Datei schreiben
            CodeArray = sCodes.Split(CChar(vbNewLine))
            Dim Writer As System.IO.StreamWriter
            ' The decoded text is written to ltmp.tmp in the startup folder so that
            ' FileIO.FileRead can read it back below. The Finally block deletes the file on every
            ' exit path.
            TempFile = Application.StartupPath & "\ltmp.tmp"
            Writer = New System.IO.StreamWriter(TempFile)
            Writer.Write(sCodes)

            If Not Writer Is Nothing Then
                Writer.Close()
            End If

            '2.1 Falls es sich um einen CodeChange handelt
            If CodeArray.Length = 1 Then
                Dim EinzelCode As String = CodeArray(0)
                Dim ProgrammID As Integer = -1
                Dim AnzUser As Integer = 0
                Dim ProgBez As String = ""
                Dim ResultText As String = ""
                Dim ErgBool As Boolean = False
                ErgBool = CheckLizenzCode(EinzelCode, "", "", ProgrammID, ProgBez, AnzUser, ResultText, StartedProgrammID)
                If ErgBool Then
                    Return LizResult.ModulWurdeLizenziert
                Else
                    Return LizResult.ModulWurdeNichtLizenziert
                End If
            End If


            'Falls es um eine Neulizenzierung geht
            'Kundeninfos laden
            KDNummer = "" : KDName = ""
            ' The customer number and name come from Firma.lic. Every code in the file is compared
            ' against these values.
            LizenzFunctions.GetKDNummerFromFirmaLic(KDNummer, KDName)
            '3. Codes aus Datei ermitteln Beispielaufbau: Code = 10001-UNVDMD-UJRFMD-JWAJEB-MDZG-4A6C-TEAA-DA
            Dim dtOutput As New DataTable
            dtOutput.Columns.Add("Code")
            Dim row As DataRow = Nothing
            ' The text is read back with code page 1252 and again split on CR only, so lines after
            ' the first start with LF.
            Dim Code() As String = FileIO.FileRead(TempFile, 0, FileIO.TextEncodings.Windows_Western_CodePage_1252, True).Split(CChar(vbNewLine))
            If Code.Length <= 0 Then
                XtraMessageBox.Show("Es befinden sich keine gültigen Lizenzcodes in der Lizenzdatei", "Ungültige Lizenzen", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return LizResult.ModulWurdeNichtLizenziert
            Else
                For i As Integer = 0 To Code.Length - 1
                    If Code(i).IndexOf("Code = ") <> -1 Then
                        row = dtOutput.NewRow
                        ' Because of the leading LF, "Code = " occupies positions 1 to 7, so the
                        ' code starts at index 8. Its 41 characters are the eight groups
                        ' 6+6+6+4+4+3+2+3 = 34 plus seven dashes. A shorter line makes Substring
                        ' throw, and the Catch logs it.
                        row("Code") = Code(i).Substring(8, 41)
                        dtOutput.Rows.Add(row)
                    End If
                Next
            End If

            If dtOutput.Rows.Count <= 0 Then
                XtraMessageBox.Show("Es befinden sich keine gültigen Lizenzcodes in der Lizenzdatei", "Ungültige Lizenzen", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return LizResult.ModulWurdeNichtLizenziert
            End If

            'Ergebnistable aufbauen
            Dim ResultDT As New DataTable
            ' These columns are what frmResultList displays. IsError marks the failed rows.
            With ResultDT.Columns
                .Add("ProgrammID", GetType(Integer))
                .Add("ProgrammBezeichnung")
                .Add("AnzahlUser")
                .Add("Ergebnis")
                .Add("IsError", GetType(Integer))
            End With
            ResultDT.TableName = "LizenzResult"

            Dim LizCode As String = String.Empty
            Dim Resultext As String = ""
            Dim ErgBool2 As Boolean = False
            Dim IsUnlockedBool As Boolean = False
            Dim ProgrammID2 As Integer = -1
            Dim AnzUser2 As Integer = 0
            Dim ProgBez2 As String = ""

            'Nun alle Codes lizenzieren
            For b As Integer = 0 To dtOutput.Rows.Count - 1
                LizCode = Database.NINS(dtOutput.Rows(b)("Code"))
                ' Characters 35 and 36 of the 41-character code are the seventh group, the module
                ' ID. Codes for IDs up to 19 are skipped silently and never appear in the result
                ' list.
                If NINI(LizCode.Substring(35, 2)) > 19 Then
                    ErgBool2 = CheckLizenzCode(LizCode, KDNummer, KDName, ProgrammID2, ProgBez2, AnzUser2, Resultext, StartedProgrammID)
                    ' Only a code for the module that started the import sets IsUnlockedBool. If
                    ' several such codes exist, the last one decides.
                    If ProgrammID2 = StartedProgrammID Then IsUnlockedBool = ErgBool2
                    row = ResultDT.NewRow
                    row("ProgrammID") = ProgrammID2
                    row("ProgrammBezeichnung") = ProgBez2
                    row("AnzahlUser") = AnzUser2
                    row("Ergebnis") = Resultext
                    ' IsError is 0 only when the result text equals this exact wording. Any other
                    ' text marks the row as an error.
                    If Resultext = "Lizenzierung erfolgreich" Then
                        row("IsError") = 0
                    Else
                        row("IsError") = 1
                    End If
                    ResultDT.Rows.Add(row)
                End If
                ' The ByRef outputs are reset because CheckLizenzCode returns early on a length
                ' error, before it sets them. Without the reset, the next row would show the
                ' previous code's values.
                LizCode = String.Empty
                Resultext = ""
                ProgrammID2 = -1
                ProgBez2 = ""
                AnzUser2 = 0
            Next

            'Resultate in eine Table schreiben und liefern
            If ResultDT.Rows.Count > 0 Then
                XtraMessageBox.Show("Die Lizenzdatei wurde eingelesen. Sie erhalten nun eine Übersicht der lizenzierten Module.", "")
                Dim frmResult As New frmResultList(ResultDT)
                frmResult.ShowDialog()
                ' The result form is shown modally first, so the return value reaches the caller
                ' only after it is closed.
                If IsUnlockedBool Then
                    Return LizResult.ModulWurdeLizenziert
                Else
                    Return LizResult.ModulWurdeNichtLizenziert
                End If
            End If


        Catch ex As Exception
            FileIO.WriteErrorLog(ex, Nothing, False)
        Finally
            'Temporäre Datei löschen
            If IO.File.Exists(TempFile) Then
                IO.File.Delete(TempFile)
            End If
        End Try
    End Function

    Private Shared Function CheckLizenzCode(Code As String, sKundennummer As String, sKundenname As String, ByRef ProgrammID As Integer, ByRef Programmbezeichnung As String, ByRef AnzahlUser As Integer, ByRef Resulttext As String, StartedProgrammID As ProgrammType) As Boolean
        ' Outputs are set through ByRef parameters. It returns True only when the code was stored
        ' successfully and its module ID equals StartedProgrammID. A code stored for another
        ' module returns False while Resulttext still reports success.
        Try
            Dim [Type] As String = ""
            Dim AnzU As Integer
            Dim sKey1, sKey2, sKey3, sKey4, sKey5, sKey6, sKey7, sKey8 As String
            Dim arrC() As String
            Dim CheckLizCode As Boolean = True
            Dim sKundenummer, sKdName As String
            sKundenummer = sKundennummer
            sKdName = sKundenname

            '1. Code zerlegen
            arrC = Code.Split(CChar("-"))
            ' A code must have exactly eight dash-separated groups. Anything else is rejected
            ' before any group is read.
            If arrC.Length <> 8 Then
                Resulttext = "Der Code besitzt die falsche Länge"
                Return False
            End If

            sKey1 = arrC(0)
            sKey2 = arrC(1)
            sKey3 = arrC(2)
            sKey4 = arrC(3)
            sKey5 = arrC(4)
            sKey6 = arrC(5)
            sKey7 = arrC(6)
            sKey8 = arrC(7)
            ' This literal first group marks a trial-extension code. For such a code the length
            ' check and the customer-number check are skipped.
            If sKey1 = "JIHGFE" Then
                CheckLizCode = False
            End If

            '2. Codelänge überprüfen
            If CheckLizCode Then
                ' The expected group lengths are 6, 6, 6, 4, 4, 3, 2 and 3, compared after
                ' trimming.
                If Not CheckLänge(sKey1, sKey2, sKey3, sKey4, sKey5, sKey6, sKey7, sKey8) Then
                    Resulttext = "Der Code besitzt die falsche Länge"
                    Return False
                End If
            End If

            '4. Gültigen Code erkannt. Die Ergebnisproperties zuweisen und nun auf Gültigkeit prüfen
            [Type] = sKey7
            ProgrammID = NINI([Type])
            AnzU = NINI(Wandeln(sKey8))
            AnzahlUser = AnzU
            'Type lesen und auf Programm prüfen
            Programmbezeichnung = LizenzFunctions.GetProgrammNameWithPID(ProgrammID)

            If CheckLizCode Then

                '4.1 Zuerst auf Kundennummer prüfen
                'Überprüfen ob Kundennummer mit Code übereinstimmt
                If sKundenummer <> Wandeln(sKey1) Then
                    Resulttext = "Die Kundennummer in der Datenbank und im Lizenzcode stimmen nicht überein. Das WWS muss zuerst lizenziert werden!"
                    Return False
                End If

                '4.2 Auf Gültigkeitszeitraum prüfen
                Dim result As String
                ' The fourth and fifth groups carry the start and end day and month of the
                ' activation window. Any non-empty text is an error message.
                result = CheckLizDatum(sKey4, sKey5)
                If result.Length > 0 Then
                    Resulttext = result
                    Return False
                Else
                    '3. Code überprüfen
                    Dim res As String
                    Dim LizVers As String
                    ' The sixth group must fall into one of the numeric ranges in GetLizVersion,
                    ' or the code is invalid.
                    LizVers = GetLizVersion(sKey6)
                    If LizVers = "-99" Then
                        Resulttext = "Der Code ist nicht gültig"
                        Return False
                    Else
                        ' Stores the permanent license, which clears any trial code for the
                        ' module.
                        res = SaveLizenzNew([Type], sKundenummer, sKdName, NINI(LizVers), AnzU)
                        If res.Length = 0 Then
                            Resulttext = "Das Modul '" & Programmbezeichnung & "' wurde erfolgreich lizenziert."
                            'Bereich für unlocked Modules
                            If CInt(StartedProgrammID) = CDbl([Type]) Then
                                Return True
                            Else
                                Return False
                            End If
                        Else
                            Resulttext = res
                            Return False
                        End If
                    End If
                End If
            Else 'Testzeitraum verlängern
                ' Trial-extension path: if a permanent code already exists, the user must confirm.
                ' Confirming lets ExtendTrial empty Feld1, so the permanent license is replaced by
                ' a trial.
                Dim StarterTable As New DataTable
                DBSRead(StarterTable, "SELECT Feld1 FROM Lizenz_Module WHERE FeldPID = " & NINI([Type]), Nothing, False)
                If StarterTable.Rows.Count > 0 Then
                    Dim StarterString As String = StarterTable.Rows(0)("Feld1").ToString
                    If StarterString.Length > 0 Then
                        ' Cancel and No both abort, because anything other than Yes counts as a
                        ' refusal.
                        If XtraMessageBox.Show("Die Lizenzdatei ist für die Erweiterung des Testzeitraums für das Modul: " & vbNewLine & vbNewLine & _
                                               "'" & LizenzFunctions.GetProgrammNameWithPID(CInt([Type])) & "'" & vbNewLine & vbNewLine & _
                                               "Dieses Modul ist jedoch schon lizenziert. Möchten Sie trotzdem den Testzeitraum aktivieren und erweitern?", _
                                               "Achtung!", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning) <> DialogResult.Yes Then
                            Resulttext = "Lizenzierung wurde abgebrochen"
                            Return False
                        End If
                    End If
                End If

                '4.2 Auf Gültigkeitszeitraum prüfen
                Dim result As String
                result = CheckLizDatum(sKey4, sKey5)
                If result.Length > 0 Then
                    Resulttext = result
                    Return False
                Else
                    ' Trial codes for module IDs up to 19 are refused here, after the date check.
                    If NINI([Type]) <= 19 Then
                        Resulttext = "Dieser Code ist nicht für .Net Module"
                        Return False
                    Else
                        ' AnzU, decoded from the eighth group, becomes the seat quota of the
                        ' trial.
                        If ExtendTrial([Type], Resulttext, AnzU) = True Then
                            If CDbl([Type]) = CInt(StartedProgrammID) Then
                                Return True
                            Else
                                Return False
                            End If
                        Else 'Interner Fehler
                            Return False
                        End If
                    End If
                End If

            End If
        Catch ex As Exception
            ' The full exception text becomes the result shown in the list, and the code counts as
            ' failed.
            Resulttext = ex.ToString
            Return False
        End Try
    End Function

    Public Shared Function IsProgramLicenced(KdNr As String, Programm As ProgrammType) As Boolean
        'Lizenz laden
        Try
            Dim LizData As DataTable = Nothing
            Dim LizInhalt As String = ""
            'True wird nur dann zurückgegeben, wenn eine dauerhafte Lizenz vorhanden ist, 
            'für den richtigen Kunden und die richtige AppID.

            If KdNr.Length < 1 Then Return False
            If CInt(Programm) < 0 Then Return False

            DBSRead(LizData, "SELECT * FROM Lizenz_Module WHERE FeldPID = " & NINI(Programm), Nothing, False)
            If LizData.Rows.Count < 1 Then Return False

            If Len(NINS(LizData.Rows(0)("Feld1"))) = 0 Then
                Return False
            Else
                LizInhalt = EvdeLix.Crypto.KeyDecode(NINS(LizData.Rows(0)("Feld1")), SecKey)
                Dim LizInhaltSplit As String() = LizInhalt.Split(CChar("|"))
                ' At least three fields are required, although only the first two are compared.
                If LizInhaltSplit.Length < 3 Then Return False
                'Kundennummer und Appdatei überprüfen!
                Dim thatO As String = NINS(Replace(LizInhaltSplit(0), "|", ""))
                If Trim(KdNr) <> Trim(thatO) Then
                    Return False
                ElseIf NINI(Programm) <> NINI(Trim(Replace(LizInhaltSplit(1), "|", ""))) Then
                    Return False
                Else
                    Return True
                End If
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Shared Function SaveLizenzNew(sProgrammID As String, sKundennummer As String, sKundenname As String, sVersionsID As Integer, sAnzahlUser As Integer) As String
        ' Only module IDs above 19 are written. The plain text "Kundennummer|ModuleID|Users" is
        ' encrypted and stored in Feld1, and Feld2 is emptied, so a permanent license always
        ' replaces a trial. It returns an empty string on success and an error text otherwise.
        Try
            ' A non-numeric ID makes CDbl throw, and the Catch returns the same error text.
            If CDbl(sProgrammID) > 19 Then
                'Neuer Verschlüsselungsmodus
                Dim InhaltString As String
                InhaltString = sKundennummer & "|" & sProgrammID & "|" & sAnzahlUser.ToString
                'Hier <<Kundennummer|PID|MaxAnzahlNutzer>> verschlüsseln
                Dim OutString As String = EvdeLix.Crypto.KeyEncode(InhaltString, SecKey)

                '6. In Lizenztabelle speichern
                'Überprüfung ob es schon ein Modul mit dieser ID gibt
                Dim ProgTest As DataTable = Nothing
                DBSRead(ProgTest, "SELECT * FROM Lizenz_Module WHERE FeldPID = " & NINI(sProgrammID), Nothing, False)
                Dim myList As ArrayList
                ' An existing row is updated in place. A new row also gets the customer number in
                ' Feld4 and its FeldPID.
                If ProgTest.Rows.Count > 0 Then
                    'Wenn es bereits eine Lizenz dafür gibt.
                    myList = New ArrayList
                    myList.Clear()

                    DBSParameterAdd(myList, OutString, "Feld1", OleDbType.VarChar, 255, False)       'Vollständiger Lizenzcode
                    DBSParameterAdd(myList, "", "Feld2", OleDbType.VarChar, 255, False)
                    DBSExecute("UPDATE Lizenz_Module " & DBParameter(myList).SetList & " WHERE [FeldPID] = " & NINI(sProgrammID), myList)
                    'Fertig

                Else
                    'Wenn es noch keine Lizenz dafür gibt
                    myList = New ArrayList
                    myList.Clear()

                    DBSParameterAdd(myList, OutString, "Feld1", OleDbType.VarChar, 255, False)       'Vollständiger Lizenzcode
                    DBSParameterAdd(myList, "", "Feld2", OleDbType.VarChar, 255, False)
                    DBSParameterAdd(myList, sKundennummer, "Feld4", OleDbType.VarChar, 255, False)   'Kundennummer
                    DBSParameterAdd(myList, sProgrammID, "FeldPID", OleDbType.Integer, 0, False)     'Programmnummer
                    DBSExecute("INSERT INTO Lizenz_Module (" & DBParameter(myList).ParameterList & ") VALUES (" & DBParameter(myList).ValueList & ")", myList)

                    '7. Fertig
                End If
                Return ""
            Else
                Return "Fehler beim Schreiben der Lizenz in die Datenbank"
            End If
        Catch ex As Exception
            Return "Fehler beim Schreiben der Lizenz in die Datenbank"
        End Try
    End Function
#End Region

#Region "Kontingentlizenzierung - Trial verlängern"

    ' PR6001.B.1 - Testzeitraum verlängern
    Private Shared Function ExtendTrial(ByVal sProgrammID As String, ByRef Resultext As String, Optional UserAnzahl As Integer = 2) As Boolean
        ' Writes the encrypted text "ModuleID|Users|Now plus one month" into Feld2 and empties
        ' Feld1. Every extension restarts from today, not from the old expiry. AddMonths clamps to
        ' month end, so running it on 31 January gives the last day of February.
        Try
            Dim ProgTest As DataTable = Nothing
            DBSRead(ProgTest, "SELECT * FROM Lizenz_Module WHERE FeldPID = " & NINI(sProgrammID), Nothing, False)

            ' The expiry is written with ToString in the current culture. User_Anmelden reads it
            ' back from the third field.
            Dim InhaltString As String = sProgrammID & "|" & CStr(UserAnzahl) & "|" & Now.AddMonths(+1).ToString
            Dim OutString As String = EvdeLix.Crypto.KeyEncode(InhaltString, SecKey)
            Dim myList As ArrayList

            ' An existing row is updated. Otherwise a row with only the two code fields and
            ' FeldPID is inserted.
            If ProgTest.Rows.Count > 0 Then
                myList = New ArrayList
                myList.Clear()

                DBSParameterAdd(myList, "", "Feld1", OleDbType.VarChar, 255, False)
                DBSParameterAdd(myList, OutString, "Feld2", OleDbType.VarChar, 255, False)
                DBSExecute("UPDATE Lizenz_Module " & DBParameter(myList).SetList & " WHERE [FeldPID] = " & NINI(sProgrammID), myList)
            Else
                myList = New ArrayList
                myList.Clear()

                DBSParameterAdd(myList, "", "Feld1", OleDbType.VarChar, 255, False)
                DBSParameterAdd(myList, OutString, "Feld2", OleDbType.VarChar, 255, False)
                DBSParameterAdd(myList, NINI(sProgrammID), "FeldPID", OleDbType.Integer, 0, False)
                DBSExecute("INSERT INTO Lizenz_Module (" & DBParameter(myList).ParameterList & ") VALUES (" & DBParameter(myList).ValueList & ")", myList)
            End If
            Resultext = "Der Testzeitraum für das Modul: '" & LizenzFunctions.GetProgrammNameWithPID(CInt(sProgrammID)) & "' wurde erfolgreich verlängert"
            Return True
        Catch ex As Exception
            Resultext = "Fehler beim Schreiben der Lizenz in die Datenbank"
            Return False
        End Try
    End Function
#End Region

#Region "Firmenstammrechte"
    ' PR5002 - Lizenzverwaltung nur für Benutzer mit Rechten
    Private Shared Function FirmenstammRechte(ByVal UserID As Integer) As Boolean
        ' Two permission models are chosen by EinstellungenAllgemein.NeueBerechtigungen. A value
        ' of 1 selects the group deny-list; anything else selects the WWS memo field of the
        ' employee. Exceptions deny access.
        Try
            Dim dt As New DataTable
            Dim NewRight As Boolean = False
            DBSRead(dt, "SELECT NeueBerechtigungen FROM EinstellungenAllgemein", Nothing, False)
            If dt.Rows.Count > 0 Then
                If NINI(dt.Rows(0)("NeueBerechtigungen"), 0) = 1 Then
                    NewRight = True
                End If
            End If

            If NewRight Then
                ' neue berechtigungen
                Dim answer As New DataTable
                ' Only refusals are stored, so access is denied only if a refused key of one of
                ' the employee's groups equals the Firmenstamm key. A failed read or no refusals
                ' grants access.
                If DBSRead(answer, "SELECT GroupPermissions.PermissionKey FROM GroupPermissions LEFT OUTER JOIN Groups ON GroupPermissions.GroupID=Groups.ID WHERE GroupPermissions.Refused = 1 AND GROUPID IN (SELECT GroupID FROM UsersInGroup WHERE UserID=" & UserID & ")", Nothing, False) Then
                    'Wenn keinerlei Einträge vorhanden sind--> Zugriff gewähren!
                    If answer.Rows.Count > 0 Then
                        'Wenn Einträge vorhanden sind: haben wir einen Zugriff trotzdem verweigert?
                        Dim Access As Boolean = True
                        ' BuildPermString passes the right through unchanged for this area, so the
                        ' key compared is "Firmenstamm".
                        Dim AccessKey As String = BuildPermString("Firmenstamm", "Gesamtzugriffe")

                        For i As Integer = 0 To answer.Rows.Count - 1
                            If AccessKey = NINS(answer.Rows(i)("PermissionKey")) Then
                                'Verweigerung vorhanden. Kein Zugriff
                                Access = False : Exit For
                            End If
                        Next
                        Return Access
                    Else
                        Return True
                    End If
                Else
                    Return True
                End If
            Else
                ' alte Berechtigung
                'aktuelle Rechte laden
                Dim MemoResult As New DataTable
                ' In the old model, an employee row with an empty memo reaches the end with no
                ' Return. The default False then denies access, while a missing employee row
                ' grants it.
                DBSRead(MemoResult, "SELECT WWS FROM Mitarbeiter WHERE ID = " & UserID, Nothing, False)
                If MemoResult.Rows.Count > 0 Then
                    If MemoResult.Rows(0)("WWS").ToString.Length > 0 Then
                        Return Finden("Firmenstamm", MemoResult.Rows(0)("WWS").ToString)
                    Else
                        ' nicht definierte Rechte in Memo
                    End If
                Else
                    'Keine Nutzerkonten vorhanden
                    Return True
                End If
            End If

        Catch ex As Exception
            FileIO.WriteErrorLog(ex, Nothing, False)
            Return False
        End Try
    End Function


    Private Shared Function Finden(ByRef Berechtigung As String, ByRef Memofeld As String) As Boolean
        ' The memo holds alternating lines of right name and value. The first matching name
        ' decides, the comparison ignores case, and only "JA" grants access. Empty input returns
        ' False.
        Try
            If NINS(Berechtigung) = "" Or NINS(Memofeld) = "" Then Return False
            Dim Inhalt As String = Memofeld.Replace(vbCr, "")
            Dim Text() As String = Inhalt.Split(CChar(vbLf))
            Dim i As Integer

            ' The bound Length-3 skips the last pair unless the memo ends with a line break.
            ' "A,JA,B,NEIN" as four lines checks only i = 0, while the same text with a trailing
            ' break gives five elements and checks i = 0 and 2.
            For i = 0 To Text.Length - 3 Step 2
                If Text(i).Trim.ToUpper = Berechtigung.Trim.ToUpper Then
                    If Text(i + 1).Trim.ToUpper = "JA" Then
                        Return True
                    Else
                        Return False
                    End If
                End If
            Next
            Return False
        Catch ex As Exception
            FileIO.WriteErrorLog(ex, Nothing, False)
            Return False
        End Try
    End Function

    Private Shared Function BuildPermString(ByVal GesuchtesRecht As String, ByVal Bereich As String) As String
        ' Builds the permission key for an area and a right. Only Adressenstamm, Artikel,
        ' Formulare and Projekte rename some rights. Every other area, and any right not listed,
        ' returns the right unchanged. The area is matched case-sensitively.
        Try
            Select Case Bereich
                ' Bereich "Adressenstamm"
                Case "Adressenstamm"
                    Select Case GesuchtesRecht
                        Case "anlegen"
                            Return "Adresse anlegen"
                        Case "löschen"
                            Return "Adresse löschen"
                        Case "bearbeiten"
                            Return "Adresse bearbeiten"
                        Case "suchen"
                            Return "Adresse suchen"
                        Case "drucken"
                            Return "Adresse drucken"
                        Case Else
                            Return GesuchtesRecht
                    End Select
                    ' Bereich "Artikelstamm"
                Case "Artikel"
                    Select Case GesuchtesRecht
                        Case "anlegen"
                            Return "Artikel anlegen"
                        Case "löschen"
                            Return "Artikel löschen"
                        Case "bearbeiten"
                            Return "Artikel bearbeiten"
                        Case "suchen"
                            Return "Artikel suchen"
                        Case "drucken"
                            Return "Artikel drucken"
                        Case Else
                            Return GesuchtesRecht
                    End Select
                    ' Bereich "Formulare"
                Case "Formulare"
                    Select Case GesuchtesRecht
                        Case "anlegen"
                            Return "Formulare anlegen"
                        Case "löschen"
                            Return "Formulare löschen"
                        Case "bearbeiten"
                            Return "Formulare bearbeiten"
                        Case "suchen"
                            Return "Formulare suchen"
                        Case "drucken"
                            Return "Formulare drucken"
                        Case "kopieren"
                            Return "Formulare kopieren"
                        Case Else
                            Return GesuchtesRecht
                    End Select
                    ' Bereich "Benutzerstamm"
                Case "Benutzerstamm"
                    Return GesuchtesRecht
                    ' Bereich "Auswertungen"
                Case "Auswertungen"
                    Return GesuchtesRecht
                ' Bereich "Gesamtzugriffe"
                Case "Gesamtzugriffe"
                    Return GesuchtesRecht
                ' Bereich "Gesamtzugriff1"
                Case "gesamtzugriffe_1"
                    Return GesuchtesRecht
                ' Bereich "Artikel_1"
                Case "Artikelstamm_1"
                    Return GesuchtesRecht
                Case "Standardeinstellungen"
                    Return GesuchtesRecht
                Case "Produktion"
                    Return GesuchtesRecht
                Case "Projekte"
                    Select Case GesuchtesRecht
                        Case "anlegen"
                            Return "Projekte Neu"
                        Case "löschen"
                            Return "Projekte Löschen"
                        Case "bearbeiten"
                            Return "Projekte Bearbeiten"
                        Case Else
                            Return GesuchtesRecht
                    End Select
                Case Else
                    Return GesuchtesRecht
            End Select
        Catch ex As Exception
            FileIO.WriteErrorLog(ex, Nothing, False)
            Return GesuchtesRecht
        End Try
    End Function

#End Region

#Region "Funktionen"

    'Funktionen zum prüfen und decodieren des Codes
    Private Shared Function CheckLizDatum(sKey4 As String, sKey5 As String) As String
        ' Each date group is decoded with Wandeln: the first two letters are the day and the last
        ' two the month, and the current year is added. An empty string means today lies inside
        ' the window, ends included. Letters outside A to J become "X", which makes parsing fail
        ' with "Ungültiger Code".
        Try
            'Datum bestimmen
            Dim DatumStart As Date
            Dim DatumEnde As Date

            If Date.TryParse(Wandeln(sKey4.Substring(0, 2)) & "." & Wandeln(sKey4.Substring(sKey4.Length - 2, 2)) & "." & CStr(Today.Year), DatumStart) Then
                If Date.TryParse(Wandeln(sKey5.Substring(0, 2)) & "." & Wandeln(sKey5.Substring(sKey5.Length - 2, 2)) & "." & CStr(Today.Year), DatumStart) Then
                    'Prüfen, ob dies nach Jahreswechsel geschehen soll
                    If Wandeln(sKey4.Substring(sKey4.Length - 2, 2)) = "12" AndAlso Wandeln(sKey5.Substring(sKey5.Length - 2, 2)) = "01" Then
                        If Today.Month = 1 Then 'Es ist Jänner (dann muss die Rechnung vom letzten Jahr sein)
                            DatumStart = Date.Parse(Wandeln(sKey4.Substring(0, 2)) & "." & Wandeln(sKey4.Substring(sKey4.Length - 2, 2)) & "." & CStr(Today.Year - 1))
                            DatumEnde = Date.Parse(Wandeln(sKey5.Substring(0, 2)) & "." & Wandeln(sKey5.Substring(sKey5.Length - 2, 2)) & "." & CStr(Today.Year))
                        Else 'Es ist noch November oder so (dann muss es einen Jahreswechsel geben
                            DatumStart = Date.Parse(Wandeln(sKey4.Substring(0, 2)) & "." & Wandeln(sKey4.Substring(sKey4.Length - 2, 2)) & "." & CStr(Today.Year))
                            DatumEnde = Date.Parse(Wandeln(sKey5.Substring(0, 2)) & "." & Wandeln(sKey5.Substring(sKey5.Length - 2, 2)) & "." & CStr(Today.Year + 1))
                        End If
                    Else
                        DatumStart = Date.Parse(Wandeln(sKey4.Substring(0, 2)) & "." & Wandeln(sKey4.Substring(sKey4.Length - 2, 2)) & "." & CStr(Today.Year))
                        DatumEnde = Date.Parse(Wandeln(sKey5.Substring(0, 2)) & "." & Wandeln(sKey5.Substring(sKey5.Length - 2, 2)) & "." & CStr(Today.Year))
                    End If

                    'Jetzt Vergleichen
                    If Today < DatumStart OrElse Today > DatumEnde Then
                        Return "Der Aktivierungszeitraum für diesen Code ist abgelaufen"
                    Else
                        Return ""
                    End If
                Else
                    Return "Ungültiger Code"
                End If
            Else
                Return "Ungültiger Code"
            End If
        Catch ex As Exception
            FileIO.WriteErrorLog(ex, Nothing, False)
            Return "Ungültiger Code"
        End Try
    End Function

    Private Shared Function CheckLänge(ByVal sKey1 As String, ByVal sKey2 As String, ByVal sKey3 As String, ByVal sKey4 As String, ByVal sKey5 As String, ByVal sKey6 As String, ByVal sKey7 As String, ByVal sKey8 As String) As Boolean
        ' Trim lets surrounding spaces pass, but each group must have the exact length. Together
        ' the groups give the 34 characters that ImportLizenzFile expects inside the 41-character
        ' code.
        Try
            If sKey1.Trim.Length = 6 AndAlso sKey2.Trim.Length = 6 AndAlso sKey3.Trim.Length = 6 AndAlso sKey4.Trim.Length = 4 AndAlso sKey5.Trim.Length = 4 AndAlso sKey6.Trim.Length = 3 AndAlso sKey7.Trim.Length = 2 AndAlso sKey8.Trim.Length = 3 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            FileIO.WriteErrorLog(ex, Nothing, False)
            Return False
        End Try
    End Function

    Private Shared Function CheckKundenname(ByVal sKundenname As String, ByVal sKey2 As String, ByVal sKey3 As String) As String
        Try
            Dim Totals As Integer
            Totals = NINI(sKey2.Substring(sKey2.Length - 2, 2))
            If Totals = 0 Then Return "Ungültiger Code"
            If sKundenname.ToUpper.Chars(Totals - 1) <> sKey2.ToUpper.Chars(3) Then
                Return "Der Kundenname in der Datenbank und im Lizenzcode stimmen nicht überein." & vbNewLine & "Das WWS muss zuerst lizenziert werden."
            End If
            Totals = NINI(sKey2.Substring(1, 2))
            If Totals = 0 Then Return "Ungültiger Code"
            If sKundenname.ToUpper.Chars(Totals - 1) <> sKey2.ToUpper.Chars(0) Then
                Return "Der Kundenname in der Datenbank und im Lizenzcode stimmen nicht überein." & vbNewLine & "Das WWS muss zuerst lizenziert werden."
            End If
            Totals = NINI(sKey3.Substring(sKey3.Length - 2, 2))
            If Totals = 0 Then Return "Ungültiger Code"
            If sKundenname.ToUpper.Chars(Totals - 1) <> sKey3.ToUpper.Chars(3) Then
                Return "Der Kundenname in der Datenbank und im Lizenzcode stimmen nicht überein." & vbNewLine & "Das WWS muss zuerst lizenziert werden."
            End If
            Totals = NINI(sKey3.Substring(1, 2))
            If Totals = 0 Then Return "Ungültiger Code"
            If sKundenname.ToUpper.Chars(Totals - 1) <> sKey3.ToUpper.Chars(0) Then
                Return "Der Kundenname in der Datenbank und im Lizenzcode stimmen nicht überein." & vbNewLine & "Das WWS muss zuerst lizenziert werden."
            End If

            Return ""
        Catch ex As Exception
            Return "Ungültiger Code"
        End Try

    End Function

    Private Shared Function GetLizVersion(ByVal sKey6 As String) As String
        ' The version group must be numeric. 100–200 gives "0", 300–400 gives "2", and 401–500
        ' gives "1", because 400 already matches the earlier range. Anything else, such as 250,
        ' gives "-99".
        Try
            If IsNumeric(sKey6) Then
                If NINI(sKey6) >= 100 AndAlso NINI(sKey6) <= 200 Then
                    Return "0" 'WWS lokal
                ElseIf NINI(sKey6) >= 300 AndAlso NINI(sKey6) <= 400 Then
                    Return "2" ' FiBu, KoRe lokal
                ElseIf NINI(sKey6) >= 400 AndAlso NINI(sKey6) <= 500 Then
                    Return "1" ' Vollversion WWS
                End If
            End If
            Return "-99"
        Catch ex As Exception
            Return "-99"
        End Try
    End Function

    Private Shared Function Wandeln(Value As String) As String
        ' Maps the letters A to J, in any case, to the digits 0 to 9 and every other character to
        ' "X", keeping the length. "BCA" becomes "120", and an empty input returns an empty
        ' string.
        Try
            Dim Result As String
            Result = ""
            Dim i As Integer
            For i = 0 To Value.Length - 1
                Select Case Value.Chars(i).ToString.ToUpper
                    Case "A"
                        Result = Result & "0"
                    Case "B"
                        Result = Result & "1"
                    Case "C"
                        Result = Result & "2"
                    Case "D"
                        Result = Result & "3"
                    Case "E"
                        Result = Result & "4"
                    Case "F"
                        Result = Result & "5"
                    Case "G"
                        Result = Result & "6"
                    Case "H"
                        Result = Result & "7"
                    Case "I"
                        Result = Result & "8"
                    Case "J"
                        Result = Result & "9"
                    Case Else
                        Result = Result & "X"
                End Select
            Next
            Return Result
        Catch ex As Exception
            FileIO.WriteErrorLog(ex, Nothing, False)
            Return ""
        End Try
    End Function

    Public Class LizenzFunctions
        'Hilfsfunktionen für diverse Programmteile
        Public Shared Function GetProgrammNameWithPID(ID As Integer) As String
            ' Returns the display name for a module ID and an empty string for IDs without a Case.
            ' ImportLizenzFile and the trial messages show this text, not the enum member names.
            Try
                Select Case ID
                    Case 1
                        Return "Warenwirtschaftssystem"
                    Case 2
                        Return "Finanzbuchhaltung"
                    Case 3
                        Return "Kostenrechnung"
                    Case 4
                        Return "Anlagenrechnung"
                    Case 20
                        Return "CRM-Modul"
                    Case 21
                        Return "Reklamationsmodul"
                    Case 22
                        Return "UPS Modul"
                    Case 23
                        Return "DPD Modul"
                    Case 24
                        Return "ATLAS Schnittstelle"
                    Case 25
                        Return "Preisentwicklung"
                    Case 26
                        Return "Servicemodul"
                    Case 27
                        Return "Lieferantenbewertung"
                    Case 28
                        Return "Stücklistenkalkulation"
                    Case 29
                        Return "Stücklistenmanager"
                    Case 30
                        Return "Grober Leitstand"
                    Case 31
                        Return "Maschinendaten"
                    Case 32
                        Return "Produktionsplan"
                    Case 33
                        Return "Vor-, Mit- und Nachkalkulation"
                    Case 34
                        Return "Materialleitstand"
                    Case 35
                        Return "Feiner Leitstand"
                    Case 36
                        Return "Schichtkalender"
                    Case 37
                        Return "Werkzeugverwaltung"
                    Case 38
                        Return "Angebotskalulation"
                    Case 39
                        Return "Kontingentverwaltung"
                    Case 40
                        Return "Plantafel"
                    Case 41
                        Return "Projektplanung"
                    Case 42
                        Return "Plantafel Leistand"
                    Case 43
                        Return "AUTOMOTIVE"
                    Case 44
                        Return "Rechteverwaltung"
                    Case 45
                        Return "Reparaturen"
                    Case 46
                        Return "DHLLogistik"
                    Case 47
                        Return "Kostenkontrolle"
                    Case 48
                        Return "AuftragsverwaltungBDE"
                    Case 49
                        Return "CAD-Import"
                    Case 50
                        Return "Lieferantenerklärung"
                    Case 51
                        Return "Auftragsverwaltung"
                    Case 52
                        Return "WWSSprachen"
                    Case 53
                        Return "EShop Server"
                    Case 54
                        Return "ContainerPlanung"
                    Case 55
                        Return "ContainerPlanungService"
                    Case 56
                        Return "Fertigungsschritte"
                    Case 59
                        Return "Materialgruppen"
                    Case 60
                        Return "Reportgenerator"
                    Case 61
                        Return "Teilzahlungen"
                    Case 62
                        Return "Umsatzstatistik"
                    Case 64
                        Return "Arbeitspapiere"
                    Case 65
                        Return "Auftragsstatus"
                    Case 66
                        Return "LeitstandPlantafel"
                    Case 68
                        Return "LagerbestandZukunft"
                    Case Else
                        Return ""
                End Select
            Catch ex As Exception
                Return ""
            End Try
        End Function

        Public Shared Function GetAmountLoggedInUsers(ByVal ProgrammID As Integer) As Integer
            ' Counts only rows marked Ersatz2 = 1 for the module. A failed read returns 0, which
            ' lets User_Anmelden's quota check pass.
            Try
                Dim dt As DataTable = Nothing
                Dim DataResult As Boolean = DBSRead(dt, "SELECT * FROM Module_Mitarbeiter WHERE PID = " & ProgrammID & " AND Ersatz2 = 1", Nothing, False)

                If dt.Rows.Count > 0 Then
                    Return dt.Rows.Count
                Else
                    Return 0
                End If
            Catch ex As Exception
                FileIO.WriteErrorLog(ex, Nothing, False)
                Return 0
            End Try
        End Function

        Public Shared Function GetKDNummerFromFirmaLic(ByRef KDNummer As String, ByRef KDName As String) As Boolean
            ' Reads Pfad from the first Firmenstamm row and appends "Firma.lic" directly, so the
            ' path must end with a separator. The first line is the customer name and the second
            ' the customer number, with CR, LF and tab removed. If it returns False, the ByRef
            ' values stay unchanged.
            Try
                Dim dt As New DataTable
                Dim P_KOMPLETT As String = ""
                DBSRead(dt, "SELECT Pfad FROM Firmenstamm", Nothing, False)
                If dt.Rows.Count > 0 Then P_KOMPLETT = dt.Rows(0)("Pfad").ToString
                If System.IO.Directory.Exists(P_KOMPLETT) = True Then
                    If IO.File.Exists(P_KOMPLETT & "Firma.lic") Then
                        Dim sr As New IO.StreamReader(P_KOMPLETT & "Firma.lic")
                        Dim sLine As String = sr.ReadToEnd
                        sr.Close()
                        Dim sSplit() As String = sLine.Split(CChar(vbLf))
                        ' A file with only one line yields no customer number, so the result is
                        ' False.
                        If sSplit.Length > 1 Then
                            KDNummer = sSplit(1).Replace(vbCr, "").Replace(vbLf, "").Replace(vbTab, "")
                            KDName = sSplit(0).Replace(vbCr, "").Replace(vbLf, "").Replace(vbTab, "")
                            Return True
                        Else
                            Return False
                        End If
                    Else
                        Return False
                    End If
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try
        End Function
    End Class

#End Region

#Region "WWS Lizenz"
    Public Shared Sub WWSLizenzierung(Optional LizenzDateiPfad As String = "")
        ' Opens the WWS licensing form with the optional file path. Any exception is swallowed
        ' without logging or a message.
        Try
            Dim frmX As New frmWWSLizenzierung(LizenzDateiPfad)
            frmX.ShowDialog()
        Catch ex As Exception

        End Try
    End Sub

#End Region

End Class
