''' <summary>
''' Opens the employee selection dialog modally with the caller's list dr, then reports True only if
''' dr holds at least one row afterwards; any exception returns False.
''' </summary>
Public Class Mitarbeiter


    Shared Function MitarbeiterAuswahl(ByVal sUserID As Integer, ByVal Multiselect As Boolean, ByRef dr As System.Collections.Generic.List(Of DataRow), Optional ByVal OnlyTheseIDs As List(Of Integer) = Nothing) As Boolean
        Try
            Dim frm As New frmMitarbeiterauswahl(sUserID, Multiselect, dr, OnlyTheseIDs)
            frm.ShowDialog()


            ' The answer depends only on dr's contents after the dialog closes, not on its
            ' DialogResult.
            If dr.Count > 0 Then
                frm = Nothing
                Return True
            Else
                frm = Nothing
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
