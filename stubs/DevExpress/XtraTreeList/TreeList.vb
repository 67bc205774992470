' Stand-in für DevExpress.XtraTreeList (DevExpress WinForms, kommerziell, hier nicht erhältlich):
' eine Baumliste, die ihre Hierarchie aus einer DataTable bildet (KeyFieldName/ParentFieldName),
' mit Mehrfachauswahl und Trefferauskunft. Bildliste, Spaltenbreiten und Ansichtsoptionen sind
' Aussehen und werden nur gespeichert.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraTreeList.Nodes

Namespace Global.DevExpress.XtraTreeList

    ''' <summary>
    ''' Zeigt die Knoten als Zeilen einer Liste mit den sichtbaren Spalten, jede Ebene eingerückt
    ''' unter ihrem Elternknoten; alle Knoten sind aufgeklappt.
    ''' </summary>
    Public Class TreeList
        Inherits Control
        Implements ISupportInitialize

        Private _dataSource As Object
        Private ReadOnly _liste As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True, .HideSelection = False}

        Public Sub New()
            Controls.Add(_liste)
            AddHandler _liste.MouseDown, Sub(s, e) OnMouseDown(e)
        End Sub

        Public ReadOnly Property Columns As New TreeListColumnCollection
        Public ReadOnly Property OptionsBehavior As New TreeListOptionsBehavior
        Public ReadOnly Property OptionsSelection As New TreeListOptionsSelection
        Public ReadOnly Property OptionsView As New TreeListOptionsView
        Public Property KeyFieldName As String = "ID"

        ''' <summary>
        ''' Feld mit dem Schlüssel des Elternknotens; ein Knoten, dessen Elternschlüssel keine Zeile
        ''' hat (z. B. 0), steht oben.
        ''' </summary>
        Public Property ParentFieldName As String = "ParentID"
        Public Property ImageIndexFieldName As String = ""
        Public Property SelectImageList As Object

        ''' <summary>
        ''' Eine DataTable oder Nothing (leer).
        ''' </summary>
        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(ByVal value As Object)
                _dataSource = value
                ' Rows and list columns are rebuilt only here. Columns or
                ' OptionsSelection.MultiSelect changed after DataSource is set have no effect
                ' until DataSource is set again, whereas DevExpress TreeList picks up column
                ' changes at once.
                Aufbauen()
            End Set
        End Property

        ''' <summary>
        ''' Die gewählten Knoten.
        ''' </summary>
        Public ReadOnly Property Selection As TreeListMultiSelection
            Get
                Dim s As New TreeListMultiSelection
                For Each i As ListViewItem In _liste.SelectedItems
                    s.Add(DirectCast(i.Tag, TreeListNode))
                Next
                Return s
            End Get
        End Property

        ''' <summary>
        ''' Die Knoten sind immer aufgeklappt.
        ''' </summary>
        Public Sub ExpandAll()
        End Sub

        ''' <summary>
        ''' Der Knoten unter einem Punkt (Koordinaten der Baumliste).
        ''' </summary>
        Public Function CalcHitInfo(ByVal pt As Point) As TreeListHitInfo
            Dim i As ListViewItem = _liste.GetItemAt(pt.X, pt.Y)
            Return New TreeListHitInfo With {.Node = If(i Is Nothing, Nothing, DirectCast(i.Tag, TreeListNode))}
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Private Sub Aufbauen()
            Dim spalten As List(Of TreeListColumn) = Columns.Where(Function(c) c.Visible).OrderBy(Function(c) c.VisibleIndex).ToList
            ' Only a DataTable yields nodes in this stub; a DataView, BindingSource or list leaves
            ' the tree empty, whereas DevExpress TreeList binds those sources too.
            Dim dt As DataTable = TryCast(_dataSource, DataTable)
            _liste.BeginUpdate()
            _liste.Items.Clear()
            _liste.Columns.Clear()
            _liste.MultiSelect = OptionsSelection.MultiSelect
            For Each c As TreeListColumn In spalten
                _liste.Columns.Add(c.Caption, c.Width)
            Next
            If dt IsNot Nothing AndAlso spalten.Count > 0 AndAlso dt.Columns.Contains(KeyFieldName) AndAlso dt.Columns.Contains(ParentFieldName) Then
                Dim zeilen As List(Of DataRow) = dt.Rows.Cast(Of DataRow).ToList
                Dim schlüssel As New HashSet(Of Object)(zeilen.Select(Function(r) r(KeyFieldName)))
                Dim kinder As ILookup(Of Object, DataRow) = zeilen.ToLookup(Function(r) r(ParentFieldName))
                For Each r As DataRow In zeilen.Where(Function(z) Not schlüssel.Contains(z(ParentFieldName)))
                    Hinzufügen(r, 0, kinder, spalten)
                Next
            End If
            _liste.EndUpdate()
        End Sub

        Private Sub Hinzufügen(ByVal r As DataRow, ByVal ebene As Integer, ByVal kinder As ILookup(Of Object, DataRow), ByVal spalten As List(Of TreeListColumn))
            Dim texte() As String = spalten.Select(Function(c) If(r.Table.Columns.Contains(c.FieldName), Convert.ToString(r(c.FieldName)), "")).ToArray
            texte(0) = New String(" "c, 4 * ebene) & texte(0)
            _liste.Items.Add(New ListViewItem(texte) With {.Tag = New TreeListNode(r)})
            For Each k As DataRow In kinder(r(KeyFieldName))
                Hinzufügen(k, ebene + 1, kinder, spalten)
            Next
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
                ' This stub accepts only a field name, since a TreeListColumn passed as the key
                ' fails at CStr. DevExpress TreeListNode also accepts a column object here.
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
