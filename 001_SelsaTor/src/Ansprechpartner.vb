''' <summary>
''' Opens the contact selection dialog modally, passing the user ID, the multiselect flag, the
''' optional customer number and the row list `dr`. It returns True only if `dr` holds rows once the
''' dialog closes, and False if `dr` is empty or any exception is thrown, including when `dr` is
''' Nothing.
''' </summary>
Public Class Ansprechpartner

    Public Shared Function AnsprechpartnerAuswahl(ByVal sUserID As Integer, ByVal Multiselect As Boolean, ByRef dr As System.Collections.Generic.List(Of System.Data.DataRow), Optional ByVal Kundennummer As String = "") As Boolean
        Dim AnsprechpartnerForm As frmAnsprechpartnerAuswahl

        Try
            AnsprechpartnerForm = New frmAnsprechpartnerAuswahl(sUserID, Multiselect, dr, Kundennummer)

            AnsprechpartnerForm.ShowDialog()

            If dr.Count > 0 Then AnsprechpartnerForm = Nothing : Return True Else AnsprechpartnerForm = Nothing : Return False

        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
