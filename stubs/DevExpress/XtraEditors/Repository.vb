' Stand-in für DevExpress.XtraEditors.Repository (DevExpress WinForms, kommerziell, hier nicht
' erhältlich): die Einstellungen ("Properties") der Editoren und die Zellen-Editoren der Grids.
' Was das Verhalten eines Editors bestimmt, meldet eine Änderung dem Editor, der es übernimmt;
' Erscheinungsbild und Knöpfe werden nur gespeichert.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Mask

Namespace Global.DevExpress.XtraEditors.Repository

    Public Class RepositoryItem
        Inherits Component
        Implements ISupportInitialize

        ''' <summary>
        ''' Eine Einstellung mit Wirkung hat sich geändert; der Editor übernimmt sie.
        ''' </summary>
        Friend Event Geändert As EventHandler

        Public Property Name As String = ""
        Public Property AutoHeight As Boolean = True

        Protected Sub Melden()
            RaiseEvent Geändert(Me, EventArgs.Empty)
        End Sub

        ''' <summary>
        ''' This stub does nothing here, so each setting made between BeginInit and EndInit reaches
        ''' the editor at once through Geändert. DevExpress holds such updates back until EndInit.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem

        Private _maxLength As Integer
        Private _characterCasing As CharacterCasing = CharacterCasing.Normal
        Private _passwordChar As Char = ChrW(0)
        Private _readOnly As Boolean

        ''' <summary>
        ''' Höchstzahl der Zeichen, 0 = unbegrenzt.
        ''' </summary>
        Public Property MaxLength As Integer
            Get
                Return _maxLength
            End Get
            Set(ByVal value As Integer)
                _maxLength = value
                Melden()
            End Set
        End Property

        Public Property CharacterCasing As CharacterCasing
            Get
                Return _characterCasing
            End Get
            Set(ByVal value As CharacterCasing)
                _characterCasing = value
                Melden()
            End Set
        End Property

        Public Property PasswordChar As Char
            Get
                Return _passwordChar
            End Get
            Set(ByVal value As Char)
                _passwordChar = value
                Melden()
            End Set
        End Property

        Public Property [ReadOnly] As Boolean
            Get
                Return _readOnly
            End Get
            Set(ByVal value As Boolean)
                _readOnly = value
                Melden()
            End Set
        End Property

        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property Mask As New MaskProperties
        Public ReadOnly Property EditFormat As New FormatInfo
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit

        Private _textEditStyle As TextEditStyles

        Public ReadOnly Property Buttons As New EditorButtonCollection

        ''' <summary>
        ''' DisableTextEditor: nur Auswahl aus der Liste, keine freie Eingabe.
        ''' </summary>
        Public Property TextEditStyle As TextEditStyles
            Get
                Return _textEditStyle
            End Get
            Set(ByVal value As TextEditStyles)
                _textEditStyle = value
                Melden()
            End Set
        End Property
    End Class

    Public Class RepositoryItemMemoEdit
        Inherits RepositoryItemTextEdit

        Private _acceptsReturn As Boolean = True

        ''' <summary>
        ''' True: Enter fügt eine neue Zeile ein; False: Enter löst den AcceptButton des Formulars aus.
        ''' </summary>
        Public Property AcceptsReturn As Boolean
            Get
                Return _acceptsReturn
            End Get
            Set(ByVal value As Boolean)
                _acceptsReturn = value
                Melden()
            End Set
        End Property
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemButtonEdit

        Private ReadOnly _items As ComboBoxItemCollection = NeueItems()

        Protected Overridable Function NeueItems() As ComboBoxItemCollection
            Return New ComboBoxItemCollection
        End Function

        Public ReadOnly Property Items As ComboBoxItemCollection
            Get
                Return _items
            End Get
        End Property
    End Class

    Public Class RepositoryItemImageComboBox
        Inherits RepositoryItemComboBox

        Protected Overrides Function NeueItems() As ComboBoxItemCollection
            Return New ImageComboBoxItemCollection
        End Function

        Public Shadows ReadOnly Property Items As ImageComboBoxItemCollection
            Get
                Return DirectCast(MyBase.Items, ImageComboBoxItemCollection)
            End Get
        End Property

        Public Property LargeImages As Object
        Public Property SmallImages As Object
    End Class

    ''' <summary>
    ''' Einstellungen der LookUpEdit; ihre Zeilen kommen aus DataSource, nicht aus Items.
    ''' </summary>
    Public Class RepositoryItemLookUpEdit
        Inherits RepositoryItemComboBox

        ''' <summary>
        ''' This class derives from the combo box settings here, so it also carries an Items
        ''' collection, which the DevExpress lookup settings do not have.
        ''' </summary>
        Private _dataSource As Object
        Private _displayMember As String = ""
        Private _valueMember As String = ""

        ''' <summary>
        ''' Die Liste (Array, Liste, DataTable), aus der gewählt wird.
        ''' </summary>
        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(ByVal value As Object)
                _dataSource = value
                Melden()
            End Set
        End Property

        Public Property DisplayMember As String
            Get
                Return _displayMember
            End Get
            Set(ByVal value As String)
                _displayMember = value
                Melden()
            End Set
        End Property

        Public Property ValueMember As String
            Get
                Return _valueMember
            End Get
            Set(ByVal value As String)
                _valueMember = value
                Melden()
            End Set
        End Property

        Public ReadOnly Property Columns As New LookUpColumnInfoCollection
    End Class

    Public Class RepositoryItemDateEdit
        Inherits RepositoryItemButtonEdit

        Public ReadOnly Property VistaTimeProperties As New RepositoryItemTimeEdit
    End Class

    Public Class RepositoryItemTimeEdit
        Inherits RepositoryItemButtonEdit
    End Class

    Public Class RepositoryItemSpinEdit
        Inherits RepositoryItemButtonEdit

        ''' <summary>
        ''' Schrittweite der Pfeiltasten.
        ''' </summary>
        Public Property Increment As Decimal = 1D

        ''' <summary>
        ''' False: nur ganze Zahlen.
        ''' </summary>
        Public Property IsFloatValue As Boolean = True
    End Class

    Public Class RepositoryItemCheckEdit
        Inherits RepositoryItem

        Private _caption As String = ""

        ''' <summary>
        ''' Beschriftung der CheckEdit (dieselbe wie ihr Text).
        ''' </summary>
        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(ByVal value As String)
                _caption = value
                Melden()
            End Set
        End Property

        Public Property GlyphAlignment As HorzAlignment
    End Class

    Public Class RepositoryItemRadioGroup
        Inherits RepositoryItem

        Public ReadOnly Property Items As New RadioGroupItemCollection
    End Class

    Public Class RepositoryItemPictureEdit
        Inherits RepositoryItem

        Public Property NullText As String = ""
        Public Property SizeMode As PictureSizeMode
    End Class

    Public Class RepositoryItemCollection
        Inherits Collection(Of RepositoryItem)

        Public Sub AddRange(ByVal items As RepositoryItem())
            For Each i As RepositoryItem In items
                Add(i)
            Next
        End Sub
    End Class

End Namespace
