' A DevExpress-styled replacement for the standard message box, with German button labels, up to
' three buttons, an optional header line and an optional icon from an image list. A caller may
' call LookAndFeel first to pick the skin, then calls ShowMe, which fills the message, caption,
' header and icon and hands the button choice to ButtonSet. ButtonSet lays out the three fixed
' button slots and records in Result which DialogResult each slot stands for. The click handlers
' copy that value into DialogResult and close the form, so ShowMe returns whatever the pressed
' slot was mapped to.
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils

Partial Public Class ExtMessageBox
    Inherits System.Windows.Forms.Form


#Region " Variablen "

#Region " Private Enums "
    ''' <summary>
    ''' Button combinations accepted by ShowMe; each one is handled by its own branch in ButtonSet.
    ''' </summary>
    Public Enum Buttons
        AbortRetryIgnore
        OK
        OKCancel
        RetryCancel
        YesNo
        YesNoCancel
    End Enum

    ''' <summary>
    ''' Which button becomes the Enter default; Standardvorgabe, or any name the chosen combination
    ''' does not contain, falls through to that combination's Case Else default.
    ''' </summary>
    Public Enum ButtonNames
        Ja
        Nein
        Ok
        Abbrechen
        Wiederholen
        Ignorieren
        Standardvorgabe
    End Enum

    ''' <summary>
    ''' KeinIcon is 0 and means no picture; every other value is one above its index in
    ''' IconCollection, so the order here must match the order of images in that list.
    ''' </summary>
    Public Enum IconTypes
        KeinIcon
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
    ''' Names of DevExpress skins; LookAndFeel turns each underscore into a space, so a member must
    ''' match its skin name with spaces replaced by underscores.
    ''' </summary>
    Public Enum SkinName
        Caramel
        Money_Twins
        Lilian
        The_Asphalt_World
        iMaginary
    End Enum

#End Region

#Region " Dim Objects "
    ''' <summary>
    ''' Shared between ButtonSet, which fills it, and the three click handlers, which read it. Every
    ''' ButtonSet branch assigns all three slots, so a value from an earlier call does not carry
    ''' over.
    ''' </summary>
    Dim Result As ResultTypes
    ''' <summary>
    ''' One DialogResult per physical button position; slots whose button is hidden hold None.
    ''' </summary>
    Private Structure ResultTypes
        Dim Left As Windows.Forms.DialogResult
        Dim Middle As Windows.Forms.DialogResult
        Dim Right As Windows.Forms.DialogResult
    End Structure

#End Region

#End Region

#Region "Auto generated Code "
    Public Sub New()
        MyBase.New()
        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        'Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    End Sub

#End Region

