' Stand-in für DevExpress.XtraGrid (DevExpress WinForms, kommerziell, hier nicht erhältlich):
' das Grid-Steuerelement mit seinen Ansichten, Ebenen, Navigator, Formatbedingungen und
' Gruppensummen. Formatbedingungen, Summen und Navigator sind Aussehen und werden nur gespeichert.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base

Namespace Global.DevExpress.XtraGrid

    ''' <summary>
    ''' Zeigt DataSource (DataTable, DataView, Liste) über die sichtbaren Spalten seiner
    ''' Hauptansicht in einer DataGridView, die ihre Werte zeilenweise von der Ansicht holt. Die
    ''' Tabelle ist schreibgeschützt; Maus-Ereignisse gehen an die Hauptansicht weiter.
    ''' </summary>
    Public Class GridControl
        Inherits Control
        Implements ISupportInitialize

        Private _mainView As BaseView
        Private _dataSource As Object

        ''' <summary>
        ''' True, solange der Code die Tabelle umbaut; ihre Ereignisse ändern dann nichts.
        ''' </summary>
        Private _aufbau As Boolean

        Friend ReadOnly Tabelle As New DataGridView With {.Dock = DockStyle.Fill, .VirtualMode = True, .ReadOnly = True,
            .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .AllowUserToResizeRows = False,
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False}

        Public Sub New()
            Controls.Add(Tabelle)
            AddHandler Tabelle.CellValueNeeded, AddressOf ZellwertLiefern
            AddHandler Tabelle.CurrentCellChanged, AddressOf AktuelleZelleGeändert
            AddHandler Tabelle.ColumnWidthChanged, AddressOf SpaltenbreiteGeändert
            ' Clicks land on the inner table, so GridControl's own MouseDown and DoubleClick
            ' events are not raised for them. Only the main view receives those, and only
            ' MouseDoubleClick is passed on to GridControl's handlers. In DevExpress the control
            ' also raises its own mouse events.
            AddHandler Tabelle.MouseDown, Sub(s, e) If _mainView IsNot Nothing Then _mainView.OnMouseDown(e)
            AddHandler Tabelle.DoubleClick, Sub(s, e) If _mainView IsNot Nothing Then _mainView.OnDoubleClick(e)
            AddHandler Tabelle.MouseDoubleClick, Sub(s, e) OnMouseDoubleClick(e)
        End Sub

        Public ReadOnly Property ViewCollection As New ViewRepositoryCollection

        ''' <summary>
        ''' Alle Ansichten des Grids (dieselbe Sammlung wie ViewCollection).
        ''' </summary>
        Public ReadOnly Property Views As ViewRepositoryCollection
            Get
                Return ViewCollection
            End Get
        End Property

        Public Property MainView As BaseView
            Get
                Return _mainView
            End Get
            Set(ByVal value As BaseView)
                _mainView = value
                If value IsNot Nothing Then value.GridControl = Me
                SpaltenAnzeigen()
            End Set
        End Property

        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(ByVal value As Object)
                _dataSource = value
                If _mainView IsNot Nothing Then _mainView.Neuaufbau()
            End Set
        End Property

        Public ReadOnly Property RepositoryItems As New RepositoryItemCollection
        Public ReadOnly Property LevelTree As New GridLevelTree
        Public ReadOnly Property EmbeddedNavigator As New GridControlNavigator
        Public Property UseEmbeddedNavigator As Boolean

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            SpaltenAnzeigen()
        End Sub

#Region "Anzeige der Hauptansicht"

        ''' <summary>
        ''' Stellt Spalten (Überschrift, Breite, Reihenfolge) und Mehrfachauswahl nach der Hauptansicht ein.
        ''' </summary>
        Friend Sub SpaltenAnzeigen()
            Dim v As ColumnView = TryCast(_mainView, ColumnView)
            Dim spalten As List(Of GridColumn) = If(v Is Nothing, New List(Of GridColumn), v.SichtbareSpalten)
            Dim gv As Views.Grid.GridView = TryCast(_mainView, Views.Grid.GridView)
            Dim neu As Boolean = Not spalten.SequenceEqual(Tabelle.Columns.Cast(Of DataGridViewColumn).Select(Function(c) DirectCast(c.Tag, GridColumn)))
            _aufbau = True
            Try
                Tabelle.MultiSelect = gv IsNot Nothing AndAlso gv.OptionsSelection.MultiSelect
                If neu Then
                    Tabelle.Columns.Clear()
                    For Each c As GridColumn In spalten
                        ' Clicking a header sorts nothing in this stub, unlike DevExpress, where a
                        ' header click sorts by that column.
                        Tabelle.Columns.Add(New DataGridViewTextBoxColumn With {.Tag = c, .SortMode = DataGridViewColumnSortMode.NotSortable})
                    Next
                End If
                For Each dc As DataGridViewColumn In Tabelle.Columns
                    Dim c As GridColumn = DirectCast(dc.Tag, GridColumn)
                    dc.HeaderText = c.Caption
                    dc.Width = Math.Max(c.Width, dc.MinimumWidth)
                Next
            Finally
                _aufbau = False
            End Try
            If neu Then ZeilenAnzeigen()
        End Sub

        ''' <summary>
        ''' Zeigt so viele Zeilen, wie die Hauptansicht hat, und markiert ihre aktuelle Zeile.
        ''' </summary>
        Friend Sub ZeilenAnzeigen()
            Dim v As ColumnView = TryCast(_mainView, ColumnView)
            _aufbau = True
            Try
                Tabelle.RowCount = If(v Is Nothing OrElse Tabelle.ColumnCount = 0, 0, v.RowCount)
                Tabelle.ClearSelection()
                Tabelle.Invalidate()
            Finally
                _aufbau = False
            End Try
            If v IsNot Nothing Then FokusAnzeigen(v.FocusedRowHandle)
        End Sub

        Friend Sub FokusAnzeigen(ByVal rowHandle As Integer)
            If rowHandle < 0 OrElse rowHandle >= Tabelle.RowCount Then Return
            _aufbau = True
            Try
                Tabelle.CurrentCell = Tabelle.Rows(rowHandle).Cells(0)
                Tabelle.Rows(rowHandle).Selected = True
            Finally
                _aufbau = False
            End Try
        End Sub

        Friend Function GewählteZeilen() As Integer()
            Return Tabelle.SelectedRows.Cast(Of DataGridViewRow).Select(Function(r) r.Index).OrderBy(Function(i) i).ToArray
        End Function

        Friend Sub ZeileWählen(ByVal rowHandle As Integer)
            If rowHandle < Tabelle.RowCount Then Tabelle.Rows(rowHandle).Selected = True
        End Sub

        ''' <summary>
        ''' Die Zeile unter einem Punkt; die Tabelle füllt das Grid, so gelten dieselben Koordinaten.
        ''' </summary>
        Friend Function ZeileBei(ByVal pt As Point) As Integer
            Dim h As Integer = Tabelle.HitTest(pt.X, pt.Y).RowIndex
            Return If(h >= 0, h, ColumnView.KeineZeile)
        End Function

        Private Sub ZellwertLiefern(ByVal sender As Object, ByVal e As DataGridViewCellValueEventArgs)
            Dim v As ColumnView = TryCast(_mainView, ColumnView)
            If v IsNot Nothing AndAlso e.ColumnIndex >= 0 Then e.Value = v.Wert(e.RowIndex, DirectCast(Tabelle.Columns(e.ColumnIndex).Tag, GridColumn).FieldName)
        End Sub

        Private Sub AktuelleZelleGeändert(ByVal sender As Object, ByVal e As EventArgs)
            Dim v As ColumnView = TryCast(_mainView, ColumnView)
            If Not _aufbau AndAlso v IsNot Nothing AndAlso Tabelle.CurrentCellAddress.Y >= 0 Then v.FokusGeändert(Tabelle.CurrentCellAddress.Y)
        End Sub

        ''' <summary>
        ''' Eine vom Benutzer gezogene Breite gilt für die Spalte und damit auch für ihr Layout.
        ''' </summary>
        Private Sub SpaltenbreiteGeändert(ByVal sender As Object, ByVal e As DataGridViewColumnEventArgs)
            If Not _aufbau Then DirectCast(e.Column.Tag, GridColumn).Width = e.Column.Width
        End Sub

#End Region

    End Class

    Public Class ViewRepositoryCollection
        Inherits Collection(Of BaseView)

        Public Sub AddRange(ByVal views As BaseView())
            For Each v As BaseView In views
                Add(v)
            Next
        End Sub
    End Class

    ''' <summary>
    ''' Die Detailebenen (Master-Detail über eine DataRelation).
    ''' </summary>
    Public Class GridLevelTree
        ''' <summary>
        ''' GridControl only keeps these nodes and never reads them, so no detail views open.
        ''' DevExpress shows the LevelTemplate view with each master row's related rows.
        ''' </summary>
        Public ReadOnly Property Nodes As New GridLevelNodeCollection
    End Class

    Public Class GridLevelNode
        Public Property LevelTemplate As BaseView
        Public Property RelationName As String = ""
    End Class

    Public Class GridLevelNodeCollection
        Inherits Collection(Of GridLevelNode)

        Public Sub AddRange(ByVal nodes As GridLevelNode())
            For Each n As GridLevelNode In nodes
                Add(n)
            Next
        End Sub
    End Class

    ''' <summary>
    ''' Die Datensatz-Navigationsleiste unter dem Grid; nur Aussehen.
    ''' </summary>
    Public Class GridControlNavigator
        Public Property Name As String = ""
        Public Property TextStringFormat As String = ""
        Public ReadOnly Property Buttons As New NavigatorButtons
        Public ReadOnly Property Appearance As New AppearanceObject
    End Class

    Public Class NavigatorButtons
        Public ReadOnly Property Append As New NavigatorButton
        Public ReadOnly Property CancelEdit As New NavigatorButton
        Public ReadOnly Property Edit As New NavigatorButton
        Public ReadOnly Property EndEdit As New NavigatorButton
        Public ReadOnly Property Remove As New NavigatorButton
    End Class

    Public Class NavigatorButton
        Public Property Visible As Boolean = True
    End Class

    ''' <summary>
    ''' Hebt Zeilen hervor, deren Spaltenwert die Bedingung erfüllt (z. B. rot).
    ''' </summary>
    Public Class StyleFormatCondition
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Property ApplyToRow As Boolean
        Public Property Column As GridColumn
        Public Property Condition As FormatConditionEnum
        Public Property Value1 As Object
    End Class

    Public Class StyleFormatConditionCollection
        Inherits Collection(Of StyleFormatCondition)

        Public Sub AddRange(ByVal conditions As StyleFormatCondition())
            For Each c As StyleFormatCondition In conditions
                Add(c)
            Next
        End Sub
    End Class

    ''' <summary>
    ''' This stub has only two members. The DevExpress enum also has comparisons such as Greater,
    ''' Less, Between and Expression.
    ''' </summary>
    Public Enum FormatConditionEnum
        None
        Equal
    End Enum

    Public Enum ColumnSortMode
        [Default]
        Value
    End Enum

    Public Class GridSummaryItem
        Public Property SummaryType As DevExpress.Data.SummaryItemType
        Public Property FieldName As String = ""
        Public Property DisplayFormat As String = ""
    End Class

    ''' <summary>
    ''' Summe je Gruppe (z. B. Anzahl), angezeigt in der Gruppenzeile.
    ''' </summary>
    Public Class GridGroupSummaryItem
        Inherits GridSummaryItem

        Public Property ShowInGroupColumnFooter As GridColumn

        Public Sub New(ByVal summaryType As DevExpress.Data.SummaryItemType, ByVal fieldName As String, ByVal showInGroupColumnFooter As GridColumn, ByVal displayFormat As String)
            Me.SummaryType = summaryType
            Me.FieldName = fieldName
            Me.ShowInGroupColumnFooter = showInGroupColumnFooter
            Me.DisplayFormat = displayFormat
        End Sub
    End Class

    Public Class GridGroupSummaryItemCollection
        Inherits Collection(Of GridSummaryItem)

        Public Sub AddRange(ByVal items As GridSummaryItem())
            For Each i As GridSummaryItem In items
                Add(i)
            Next
        End Sub
    End Class

End Namespace
