' Shows a dialog that lists the outgoing CRM mail accounts of one employee and lets the user pick
' one for sending. The constructor sets the captions and loads the accounts straight away, so the
' list is filled before the form is shown. Clicking Übernehmen stores the chosen account ID in a
' public field and closes with OK. Cancel closes without changing that field.
Imports ValdaTro.ExecuteSelect
Imports Universal4.Database

Public Class frmEmailAccountAuswahl
    ''' <summary>
    ''' Stays -1 unless Übernehmen is clicked, so callers should check for DialogResult OK before
    ''' using it.
    ''' </summary>
    Public _ChoosenOutgoingAccountID As Integer = -1
    Dim UserId As Integer = -1
    Public Sub New(ByVal _MitarbeiterID As Integer, Optional ByVal FormText As String = "E-Mail Account Auswahl", Optional ByVal Labeltext As String = "Bitte wählen Sie einen CRM E-Mail Account für den Versand aus der Liste aus")
        MyBase.New()
        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()


        Me.Text = FormText

        Mainlabel.Text = Labeltext
        UserId = _MitarbeiterID

        LoadData()
    End Sub


    Private Sub LoadData()
        Dim ErrText As String = String.Empty
        Dim dt As DataTable
        dt = New DataTable
        ' Keeps rows whose Geloescht is NULL or anything other than 1.
        ExecuteSelect(dt, "SELECT Ausgangbenutzername,AusgangsaccountID FROM CRM_Email_Ausgangsserver WHERE MitarbeiterID = " & UserId & " AND (Geloescht <> 1 OR Geloescht IS NULL)", True)
        If dt.Rows.Count > 0 Then
            Dim db As DevExpress.XtraEditors.Controls.ImageComboBoxItem
            For idx As Integer = 0 To dt.Rows.Count - 1
                db = New DevExpress.XtraEditors.Controls.ImageComboBoxItem
                db.Description = NINS(dt.Rows(idx).Item("Ausgangbenutzername"), "", "")
                db.Value = NINI(dt.Rows(idx).Item("AusgangsaccountID"), 0, 0)
                ImageComboBoxEditEmailAdresse.Properties.Items.Add(db)
            Next

            ' Preselecting the first entry means EditValue already holds an account ID even if the
            ' user changes nothing.
            ImageComboBoxEditEmailAdresse.SelectedIndex = 0
        Else
            ' With no accounts, only the cancel button stays usable.
            btnÜbernehmen.Visible = False
            Mainlabel.Visible = False
            ImageComboBoxEditEmailAdresse.Visible = False
            DevExpress.XtraEditors.XtraMessageBox.Show("Sie haben keinen gültigen Mailaccount im CRM angelegt")
        End If

    End Sub

    Private Sub btnÜbernehmen_Click(sender As System.Object, e As System.EventArgs) Handles btnÜbernehmen.Click
        ' EditValue is the Value of the chosen item, which is the AusgangsaccountID set while
        ' loading.
        _ChoosenOutgoingAccountID = NINI(ImageComboBoxEditEmailAdresse.EditValue, 0, 0)
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnAbbrechen_Click(sender As System.Object, e As System.EventArgs) Handles btnAbbrechen.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