#Region " Methods "
    ''' <summary>
    ''' Returns True when the requested style and skin were applied, False when the fallback was
    ''' used instead.
    ''' </summary>
    Public Function LookAndFeel(Optional ByVal Style As LookAndFeelStyle = LookAndFeelStyle.Skin, _
                                Optional ByVal Skin As SkinName = SkinName.Money_Twins) As Boolean
        Try
            DefaultLookAndFeel1.LookAndFeel.Style = Style
            If Style = LookAndFeelStyle.Skin Then
                ' The enum name becomes the skin name, e.g. Money_Twins gives "Money Twins"; the
                ' skin name is only set for the Skin style.
                DefaultLookAndFeel1.LookAndFeel.SkinName = Replace(Skin.ToString, "_", " ")
            End If
            Return True
        Catch ex As Exception
            ' If setting the style or skin throws, the component falls back to the Skin style with
            ' the Stardust skin.
            DefaultLookAndFeel1.LookAndFeel.Style = LookAndFeelStyle.Skin
            DefaultLookAndFeel1.LookAndFeel.SkinName = "Stardust"
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Shows the box modally and blocks until it is closed; any exception while filling or showing
    ''' it yields DialogResult.None instead of propagating.
    ''' </summary>
    Public Function ShowMe(ByVal Text As String, _
                           Optional ByVal Caption As String = Nothing, _
                           Optional ByVal Buttons As Buttons = Buttons.OK, _
                           Optional ByVal HeaderText As String = Nothing, _
                           Optional ByVal Icon As IconTypes = IconTypes.KeinIcon, _
                           Optional ByVal DefaultButton As ButtonNames = ButtonNames.Standardvorgabe, _
                           Optional ByVal TextPosition As System.Drawing.ContentAlignment = System.Drawing.ContentAlignment.MiddleCenter _
                           ) As System.Windows.Forms.DialogResult
        Try
            ' Text
            Message.Text = Text
            ' Alignment of the message inside its label; the default centers it both ways.
            Message.TextAlign = TextPosition

            ' Caption
            If Caption Is Nothing Then
                ' Without a caption the title bar shows the button combination's enum name, e.g.
                ' "YesNo".
                Me.Text = Buttons.ToString
            Else
                Me.Text = Caption
            End If

            ' HeaderText
            If HeaderText Is Nothing Then
                ' A missing header is shown as an empty string rather than left with any earlier
                ' text.
                Panel.Text = ""
            Else
                Panel.Text = HeaderText
            End If

            ' Icon
            Select Case Icon
                Case IconTypes.KeinIcon
                    Picture.Image = Nothing
                Case Else
                    ' Shifts by one because KeinIcon occupies value 0, e.g. Info (1) takes image 0
                    ' and Geld (34) takes image 33.
                    Picture.Image = IconCollection.Images(CInt(Icon) - 1)
            End Select

            ' Buttons
            ButtonSet(Buttons, DefaultButton)

            ' show message
            Me.StartPosition = Windows.Forms.FormStartPosition.CenterScreen
            ' The return value of ShowDialog is not used; DialogResult is read on the next line
            ' instead.
            Me.ShowDialog()

            ' Holds the value set by the click handler of the pressed button; closing the window
            ' without a button gives Cancel.
            Return Me.DialogResult
        Catch ex As Exception
            Return System.Windows.Forms.DialogResult.None
        End Try
    End Function

    ''' <summary>
    ''' Buttons are filled from the right: one button uses only btnRight, two use btnMiddle and
    ''' btnRight, three use all slots. The parameter named Buttons hides the enum type inside this
    ''' method, so the cases refer to the enum by its full name. Returns False if anything throws,
    ''' and True otherwise, even for a value that matches no case and so changes nothing.
    ''' </summary>
    Private Function ButtonSet(ByVal Buttons As Buttons, ByVal DefaultButton As ButtonNames) As Boolean
        Try
            Select Case Buttons
                ' Image indices into ButtonCollection used across the branches are 0 yes, 1 no, 2
                ' ok, 3 cancel, 4 retry, 5 ignore.
                Case Boxes4.ExtMessageBox.Buttons.AbortRetryIgnore
                    With btnLeft
                        .Visible = True
                        .Text = "A&bbrechen"
                        .Image = Me.ButtonCollection.Images.Item(3)
                    End With
                    With btnMiddle
                        .Visible = True
                        .Text = "Wieder&holen"
                        .Image = Me.ButtonCollection.Images.Item(4)
                    End With
                    With btnRight
                        .Visible = True
                        .Text = "&Ignorieren"
                        .Image = Me.ButtonCollection.Images.Item(5)
                    End With
                    Result.Left = System.Windows.Forms.DialogResult.Abort
                    Result.Middle = System.Windows.Forms.DialogResult.Retry
                    Result.Right = System.Windows.Forms.DialogResult.Ignore

                    ' Sets the Enter target and the focused button together; if no abort, retry or
                    ' ignore default is asked for, retry in the middle slot is used.
                    Select Case DefaultButton
                        Case Boxes4.ExtMessageBox.ButtonNames.Abbrechen
                            Me.AcceptButton = btnLeft
                            btnLeft.Focus()
                        Case Boxes4.ExtMessageBox.ButtonNames.Wiederholen
                            Me.AcceptButton = btnMiddle
                            btnMiddle.Focus()
                        Case Boxes4.ExtMessageBox.ButtonNames.Ignorieren
                            Me.AcceptButton = btnRight
                            btnRight.Focus()
                        Case Else
                            Me.AcceptButton = btnMiddle
                            btnMiddle.Focus()
                    End Select
                ' Only the right slot is shown, so it is always the default and the requested
                ' DefaultButton is not looked at.
                Case Boxes4.ExtMessageBox.Buttons.OK
                    With btnLeft
                        ' Hidden slots are also cleared of text and image so that nothing from an
                        ' earlier layout stays on them.
                        .Visible = False
                        .Text = ""
                        .Image = Nothing
                    End With
                    With btnMiddle
                        .Visible = False
                        .Text = ""
                        .Image = Nothing
                    End With
                    With btnRight
                        .Visible = True
                        .Text = "&Ok"
                        .Image = Me.ButtonCollection.Images.Item(2)
                    End With
                    ' The hidden slots map to None; only btnRight can produce a result here.
                    Result.Left = System.Windows.Forms.DialogResult.None
                    Result.Middle = System.Windows.Forms.DialogResult.None
                    Result.Right = System.Windows.Forms.DialogResult.OK

                    Me.AcceptButton = btnRight
                    btnRight.Focus()
                Case Boxes4.ExtMessageBox.Buttons.OKCancel
                    With btnLeft
                        .Visible = False
                        .Text = ""
                        .Image = Nothing
                    End With
                    With btnMiddle
                        .Visible = True
                        .Text = "&Ok"
                        .Image = Me.ButtonCollection.Images.Item(2)
                    End With
                    With btnRight
                        .Visible = True
                        .Text = "A&bbrechen"
                        .Image = Me.ButtonCollection.Images.Item(3)
                    End With
                    Result.Left = System.Windows.Forms.DialogResult.None
                    Result.Middle = System.Windows.Forms.DialogResult.OK
                    Result.Right = System.Windows.Forms.DialogResult.Cancel

                    ' OK sits in the middle slot and is the default unless Abbrechen is requested.
                    Select Case DefaultButton
                        Case Boxes4.ExtMessageBox.ButtonNames.Ok
                            Me.AcceptButton = btnMiddle
                            btnMiddle.Focus()
                        Case Boxes4.ExtMessageBox.ButtonNames.Abbrechen
                            Me.AcceptButton = btnRight
                            btnRight.Focus()
                        Case Else
                            Me.AcceptButton = btnMiddle
                            btnMiddle.Focus()
                    End Select
                Case Boxes4.ExtMessageBox.Buttons.RetryCancel
                    With btnLeft
                        .Visible = False
                        .Text = ""
                        .Image = Nothing
                    End With
                    With btnMiddle
                        .Visible = True
                        .Text = "Wieder&holen"
                        .Image = Me.ButtonCollection.Images.Item(4)
                    End With
                    With btnRight
                        .Visible = True
                        .Text = "A&bbrechen"
                        .Image = Me.ButtonCollection.Images.Item(3)
                    End With
                    Result.Left = System.Windows.Forms.DialogResult.None
                    Result.Middle = System.Windows.Forms.DialogResult.Retry
                    Result.Right = System.Windows.Forms.DialogResult.Cancel

                    ' Retry sits in the middle slot and is the default unless Abbrechen is
                    ' requested.
                    Select Case DefaultButton
                        Case Boxes4.ExtMessageBox.ButtonNames.Wiederholen
                            Me.AcceptButton = btnMiddle
                            btnMiddle.Focus()
                        Case Boxes4.ExtMessageBox.ButtonNames.Abbrechen
                            Me.AcceptButton = btnRight
                            btnRight.Focus()
                        Case Else
                            Me.AcceptButton = btnMiddle
                            btnMiddle.Focus()
                    End Select
                Case Boxes4.ExtMessageBox.Buttons.YesNo
                    With btnLeft
                        .Visible = False
                        .Text = ""
                        .Image = Nothing
                    End With
                    With btnMiddle
                        .Visible = True
                        .Text = "&Ja"
                        .Image = Me.ButtonCollection.Images.Item(0)
                    End With
                    With btnRight
                        .Visible = True
                        .Text = "&Nein"
                        .Image = Me.ButtonCollection.Images.Item(1)
                    End With
                    Result.Left = System.Windows.Forms.DialogResult.None
                    Result.Middle = System.Windows.Forms.DialogResult.Yes
                    Result.Right = System.Windows.Forms.DialogResult.No

                    ' Yes sits in the middle slot here, not the left one, because the two-button
                    ' layout leaves the left slot empty.
                    Select Case DefaultButton
                        Case Boxes4.ExtMessageBox.ButtonNames.Ja
                            Me.AcceptButton = btnMiddle
                            btnMiddle.Focus()
                        Case Boxes4.ExtMessageBox.ButtonNames.Nein
                            Me.AcceptButton = btnRight
                            btnRight.Focus()
                        Case Else
                            Me.AcceptButton = btnMiddle
                            btnMiddle.Focus()
                    End Select
                Case Boxes4.ExtMessageBox.Buttons.YesNoCancel
                    With btnLeft
                        .Visible = True
                        .Text = "&Ja"
                        .Image = Me.ButtonCollection.Images.Item(0)
                    End With
                    With btnMiddle
                        .Visible = True
                        .Text = "&Nein"
                        .Image = Me.ButtonCollection.Images.Item(1)
                    End With
                    With btnRight
                        .Visible = True
                        .Text = "A&bbrechen"
                        .Image = Me.ButtonCollection.Images.Item(3)
                    End With
                    ' The only two-choice-plus-cancel layout, so Yes moves to the left slot and No
                    ' to the middle slot.
                    Result.Left = System.Windows.Forms.DialogResult.Yes
                    Result.Middle = System.Windows.Forms.DialogResult.No
                    Result.Right = System.Windows.Forms.DialogResult.Cancel

                    Select Case DefaultButton
                        Case Boxes4.ExtMessageBox.ButtonNames.Ja
                            Me.AcceptButton = btnLeft
                            btnLeft.Focus()
                        Case Boxes4.ExtMessageBox.ButtonNames.Nein
                            Me.AcceptButton = btnMiddle
                            btnMiddle.Focus()
                        Case Boxes4.ExtMessageBox.ButtonNames.Abbrechen
                            Me.AcceptButton = btnRight
                            btnRight.Focus()
                        Case Else
                            ' With no default named, No in the middle slot gets Enter rather than
                            ' Yes.
                            Me.AcceptButton = btnMiddle
                            btnMiddle.Focus()
                    End Select
            End Select

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region

#Region " Eventhandler "
    ''' <summary>
    ''' Each handler returns the value that ButtonSet stored for its slot, so the same button can
    ''' mean Abort, Yes and so on depending on the last layout.
    ''' </summary>
    Private Sub btnLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeft.Click
        Me.DialogResult = Result.Left
        Me.Close()
    End Sub

    ''' <summary>
    ''' Middle slot: Retry, OK, Yes or No, depending on the combination.
    ''' </summary>
    Private Sub btnMiddle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMiddle.Click
        Me.DialogResult = Result.Middle
        Me.Close()
    End Sub

    ''' <summary>
    ''' Right slot: every combination shows this button, so it can return OK, Cancel, Ignore or No.
    ''' </summary>
    Private Sub btnRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRight.Click
        Me.DialogResult = Result.Right
        Me.Close()
    End Sub

#End Region


End Class
