''' <summary>
''' Das Sendungsfenster. Hier steht vorerst nur, was modMain und frmMain von ihm brauchen.
''' </summary>
Public Class frmShipment
    Inherits DevExpress.XtraEditors.XtraForm

    Public Sub New(ByVal Neu As Boolean)
        Me.Text = My.Resources.frmShipmentTranslation.frmShipment_Text
    End Sub
End Class
