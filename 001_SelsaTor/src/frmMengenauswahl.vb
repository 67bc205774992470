''' <summary>
''' Quantity dialog whose spin edit is set up for decimal or whole values with the given step size.
''' On accept it converts the edit value to Double, stores it in `_Menge`, sets DialogResult to OK
''' and closes, so `_Menge` is set only when the dialog returns OK.
''' </summary>
Public Class frmMengenauswahl
    Public _Menge As Double

    Public Sub New(Optional ByVal IsFloatValue As Boolean = False, Optional ByVal Increment As Decimal = 1)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        SE_Menge.Properties.IsFloatValue = IsFloatValue
        SE_Menge.Properties.Increment = Increment

    End Sub

    Private Sub btnÜbernehmen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnÜbernehmen.Click
        Me._Menge = CDbl(SE_Menge.EditValue)
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
