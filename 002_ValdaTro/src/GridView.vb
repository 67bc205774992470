' Gives a grid layout save, load, list, delete and reset interface for DevExpress grid views as
' shared functions that hold no state. Each function passes its arguments unchanged to the
' same-named function of GridLayoutFunctions and returns that result, so all the real work and
' every failure rule lives there. Overloads differ in two ways: one view or a list of views, and a
' ListBoxControl or an explicit layout name. Nothing defaults for names and paths are passed on as
' Nothing, so the callee decides what an omitted value means.
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors
Imports ValdaTro.GridLayoutFunctions

''' <summary>
''' Inside this class the bare name GridView means the class itself, not the DevExpress type, so
''' every view parameter spells out DevExpress.XtraGrid.Views.Grid.GridView in full.
''' </summary>
Public Class GridView

#Region "Layout Functions"
    ''' <summary>
    ''' The ListBox is passed ByRef, so a callee that takes it ByRef and assigns a new control would
    ''' change the caller's variable as well.
    ''' </summary>
    Public Shared Function GetLayoutList(ByRef GridView As DevExpress.XtraGrid.Views.Grid.GridView, ByRef ListBox As ListBoxControl, Optional ByVal LayoutPath As String = Nothing) As Boolean
        Return GridLayoutFunctions.GetLayoutList(GridView, ListBox, LayoutPath)
    End Function
    ''' <summary>
    ''' This overload is chosen when no ListBoxControl is passed, and returns the callee's list of
    ''' strings instead of a Boolean.
    ''' </summary>
    Public Shared Function GetLayoutList(ByRef GridView As DevExpress.XtraGrid.Views.Grid.GridView, Optional ByVal LayoutPath As String = Nothing) As List(Of String)
        Return GridLayoutFunctions.GetLayoutList(GridView, LayoutPath)
    End Function

    ''' <summary>
    ''' The list overloads let several views share one layout operation; the list is handed on as
    ''' is, so its order and its contents are the callee's to check.
    ''' </summary>
    Public Shared Function SaveLayout(ByVal GridViewList As List(Of DevExpress.XtraGrid.Views.Grid.GridView), ByRef ListBox As ListBoxControl, Optional ByVal LayoutName As String = Nothing, Optional ByVal LayoutPath As String = Nothing) As Boolean
        Return GridLayoutFunctions.SaveLayout(GridViewList, ListBox, LayoutName, LayoutPath)
    End Function
    Public Shared Function SaveLayout(ByRef GridView As DevExpress.XtraGrid.Views.Grid.GridView, ByRef ListBox As ListBoxControl, Optional ByVal LayoutName As String = Nothing, Optional ByVal LayoutPath As String = Nothing) As Boolean
        Return GridLayoutFunctions.SaveLayout(GridView, ListBox, LayoutName, LayoutPath)
    End Function
    ''' <summary>
    ''' A call such as SaveLayout(view, Nothing) fits both the ListBoxControl and String overloads,
    ''' so pass a typed variable as the second argument to pick one.
    ''' </summary>
    Public Shared Function SaveLayout(ByVal GridViewList As List(Of DevExpress.XtraGrid.Views.Grid.GridView), Optional ByVal DefaultName As String = Nothing, Optional ByVal LayoutName As String = Nothing, Optional ByVal LayoutPath As String = Nothing) As Boolean
        Return GridLayoutFunctions.SaveLayout(GridViewList, DefaultName, LayoutName, LayoutPath)
    End Function
    Public Shared Function SaveLayout(ByRef GridView As DevExpress.XtraGrid.Views.Grid.GridView, Optional ByVal DefaultName As String = Nothing, Optional ByVal LayoutName As String = Nothing, Optional ByVal LayoutPath As String = Nothing) As Boolean
        Return GridLayoutFunctions.SaveLayout(GridView, DefaultName, LayoutName, LayoutPath)
    End Function

    Public Shared Function LoadLayout(ByVal GridViewList As List(Of DevExpress.XtraGrid.Views.Grid.GridView), ByRef ListBox As ListBoxControl, Optional ByVal LayoutPath As String = Nothing) As Boolean
        Return GridLayoutFunctions.LoadLayout(GridViewList, ListBox, LayoutPath)
    End Function
    Public Shared Function LoadLayout(ByRef GridView As DevExpress.XtraGrid.Views.Grid.GridView, ByRef ListBox As ListBoxControl, Optional ByVal LayoutPath As String = Nothing) As Boolean
        Return GridLayoutFunctions.LoadLayout(GridView, ListBox, LayoutPath)
    End Function
    ''' <summary>
    ''' The layout name here is required rather than optional, which keeps this overload apart from
    ''' the ListBox form.
    ''' </summary>
    Public Shared Function LoadLayout(ByVal GridViewList As List(Of DevExpress.XtraGrid.Views.Grid.GridView), ByVal LayoutName As String, Optional ByVal LayoutPath As String = Nothing) As Boolean
        Return GridLayoutFunctions.LoadLayout(GridViewList, LayoutName, LayoutPath)
    End Function
    Public Shared Function LoadLayout(ByRef GridView As DevExpress.XtraGrid.Views.Grid.GridView, ByVal LayoutName As String, Optional ByVal LayoutPath As String = Nothing) As Boolean
        Return GridLayoutFunctions.LoadLayout(GridView, LayoutName, LayoutPath)
    End Function

    Public Shared Function DeleteLayout(ByVal GridViewList As List(Of DevExpress.XtraGrid.Views.Grid.GridView), ByRef ListBox As ListBoxControl, Optional ByVal LayoutPath As String = Nothing) As Boolean
        Return GridLayoutFunctions.DeleteLayout(GridViewList, ListBox, LayoutPath)
    End Function
    Public Shared Function DeleteLayout(ByRef GridView As DevExpress.XtraGrid.Views.Grid.GridView, ByRef ListBox As ListBoxControl, Optional ByVal LayoutPath As String = Nothing) As Boolean
        Return GridLayoutFunctions.DeleteLayout(GridView, ListBox, LayoutPath)
    End Function
    Public Shared Function DeleteLayout(ByVal GridViewList As List(Of DevExpress.XtraGrid.Views.Grid.GridView), ByVal LayoutName As String, Optional ByVal LayoutPath As String = Nothing) As Boolean
        Return GridLayoutFunctions.DeleteLayout(GridViewList, LayoutName, LayoutPath)
    End Function
    Public Shared Function DeleteLayout(ByRef GridView As DevExpress.XtraGrid.Views.Grid.GridView, ByVal LayoutName As String, Optional ByVal LayoutPath As String = Nothing) As Boolean
        Return GridLayoutFunctions.DeleteLayout(GridView, LayoutName, LayoutPath)
    End Function

    ''' <summary>
    ''' Reset takes the wider BaseView or a whole GridControl and accepts no name or path, unlike
    ''' the other operations.
    ''' </summary>
    Public Shared Function ResetLayout(ByRef GridView As DevExpress.XtraGrid.Views.Base.BaseView) As Boolean
        Return GridLayoutFunctions.ResetLayout(GridView)
    End Function
    Public Shared Function ResetLayout(ByRef GridControl As DevExpress.XtraGrid.GridControl) As Boolean
        Return GridLayoutFunctions.ResetLayout(GridControl)
    End Function
#End Region

End Class
