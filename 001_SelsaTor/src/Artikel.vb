''' <summary>
''' Shows the article selection dialog modally, then returns True only if the passed list holds rows
''' afterwards; any exception, including a null list, returns False.
''' </summary>
Public Class Artikel
  Public Shared Function ArtikelAuswahl(ByVal sUserID As Integer, Multiselect As Boolean, ByRef dr As List(Of DataRow)) As Boolean
    Try
      Dim sAuswahl As New frmArtikelauswahl(sUserID, Multiselect, dr)
      sAuswahl.ShowDialog()
      If dr.Count > 0 Then
        sAuswahl = Nothing
        ArtikelAuswahl = True
        Exit Function
      End If
      sAuswahl = Nothing
      ArtikelAuswahl = False
    Catch ex As Exception
      ArtikelAuswahl = False
    End Try
  End Function

End Class
