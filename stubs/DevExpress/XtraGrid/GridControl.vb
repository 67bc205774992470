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
    ''' Zeigt DataSource (DataTable, DataView, Liste) über die Spalten seiner Hauptansicht.
    ''' </summary>
    Public Class GridControl
        Inherits Control
        Implements ISupportInitialize

        Private _mainView As BaseView
        Private _dataSource As Object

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
            End Set
        End Property

        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(ByVal value As Object)
                _dataSource = value
            End Set
        End Property

        Public ReadOnly Property RepositoryItems As New RepositoryItemCollection
        Public ReadOnly Property LevelTree As New GridLevelTree
        Public ReadOnly Property EmbeddedNavigator As New GridControlNavigator
        Public Property UseEmbeddedNavigator As Boolean

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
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
