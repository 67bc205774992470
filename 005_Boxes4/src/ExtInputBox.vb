' A modal input dialog: ShowMe fills the message, caption, header, icon and default text, then
' blocks in ShowDialog until the user closes the form. The OK and Cancel handlers write the shared
' Result field before closing, and ShowMe returns that field afterwards. LookAndFeel sets the skin
' through DefaultLookAndFeel1 and reports with True or False whether that worked.
Imports DevExpress.XtraEditors

Public Class ExtInputBox
    'String Variable zur Übergabe des Rückgabewerts:
    Public Result As String = Nothing

    'Enumeration für das Aussehen:
    Public Enum SkinName
        Caramel
        Money_Twins
        Lilian
        The_Asphalt_World
        iMaginary
    End Enum

    'Enumeration für Icons:
    Public Enum IconTypes
        KeinIcon = 0
        Info
        Wecker
        Buch
        Bücher
        Kiste
        Softwarepaket
        Kalender
        Personen
        Uhr
        Puzzle
        Formulare
        Datenbank
        Diskette
        Papierkorb
        Zahnräder
        Sanduhr
        Schloss
        Schlüssel
        Brief
        Drucker
        Diskettenname
        Scanner
        ServerClient
        Stopschild
        Warnung
        Hilfe
        Fehler
        Weltkugel
        Lupe
        Zertifikat
        Zwischenablage
        Konsole
        Zauberstab
        Geld
    End Enum

    ''' <summary>
    ''' Only the Skin style uses the enum name, with underscores turned into spaces, e.g.
    ''' Money_Twins becomes "Money Twins" and The_Asphalt_World becomes "The Asphalt World".
    ''' </summary>
    Public Function LookAndFeel(Optional ByVal Style As DevExpress.LookAndFeel.LookAndFeelStyle = DevExpress.LookAndFeel.LookAndFeelStyle.Skin, Optional ByVal Skin As SkinName = SkinName.Money_Twins) As Boolean
        Try
            DefaultLookAndFeel1.LookAndFeel.Style = Style
            If Style = DevExpress.LookAndFeel.LookAndFeelStyle.Skin Then DefaultLookAndFeel1.LookAndFeel.SkinName = Replace(Skin.ToString, "_", " ")

            Return True
        Catch ex As Exception
            ' On any failure the style falls back to the "Stardust" skin, and the caller learns of
            ' the failure only through the False result.
            DefaultLookAndFeel1.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Skin
            DefaultLookAndFeel1.LookAndFeel.SkinName = "Stardust"

            Return False
        End Try
    End Function

    Public Function ShowMe(ByVal Text As String, Optional ByVal Caption As String = Nothing, Optional ByVal DefaultInput As String = Nothing, Optional ByVal HeaderText As String = Nothing, Optional ByVal Icon As IconTypes = IconTypes.KeinIcon, Optional ByVal TextPosition As System.Drawing.ContentAlignment = ContentAlignment.MiddleCenter, Optional ByVal AllowEnter As Boolean = False) As String
        Try
            ' Result is reset first, so closing the form without either button returns Nothing
            ' rather than a value left over from an earlier call.
            Result = Nothing
            Message.Text = Text
            Message.TextAlign = TextPosition
            If Caption Is Nothing Then Me.Text = "InputBox" Else Me.Text = Caption
            If HeaderText Is Nothing Then Panel.Text = "" Else Panel.Text = HeaderText
            If DefaultInput Is Nothing Then Input.Text = "" Else Input.Text = DefaultInput
            Input.Properties.AcceptsReturn = AllowEnter
            Select Case Icon
                Case IconTypes.KeinIcon
                    Picture.Image = Nothing
                Case Else
                    ' IconTypes counts from KeinIcon = 0, so the image index is the value minus
                    ' one, e.g. Info (1) uses image 0 and Geld (34) uses image 33.
                    Picture.Image = IconCollection.Images(Icon - 1)
            End Select


            StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Me.ShowDialog()


            Return Result
        Catch ex As Exception
            'Beim Anzeigen der Box hat ein Fehler stattgefunden. Nichts bzw. Nothing zurückgeben.
            Return Nothing
        End Try
    End Function

    Private Sub Input_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Input.GotFocus
        Try
            ' Selecting all the text lets typing replace the default input; the Activated handler
            ' does the same when the form gains focus.
            Input.SelectAll()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ExtInputBox_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Try
            Input.SelectAll()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' OK returns the text even when it is empty, which the caller can tell apart from Cancel's
        ' Nothing.
        Result = Input.Text

        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Result = Nothing

        Me.Close()
    End Sub

End Class
