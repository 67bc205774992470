' Stand-in für DevExpress.XtraGrid.Columns (DevExpress WinForms, kommerziell, hier nicht
' erhältlich): die Spalten einer Grid-Ansicht (Feld, Überschrift, Sichtbarkeit, Reihenfolge) und
' ihre Sortierangaben. Breite, Editor, Format und Spaltenoptionen sind Aussehen.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository

Namespace Global.DevExpress.XtraGrid.Columns

    Public Class GridColumn
        Inherits Component

        Public Property Name As String = ""
        Public Property Caption As String = ""
        Public Property FieldName As String = ""
        Public Property Visible As Boolean
        Public Property VisibleIndex As Integer = -1
        Public Property Width As Integer = 75
        Public Property ColumnEdit As RepositoryItem
        Public Property SortMode As ColumnSortMode
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property OptionsColumn As New OptionsColumn
        Public ReadOnly Property AppearanceCell As New AppearanceObjectEx
        Public ReadOnly Property AppearanceHeader As New AppearanceObjectEx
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

        Public Sub AddRange(ByVal columns As GridColumn())
            For Each c As GridColumn In columns
                Add(c)
            Next
        End Sub

        ''' <summary>
        ''' Legt eine neue, sichtbare Spalte an, hängt sie an und gibt sie zurück.
        ''' </summary>
        Public Overloads Function Add() As GridColumn
            Dim c As New GridColumn With {.Visible = True, .VisibleIndex = Count}
            Add(c)
            Return c
        End Function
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
