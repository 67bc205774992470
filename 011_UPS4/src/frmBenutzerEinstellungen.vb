''' <summary>
''' Die Einstellungen des angemeldeten Benutzers: die Vorgaben seiner E-Mail-Benachrichtigung (UPS_Benutzer).
''' Speichern legt seine Zeile beim ersten Mal an und ändert sie danach.
''' </summary>
Public Class frmBenutzerEinstellungen
    Private _einstellungen As EmailNotificationSettings = GetEmailNotificationSettings()

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        ' Ein neuer Benutzer beginnt mit der Adresse aus der WWS (Quelle 0), wie sie das Laden einer Zeile ergibt
        If _einstellungen.EmailAddress Is Nothing Then _einstellungen.EmailAddress = Benutzer.eMail
        EmailNotificationSettingsControl1.Source = _einstellungen

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            con.ExecCmd(_einstellungen.CreateSaveCommand(con))
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            Call Universal4.FileIO.WriteErrorLog(ex)
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
