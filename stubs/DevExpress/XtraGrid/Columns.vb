' Stand-in für DevExpress.XtraGrid.Columns (DevExpress WinForms, kommerziell, hier nicht
' erhältlich): die Spalten einer Grid-Ansicht (Feld, Überschrift, Sichtbarkeit, Reihenfolge) und
' ihre Sortierangaben. Editor, Format und Spaltenoptionen sind Aussehen.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Base

Namespace Global.DevExpress.XtraGrid.Columns

    ''' <summary>
    ''' Zeigt das Feld FieldName unter der Überschrift Caption. Sichtbar sind die Spalten mit
    ''' Visible, geordnet nach VisibleIndex; jede Änderung zeigt die Ansicht neu an.
    ''' </summary>
    Public Class GridColumn
        Inherits Component

        Private _caption As String = ""
        Private _fieldName As String = ""
        Private _visible As Boolean
        Private _visibleIndex As Integer = -1
        Private _width As Integer = 75

        ''' <summary>
        ''' Die Ansicht, in deren Columns die Spalte steht.
        ''' </summary>
        Friend Property View As ColumnView

        Public Property Name As String = ""
        Public Property ColumnEdit As RepositoryItem
        Public Property SortMode As ColumnSortMode
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property OptionsColumn As New OptionsColumn
        Public ReadOnly Property AppearanceCell As New AppearanceObjectEx
        Public ReadOnly Property AppearanceHeader As New AppearanceObjectEx

        ''' <summary>
        ''' The grid of this stub shows an empty caption as an empty header. DevExpress then shows a
        ''' caption built from FieldName.
        ''' </summary>
        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(ByVal value As String)
                _caption = value
                Geändert()
            End Set
        End Property

        Public Property FieldName As String
            Get
                Return _fieldName
            End Get
            Set(ByVal value As String)
                _fieldName = value
                Geändert()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(ByVal value As Boolean)
                ' Only the flag changes here, and VisibleIndex keeps its value, so a column shown
                ' this way can stay at -1. DevExpress gives such a column the next visible index
                ' and sets -1 when hiding it.
                _visible = value
                Geändert()
            End Set
        End Property

        ''' <summary>
        ''' Platz unter den sichtbaren Spalten; ein Wert ab 0 blendet die Spalte ein, -1 aus.
        ''' </summary>
        Public Property VisibleIndex As Integer
            Get
                Return _visibleIndex
            End Get
            Set(ByVal value As Integer)
                _visibleIndex = value
                _visible = value >= 0
                Geändert()
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return _width
            End Get
            Set(ByVal value As Integer)
                _width = value
                Geändert()
            End Set
        End Property

        Private Sub Geändert()
            If View IsNot Nothing Then View.SpaltenGeändert()
        End Sub
    End Class

    Public Class OptionsColumn
        Public Property AllowEdit As Boolean = True
        Public Property AllowFocus As Boolean = True
        Public Property AllowSize As Boolean = True
        Public Property FixedWidth As Boolean
        Public Property [ReadOnly] As Boolean
    End Class

    Public Class GridColumnCollection
        Inherits Collection(Of GridColumn)

        Private ReadOnly _view As ColumnView

        Friend Sub New(ByVal view As ColumnView)
            _view = view
        End Sub

        Public Sub AddRange(ByVal columns As GridColumn())
            For Each c As GridColumn In columns
                Add(c)
            Next
        End Sub

        ''' <summary>
        ''' Legt eine neue, noch ausgeblendete Spalte an, hängt sie an und gibt sie zurück.
        ''' </summary>
        Public Overloads Function Add() As GridColumn
            Dim c As New GridColumn
            Add(c)
            Return c
        End Function

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As GridColumn)
            item.View = _view
            MyBase.InsertItem(index, item)
            _view.SpaltenGeändert()
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            Item(index).View = Nothing
            MyBase.RemoveItem(index)
            _view.SpaltenGeändert()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each c As GridColumn In Me
                c.View = Nothing
            Next
            MyBase.ClearItems()
            _view.SpaltenGeändert()
        End Sub
    End Class

    Public Class GridColumnSortInfo
        Public Property Column As GridColumn
        Public Property SortOrder As ColumnSortOrder

        Public Sub New()
        End Sub

        Public Sub New(ByVal column As GridColumn, ByVal sortOrder As ColumnSortOrder)
            Me.Column = column
            Me.SortOrder = sortOrder
        End Sub
    End Class

    Public Class GridColumnSortInfoCollection
        Inherits Collection(Of GridColumnSortInfo)

        Public Sub AddRange(ByVal infos As GridColumnSortInfo())
            For Each i As GridColumnSortInfo In infos
                Add(i)
            Next
        End Sub
    End Class

End Namespace
