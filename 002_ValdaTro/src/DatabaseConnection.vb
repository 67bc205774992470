' Drives database start-up: stored connection settings are loaded, shown in DatabaseConnectionForm
' for confirmation or re-entry, and used to open a connection through the Universal4.Database
' helpers. ConnectDB stops once a connection is usable, while Connect also runs the UserLogin
' dialog and can take an application lock. Each of the two has one form that uses the DBS-prefixed
' helpers, which take no connection argument, and one that fills a caller-supplied IDbConnection
' through DBConnect. SP_Connect skips all dialogs and builds the login result from passed values,
' looking up missing names in the database. Each connect method returns a structure whose
' DialogResult is OK only on success, so callers test that field, while SQLDate and SQLDateTime
' format dates as quoted literals for concatenated SQL.
Imports Universal4.Database
Imports Universal4.FileIO
Imports DevExpress.Utils.FormShadow
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports System.IO

Public Class DatabaseConnection
    ''' <summary>
    ''' Settings as read from storage or returned by the connection dialog. Return Nothing on this
    ''' structure yields every field at its default, so DialogResult is None, and callers treat that
    ''' as a cancel or failure.
    ''' </summary>
    Public Structure StructureConnectionSettings
        Dim Type As EnumConnectionType
        Dim Address As String
        Dim Server As String
        Dim Database As String
        Dim User As String
        Dim Password As String
        Dim DialogResult As DialogResult
    End Structure
    ''' <summary>
    ''' Builds one entry per row of the table returned by SqlDataSourceEnumerator. GetDataSources
    ''' asks the network for SQL Server instances, so the call blocks while servers answer and lists
    ''' only those that respond.
    ''' </summary>
    Public Shared Function CollectServerSQL() As List(Of String)
        ' Die SQL Server im Netz, eine benannte Instanz als "Server\Instanz".
        Dim Server As New List(Of String)
        For Each Zeile As DataRow In Sql.SqlDataSourceEnumerator.Instance.GetDataSources.Rows
            ' Example: ServerName SRV1 with InstanceName SQLEXPRESS gives SRV1\SQLEXPRESS, while
            ' an empty instance name gives plain SRV1.
            Server.Add(NINS(Zeile("ServerName")) & If(NINS(Zeile("InstanceName")).Length = 0, "", "\" & NINS(Zeile("InstanceName"))))
        Next
        Return Server
    End Function
#Region ""
    ''' <summary>
    ''' Opens the connection dialog through the form's own Show overload and returns what the user
    ''' confirmed. The connect methods pass HideDatabaseType True for the confirmation pass after
    ''' settings exist, and False when settings must be entered again. Any exception leaves the
    ''' function with a default structure, whose DialogResult is not OK.
    ''' </summary>
    Public Shared Function Show(Optional Caption As String = Nothing, Optional HideDatabaseType As Boolean = False) As StructureConnectionSettings
        Try
            Dim form As New DatabaseConnectionForm
            Dim myStruct = form.Show(Caption, HideDatabaseType, False)
            form.Close()
            form = Nothing
            Return myStruct
        Catch ex As Exception : End Try
    End Function
    ''' <summary>
    ''' Reads the stored settings without showing a dialog; the value comes from the shared
    ''' DatabaseGetSettings on DatabaseConnectionForm. On an exception the result is a default
    ''' structure.
    ''' </summary>
    Public Shared Function GetSettings() As StructureConnectionSettings
        Try
            Dim form As New DatabaseConnectionForm
            Dim myStruct = DatabaseConnectionForm.DatabaseGetSettings()
            form.Close()
            form = Nothing
            Return myStruct
        Catch ex As Exception : End Try
    End Function
#End Region
#Region "Connect"
    ''' <summary>
    ''' Connects through the DBS helpers in up to two attempts. The stored settings are confirmed in
    ''' the dialog, and if connecting fails the full dialog is shown once more for a second try.
    ''' SkipIS2008 True bypasses the IS2008 licence check.
    ''' </summary>
    Public Shared Function ConnectDB(Optional SkipIS2008 As Boolean = False) As StructureConnectionSettings
        Try
            ' The licence check runs before any dialog, so an unlicensed start never reaches the
            ' settings form.
            If Not SkipIS2008 AndAlso LicenseIS2008.IsLicensed() = False Then
                XtraMessageBox.Show("Eine zum Start des Programm notwendige Komponente konnte nicht gefunden werden oder wurde nicht korrekt lizensiert.", "Lizenzierungsfehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return Nothing
            End If
            Dim myStruct As StructureConnectionSettings = GetSettings()
            'Datenbank ist noch nicht eingestellt
            If myStruct.Type = EnumConnectionType.keine Then
                myStruct = Show(Nothing, False) 'Settings neu erfassen
                If myStruct.DialogResult <> DialogResult.OK Then
                    Return Nothing
                End If
            End If

            ' Shown even when settings were just entered, so the user always confirms or cancels
            ' the values that will be used; cancelling here aborts with a default structure.
            myStruct = Show(Nothing, True)
            If myStruct.DialogResult <> DialogResult.OK Then
                Return Nothing
            End If

            ' Only Access and SQL Server are connected here. DBSConnect's result overwrites Type,
            ' and a result of keine sends the flow into the re-entry branch below. Other types
            ' keep their stored Type and continue without a connection attempt.
            Select Case myStruct.Type
                Case EnumConnectionType.Access
                    myStruct.Type = DBSConnect(myStruct.Database)
                Case EnumConnectionType.SQLServer
                    ' Windows authentication is not part of the dialog's structure; it comes from
                    ' the WinAuth entry of the Connection section, passed through NINB.
                    myStruct.Type = DBSConnect(myStruct.Address, myStruct.Database, myStruct.User, myStruct.Password, EnumConnectionType.SQLServer, NINB(INISRead("Connection", "WinAuth", False, , True, False)))
            End Select

            ' Second and last attempt: the user re-enters the full settings, and a failure now
            ' ends with a message instead of another dialog. Here DBSConnect's result is only
            ' tested, so myStruct.Type keeps the type chosen in the dialog.
            If myStruct.Type = EnumConnectionType.keine Then
                myStruct = Show(Nothing, False) 'Settings neu erfassen
                If myStruct.DialogResult <> DialogResult.OK Then
                    Return Nothing
                End If
                Select Case myStruct.Type
                    Case EnumConnectionType.Access
                        If DBSConnect(myStruct.Database) = EnumConnectionType.keine Then
                            XtraMessageBox.Show("Es konnte keine Verbindung mit der Datenbank hergestellt werden." & vbNewLine & "Bitte überprüfen Sie Ihre Einstellungen.", "Keine Verbindung", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Return Nothing
                        End If
                    Case EnumConnectionType.SQLServer
                        If DBSConnect(myStruct.Address, myStruct.Database, myStruct.User, myStruct.Password, EnumConnectionType.SQLServer, NINB(INISRead("Connection", "WinAuth", False, , True, False))) = EnumConnectionType.keine Then
                            XtraMessageBox.Show("Es konnte keine Verbindung mit der Datenbank hergestellt werden." & vbNewLine & "Bitte überprüfen Sie Ihre Einstellungen.", "Keine Verbindung", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Return Nothing
                        End If
                    ' Any type other than Access or SQL Server chosen in the re-entry dialog ends
                    ' here, without a message.
                    Case Else
                        Return Nothing
                End Select
            End If

            ' TableCheck.INI beside the executable names a table and column under LastUpdate,
            ' which are passed to DBSTableCheck. A False result is reported as an outdated
            ' database and aborts the start. A missing file, or either entry empty, skips the
            ' check.
            Dim myTablecheckFilePath As String = Application.StartupPath & "\TableCheck.INI"
            If File.Exists(myTablecheckFilePath) Then
                Dim Table As String = INIRead(myTablecheckFilePath, "LastUpdate", "Table", String.Empty)
                Dim Col As String = INIRead(myTablecheckFilePath, "LastUpdate", "Column", String.Empty)
                If (Table.Length > 0) AndAlso (Col.Length > 0) AndAlso Not DBSTableCheck(Table, Col) Then
                    XtraMessageBox.Show("Die angegebene Datenbank befindet sich nicht auf dem aktuellen Stand. Bitte führen Sie eine Datenbankerweiterung durch!", "Datenbankfelder fehlen", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return Nothing
                End If
            End If
            ' Reached only with a connection and a passing or skipped table check. Type holds what
            ' DBSConnect reported on the first attempt, or the type chosen on the second.
            Return myStruct
        Catch ex As Exception : End Try
    End Function
    ''' <summary>
    ''' Fills the caller's IDbConnection through DBConnect and also supports SQL CE 3.5/4.0, SQLite
    ''' and Universal. It makes a single attempt: there is no licence check, no re-entry dialog
    ''' after a failed connect and no table check.
    ''' </summary>
    Public Shared Function ConnectDB(ByRef DBConnection As IDbConnection) As StructureConnectionSettings
        Try
            Dim myStruct As StructureConnectionSettings = GetSettings()
            'Datenbank ist noch nicht eingestellt
            If myStruct.Type = EnumConnectionType.keine Then
                myStruct = Show(Nothing, False) 'Settings neu erfassen
                If myStruct.DialogResult <> DialogResult.OK Then
                    Return Nothing
                End If
            End If

            myStruct = Show(Nothing, True)
            If myStruct.DialogResult <> DialogResult.OK Then
                Return Nothing
            End If

            ' Each branch returns a default structure when DBConnect reports keine. On success
            ' myStruct still holds the confirmed settings, and DBConnection holds what DBConnect
            ' set up.
            Select Case myStruct.Type
                Case EnumConnectionType.Access
                    If DBConnect(DBConnection, myStruct.Database) = EnumConnectionType.keine Then
                        Return Nothing
                    End If
                Case EnumConnectionType.SQLCE35
                    If DBConnect(DBConnection, myStruct.Address, myStruct.Database, myStruct.User, myStruct.Password, EnumConnectionType.SQLCE35) = EnumConnectionType.keine Then
                        Return Nothing
                    End If
                Case EnumConnectionType.SQLCE40
                    If DBConnect(DBConnection, myStruct.Address, myStruct.Database, myStruct.User, myStruct.Password, EnumConnectionType.SQLCE40) = EnumConnectionType.keine Then
                        Return Nothing
                    End If
                Case EnumConnectionType.SQLite
                    If DBConnect(DBConnection, myStruct.Address, myStruct.Database, myStruct.User, myStruct.Password, EnumConnectionType.SQLite) = EnumConnectionType.keine Then
                        Return Nothing
                    End If
                Case EnumConnectionType.SQLServer
                    If DBConnect(DBConnection, myStruct.Address, myStruct.Database, myStruct.User, myStruct.Password, EnumConnectionType.SQLServer, NINB(INISRead("Connection", "WinAuth", False, , True, False))) = EnumConnectionType.keine Then
                        Return Nothing
                    End If
                Case EnumConnectionType.Universal
                    ' Universal passes its own Type and True in the last position, where the SQL
                    ' Server branch passes the WinAuth setting.
                    If DBConnect(DBConnection, myStruct.Address, myStruct.Database, myStruct.User, myStruct.Password, myStruct.Type, True) = EnumConnectionType.keine Then
                        Return Nothing
                    End If
                Case Else
                    Return Nothing
            End Select

            Return myStruct
        Catch ex As Exception : End Try
    End Function
#End Region
#Region "SP Daten aus BWA"
    ''' <summary>
    ''' Builds a connection string for Access97 (Jet OLE DB) or SQL Server with a SQL login, opens
    ''' it once as a test and hands the connection back through the ByRef parameter. Any other
    ''' DBType returns False and leaves the parameter unchanged.
    ''' </summary>
    Public Shared Function DDBConnect(ByRef dbconnection As IDbConnection, ByVal Server As String, ByVal Database As String, ByVal Username As String, ByVal Password As String, ByVal DBType As Universal4.Database.EnumConnectionType) As Boolean
        Try
            Dim myDBConnectString As String = ""
            Select Case DBType
                Case Universal4.Database.EnumConnectionType.Access97
                    myDBConnectString = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & Database & ";"
                    Dim myConnection As New OleDb.OleDbConnection
                    myConnection.ConnectionString = myDBConnectString
                    myConnection.Open()
                    ' Only a connection that actually opened is handed back. It is returned
                    ' closed, so the caller must open it before use.
                    If myConnection.State = ConnectionState.Open Then
                        myConnection.Close()
                        DBConnection = myConnection
                        Return True
                    End If
                Case Universal4.Database.EnumConnectionType.SQLServer
                    ' Example: Server SRV1, Database Daten and user u1 give Server=SRV1;database=
                    ' Daten ;User ID =u1;Pwd=…;Application Name=<assembly name>. The application
                    ' name shows up as the program name in SQL Server's session list.
                    myDBConnectString = "Server=" & Server & ";database= " & Database & " ;User ID =" & Username & ";Pwd=" & Password & ";Application Name=" & My.Application.Info.AssemblyName
                    Dim myDBConnection As New SqlClient.SqlConnection
                    myDBConnection.ConnectionString = myDBConnectString
                    myDBConnection.Open()
                    If myDBConnection.State = ConnectionState.Open Then
                        myDBConnection.Close()
                        DBConnection = myDBConnection
                        Return True
                    End If
            End Select
            Return False
        Catch ex As Exception
            ' A failed Open replaces the caller's value with Nothing, so nothing is handed back
            ' for a connection that could not be opened.
            DBConnection = Nothing
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Connects without any dialog, for callers that already know the user and the company, and
    ''' returns the same login structure as UserLogin.Show. A name passed empty is looked up in the
    ''' database just connected.
    ''' </summary>
    Public Shared Function SP_Connect(Server As String, Database As String, Username As String, Password As String, WWSBenutzerID As Integer, FirmenID As String, Optional WWSBenutzerName As String = "", Optional FirmenName As String = "", Optional DBType As EnumConnectionType = EnumConnectionType.SQLServer, Optional WindowsAuth As Boolean = False) As UserLogin.StructureUserLogin
        Try
            Dim UserStruct As New UserLogin.StructureUserLogin
            Dim DT As New DataTable
            'Framworkcheck
            If IsFrameWorkInstalled(4) = False Then
                Return Nothing
            End If

            'Verbindung herstellen
            Select Case DBType
                Case EnumConnectionType.Access
                    DBType = Universal4.Database.DBSConnect(Database)
                Case EnumConnectionType.SQLServer
                    DBType = Universal4.Database.DBSConnect(Server, Database, Username, Password, EnumConnectionType.SQLServer, WindowsAuth)
            End Select


            If DBType = EnumConnectionType.keine Then
                UserStruct = Nothing
                XtraMessageBox.Show("Es konnte keine Verbindung mit der Datenbank hergestellt werden." & vbNewLine & "Bitte überprüfen Sie Ihre Einstellungen.", "Keine Verbindung", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return Nothing
            Else
                UserStruct.ID = WWSBenutzerID
                If WWSBenutzerName.Length > 0 Then
                    UserStruct.Name = CStr(WWSBenutzerName)
                Else
                    ' The Integer ID is inserted as a bare number. With no matching Mitarbeiter
                    ' row, Name stays Nothing.
                    DBSRead(DT, "SELECT [Name] FROM [Mitarbeiter] WHERE [ID] = " & WWSBenutzerID)
                    If Not IsNothing(DT) AndAlso DT.Rows.Count > 0 Then
                        UserStruct.Name = NINS(DT.Rows(0)("Name"), "", "")
                    End If
                End If

                UserStruct.FirmID = FirmenID
                If FirmenName.Length > 0 Then
                    UserStruct.Firm = CStr(FirmenName)
                Else
                    ' FirmenID is a string, so single quotes are doubled inside the literal: A'B
                    ' becomes 'A''B'. With no matching Firmenstamm row, Firm stays Nothing.
                    DBSRead(DT, "SELECT [Name] FROM [Firmenstamm] WHERE [Nummer] = '" & Replace(FirmenID, "'", "''") & "'")
                    If Not IsNothing(DT) AndAlso DT.Rows.Count > 0 Then
                        UserStruct.Firm = NINS(DT.Rows(0)("Name"), "", "")
                    End If
                End If
                ' DialogResult becomes OK only here, after the connection succeeded, and that is
                ' the field callers test.
                UserStruct.DialogResult = DialogResult.OK
            End If

            Return UserStruct
        Catch ex As Exception : End Try
    End Function
#Region "Verbinden mit Sicherheit"
    ''' <summary>
    ''' Full start-up with login: the same two-attempt connect as ConnectDB, then the UserLogin
    ''' dialog, the table check and, when CheckLock is set, an application lock. Requires .NET
    ''' Framework 4 and, unless IS2008Check is False, the IS2008 licence. Returns the logged-in
    ''' user, or a default structure on any cancel or failure.
    ''' </summary>
    Public Shared Function Connect(Optional IsFibuDB As Boolean = False, Optional IS2008Check As Boolean = True, Optional CheckLock As Boolean = False) As UserLogin.StructureUserLogin
        Try
            If IsFrameWorkInstalled(4) = False Then
                Return Nothing
            End If

            If IS2008Check AndAlso LicenseIS2008.IsLicensed() = False Then
                XtraMessageBox.Show("Eine zum Start des Programm notwendige Komponente konnte nicht gefunden werden oder wurde nicht korrekt lizensiert.", "Lizenzierungsfehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return Nothing
            End If

            Dim myStruct As StructureConnectionSettings = GetSettings()
            'Datenbank ist noch nicht eingestellt
            If myStruct.Type = 0 Then
                myStruct = Show(Nothing, False) 'Settings neu erfassen
                If myStruct.DialogResult <> DialogResult.OK Then
                    Return Nothing
                End If
            End If

            myStruct = Show(Nothing, True)
            If myStruct.DialogResult <> DialogResult.OK Then
                Return Nothing
            End If

            Select Case myStruct.Type
                Case EnumConnectionType.Access
                    myStruct.Type = DBSConnect(myStruct.Database)
                Case EnumConnectionType.SQLServer
                    myStruct.Type = DBSConnect(myStruct.Address, myStruct.Database, myStruct.User, myStruct.Password, EnumConnectionType.SQLServer, NINB(INISRead("Connection", "WinAuth", False, , True, False)))
            End Select

            If myStruct.Type = EnumConnectionType.keine Then
                myStruct = Show(Nothing, False) 'Settings neu erfassen
                If myStruct.DialogResult <> DialogResult.OK Then
                    Return Nothing
                End If
                Select Case myStruct.Type
                    Case EnumConnectionType.Access
                        If DBSConnect(myStruct.Database) = EnumConnectionType.keine Then
                            ' On both the Access and SQL Server paths, a failed second attempt
                            ' also stores False under AutoConnect in the Connection section before
                            ' the message; ConnectDB does not write this entry.
                            INISWrite("Connection", "AutoConnect", False)
                            XtraMessageBox.Show("Es konnte keine Verbindung mit der Datenbank hergestellt werden." & vbNewLine & "Bitte überprüfen Sie Ihre Einstellungen.", "Keine Verbindung", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Return Nothing
                        End If
                    Case EnumConnectionType.SQLServer
                        If DBSConnect(myStruct.Address, myStruct.Database, myStruct.User, myStruct.Password, EnumConnectionType.SQLServer, NINB(INISRead("Connection", "WinAuth", False, , True, False))) = EnumConnectionType.keine Then
                            INISWrite("Connection", "AutoConnect", False)
                            XtraMessageBox.Show("Es konnte keine Verbindung mit der Datenbank hergestellt werden." & vbNewLine & "Bitte überprüfen Sie Ihre Einstellungen.", "Keine Verbindung", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Return Nothing
                        End If
                    Case Else
                        Return Nothing
                End Select
            End If

            ' The login runs on DB before the table check, so an outdated database is reported
            ' only after a user has logged in.
            Dim User As UserLogin.StructureUserLogin = UserLogin.Show(DB, IsFibuDB)
            If User.DialogResult <> DialogResult.OK Then
                Return Nothing
            End If

            Dim myTablecheckFilePath As String = Application.StartupPath & "\TableCheck.INI"
            If File.Exists(myTablecheckFilePath) Then
                Dim Table As String = INIRead(myTablecheckFilePath, "LastUpdate", "Table", String.Empty)
                Dim Col As String = INIRead(myTablecheckFilePath, "LastUpdate", "Column", String.Empty)
                If (Table.Length > 0) AndAlso (Col.Length > 0) AndAlso Not DBSTableCheck(Table, Col) Then
                    XtraMessageBox.Show("Die angegebene Datenbank befindet sich nicht auf dem aktuellen Stand. Bitte führen Sie ein WWS-Update und eine Datenbankerweiterung durch!", "Datenbankfehler", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Return Nothing
                End If
            End If

            ' The lock is requested only after login and the table check succeed. If it fails, the
            ' start is refused even though login worked; on success an ApplicationHandler is
            ' constructed for DB and the user.
            If CheckLock Then
                If License.ApplicationLock(User) = False Then
                    XtraMessageBox.Show("Es ist ein Fehler beim Zugriff auf die Datenbank aufgetreten. Bitte wenden Sie sich an Ihren Systemadministrator!", "Lizenzierungsfehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return Nothing
                Else
                    Dim myCheck As New ApplicationHandler(DB, User)
                End If
            End If
            ' Connect returns only the login result; the connection settings in myStruct are not
            ' passed back.
            Return User
        Catch ex As Exception : End Try
    End Function

    ''' <summary>
    ''' Connection-parameter form of Connect: the same single-attempt connect as the IDbConnection
    ''' form of ConnectDB, then login and the optional lock on that same connection. Neither the
    ''' IS2008 licence nor TableCheck.INI is consulted.
    ''' </summary>
    Public Shared Function Connect(ByRef DBConnection As IDbConnection, Optional IsFibuDB As Boolean = False, Optional CheckLock As Boolean = False) As UserLogin.StructureUserLogin
        Try
            If IsFrameWorkInstalled(4) = False Then
                Return Nothing
            End If
            Dim myStruct As StructureConnectionSettings = GetSettings()
            'Datenbank ist noch nicht eingestellt
            If myStruct.Type = EnumConnectionType.keine Then
                myStruct = Show(Nothing, False) 'Settings neu erfassen
                If myStruct.DialogResult <> DialogResult.OK Then
                    Return Nothing
                End If
            End If

            myStruct = Show(Nothing, True)
            If myStruct.DialogResult <> DialogResult.OK Then
                Return Nothing
            End If

            Select Case myStruct.Type
                Case EnumConnectionType.Access
                    If DBConnect(DBConnection, myStruct.Database) = EnumConnectionType.keine Then
                        Return Nothing
                    End If
                Case EnumConnectionType.SQLCE35
                    If DBConnect(DBConnection, myStruct.Address, myStruct.Database, myStruct.User, myStruct.Password, EnumConnectionType.SQLCE35) = EnumConnectionType.keine Then
                        Return Nothing
                    End If
                Case EnumConnectionType.SQLCE40
                    If DBConnect(DBConnection, myStruct.Address, myStruct.Database, myStruct.User, myStruct.Password, EnumConnectionType.SQLCE40) = EnumConnectionType.keine Then
                        Return Nothing
                    End If
                Case EnumConnectionType.SQLite
                    If DBConnect(DBConnection, myStruct.Address, myStruct.Database, myStruct.User, myStruct.Password, EnumConnectionType.SQLite) = EnumConnectionType.keine Then
                        Return Nothing
                    End If
                Case EnumConnectionType.SQLServer
                    If DBConnect(DBConnection, myStruct.Address, myStruct.Database, myStruct.User, myStruct.Password, EnumConnectionType.SQLServer, NINB(INISRead("Connection", "WinAuth", False, , True, False))) = EnumConnectionType.keine Then
                        Return Nothing
                    End If
                Case EnumConnectionType.Universal
                    If DBConnect(DBConnection, myStruct.Address, myStruct.Database, myStruct.User, myStruct.Password, myStruct.Type, True) = EnumConnectionType.keine Then
                        Return Nothing
                    End If
                Case Else
                    Return Nothing
            End Select
            ' Login works against the connection just set up, which is the same one the caller
            ' gets back in DBConnection.
            Dim User As UserLogin.StructureUserLogin = UserLogin.Show(DBConnection, IsFibuDB)
            If User.DialogResult <> DialogResult.OK Then
                Return Nothing
            End If

            If CheckLock Then
                If License.ApplicationLock(DBConnection, User) = False Then
                    XtraMessageBox.Show("Es ist ein Fehler beim Zugriff auf die Datenbank aufgetreten. Bitte wenden Sie sich an Ihren Systemadministrator!", "Lizenzierungsfehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return Nothing
                Else
                    Dim myCheck As New ApplicationHandler(DBConnection, User)
                End If
            End If
            Return User
        Catch ex As Exception : End Try
    End Function
#End Region
#End Region
    ''' <summary>
    ''' Formats only the date part as a quoted yyyyMMdd literal, for example 5 March 2024 gives
    ''' '20240305'; month and day are padded to two digits, the year is not. SQL Server reads this
    ''' unseparated form regardless of language and DATEFORMAT settings.
    ''' </summary>
    Public Shared Function SQLDate(ByVal Datum As Date) As String
        Try
            Dim sResult As String = ""
            sResult = "'" & Datum.Year.ToString & Datum.Month.ToString.PadLeft(2, "0"c) & Datum.Day.ToString.PadLeft(2, "0"c) & "'"
            Return sResult
        Catch
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Adds the time as HH:mm:ss on the 24-hour clock, for example 5 March 2024 14:07:03 gives
    ''' '20240305 14:07:03'; fractions of a second are dropped.
    ''' </summary>
    Public Shared Function SQLDateTime(ByVal Datum As Date) As String
        Try
            Dim sResult As String = ""
            sResult = "'" & Datum.Year.ToString & Datum.Month.ToString.PadLeft(2, "0"c) & Datum.Day.ToString.PadLeft(2, "0"c) & " " & Datum.Hour.ToString.PadLeft(2, "0"c) & ":" & Datum.Minute.ToString.PadLeft(2, "0"c) & ":" & Datum.Second.ToString.PadLeft(2, "0"c) & "'"
            Return sResult
        Catch
            Return ""
        End Try
    End Function
End Class
