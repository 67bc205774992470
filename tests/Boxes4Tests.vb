Imports Boxes4
Imports Xunit

''' <summary>
''' Erweiterte Meldungs- und Eingabebox (005_Boxes4): modal angezeigt und aus dem Test bedient.
''' </summary>
Public Class Boxes4Tests

    Private Shared Sub Klicken(f As Form, knopf As String)
        DirectCast(f.Controls.Find(knopf, True)(0), Button).PerformClick()
    End Sub

    <Fact>
    Public Sub ExtMessageBox_gibt_das_Ergebnis_des_gedrückten_Knopfs()
        ' Ja/Nein/Abbrechen füllt alle drei Knöpfe: links Ja, Mitte Nein, rechts Abbrechen.
        ' Geld ist das letzte der 34 Symbole; fehlt es, gibt ShowMe None.
        BeiDialog(Of ExtMessageBox)(Sub(f) Klicken(f, "btnLeft"))
        Assert.Equal(DialogResult.Yes, New ExtMessageBox().ShowMe("Speichern?", "Frage", ExtMessageBox.Buttons.YesNoCancel, "Kopf", ExtMessageBox.IconTypes.Geld))

        ' Zwei Knöpfe stehen in der Mitte und rechts.
        BeiDialog(Of ExtMessageBox)(Sub(f) Klicken(f, "btnRight"))
        Assert.Equal(DialogResult.Cancel, New ExtMessageBox().ShowMe("Weiter?", Buttons:=ExtMessageBox.Buttons.OKCancel))
    End Sub

    <Fact>
    Public Sub ExtInputBox_gibt_den_Text_oder_Nothing_bei_Abbruch()
        BeiDialog(Of ExtInputBox)(Sub(f)
                                      f.Controls.Find("Input", True)(0).Text = "Neues Layout"
                                      Klicken(f, "btnOk")
                                  End Sub)
        Assert.Equal("Neues Layout", New ExtInputBox().ShowMe("Name?", "Layout", "Standard", Icon:=ExtInputBox.IconTypes.Info))

        BeiDialog(Of ExtInputBox)(Sub(f) Klicken(f, "btnCancel"))
        Assert.Null(New ExtInputBox().ShowMe("Name?", DefaultInput:="Standard"))
    End Sub

End Class
