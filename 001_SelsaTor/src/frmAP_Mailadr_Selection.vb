''' <summary>
''' Shows a contact's business and private mail addresses and lets the user take one. The current
''' text of the chosen box goes to _ChoosenMailAdress with result OK.
''' </summary>
Public Class frmAP_Mailadr_Selection

    ''' <summary>
    ''' Stays empty when the dialog closes without a choice, because only the two buttons set it.
    ''' </summary>
    Public _ChoosenMailAdress As String = ""
    Public Sub New(APName As String, Business_Mail_Adress As String, Privat_Mail_Adress As String)
        InitializeComponent()
        LabelControl1.Text = "E-Mail Adressen von " & APName
        TE_Business_Adr.Text = Business_Mail_Adress
        TE_Privat_Adr.Text = Privat_Mail_Adress
    End Sub

    Private Sub SB_Chose_Busi_Adr_Click(sender As Object, e As EventArgs) Handles SB_Chose_Busi_Adr.Click
        _ChoosenMailAdress = TE_Business_Adr.Text
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub SB_Chose_Priv_Adr_Click(sender As Object, e As EventArgs) Handles SB_Chose_Priv_Adr.Click
        _ChoosenMailAdress = TE_Privat_Adr.Text
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
