' Text editor that rewrites German umlauts and ß as typed. Each such key press is swallowed and
' replaced by two uppercase letters. Every text change is also run through MakeTextValid, and the
' corrected text is pushed to an EditValue binding.
Option Explicit On

Public Class UPSTextEdit
    Inherits DevExpress.XtraEditors.TextEdit

    Public Sub New()
        MyBase.New()
        'UPSTextEdit handles german special characters by replacing them with ASCII sequences
    End Sub

    Protected Overloads Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Marks the original key handled so the base editor never sees it, then feeds two
        ' replacement keys. For example, ä or Ä inserts AE and ß inserts SS; the output is
        ' uppercase whatever the case of the typed letter.
        Select Case e.KeyChar
            Case "ß"c
                e.Handled = True
                SendKey("", New System.Windows.Forms.KeyPressEventArgs("S"c))
                SendKey("", New System.Windows.Forms.KeyPressEventArgs("S"c))
            Case "Ä"c, "ä"c
                e.Handled = True
                SendKey("", New System.Windows.Forms.KeyPressEventArgs("A"c))
                SendKey("", New System.Windows.Forms.KeyPressEventArgs("E"c))
            Case "Ö"c, "ö"c
                e.Handled = True
                SendKey("", New System.Windows.Forms.KeyPressEventArgs("O"c))
                SendKey("", New System.Windows.Forms.KeyPressEventArgs("E"c))
            Case "Ü"c, "ü"c
                e.Handled = True
                SendKey("", New System.Windows.Forms.KeyPressEventArgs("U"c))
                SendKey("", New System.Windows.Forms.KeyPressEventArgs("E"c))
            Case Else
                ' All other characters take the normal base handling.
                MyBase.OnKeyPress(e)
        End Select
    End Sub

    Protected Overrides Sub OnTextChanged(ByVal e As System.EventArgs)
        Dim validText As String = MakeTextValid(Me.Text)

        If Not (Me.Text = validText) Then
            ' Assigning Text raises this method again with the corrected text.
            Me.Text = validText
            Dim editBinding As Binding = Me.DataBindings.Item("EditValue")
            If editBinding IsNot Nothing Then
                ' Writes the corrected text to the bound data source at once, so the source does
                ' not keep the unconverted value.
                editBinding.WriteValue()
            End If
        End If

        MyBase.OnTextChanged(e)
    End Sub
End Class
