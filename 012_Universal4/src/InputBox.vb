''' <summary>
''' Modale Eingabebox: Text mit Symbol, ein Eingabefeld, OK und Abbrechen.
''' </summary>
Public Class InputBox

    ''' <summary>
    ''' Symbol neben dem Text.
    ''' </summary>
    Public Enum InputBoxIcon
        Keines = 0
        Asterisk
    End Enum

    ''' <summary>
    ''' Farbe des Textes.
    ''' </summary>
    Public Enum Colors
        Black
    End Enum

    ''' <summary>
    ''' Zeigt die Eingabebox und wartet auf OK oder Abbrechen.
    ''' </summary>
    ''' <param name="Text">Der Text über dem Eingabefeld.</param>
    ''' <param name="Caption">Der Fenstertitel.</param>
    ''' <param name="DefaultInput">Die Vorgabe im Eingabefeld.</param>
    ''' <param name="Icon">Das Symbol neben dem Text.</param>
    ''' <param name="TextPosition">Die Ausrichtung des Textes.</param>
    ''' <param name="Schrift">Die Schrift des Textes, oder Nothing.</param>
    ''' <param name="Textfarbe">Die Farbe des Textes.</param>
    ''' <param name="Bild">Ein eigenes Bild statt des Symbols, oder Nothing.</param>
    ''' <param name="Besitzer">Das Fenster, über dem die Box steht, oder Nothing.</param>
    ''' <param name="Rahmen">Der Rahmenstil des Eingabefelds (wird nicht ausgewertet).</param>
    ''' <param name="Breite">Breite der Box.</param>
    ''' <param name="Höhe">Höhe der Box.</param>
    ''' <param name="MaxLänge">Höchstlänge der Eingabe, 0 = beliebig.</param>
    ''' <param name="Kennwortzeichen">Zeichen, das statt der Eingabe erscheint, ChrW(0) = keines.</param>
    ''' <returns>Die Eingabe, oder "" nach Abbrechen.</returns>
    Public Shared Function Show(ByVal Text As String, ByVal Caption As String, ByVal DefaultInput As String, ByVal Icon As InputBoxIcon, ByVal TextPosition As ContentAlignment, ByVal Schrift As Font, ByVal Textfarbe As Colors, ByVal Bild As Image, ByVal Besitzer As IWin32Window, ByVal Rahmen As Object, ByVal Breite As Integer, ByVal Höhe As Integer, ByVal MaxLänge As Integer, ByVal Kennwortzeichen As Char) As String
        Try
            Using Box As New Form, lblText As New Label, picIcon As New PictureBox, teEingabe As New TextBox, panelKnöpfe As New FlowLayoutPanel, btnOK As New Button, btnAbbrechen As New Button
                Box.Text = Caption
                Box.Size = New Size(Breite, Höhe)
                Box.FormBorderStyle = FormBorderStyle.FixedDialog
                Box.StartPosition = FormStartPosition.CenterScreen
                Box.MinimizeBox = False
                Box.MaximizeBox = False
                Box.ShowInTaskbar = False
                Box.Padding = New Padding(8)

                lblText.Text = Text
                lblText.TextAlign = TextPosition
                lblText.ForeColor = Color.FromName(Textfarbe.ToString)
                If Schrift IsNot Nothing Then lblText.Font = Schrift
                lblText.Dock = DockStyle.Fill

                picIcon.Image = If(Bild, If(Icon = InputBoxIcon.Asterisk, SystemIcons.Asterisk.ToBitmap, Nothing))
                picIcon.SizeMode = PictureBoxSizeMode.CenterImage
                picIcon.Width = 48
                picIcon.Dock = DockStyle.Left
                picIcon.Visible = picIcon.Image IsNot Nothing

                teEingabe.Text = DefaultInput
                If MaxLänge > 0 Then teEingabe.MaxLength = MaxLänge
                teEingabe.PasswordChar = Kennwortzeichen
                teEingabe.Dock = DockStyle.Bottom

                btnOK.Text = "OK"
                btnOK.DialogResult = DialogResult.OK
                btnAbbrechen.Text = "Abbrechen"
                btnAbbrechen.DialogResult = DialogResult.Cancel
                panelKnöpfe.FlowDirection = FlowDirection.RightToLeft
                panelKnöpfe.Height = 36
                panelKnöpfe.Dock = DockStyle.Bottom
                panelKnöpfe.Controls.Add(btnAbbrechen)
                panelKnöpfe.Controls.Add(btnOK)

                ' Angedockt wird von hinten nach vorn: Knöpfe ganz unten, darüber die Eingabe, links das Symbol
                Box.Controls.Add(lblText)
                Box.Controls.Add(picIcon)
                Box.Controls.Add(teEingabe)
                Box.Controls.Add(panelKnöpfe)
                Box.AcceptButton = btnOK
                Box.CancelButton = btnAbbrechen
                Box.ActiveControl = teEingabe

                If Box.ShowDialog(Besitzer) = DialogResult.OK Then Return teEingabe.Text
            End Using
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, True)
        End Try
        Return ""
    End Function

End Class
