' Stand-in für DevExpress.XtraEditors.Controls (DevExpress WinForms, kommerziell, hier nicht
' erhältlich): Einträge und Sammlungen der Auswahl-Editoren, Änderungsereignis, Aufzählungen.
' Die Sammlungen melden Änderungen (ObservableCollection), damit der Editor sich neu aufbaut.
Imports System.Collections.ObjectModel
Imports System.ComponentModel

Namespace Global.DevExpress.XtraEditors.Controls

    ''' <summary>
    ''' Knopf am Rand eines Editors; nur Aussehen.
    ''' </summary>
    Public Class EditorButton
        Public Sub New()
        End Sub

        ''' <summary>
        ''' kind is dropped here, unlike DevExpress, which keeps it as the button's Kind.
        ''' </summary>
        Public Sub New(ByVal kind As ButtonPredefines)
        End Sub
    End Class

    Public Class EditorButtonCollection
        Inherits Collection(Of EditorButton)

        Public Sub AddRange(ByVal buttons As EditorButton())
            For Each b As EditorButton In buttons
                Add(b)
            Next
        End Sub
    End Class

    Public Enum ButtonPredefines
        Combo
    End Enum

    Public Enum TextEditStyles
        Standard
        DisableTextEditor
    End Enum

    Public Enum PictureSizeMode
        Clip
        Zoom
    End Enum

    Public Enum BorderStyles
        [Default]
    End Enum

    Public Class ComboBoxItemCollection
        Inherits ObservableCollection(Of Object)

        Public Sub AddRange(ByVal items As ICollection)
            For Each o As Object In items
                Add(o)
            Next
        End Sub

        ''' <summary>
        ''' Mengenänderungen klammern; der Editor baut seine Liste je Änderung neu auf.
        ''' </summary>
        Public Sub BeginUpdate()
        End Sub

        ''' <summary>
        ''' Empty, like BeginUpdate; in DevExpress the changes made between the two calls are
        ''' reported once at this point rather than one by one.
        ''' </summary>
        Public Sub EndUpdate()
        End Sub
    End Class

    ''' <summary>
    ''' Eintrag einer ImageComboBoxEdit: angezeigt wird die Beschreibung, der Wert ist der EditValue.
    ''' </summary>
    Public Class ImageComboBoxItem
        Public Property Description As String = ""
        Public Property Value As Object
        Public Property ImageIndex As Integer = -1

        Public Sub New()
        End Sub

        Public Sub New(ByVal description As String, ByVal value As Object)
            Me.Description = description
            Me.Value = value
        End Sub

        Public Sub New(ByVal description As String, ByVal value As Object, ByVal imageIndex As Integer)
            Me.New(description, value)
            Me.ImageIndex = imageIndex
        End Sub

        Public Overrides Function ToString() As String
            Return Description
        End Function
    End Class

    Public Class ImageComboBoxItemCollection
        Inherits ComboBoxItemCollection
    End Class

    ''' <summary>
    ''' Knopf einer RadioGroup; eine neue Beschreibung beschriftet den Knopf neu.
    ''' </summary>
    Public Class RadioGroupItem
        Private _description As String = ""

        Friend Event Geändert As EventHandler

        Public Property Value As Object

        Public Property Description As String
            Get
                Return _description
            End Get
            Set(ByVal value As String)
                _description = value
                RaiseEvent Geändert(Me, EventArgs.Empty)
            End Set
        End Property

        Public Sub New()
        End Sub

        Public Sub New(ByVal value As Object, ByVal description As String)
            Me.Value = value
            _description = description
        End Sub
    End Class

    Public Class RadioGroupItemCollection
        Inherits ObservableCollection(Of RadioGroupItem)

        Public Sub AddRange(ByVal items As RadioGroupItem())
            For Each i As RadioGroupItem In items
                Add(i)
            Next
        End Sub
    End Class

    ''' <summary>
    ''' Spalte der Klappliste einer LookUpEdit.
    ''' </summary>
    Public Class LookUpColumnInfo
        Public Property FieldName As String
        Public Property Width As Integer

        Public Sub New(ByVal fieldName As String)
            Me.FieldName = fieldName
        End Sub

        Public Sub New(ByVal fieldName As String, ByVal width As Integer)
            Me.New(fieldName)
            Me.Width = width
        End Sub
    End Class

    Public Class LookUpColumnInfoCollection
        Inherits Collection(Of LookUpColumnInfo)
    End Class

    ''' <summary>
    ''' Eintrag einer ImageListBoxControl: angezeigt wird der Wert, ImageIndex trägt eine Zahl mit.
    ''' </summary>
    Public Class ImageListBoxItem
        Public Property Value As Object
        Public Property ImageIndex As Integer

        Public Sub New(ByVal value As Object, ByVal imageIndex As Integer)
            Me.Value = value
            Me.ImageIndex = imageIndex
        End Sub

        Public Overrides Function ToString() As String
            Return If(Value Is Nothing, "", Value.ToString)
        End Function
    End Class

    ''' <summary>
    ''' Only Add and Count are offered here; the DevExpress collection also has an indexer, Remove
    ''' and Clear.
    ''' </summary>
    Public Class ImageListBoxItemCollection
        Private ReadOnly _liste As ListBox.ObjectCollection

        Friend Sub New(ByVal liste As ListBox.ObjectCollection)
            _liste = liste
        End Sub

        Public Function Add(ByVal value As Object, ByVal imageIndex As Integer) As Integer
            Return _liste.Add(New ImageListBoxItem(value, imageIndex))
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return _liste.Count
            End Get
        End Property
    End Class

    Public Class ChangingEventArgs
        Inherits CancelEventArgs

        Public ReadOnly Property OldValue As Object
        Public ReadOnly Property NewValue As Object

        Public Sub New(ByVal oldValue As Object, ByVal newValue As Object)
            Me.OldValue = oldValue
            Me.NewValue = newValue
        End Sub
    End Class

    Public Delegate Sub ChangingEventHandler(ByVal sender As Object, ByVal e As ChangingEventArgs)

End Namespace
