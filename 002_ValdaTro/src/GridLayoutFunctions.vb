' Saves, lists, restores, deletes and resets the column layouts of DevExpress grid views, keeping
' each saved layout as an XML file with the extension .lay. Every file path is built the same way.
' LayoutStoragePath resolves the optional LayoutPath against the Layout folder under the start
' directory, and the view's caption, if not empty, is added as a subfolder, so views with
' different captions keep separate layout sets. Overloads that take a ListBoxControl use its
' selected entry as the layout name. Overloads that take a list of views call the single-view
' overload for each view and report False if any call failed. Errors are written to ERROR.LOG and
' returned as False or an empty list instead of being thrown.
Imports System.IO
Imports Universal4

Friend Class GridLayoutFunctions

#Region "Laden, Speichern, Löschen und Zurücksetzen von Ansichten"
    ''' <summary>
    ''' Root for relative layout paths, built once from the start directory, so every layout lives
    ''' below its Layout subfolder unless an absolute LayoutPath is given.
    ''' </summary>
    Private Shared LayoutBasePath As String = Application.StartupPath & "\Layout\"

    ''' <summary>
    ''' Fills the list box with the names found by the list-returning overload. True means the list
    ''' box was refilled, even if no layouts exist.
    ''' </summary>
    Public Shared Function GetLayoutList(ByRef GridView As DevExpress.XtraGrid.Views.Grid.GridView, ByRef ListBox As DevExpress.XtraEditors.ListBoxControl, Optional LayoutPath As String = Nothing) As Boolean
        Try
            Dim ls As List(Of String) = GridLayoutFunctions.GetLayoutList(GridView, LayoutPath)

            With ListBox
                .Items.Clear()
                For i As Integer = 0 To ls.Count - 1
                    .Items.Add(ls(i))
                Next
                ' Leaves nothing selected, so the ListBox-based overloads see SelectedIndex -1
                ' until the user picks an entry, and the load and delete ones return False until
                ' then.
                .SelectedIndex = -1
            End With

            Return True
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the bare names of the .lay files in the view's folder, without folder or extension.
    ''' It returns an empty list when the folder is missing or an error occurs.
    ''' </summary>
    Public Shared Function GetLayoutList(ByRef GridView As DevExpress.XtraGrid.Views.Grid.GridView, Optional LayoutPath As String = Nothing) As List(Of String)
        Try
            Dim ls As New List(Of String)
            Dim thePath As String = GridLayoutFunctions.LayoutStoragePath(LayoutPath)

            ' Same folder rule as save, load and delete: for example, LayoutPath Nothing and
            ' caption "Orders" give StartupPath\Layout\Orders\.
            If NINS(GridView.ViewCaption, "", "") <> "" Then thePath &= NINS(GridView.ViewCaption, "", "") & "\"

            If System.IO.Directory.Exists(thePath) Then
                Dim s() As String = System.IO.Directory.GetFiles(thePath, "*.lay")
                For j As Integer = 0 To s.Length - 1
                    If s(j).Length > 4 Then
                        s(j) = Path.GetFileName(s(j))
                        ' Cuts at the last dot, so "Std.v2.lay" is listed as "Std.v2", and
                        ' LoadLayout can rebuild the same file name by appending ".lay".
                        s(j) = s(j).Substring(0, s(j).LastIndexOf("."))
                        ' Names starting with "!" are kept out of the list, though LoadLayout can
                        ' still open them by their exact name.
                        If Not s(j).StartsWith("!") Then ls.Add(s(j))
                    End If
                Next
                Return ls
            Else
                Return New List(Of String)
            End If
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
            Return New List(Of String)
        End Try
    End Function

    ''' <summary>
    ''' Saves each view in turn. Every view is attempted even after a failure, and the result is
    ''' True only if all saves succeeded.
    ''' </summary>
    Public Shared Function SaveLayout(GridViewList As List(Of DevExpress.XtraGrid.Views.Grid.GridView), ByRef ListBox As DevExpress.XtraEditors.ListBoxControl, Optional LayoutName As String = Nothing, Optional LayoutPath As String = Nothing) As Boolean
        Try
            Dim erg As Boolean = True
            For j As Integer = 0 To GridViewList.Count - 1
                ' When LayoutName is Nothing, the user is prompted separately for each view in the
                ' list.
                If GridLayoutFunctions.SaveLayout(GridViewList(j), ListBox, LayoutName, LayoutPath) = False Then erg = False
            Next

            Return erg
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
            Return False
        End Try
    End Function

    Public Shared Function SaveLayout(ByRef GridView As DevExpress.XtraGrid.Views.Grid.GridView, ByRef ListBox As DevExpress.XtraEditors.ListBoxControl, Optional LayoutName As String = Nothing, Optional LayoutPath As String = Nothing) As Boolean
        Try
            Dim LyName As String = Nothing
            ' The selected entry is only passed as DefaultName, the suggestion shown in the
            ' prompt. It does not skip the prompt when LayoutName is Nothing.
            If ListBox.SelectedIndex >= 0 Then LyName = NINS(ListBox.SelectedValue, "", "")
            Return GridLayoutFunctions.SaveLayout(GridView, LyName, LayoutName, LayoutPath)
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
            Return False
        End Try
    End Function

    Public Shared Function SaveLayout(GridViewList As List(Of DevExpress.XtraGrid.Views.Grid.GridView), Optional DefaultName As String = Nothing, Optional LayoutName As String = Nothing, Optional LayoutPath As String = Nothing) As Boolean
        Try
            Dim erg As Boolean = True
            For j As Integer = 0 To GridViewList.Count - 1
                If GridLayoutFunctions.SaveLayout(GridViewList(j), DefaultName, LayoutName, LayoutPath) = False Then erg = False
            Next

            Return erg
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes the view's layout to the file &lt;folder&gt;\&lt;name&gt;.lay, creating the folder
    ''' first. False means there was no usable name or an error occurred.
    ''' </summary>
    Public Shared Function SaveLayout(ByRef GridView As DevExpress.XtraGrid.Views.Grid.GridView, Optional DefaultName As String = Nothing, Optional LayoutName As String = Nothing, Optional LayoutPath As String = Nothing) As Boolean
        Try
            Dim LayoutStoragePath As String = GridLayoutFunctions.LayoutStoragePath(LayoutPath)
            Dim theName As String = String.Empty

            If LayoutName Is Nothing Then
                ' Asks the user for a name, prefilled with DefaultName, and passes the answer
                ' through GenerateFileName before it is used.
                theName = GenerateFileName(NINS(InputBox.Show("Bitte geben Sie einen Namen für die aktuelle Layouteinstellung ein!" & vbNewLine & vbNewLine & "(Nur Buchstaben, Zahlen, Leerzeichen, Unterstrich und Bindestrich sind für den Namen zulässig)", "Layout speichern", NINS(DefaultName, "", ""), InputBox.InputBoxIcon.Asterisk, System.Drawing.ContentAlignment.MiddleCenter, Nothing, InputBox.Colors.Black, Nothing, Nothing, DevExpress.XtraEditors.Controls.BorderStyles.Default, 400, 300, 0, ChrW(0)), "", ""), False, False, False)
            Else
                ' A name supplied by the caller is used as it stands, without the GenerateFileName
                ' step.
                theName = LayoutName
            End If
            ' An empty name stops here, before any folder or file is created.
            If NINS(theName, "", "") = "" Then Return False

            If NINS(GridView.ViewCaption, "", "") <> "" Then LayoutStoragePath &= NINS(GridView.ViewCaption, "", "") & "\"
            ' The folder must exist before SaveLayoutToXml writes into it. CreateDirectory also
            ' builds missing parent folders, such as the Layout folder itself.
            If Not Directory.Exists(LayoutStoragePath) Then Directory.CreateDirectory(LayoutStoragePath)
            GridView.SaveLayoutToXml(LayoutStoragePath & theName & ".lay")

            Return True
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns False while no entry is selected. Otherwise it applies the same named layout to each
    ''' view, reading it from that view's own caption folder.
    ''' </summary>
    Public Shared Function LoadLayout(GridViewList As List(Of DevExpress.XtraGrid.Views.Grid.GridView), ByRef ListBox As DevExpress.XtraEditors.ListBoxControl, Optional LayoutPath As String = Nothing) As Boolean
        Try
            If ListBox.SelectedIndex >= 0 Then
                Dim erg As Boolean = True
                For i As Integer = 0 To GridViewList.Count - 1
                    If GridLayoutFunctions.LoadLayout(GridViewList(i), NINS(ListBox.SelectedValue, "", ""), LayoutPath) = False Then erg = False
                Next
                Return erg
            Else
                Return False
            End If
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
            Return False
        End Try
    End Function

    Public Shared Function LoadLayout(ByRef GridView As DevExpress.XtraGrid.Views.Grid.GridView, ByRef ListBox As DevExpress.XtraEditors.ListBoxControl, Optional LayoutPath As String = Nothing) As Boolean
        Try
            If ListBox.SelectedIndex >= 0 Then
                Return GridLayoutFunctions.LoadLayout(GridView, NINS(ListBox.SelectedValue, "", ""), LayoutPath)
            Else
                Return False
            End If
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
            Return False
        End Try
    End Function

    Public Shared Function LoadLayout(GridViewList As List(Of DevExpress.XtraGrid.Views.Grid.GridView), LayoutName As String, Optional LayoutPath As String = Nothing) As Boolean
        Try
            Dim erg As Boolean = True
            For i As Integer = 0 To GridViewList.Count - 1
                If GridLayoutFunctions.LoadLayout(GridViewList(i), LayoutName, LayoutPath) = False Then erg = False
            Next

            Return erg
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns False when either the folder or the file is missing, leaving the view unchanged. It
    ''' returns True only after RestoreLayoutFromXml has run.
    ''' </summary>
    Public Shared Function LoadLayout(ByRef GridView As DevExpress.XtraGrid.Views.Grid.GridView, LayoutName As String, Optional LayoutPath As String = Nothing) As Boolean
        Try
            Dim LayoutStoragePath As String = GridLayoutFunctions.LayoutStoragePath(LayoutPath)

            If NINS(GridView.ViewCaption, "", "") <> "" Then LayoutStoragePath &= NINS(GridView.ViewCaption, "", "") & "\"

            If Directory.Exists(LayoutStoragePath) Then
                ' LayoutName is reused to hold the full file path; for example, "Std" becomes
                ' StartupPath\Layout\Orders\Std.lay for a view captioned "Orders".
                LayoutName = LayoutStoragePath & NINS(LayoutName, "", "") & ".lay"
                If File.Exists(LayoutName) Then
                    GridView.RestoreLayoutFromXml(LayoutName)
                Else
                    Return False
                End If
            Else
                Return False
            End If

            Return True
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Removes the selected layout from each view's folder. A view lacking that file makes the
    ''' result False, but the files of the other views are still deleted.
    ''' </summary>
    Public Shared Function DeleteLayout(GridViewList As List(Of DevExpress.XtraGrid.Views.Grid.GridView), ByRef ListBox As DevExpress.XtraEditors.ListBoxControl, Optional LayoutPath As String = Nothing) As Boolean
        Try
            If ListBox.SelectedIndex >= 0 Then
                Dim erg As Boolean = True
                For i As Integer = 0 To GridViewList.Count - 1
                    If GridLayoutFunctions.DeleteLayout(GridViewList(i), NINS(ListBox.SelectedValue, "", ""), LayoutPath) = False Then erg = False
                Next
                Return erg
            Else
                Return False
            End If
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
            Return False
        End Try
    End Function

    Public Shared Function DeleteLayout(ByRef GridView As DevExpress.XtraGrid.Views.Grid.GridView, ByRef ListBox As DevExpress.XtraEditors.ListBoxControl, Optional LayoutPath As String = Nothing) As Boolean
        Try
            If ListBox.SelectedIndex >= 0 Then
                Return GridLayoutFunctions.DeleteLayout(GridView, NINS(ListBox.SelectedValue, "", ""), LayoutPath)
            Else
                Return False
            End If
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
            Return False
        End Try
    End Function

    Public Shared Function DeleteLayout(GridViewList As List(Of DevExpress.XtraGrid.Views.Grid.GridView), LayoutName As String, Optional LayoutPath As String = Nothing) As Boolean
        Try
            Dim erg As Boolean = True
            For i As Integer = 0 To GridViewList.Count - 1
                If GridLayoutFunctions.DeleteLayout(GridViewList(i), LayoutName, LayoutPath) = False Then erg = False
            Next

            Return erg
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deleting a layout that does not exist counts as a failure and returns False.
    ''' </summary>
    Public Shared Function DeleteLayout(ByRef GridView As DevExpress.XtraGrid.Views.Grid.GridView, LayoutName As String, Optional LayoutPath As String = Nothing) As Boolean
        Try
            Dim LayoutStoragePath As String = GridLayoutFunctions.LayoutStoragePath(LayoutPath)

            If NINS(GridView.ViewCaption, "", "") <> "" Then LayoutStoragePath &= NINS(GridView.ViewCaption, "", "") & "\"

            If Directory.Exists(LayoutStoragePath) Then
                LayoutName = LayoutStoragePath & NINS(LayoutName, "", "") & ".lay"
                If File.Exists(LayoutName) Then
                    File.Delete(LayoutName)
                Else
                    Return False
                End If
            Else
                Return False
            End If

            Return True
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Resets every view of the grid control that owns this view, not only the view passed in.
    ''' </summary>
    Public Shared Function ResetLayout(ByRef GridView As DevExpress.XtraGrid.Views.Base.BaseView) As Boolean
        Return GridLayoutFunctions.ResetLayout(GridView.GridControl)
    End Function

    ''' <summary>
    ''' Returns True only if each view was one of the four handled types and its reset succeeded.
    ''' </summary>
    Public Shared Function ResetLayout(ByRef GridControl As DevExpress.XtraGrid.GridControl) As Boolean
        Try
            Dim erg As Boolean = True

            For i As Integer = 0 To GridControl.Views.Count - 1
                ' Dispatches on the exact runtime type name. A view of any other type, including a
                ' subclass with a different name, makes the result False, while the remaining
                ' views are still reset.
                Select Case CType(GridControl.Views(i), Object).GetType.Name
                    Case "GridView"
                        ' The CType fixes the static type, so the overload for that view class is
                        ' chosen instead of the control-level one.
                        If GridLayoutFunctions.ResetLayout(CType(GridControl.Views(i), DevExpress.XtraGrid.Views.Grid.GridView)) = False Then erg = False
                    Case "CardView"
                        If GridLayoutFunctions.ResetLayout(CType(GridControl.Views(i), DevExpress.XtraGrid.Views.Card.CardView)) = False Then erg = False
                    Case "BandedGridView"
                        If GridLayoutFunctions.ResetLayout(CType(GridControl.Views(i), DevExpress.XtraGrid.Views.BandedGrid.BandedGridView)) = False Then erg = False
                    Case "AdvBandedGridView"
                        If GridLayoutFunctions.ResetLayout(CType(GridControl.Views(i), DevExpress.XtraGrid.Views.BandedGrid.AdvBandedGridView)) = False Then erg = False
                    Case Else
                        erg = False
                End Select
            Next

            Return erg
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Clears filter, grouping and sorting and makes every column visible. Column order, widths and
    ''' other settings are left as they are.
    ''' </summary>
    Public Shared Function ResetLayout(ByRef GridView As DevExpress.XtraGrid.Views.BandedGrid.AdvBandedGridView) As Boolean
        Try
            With GridView
                .ClearColumnsFilter()
                .ClearGrouping()
                .ClearSorting()
                For j As Integer = 0 To .Columns.Count - 1
                    .Columns(j).Visible = True
                Next

            End With

            Return True
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
            Return False
        End Try
    End Function

    Public Shared Function ResetLayout(ByRef GridView As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView) As Boolean
        Try
            With GridView
                .ClearColumnsFilter()
                .ClearGrouping()
                .ClearSorting()
                For j As Integer = 0 To .Columns.Count - 1
                    .Columns(j).Visible = True
                Next

            End With

            Return True
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Unlike the other view overloads, this one does not clear grouping.
    ''' </summary>
    Public Shared Function ResetLayout(ByRef GridView As DevExpress.XtraGrid.Views.Card.CardView) As Boolean
        Try
            With GridView
                .ClearColumnsFilter()
                .ClearSorting()

                For j As Integer = 0 To .Columns.Count - 1
                    .Columns(j).Visible = True
                Next

            End With

            Return True
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
            Return False
        End Try
    End Function

    Public Shared Function ResetLayout(ByRef GridView As DevExpress.XtraGrid.Views.Grid.GridView) As Boolean
        Try
            With GridView
                .ClearColumnsFilter()
                .ClearGrouping()
                .ClearSorting()
                For j As Integer = 0 To .Columns.Count - 1
                    .Columns(j).Visible = True
                Next

            End With

            Return True
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' A path counts as absolute only if its second character is ":" (e.g. "D:\Layouts") or it
    ''' starts with "//" or "\\". Any other path is appended to LayoutBasePath.
    ''' </summary>
    Private Shared Function LayoutStoragePath(Path As String) As String
        Try
            Dim retval As String = String.Empty
            ' No LayoutPath means the shared Layout folder itself.
            If String.IsNullOrEmpty(Path) Then
                retval = LayoutBasePath
            Else
                If (Path.IndexOf(":") = 1) Or (Path.StartsWith("//")) Or (Path.StartsWith("\\")) Then
                    retval = Path
                Else
                    ' A relative path becomes a subfolder; for example, "Orders" gives
                    ' StartupPath\Layout\Orders.
                    retval = LayoutBasePath & Path
                End If
            End If
            ' Callers append the caption and file name directly, so the result must end in a
            ' backslash; for example, "D:\Lay" becomes "D:\Lay\".
            If (Not retval.EndsWith("\")) Then retval &= "\"
            Return retval
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
            Return Path
        End Try
    End Function

#End Region

End Class
