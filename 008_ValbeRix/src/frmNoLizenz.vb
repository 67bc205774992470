''' <summary>
''' Meldung beim Modulstart ohne gültige Lizenz: sagt, warum, und bietet an, was die Lizenzierung dafür hat.
''' OK heißt: Anmeldung noch einmal versuchen.
''' </summary>
Friend Class frmNoLizenz

    Public Enum eModus
        OhneLizenz
        MaximaleUserÜberschritten
        TestzeitraumAbgelaufen
    End Enum

    Private MitarbeiterID As Integer
    Private Programm As Lizenz.ProgrammType

    Public Sub New(ByVal sMitarbeiterID As Integer, ByVal sProgramm As Lizenz.ProgrammType, ByVal Modus As eModus)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        MitarbeiterID = sMitarbeiterID
        Programm = sProgramm
        Dim Modul As String = Lizenz.LizenzFunctions.GetProgrammNameWithPID(Programm)
        Select Case Modus
            Case eModus.OhneLizenz
                lblMeldung.Text = "Für das Modul '" & Modul & "' ist keine gültige Lizenz vorhanden." & vbNewLine & vbNewLine & "Bitte lesen Sie die Lizenzdatei ein."
            Case eModus.MaximaleUserÜberschritten
                lblMeldung.Text = "Die maximale Anzahl an Benutzern für das Modul '" & Modul & "' ist erreicht." & vbNewLine & vbNewLine & "Geben Sie einen angemeldeten Mitarbeiter frei" & vbNewLine & "oder lesen Sie eine Lizenzdatei mit weiteren Benutzern ein."
            Case eModus.TestzeitraumAbgelaufen
                lblMeldung.Text = "Der Testzeitraum für das Modul '" & Modul & "' ist abgelaufen." & vbNewLine & vbNewLine & "Bitte lesen Sie die Lizenzdatei ein."
        End Select
        btnFreigeben.Visible = (Modus = eModus.MaximaleUserÜberschritten)
    End Sub

    Private Sub btnLizenzdatei_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLizenzdatei.Click
        If Lizenz.ImportLizenzFile(Programm) = Lizenz.LizResult.ModulWurdeLizenziert Then
            DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub btnFreigeben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFreigeben.Click
        Lizenz.ShowLoggedInUsers(MitarbeiterID, Programm)
        DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
End Class
