Imports DevExpress.XtraEditors

''' <summary>
''' Aufbau der Dialoge dieses Teils: untereinander Zeilen aus Beschriftung und Eingabefeld, darunter OK
''' und Abbrechen. Die Beschriftungen kommen aus der Ressource _Translation.
''' </summary>
Friend Class Eingabedialog
    Inherits XtraForm

    Protected btnOK As New SimpleButton With {.Text = My.Resources._Translation.OK}
    Protected btnAbbrechen As New SimpleButton With {.Text = My.Resources._Translation.Cancel, .DialogResult = DialogResult.Cancel}
    Private pOben As Integer = 12

    ''' <summary>
    ''' Hängt eine Zeile an; die Beschriftung wird zurückgegeben (z.B. zum Ausblenden der Zeile).
    ''' </summary>
    Protected Function Zeile(ByVal Beschriftung As String, ByVal Feld As Control, Optional ByVal Höhe As Integer = 20) As LabelControl
        Dim lbl As New LabelControl With {.Text = Beschriftung, .Location = New Point(12, pOben + 3)}
        Feld.SetBounds(150, pOben, 220, Höhe)
        Controls.AddRange(New Control() {lbl, Feld})
        pOben += Höhe + 6
        Return lbl
    End Function

    ''' <summary>
    ''' Setzt die Knöpfe unter die letzte Zeile und macht das Fenster zum festen Dialog.
    ''' </summary>
    Protected Sub Knöpfe()
        btnOK.SetBounds(214, pOben + 10, 75, 23)
        btnAbbrechen.SetBounds(295, pOben + 10, 75, 23)
        Controls.AddRange(New Control() {btnOK, btnAbbrechen})
        AcceptButton = btnOK
        CancelButton = btnAbbrechen
        ClientSize = New Size(384, pOben + 45)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
