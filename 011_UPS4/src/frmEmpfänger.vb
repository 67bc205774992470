''' <summary>
''' Die Empfängersuche. Hier steht vorerst nur, was AddressConsigneeControl von ihr braucht.
''' </summary>
Public Class frmEmpfänger
    Inherits DevExpress.XtraEditors.XtraForm

    Public Shared Function SelectPostalAddress(ByVal Verbindung As Obvoza.Data.DataProvider) As PostalAddress
        Return Nothing
    End Function
End Class
