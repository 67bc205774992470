Imports Universal4

Public Class frmFehlerDialog

#Region "Init "

    ''' <summary>
    ''' Konstruktor Form Fehlerbericht
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        Try
            ' Keeps the full height, details included, so btnDetails_Click can restore it; this
            ' must come before the next line shrinks the form.
            btnDetails.Tag = Me.Height
            Me.Height = Me.Height - panelDetails.Height
            panelDetails.Visible = False

        Catch ex As Exception
            Call FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
        End Try

    End Sub

#End Region

#Region "Ereignisse "

    ''' <summary>
    ''' Wird ausgelöst beim Laden des Formulars
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmFehlerDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            SetReadOnly(teFirma)
            SetReadOnly(teBenutzer)
            SetReadOnly(teProgramm)
            SetReadOnly(teFormular)
            SetReadOnly(teFunktion)
            SetReadOnly(teDatum)
            SetReadOnly(teUhrzeit)
            SetReadOnly(teFehler)
            SetReadOnly(teKommentar)

        Catch ex As Exception
            Call FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
        End Try

    End Sub

    ''' <summary>
    ''' Legt fest, ob eine Textbox bearbeitet werden kann (echte Eigenschaft ReadOnly ist ein bisschen umständlich)
    ''' </summary>
    ''' <param name="TextBox">Textbox, deren ReadOnly - Status geändert werden soll</param>
    ''' <remarks></remarks>
    Private Sub SetReadOnly(ByRef TextBox As TextBox)

        Try
            With TextBox
                ' Fields filled before Load become read-only and disabled; a field that is still
                ' empty stays editable, so the comment box is editable only if it holds no text
                ' when the form loads.
                If .Text = "" Then
                    .ReadOnly = False
                Else
                    .ReadOnly = True
                End If
                ' Disabled fields also cannot take focus.
                .Enabled = Not (.ReadOnly)
            End With
        Catch ex As Exception
            Call FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
        End Try

    End Sub

    ''' <summary>
    ''' Vergrößert das Formular, sodass die Details zu sehen sind
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetails.Click

        Try

            ' The form stays hidden while its height and position change, so it reappears once at
            ' the new size.
            Me.Visible = False
            panelDetails.Visible = True
            Me.Height = CInt(btnDetails.Tag)

            MyWindows.Bildschirm.Arbeitsbereich.SetWindowToCenterScreen(Me)

            ' The details cannot be collapsed again.
            btnDetails.Visible = False
            Me.Visible = True

        Catch ex As Exception
            Call FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
        End Try

    End Sub

#End Region

End Class
