Public Class Adressen

    ''' <summary>
    ''' Eine in frmAdresssuche gewählte Adresse (Mehrfachauswahl): die Felder der Adressenliste.
    ''' </summary>
    Public Class Adresse
        Public Kunden_Nr As String
        Public Name1 As String
        Public Straße1 As String
        Public PLZ1 As String
        Public Ort1 As String
        Public Land1 As String
        Public ZentraleEMail As String
        Public ZentraleTelefon As String
        Public ZentraleFax As String
    End Class

End Class
