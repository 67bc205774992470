''' <summary>
''' Der Paket-Editor. Hier steht vorerst nur, was PackagesControl von ihm braucht.
''' </summary>
Public Class frmPackageEditor
    Inherits DevExpress.XtraEditors.XtraForm

    Public Shared Function EditPackage(ByVal Paket As UPSShippingTool.Package) As Boolean
        Return False
    End Function
End Class
