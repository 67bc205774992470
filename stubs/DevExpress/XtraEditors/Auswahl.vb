' Stand-in für Häkchen, Optionsgruppe und Listen aus DevExpress.XtraEditors (DevExpress WinForms,
' kommerziell, hier nicht erhältlich): CheckEdit auf einer CheckBox, RadioGroup als Panel mit
' Optionsfeldern, ListBoxControl und ImageListBoxControl auf einer ListBox.
Imports System.Collections.Specialized
Imports System.ComponentModel
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace Global.DevExpress.XtraEditors

    ''' <summary>
    ''' CheckBox mit EditValue (Boolean, = Checked); die Beschriftung ist Properties.Caption.
    ''' </summary>
    Public Class CheckEdit
        Inherits CheckBox

        Private ReadOnly _properties As New RepositoryItemCheckEdit

        Public Event EditValueChanged As EventHandler

        Public Sub New()
            AddHandler _properties.Geändert, Sub() Text = _properties.Caption
        End Sub

        Public ReadOnly Property Properties As RepositoryItemCheckEdit
            Get
                Return _properties
            End Get
        End Property

        <Bindable(True)>
        Public Property EditValue As Object
            Get
                Return Checked
            End Get
            Set(ByVal value As Object)
                Checked = value IsNot Nothing AndAlso Not IsDBNull(value) AndAlso CBool(value)
            End Set
        End Property

        Protected Overrides Sub OnCheckedChanged(ByVal e As EventArgs)
            MyBase.OnCheckedChanged(e)
            RaiseEvent EditValueChanged(Me, e)
        End Sub
    End Class

    ''' <summary>
    ''' Optionsfelder aus Properties.Items. Maßgeblich ist SelectedIndex (-1 = keins); EditValue ist
    ''' der Value des gewählten Eintrags. Werte dürfen sich wiederholen: ein EditValue, den der
    ''' gewählte Eintrag schon hat, lässt die Wahl stehen.
    ''' </summary>
    Public Class RadioGroup
        Inherits Panel

        Private ReadOnly _properties As New RepositoryItemRadioGroup
        Private ReadOnly _knöpfe As New List(Of RadioButton)
        Private _selectedIndex As Integer = -1

        Public Event EditValueChanged As EventHandler
        Public Event SelectedIndexChanged As EventHandler

        Public Sub New()
            AddHandler _properties.Items.CollectionChanged, AddressOf KnöpfeAufbauen
        End Sub

        Public ReadOnly Property Properties As RepositoryItemRadioGroup
            Get
                Return _properties
            End Get
        End Property

        Public Property SelectedIndex As Integer
            Get
                Return _selectedIndex
            End Get
            Set(ByVal value As Integer)
                If value < 0 OrElse value >= _properties.Items.Count Then value = -1
                If value = _selectedIndex Then Return
                _selectedIndex = value
                Anzeigen()
                RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
                RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        <Bindable(True)>
        Public Property EditValue As Object
            Get
                Return If(_selectedIndex < 0, Nothing, _properties.Items(_selectedIndex).Value)
            End Get
            Set(ByVal value As Object)
                If _selectedIndex >= 0 AndAlso Object.Equals(EditValue, value) Then Return
                SelectedIndex = IndexZumWert(_properties.Items, value, Function(o) DirectCast(o, RadioGroupItem).Value)
            End Set
        End Property

        Private Sub KnöpfeAufbauen(ByVal sender As Object, ByVal e As NotifyCollectionChangedEventArgs)
            For Each k As RadioButton In _knöpfe
                RemoveHandler DirectCast(k.Tag, RadioGroupItem).Geändert, AddressOf Beschriften
                Controls.Remove(k)
                k.Dispose()
            Next
            _knöpfe.Clear()
            For Each item As RadioGroupItem In _properties.Items
                Dim k As New RadioButton With {.Tag = item, .Text = item.Description, .AutoCheck = False}
                AddHandler item.Geändert, AddressOf Beschriften
                AddHandler k.Click, AddressOf KnopfGeklickt
                _knöpfe.Add(k)
                Controls.Add(k)
            Next
            If _selectedIndex >= _properties.Items.Count Then SelectedIndex = -1
            Anzeigen()
            PerformLayout()
        End Sub

        Private Sub Beschriften(ByVal sender As Object, ByVal e As EventArgs)
            For Each k As RadioButton In _knöpfe
                k.Text = DirectCast(k.Tag, RadioGroupItem).Description
            Next
        End Sub

        Private Sub KnopfGeklickt(ByVal sender As Object, ByVal e As EventArgs)
            SelectedIndex = _knöpfe.IndexOf(DirectCast(sender, RadioButton))
        End Sub

        Private Sub Anzeigen()
            For i As Integer = 0 To _knöpfe.Count - 1
                _knöpfe(i).Checked = (i = _selectedIndex)
            Next
        End Sub

        ''' <summary>
        ''' Die Knöpfe nebeneinander, so viele Zeilen wie die Höhe fasst.
        ''' </summary>
        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            If _knöpfe.Count = 0 Then Return
            Dim r As Rectangle = DisplayRectangle
            Dim zeilen As Integer = Math.Max(1, Math.Min(_knöpfe.Count, r.Height \ 24))
            Dim spalten As Integer = (_knöpfe.Count + zeilen - 1) \ zeilen
            Dim b As Integer = r.Width \ spalten, h As Integer = r.Height \ zeilen
            For i As Integer = 0 To _knöpfe.Count - 1
                _knöpfe(i).SetBounds(r.X + (i Mod spalten) * b, r.Y + (i \ spalten) * h, b, h)
            Next
        End Sub
    End Class

    ''' <summary>
    ''' ListBox; SelectedValue ist ohne ValueMember der gewählte Eintrag selbst.
    ''' </summary>
    Public Class ListBoxControl
        Inherits ListBox

        ''' <summary>
        ''' Returns the selected item even when ValueMember is set; DevExpress then gives that
        ''' item's ValueMember field.
        ''' </summary>
        Public Shadows ReadOnly Property SelectedValue As Object
            Get
                Return SelectedItem
            End Get
        End Property
    End Class

    ''' <summary>
    ''' ListBox von ImageListBoxItem: zeigt den Wert; ImageIndex trägt eine Zahl mit.
    ''' </summary>
    Public Class ImageListBoxControl
        Inherits ListBox
        Implements ISupportInitialize

        Private ReadOnly _items As ImageListBoxItemCollection

        Public Sub New()
            _items = New ImageListBoxItemCollection(MyBase.Items)
        End Sub

        Public Shadows ReadOnly Property Items As ImageListBoxItemCollection
            Get
                Return _items
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
