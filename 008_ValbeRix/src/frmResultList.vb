' Shows the DataTable passed to the constructor in the g_LizResult grid; errors are logged rather
' than rethrown, and the button just closes.
Imports DevExpress.XtraEditors
Imports Universal4
Imports EvdeLix

Friend Class frmResultList
    Public Sub New(ByVal dt As DataTable)
        Try
            InitializeComponent()
            g_LizResult.DataSource = dt
        Catch ex As Exception
            Universal4.FileIO.WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
        End Try
    End Sub
    Private Sub btnÜbernehmen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnÜbernehmen.Click
        ' Only closes the form; no selection is passed back to the caller.
        Me.Close()
    End Sub
End Class
