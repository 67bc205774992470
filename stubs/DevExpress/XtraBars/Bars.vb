' Stand-in für DevExpress.XtraBars (DevExpress WinForms, kommerziell, hier nicht erhältlich):
' der BarManager baut beim EndInit je Bar eine ToolStrip in das passende BarDockControl; ein Klick
' auf einen Knopf löst ItemClick am Knopf und am BarManager aus. Anpassen und Verschieben der
' Leisten gibt es nicht; diese Einstellungen werden nur gespeichert.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository

Namespace Global.DevExpress.XtraBars

    Public Class BarManager
        Inherits Component
        Implements ISupportInitialize

        Public Event ItemClick As ItemClickEventHandler

        Public Sub New(ByVal container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Property Form As Control
        Public ReadOnly Property Bars As New Bars
        Public ReadOnly Property Items As New BarItems
        Public ReadOnly Property DockControls As New BarDockControls
        Public ReadOnly Property RepositoryItems As New RepositoryItemCollection
        Public Property MaxItemId As Integer
        Public Property AllowCustomization As Boolean
        Public Property AllowMoveBarOnToolbar As Boolean
        Public Property AllowQuickCustomization As Boolean

        Friend Sub Geklickt(ByVal e As ItemClickEventArgs)
            RaiseEvent ItemClick(Me, e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        ''' <summary>
        ''' Baut die Leisten auf, sobald der Designer alles eingetragen hat.
        ''' </summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            For Each item As BarItem In Items
                item.Manager = Me
            Next
            For Each bar As Bar In Bars
                Dim leiste As New ToolStrip With {.Dock = DockStyle.Fill, .GripStyle = ToolStripGripStyle.Hidden, .Text = bar.Text}
                For Each link As LinkPersistInfo In bar.LinksPersistInfo
                    If link.BeginGroup AndAlso leiste.Items.Count > 0 Then leiste.Items.Add(New ToolStripSeparator)
                    leiste.Items.Add(link.Item.Erzeugen(link.PaintStyle))
                Next
                ' Every bar lands in the first dock control docked at the top, or on the form
                ' itself when there is none, whatever its DockStyle, DockRow and DockCol say;
                ' DevExpress places each bar by those settings.
                Dim platz As Control = DockControls.FirstOrDefault(Function(d) d.Dock = DockStyle.Top)
                If platz Is Nothing Then platz = Form
                platz.Controls.Add(leiste)
            Next
        End Sub
    End Class

    Public Class Bar
        Public Property BarName As String = ""
        Public Property Text As String = ""
        Public Property DockCol As Integer
        Public Property DockRow As Integer
        Public Property DockStyle As BarDockStyle
        Public ReadOnly Property LinksPersistInfo As New LinksInfo
        Public ReadOnly Property OptionsBar As New OptionsBar
    End Class

    Public Class OptionsBar
        Public Property AllowQuickCustomization As Boolean
        Public Property DrawDragBorder As Boolean
        Public Property UseWholeRow As Boolean
    End Class

    Public Class Bars
        Inherits Collection(Of Bar)

        Public Sub AddRange(ByVal bars As Bar())
            For Each b As Bar In bars
                Add(b)
            Next
        End Sub
    End Class

    Public Class BarItems
        Inherits Collection(Of BarItem)

        Public Sub AddRange(ByVal items As BarItem())
            For Each i As BarItem In items
                Add(i)
            Next
        End Sub
    End Class

    Public Class LinksInfo
        Inherits Collection(Of LinkPersistInfo)

        Public Sub AddRange(ByVal links As LinkPersistInfo())
            For Each l As LinkPersistInfo In links
                Add(l)
            Next
        End Sub
    End Class

    Public Class BarDockControls
        Inherits Collection(Of BarDockControl)
    End Class

    ''' <summary>
    ''' Randstreifen des Formulars, in dem die Leisten stehen.
    ''' </summary>
    Public Class BarDockControl
        Inherits Panel
    End Class

    ''' <summary>
    ''' Ein Knopf einer Leiste: welcher Eintrag, ob davor ein Trenner steht, wie er sich zeigt.
    ''' </summary>
    Public Class LinkPersistInfo
        Public ReadOnly Property Item As BarItem
        Public ReadOnly Property BeginGroup As Boolean
        Public ReadOnly Property PaintStyle As BarItemPaintStyle

        Public Sub New(ByVal item As BarItem)
            Me.Item = item
        End Sub

        Public Sub New(ByVal item As BarItem, ByVal beginGroup As Boolean)
            Me.Item = item
            Me.BeginGroup = beginGroup
        End Sub

        ''' <summary>
        ''' userDefine is ignored here, so paintStyle always takes effect; in DevExpress it takes
        ''' effect only when userDefine includes PaintStyle.
        ''' </summary>
        Public Sub New(ByVal userDefine As BarLinkUserDefines, ByVal item As BarItem, ByVal paintStyle As BarItemPaintStyle)
            Me.Item = item
            Me.PaintStyle = paintStyle
        End Sub
    End Class

    Public MustInherit Class BarItem
        Inherits Component

        Private _caption As String = ""
        Friend Knopf As ToolStripItem

        Public Event ItemClick As ItemClickEventHandler

        Friend Property Manager As BarManager
        Public Property Name As String = ""
        Public Property Glyph As Image
        Public Property Description As String = ""
        Public Property Hint As String = ""
        Public Property Id As Integer

        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(ByVal value As String)
                _caption = value
                If Knopf IsNot Nothing Then Knopf.Text = value
            End Set
        End Property

        ''' <summary>
        ''' Das Element der ToolStrip zu diesem Eintrag.
        ''' </summary>
        Friend MustOverride Function Erzeugen(ByVal stil As BarItemPaintStyle) As ToolStripItem

        Friend Sub Klicken(ByVal sender As Object, ByVal e As EventArgs)
            ' Link is always Nothing here, unlike DevExpress, where the event arguments carry the
            ' link that was clicked.
            Dim args As New ItemClickEventArgs(Me, Nothing)
            RaiseEvent ItemClick(Me, args)
            If Manager IsNot Nothing Then Manager.Geklickt(args)
        End Sub
    End Class

    Public Class BarButtonItem
        Inherits BarItem

        Friend Overrides Function Erzeugen(ByVal stil As BarItemPaintStyle) As ToolStripItem
            Knopf = New ToolStripButton(Caption, Glyph, AddressOf Klicken) With {.Name = Name, .ToolTipText = Hint}
            ' Ohne Stil zeigt ein Knopf mit Bild nur das Bild.
            If stil <> BarItemPaintStyle.CaptionGlyph AndAlso Glyph IsNot Nothing Then Knopf.DisplayStyle = ToolStripItemDisplayStyle.Image
            Return Knopf
        End Function
    End Class

    Public Class BarStaticItem
        Inherits BarItem

        ''' <summary>
        ''' Only stored: the label never uses it, unlike DevExpress, which aligns the caption by it.
        ''' </summary>
        Public Property TextAlignment As StringAlignment

        Friend Overrides Function Erzeugen(ByVal stil As BarItemPaintStyle) As ToolStripItem
            Knopf = New ToolStripLabel(Caption, Glyph) With {.Name = Name}
            Return Knopf
        End Function
    End Class

    ''' <summary>
    ''' Ein Editor in der Leiste (Edit: RepositoryItemDateEdit = Datumsfeld, sonst Textfeld).
    ''' </summary>
    Public Class BarEditItem
        Inherits BarItem

        Private _editValue As Object
        Private _editor As TextEdit

        Public Event EditValueChanged As EventHandler

        Public Property Edit As RepositoryItem
        Public Property Width As Integer = 100

        Public Property EditValue As Object
            Get
                Return _editValue
            End Get
            Set(ByVal value As Object)
                If Object.Equals(value, _editValue) Then Return
                _editValue = value
                If _editor IsNot Nothing Then _editor.EditValue = value
                RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Friend Overrides Function Erzeugen(ByVal stil As BarItemPaintStyle) As ToolStripItem
            _editor = If(TypeOf Edit Is RepositoryItemDateEdit, New DateEdit, New TextEdit)
            _editor.EditValue = _editValue
            AddHandler _editor.EditValueChanged, Sub() EditValue = _editor.EditValue
            Knopf = New ToolStripControlHost(_editor) With {.Name = Name, .AutoSize = False, .Width = Width}
            ' Die Leiste gibt den Editor mit sich frei; freigegeben vom Finalizer (Mono) misst er
            ' seinen Text, wenn GDI+ schon fort ist.
            GC.SuppressFinalize(Knopf)
            Return Knopf
        End Function
    End Class

    ''' <summary>
    ''' Die Verknüpfung eines Eintrags mit einer Leiste.
    ''' </summary>
    Public Class BarItemLink
    End Class

    Public Class ItemClickEventArgs
        Inherits EventArgs

        Public ReadOnly Property Item As BarItem
        Public ReadOnly Property Link As BarItemLink

        Public Sub New(ByVal item As BarItem, ByVal link As BarItemLink)
            Me.Item = item
            Me.Link = link
        End Sub
    End Class

    Public Delegate Sub ItemClickEventHandler(ByVal sender As Object, ByVal e As ItemClickEventArgs)

    Public Enum BarDockStyle
        None
        Top
    End Enum

    Public Enum BarItemPaintStyle
        Standard
        CaptionGlyph
    End Enum

    Public Enum BarLinkUserDefines
        None
        PaintStyle
    End Enum

End Namespace
