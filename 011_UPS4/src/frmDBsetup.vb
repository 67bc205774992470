Imports Obvoza.Data

''' <summary>
''' Verbindung "Default" der .config einstellen: speichert sie, verbindet damit und setzt con. Scheitert die
''' Verbindung, zeigt der Dialog den Fehler und bleibt offen.
''' </summary>
Public Class frmDBsetup

    ''' <summary>
    ''' True beim Programmstart (modMain), False aus dem Menü.
    ''' </summary>
    Public Property Start As Boolean

    Private Sub frmDBsetup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ConnectionSettings1.LoadSettings("Default")
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Try
            ConnectionSettings1.SaveSettings("Default")
            con = DataProvider.GetFromConfiguration("Default")
            If con IsNot Nothing Then Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            Call Universal4.FileIO.WriteErrorLog(ex)
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
