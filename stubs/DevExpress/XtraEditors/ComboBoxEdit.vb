' Stand-in für die Klapplisten aus DevExpress.XtraEditors (DevExpress WinForms, kommerziell, hier
' nicht erhältlich): ComboBoxEdit, ImageComboBoxEdit und LookUpEdit auf einer ComboBox. EditValue
' ist der gewählte Eintrag (ComboBoxEdit), dessen Value (ImageComboBoxEdit) oder das Feld
' ValueMember der gewählten Zeile (LookUpEdit); ein gesetzter EditValue wählt den passenden Eintrag.
' Der Wert bleibt, auch wenn die Liste wechselt oder (noch) keinen passenden Eintrag hat.
Imports System.ComponentModel
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace Global.DevExpress.XtraEditors

    Friend Module Listen
        ''' <summary>
        ''' Der erste Eintrag, dessen Wert gleich ist, sonst -1.
        ''' </summary>
        Friend Function IndexZumWert(ByVal liste As IList, ByVal wert As Object, ByVal wertVon As Func(Of Object, Object)) As Integer
            For i As Integer = 0 To liste.Count - 1
                If Object.Equals(wertVon(liste(i)), wert) Then Return i
            Next
            Return -1
        End Function
    End Module

    Public Class ComboBoxEdit
        Inherits ComboBox

        Private ReadOnly _properties As RepositoryItemComboBox
        Private _editValue As Object
        Private _zeigt As Boolean

        Public Event EditValueChanged As EventHandler

        ''' <summary>
        ''' Vor dem Aufklappen; der Empfänger kann die Einträge noch füllen oder abbrechen.
        ''' </summary>
        Public Event QueryPopUp As CancelEventHandler

        Public Sub New()
            _properties = NeueProperties()
            AddHandler _properties.Geändert, AddressOf ListeAufbauen
            AddHandler _properties.Items.CollectionChanged, AddressOf ListeAufbauen
            ListeAufbauen(_properties, EventArgs.Empty)
        End Sub

        Protected Overridable Function NeueProperties() As RepositoryItemComboBox
            Return New RepositoryItemComboBox
        End Function

        Public ReadOnly Property Properties As RepositoryItemComboBox
            Get
                Return _properties
            End Get
        End Property

        ''' <summary>
        ''' True: nur Auswahl aus der Liste, kein freier Text.
        ''' </summary>
        Protected Overridable ReadOnly Property NurListe As Boolean
            Get
                Return _properties.TextEditStyle = TextEditStyles.DisableTextEditor
            End Get
        End Property

        ''' <summary>
        ''' Die Einträge der Liste.
        ''' </summary>
        Protected Overridable Function Einträge() As IEnumerable
            Return _properties.Items
        End Function

        ''' <summary>
        ''' Der EditValue, den ein Eintrag liefert.
        ''' </summary>
        Protected Overridable Function WertVon(ByVal eintrag As Object) As Object
            Return eintrag
        End Function

        Private Sub ListeAufbauen(ByVal sender As Object, ByVal e As EventArgs)
            _zeigt = True
            Try
                DropDownStyle = If(NurListe, ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
                Items.Clear()
                For Each eintrag As Object In Einträge()
                    Items.Add(eintrag)
                Next
            Finally
                _zeigt = False
            End Try
            Anzeigen()
        End Sub

        ''' <summary>
        ''' Wählt den Eintrag zum EditValue; ohne passenden Eintrag steht der Wert als Text da.
        ''' </summary>
        Private Sub Anzeigen()
            _zeigt = True
            Try
                SelectedIndex = IndexZumWert(Items, _editValue, AddressOf WertVon)
                If SelectedIndex < 0 AndAlso DropDownStyle <> ComboBoxStyle.DropDownList Then Text = If(_editValue Is Nothing, "", _editValue.ToString)
            Finally
                _zeigt = False
            End Try
        End Sub

        <Bindable(True)>
        Public Property EditValue As Object
            Get
                Return _editValue
            End Get
            Set(ByVal value As Object)
                If Object.Equals(value, _editValue) Then Return
                _editValue = value
                Anzeigen()
                RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Private Sub Gewählt(ByVal wert As Object)
            If _zeigt OrElse Object.Equals(wert, _editValue) Then Return
            _editValue = wert
            RaiseEvent EditValueChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If SelectedIndex >= 0 Then Gewählt(WertVon(SelectedItem))
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            MyBase.OnTextChanged(e)
            If DropDownStyle <> ComboBoxStyle.DropDownList AndAlso SelectedIndex < 0 Then Gewählt(Text)
        End Sub

        Protected Overrides Sub OnDropDown(ByVal e As EventArgs)
            Dim c As New CancelEventArgs
            RaiseEvent QueryPopUp(Me, c)
            If c.Cancel Then
                BeginInvoke(New MethodInvoker(Sub() DroppedDown = False))
                Return
            End If
            MyBase.OnDropDown(e)
        End Sub
    End Class

    ''' <summary>
    ''' Klappliste von ImageComboBoxItem: zeigt die Beschreibung, EditValue ist der Value.
    ''' </summary>
    Public Class ImageComboBoxEdit
        Inherits ComboBoxEdit

        Protected Overrides Function NeueProperties() As RepositoryItemComboBox
            Return New RepositoryItemImageComboBox
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemImageComboBox
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemImageComboBox)
            End Get
        End Property

        Protected Overrides ReadOnly Property NurListe As Boolean
            Get
                Return True
            End Get
        End Property

        Protected Overrides Function WertVon(ByVal eintrag As Object) As Object
            Return DirectCast(eintrag, ImageComboBoxItem).Value
        End Function
    End Class

    ''' <summary>
    ''' Auswahl aus den Zeilen von Properties.DataSource (Array, Liste, DataTable): angezeigt wird
    ''' DisplayMember, EditValue ist ValueMember der gewählten Zeile.
    ''' </summary>
    Public Class LookUpEdit
        Inherits ComboBoxEdit

        Protected Overrides Function NeueProperties() As RepositoryItemComboBox
            Return New RepositoryItemLookUpEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemLookUpEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemLookUpEdit)
            End Get
        End Property

        Protected Overrides ReadOnly Property NurListe As Boolean
            Get
                Return True
            End Get
        End Property

        Protected Overrides Function Einträge() As IEnumerable
            DisplayMember = Properties.DisplayMember
            Dim quelle As Object = Properties.DataSource
            If TypeOf quelle Is IListSource Then quelle = DirectCast(quelle, IListSource).GetList
            Return If(TryCast(quelle, IEnumerable), New Object() {})
        End Function

        Protected Overrides Function WertVon(ByVal zeile As Object) As Object
            If Properties.ValueMember = "" Then Return zeile
            Dim feld As PropertyDescriptor = TypeDescriptor.GetProperties(zeile).Find(Properties.ValueMember, True)
            Return If(feld Is Nothing, Nothing, feld.GetValue(zeile))
        End Function
    End Class

End Namespace
