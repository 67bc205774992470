' Runs the login dialog for an already connected database and returns who logged in and for which
' company, or a default value on failure.
Imports Universal4.FileIO
Imports Universal4.Database
Imports System.Net.Mail
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid

Public Class UserLogin
    Structure StructureUserLogin
        Dim DialogResult As DialogResult
        Dim Name As String
        Dim ID As Integer
        Dim Firm As String
        Dim FirmID As String
    End Structure

    ''' <summary>
    ''' DBConnection is passed ByRef to the form's Show, and IsFibuDB and Caption go to it
    ''' unchanged; an exception yields a default structure.
    ''' </summary>
    Public Shared Function Show(ByRef DBConnection As IDbConnection, IsFibuDB As Boolean, Optional Caption As String = Nothing) As StructureUserLogin
        Try
            Dim form As New UserLoginFrom
            Dim myStruct = form.Show(DBConnection, IsFibuDB, Caption)
            form.Close()
            form = Nothing
            Return myStruct
        Catch ex As Exception : End Try
    End Function
End Class
