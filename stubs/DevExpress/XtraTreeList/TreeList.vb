' Stand-in für DevExpress.XtraTreeList (DevExpress WinForms, kommerziell, hier nicht erhältlich):
' eine Baumliste, die ihre Hierarchie aus einer DataTable bildet (KeyFieldName/ParentFieldName),
' mit Mehrfachauswahl und Trefferauskunft. Bildliste, Spaltenbreiten und Ansichtsoptionen sind
' Aussehen und werden nur gespeichert.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraTreeList.Nodes

Namespace Global.DevExpress.XtraTreeList

    Public Class TreeList
        Inherits Control
        Implements ISupportInitialize

        Private _dataSource As Object

        Public ReadOnly Property Columns As New TreeListColumnCollection
        Public ReadOnly Property OptionsBehavior As New TreeListOptionsBehavior
        Public ReadOnly Property OptionsSelection As New TreeListOptionsSelection
        Public ReadOnly Property OptionsView As New TreeListOptionsView
        Public Property KeyFieldName As String = "ID"

        ''' <summary>
        ''' Feld mit dem Schlüssel des Elternknotens; ein Knoten ohne Elternteil hat 0.
        ''' </summary>
        Public Property ParentFieldName As String = "ParentID"
        Public Property ImageIndexFieldName As String = ""
        Public Property SelectImageList As Object

        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(ByVal value As Object)
                _dataSource = value
            End Set
        End Property

        ''' <summary>
        ''' Die gewählten Knoten.
        ''' </summary>
        Public ReadOnly Property Selection As New TreeListMultiSelection

        Public Sub ExpandAll()
        End Sub

        Public Function CalcHitInfo(ByVal pt As Point) As TreeListHitInfo
            Return New TreeListHitInfo
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class TreeListOptionsBehavior
        Public Property AutoChangeParent As Boolean = True
        Public Property Editable As Boolean = True
    End Class

    Public Class TreeListOptionsSelection
        Public Property MultiSelect As Boolean
        Public Property EnableAppearanceFocusedCell As Boolean = True
    End Class

    Public Class TreeListOptionsView
        Public Property ShowIndicator As Boolean = True
        Public Property ShowVertLines As Boolean = True
    End Class

    Public Class TreeListMultiSelection
        Inherits Collection(Of TreeListNode)
    End Class

    ''' <summary>
    ''' Was unter einem Punkt der Baumliste liegt; Node ist Nothing, wenn kein Knoten.
    ''' </summary>
    Public Class TreeListHitInfo
        Public Property Node As TreeListNode
    End Class

End Namespace

Namespace Global.DevExpress.XtraTreeList.Nodes

    Public Class TreeListNode
        Private ReadOnly _zeile As DataRow

        Friend Sub New(ByVal zeile As DataRow)
            _zeile = zeile
        End Sub

        ''' <summary>
        ''' Der Wert eines Feldes der Zeile zu diesem Knoten.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal fieldName As Object) As Object
            Get
                Return _zeile(CStr(fieldName))
            End Get
        End Property
    End Class

End Namespace

Namespace Global.DevExpress.XtraTreeList.Columns

    Public Class TreeListColumn
        Inherits Component

        Public Property Name As String = ""
        Public Property Caption As String = ""
        Public Property FieldName As String = ""
        Public Property Visible As Boolean
        Public Property VisibleIndex As Integer = -1
        Public Property Width As Integer = 75
        Public Property MinWidth As Integer
    End Class

    Public Class TreeListColumnCollection
        Inherits Collection(Of TreeListColumn)

        Public Sub AddRange(ByVal columns As TreeListColumn())
            For Each c As TreeListColumn In columns
                Add(c)
            Next
        End Sub
    End Class

End Namespace
