' Main MDI window of the shipping module. The constructor sets every caption from the resource
' files. The File menu opens shipment windows as maximized MDI children, and opens the database,
' program and user settings as modal dialogs owned by this window. Closing the window, by menu or
' otherwise, ends with the license logout in FormClosed.
Imports ValbeRix

''' <summary>
''' Das Hauptfenster (MDI): neue Sendung, Einstellungen, Fensterliste, Beenden.
''' </summary>
Public Class frmMain

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        LoadText()

    End Sub

    ''' <summary>
    ''' Runs from the constructor after InitializeComponent, because the menu items must exist
    ''' first; the shipment item borrows the shipment window's own title resource so menu and window
    ''' read alike.
    ''' </summary>
    Protected Sub LoadText()
        Me.Text = My.Resources.frmMainTranslation.frmMain_Text
        Me.mnuFile.Text = My.Resources.frmMainTranslation.mnuFile_Caption
        Me.mnuFileShipment.Text = My.Resources.frmShipmentTranslation.frmShipment_Text
        Me.mnuFileSettings.Text = My.Resources.frmMainTranslation.mnuFileSettings_Caption
        Me.mnuFileSettingsDatabase.Text = My.Resources.frmMainTranslation.mnuFileSettingsDatabase_Caption
        Me.mnuFileSettingsProgram.Text = My.Resources.frmMainTranslation.mnuFileSettingsProgram_Caption
        Me.mnuFileSettingsUser.Text = My.Resources.frmMainTranslation.mnuFileSettingsUser_Caption
        Me.mnuFileClose.Text = My.Resources.frmMainTranslation.mnuFileClose_Caption
        Me.mnuWindow.Text = My.Resources.frmMainTranslation.mnuWindow_Caption
    End Sub

    Private Sub mnuFileShipment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileShipment.Click
        ' A new shipment window is created on every click, so several can be open at once; Show
        ' returns immediately and the child lives on inside this MDI parent.
        With New frmShipment(False)
            .MdiParent = Me
            .WindowState = FormWindowState.Maximized
            .Show()
        End With
    End Sub

    Private Sub mnuFileSettingsDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileSettingsDatabase.Click
        With New frmDBsetup
            .StartPosition = FormStartPosition.CenterParent
            .Start = False
            .ShowDialog(Me)
        End With
    End Sub

    Private Sub mnuFileSettingsProgram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileSettingsProgram.Click
        Call New frmProgrammEinstellungen().ShowDialog(Me)
    End Sub

    Private Sub mnuFileSettingsUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileSettingsUser.Click
        Call New frmBenutzerEinstellungen().ShowDialog(Me)
    End Sub

    Private Sub mnuFileClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileClose.Click
        ' Close raises FormClosed, where the license logout runs.
        Me.Close()
    End Sub

    Private Sub frmMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Den Platz im Modul freigeben, den die Lizenzprüfung beim Start belegt hat
        Lizenz.User_Abmelden(Benutzer.ID, Lizenz.ProgrammType.UPSModul)
    End Sub
End Class
