' Stand-in für die einfachen Steuerelemente aus DevExpress.XtraEditors (DevExpress WinForms,
' kommerziell, hier nicht erhältlich): Formular, Meldungsbox, Schaltfläche, Beschriftung,
' Panel und Gruppe mit Überschrift, auf den entsprechenden Windows-Forms-Steuerelementen.
' Erscheinungsbild und Tooltips werden nur gespeichert.
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace Global.DevExpress.XtraEditors

    Public Class XtraForm
        Inherits Form
    End Class

    Public NotInheritable Class XtraMessageBox
        Public Shared Function Show(ByVal text As String) As DialogResult
            Return MessageBox.Show(text)
        End Function

        Public Shared Function Show(ByVal text As String, ByVal caption As String) As DialogResult
            Return MessageBox.Show(text, caption)
        End Function

        Public Shared Function Show(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon) As DialogResult
            Return MessageBox.Show(text, caption, buttons, icon)
        End Function
    End Class

    Public Class SimpleButton
        Inherits Button

        Public Sub New()
            TextImageRelation = TextImageRelation.ImageBeforeText
        End Sub

        Public Property ToolTip As String = ""
        Public Property ToolTipTitle As String = ""
        Public ReadOnly Property Appearance As New AppearanceObject
    End Class

    Public Class LabelControl
        Inherits Label

        Public Sub New()
            AutoSize = True
        End Sub

        Public ReadOnly Property Appearance As New AppearanceObject
    End Class

    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize

        Public ReadOnly Property Appearance As New AppearanceObject

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' Panel mit der Überschrift (Text) in einer Kopfzeile über dem Inhalt.
    ''' </summary>
    Public Class GroupControl
        Inherits PanelControl

        ''' <summary>
        ''' The caption bar is a fixed 20 pixels whatever the font. DevExpress sizes it from the
        ''' caption font and skin.
        ''' </summary>
        Private Const Kopfhöhe As Integer = 20

        Public Sub New()
            BorderStyle = BorderStyle.FixedSingle
            ResizeRedraw = True
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Public Overrides ReadOnly Property DisplayRectangle As Rectangle
            Get
                Dim r As Rectangle = MyBase.DisplayRectangle
                Return New Rectangle(r.X, r.Y + Kopfhöhe, r.Width, Math.Max(0, r.Height - Kopfhöhe))
            End Get
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim kopf As New Rectangle(0, 0, ClientSize.Width, Kopfhöhe)
            e.Graphics.FillRectangle(SystemBrushes.Control, kopf)
            TextRenderer.DrawText(e.Graphics, Text, Font, kopf, ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.EndEllipsis)
        End Sub
    End Class

End Namespace
