' Stand-in für die Ansichten aus DevExpress.XtraGrid.Views (DevExpress WinForms, kommerziell,
' hier nicht erhältlich): BaseView, ColumnView und GridView mit Zeilen, Auswahl, Filter und
' Layout, ihre Optionen und die Trefferauskunft. Die Klassennamen sind die des Originals, weil
' der Aufrufer nach GetType.Name unterscheidet. Optionen, die nur das Aussehen ändern, werden
' nur gespeichert.
Imports System.ComponentModel
Imports System.IO
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo

Namespace Global.DevExpress.XtraGrid.Views.Base

    Public Class BaseView
        Inherits Component
        Implements ISupportInitialize

        Public Event MouseDown As MouseEventHandler
        Public Event DoubleClick As EventHandler

        Public Property Name As String = ""
        Public Property GridControl As GridControl

        Protected Sub OnMouseDown(ByVal e As MouseEventArgs)
            RaiseEvent MouseDown(Me, e)
        End Sub

        Protected Sub OnDoubleClick(ByVal e As EventArgs)
            RaiseEvent DoubleClick(Me, e)
        End Sub

        Public Overridable Sub SaveLayoutToStream(ByVal stream As Stream)
        End Sub

        Public Overridable Sub RestoreLayoutFromStream(ByVal stream As Stream)
        End Sub

        Public Sub RestoreLayoutFromStream(ByVal stream As Stream, ByVal options As OptionsLayoutBase)
            RestoreLayoutFromStream(stream)
        End Sub

        Public Sub SaveLayoutToXml(ByVal xmlFile As String)
            Using f As New FileStream(xmlFile, FileMode.Create)
                SaveLayoutToStream(f)
            End Using
        End Sub

        Public Sub RestoreLayoutFromXml(ByVal xmlFile As String)
            Using f As New FileStream(xmlFile, FileMode.Open, FileAccess.Read)
                RestoreLayoutFromStream(f)
            End Using
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>
    ''' Ansicht mit Spalten, Filter und Sortierung.
    ''' </summary>
    Public Class ColumnView
        Inherits BaseView

        Public ReadOnly Property Columns As New GridColumnCollection
        Public ReadOnly Property SortInfo As New GridColumnSortInfoCollection

        ''' <summary>
        ''' Der Zeilenfilter; gibt genau den gesetzten Text zurück, "" = kein Filter.
        ''' </summary>
        Public Property ActiveFilterString As String = ""

        Public Sub ClearColumnsFilter()
            ActiveFilterString = ""
        End Sub

        Public Sub ClearSorting()
            SortInfo.Clear()
        End Sub
    End Class

    Public Enum ShowFilterPanelMode
        [Default]
        Never
    End Enum

End Namespace

Namespace Global.DevExpress.XtraGrid.Views.Grid

    Public Class GridView
        Inherits DevExpress.XtraGrid.Views.Base.ColumnView

        ''' <summary>
        ''' Zeilennummer für "keine Zeile".
        ''' </summary>
        Friend Const KeineZeile As Integer = Integer.MinValue

        Public ReadOnly Property OptionsBehavior As New GridOptionsBehavior
        Public ReadOnly Property OptionsView As New GridOptionsView
        Public ReadOnly Property OptionsSelection As New GridOptionsSelection
        Public ReadOnly Property OptionsPrint As New GridOptionsPrint
        Public ReadOnly Property OptionsDetail As New GridOptionsDetail
        Public ReadOnly Property OptionsCustomization As New GridOptionsCustomization
        Public ReadOnly Property FormatConditions As New StyleFormatConditionCollection
        Public ReadOnly Property GroupSummary As New GridGroupSummaryItemCollection
        Public Property FocusRectStyle As DrawFocusRectStyle
        Public Property GroupCount As Integer

        ''' <summary>
        ''' Überschrift der Ansicht; "" solange keine gesetzt ist.
        ''' </summary>
        Public ReadOnly Property ViewCaption As String
            Get
                Return ""
            End Get
        End Property

        ''' <summary>
        ''' Die Liste, die das Grid zeigt.
        ''' </summary>
        Public ReadOnly Property DataSource As Object
            Get
                Return If(GridControl Is Nothing, Nothing, GridControl.DataSource)
            End Get
        End Property

        Public Property FocusedRowHandle As Integer = KeineZeile

        Public ReadOnly Property RowCount As Integer
            Get
                Return 0
            End Get
        End Property

        Public ReadOnly Property SelectedRowsCount As Integer
            Get
                Return GetSelectedRows.Length
            End Get
        End Property

        Public Function GetSelectedRows() As Integer()
            Return New Integer() {}
        End Function

        Public Sub SelectRow(ByVal rowHandle As Integer)
        End Sub

        Public Function GetDataRow(ByVal rowHandle As Integer) As DataRow
            Return Nothing
        End Function

        Public Function GetDataSourceRowIndex(ByVal rowHandle As Integer) As Integer
            Return -1
        End Function

        Public Function GetFocusedRowCellValue(ByVal fieldName As String) As Object
            Return Nothing
        End Function

        Public Function CalcHitInfo(ByVal pt As Point) As GridHitInfo
            Return New GridHitInfo With {.RowHandle = KeineZeile}
        End Function

        Public Sub ClearGrouping()
            GroupCount = 0
        End Sub

        Public Sub ExpandAllGroups()
        End Sub

        Public Sub BestFitColumns()
        End Sub

        Public Sub GuessAutoFilterRowValuesFromFilter()
        End Sub
    End Class

    Public Class GridOptionsBehavior
        Public Property Editable As Boolean = True
    End Class

    Public Class GridOptionsView
        Public Property ColumnAutoWidth As Boolean = True
        Public Property EnableAppearanceEvenRow As Boolean
        Public Property EnableAppearanceOddRow As Boolean
        Public Property RowAutoHeight As Boolean
        Public Property ShowAutoFilterRow As Boolean
        Public Property ShowColumnHeaders As Boolean = True
        Public Property ShowDetailButtons As Boolean = True
        Public Property ShowFilterPanelMode As DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode
        Public Property ShowGroupPanel As Boolean = True
        Public Property ShowHorizontalLines As DefaultBoolean
        Public Property ShowIndicator As Boolean = True
    End Class

    Public Class GridOptionsSelection
        Public Property MultiSelect As Boolean
        Public Property EnableAppearanceFocusedCell As Boolean = True
    End Class

    Public Class GridOptionsPrint
        Public Property AutoWidth As Boolean = True
        Public Property EnableAppearanceEvenRow As Boolean
        Public Property EnableAppearanceOddRow As Boolean
    End Class

    Public Class GridOptionsDetail
        Public Property ShowDetailTabs As Boolean = True
    End Class

    Public Class GridOptionsCustomization
        Public Property AllowGroup As Boolean = True
    End Class

    Public Enum DrawFocusRectStyle
        CellFocus
        RowFocus
    End Enum

End Namespace

Namespace Global.DevExpress.XtraGrid.Views.Grid.ViewInfo

    ''' <summary>
    ''' Was unter einem Punkt der Ansicht liegt.
    ''' </summary>
    Public Class GridHitInfo
        Public Property RowHandle As Integer
    End Class

End Namespace
