Imports Universal4.Database
Imports System.Data.OleDb

''' <summary>
''' Anwendungssperre: Solange das Programm läuft, steht der angemeldete Mitarbeiter mit Programm und
''' Rechner in der Tabelle Anwendungssperre. Eingetragen wird nach Anmeldung und Tabellenprüfung
''' (DatabaseConnection.Connect mit CheckLock), ausgetragen beim Programmende vom ApplicationHandler.
''' </summary>
Public Class License
    ''' <summary>
    ''' Sperre auf der Standardverbindung.
    ''' </summary>
    Public Shared Function ApplicationLock(ByVal User As UserLogin.StructureUserLogin) As Boolean
        Return ApplicationLock(DB, User)
    End Function

    ''' <summary>
    ''' Ein Eintrag desselben Mitarbeiters, Programms und Rechners (z.B. nach einem Absturz) wird ersetzt.
    ''' </summary>
    ''' <returns>False, wenn die Sperre nicht in die Datenbank geschrieben werden kann.</returns>
    Public Shared Function ApplicationLock(ByRef DBConnection As IDbConnection, ByVal User As UserLogin.StructureUserLogin) As Boolean
        Return ApplicationUnlock(DBConnection, User) AndAlso DBExecute(DBConnection, "INSERT INTO [Anwendungssperre] ([MitarbeiterID], [Programm], [Rechner]) VALUES (?, ?, ?)", Sperrparameter(User))
    End Function

    Friend Shared Function ApplicationUnlock(ByVal DBConnection As IDbConnection, ByVal User As UserLogin.StructureUserLogin) As Boolean
        Return DBExecute(DBConnection, "DELETE FROM [Anwendungssperre] WHERE [MitarbeiterID] = ? AND [Programm] = ? AND [Rechner] = ?", Sperrparameter(User))
    End Function

    Private Shared Function Sperrparameter(ByVal User As UserLogin.StructureUserLogin) As ArrayList
        Dim myList As New ArrayList
        DBSParameterAdd(myList, User.ID, "MitarbeiterID", OleDbType.Integer, 0, False)
        DBSParameterAdd(myList, Application.ProductName, "Programm", OleDbType.VarChar, 100, False)
        DBSParameterAdd(myList, Environment.MachineName, "Rechner", OleDbType.VarChar, 100, False)
        Return myList
    End Function
End Class

''' <summary>
''' Hält die Anwendungssperre des Mitarbeiters bis zum Programmende und hebt sie dann auf.
''' </summary>
Public Class ApplicationHandler
    Private pDB As IDbConnection
    Private pUser As UserLogin.StructureUserLogin

    Public Sub New(ByRef DBConnection As IDbConnection, ByVal User As UserLogin.StructureUserLogin)
        pDB = DBConnection
        pUser = User
        AddHandler Application.ApplicationExit, AddressOf Programmende
    End Sub

    Private Sub Programmende(ByVal sender As Object, ByVal e As EventArgs)
        RemoveHandler Application.ApplicationExit, AddressOf Programmende
        License.ApplicationUnlock(pDB, pUser)
    End Sub
End Class
