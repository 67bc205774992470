''' <summary>
''' Dialog that lists employees (ID and Name from the Mitarbeiter table) in a DevExpress grid and
''' reports which one was picked. On Load the form shows a wait cursor and queues LoadData on the
''' thread pool; LoadData runs the query and hands the table to SetDataSource, which switches to the
''' UI thread, binds the grid and restores the cursor. OK or a grid double-click stores the focused
''' row's ID, raises UserSelected, sets DialogResult to OK and hides the form. The grid layout can
''' be saved to a string and restored from one.
''' </summary>
Public Class WWSUserSearch

    Private Delegate Sub SetDataSourceDelegate(ByVal Table As DataTable)
    Private Delegate Sub lockFromDelegate(ByVal Lock As Boolean)

    Public Event UserSelected As WWSUserSearch.UserSelectedEventHandler

    Public Delegate Sub UserSelectedEventHandler(ByVal sender As Object, ByVal e As WWSUserSearchResultEventArgs)

    Private cn As Obvoza.Data.DataProvider = Nothing
    ''' <summary>
    ''' -1 means no user chosen yet; SelectedWWSUserId throws while it holds this value.
    ''' </summary>
    Private mySelectedWWSUserId As Integer = -1

    Public Sub New(ByVal Connection As Obvoza.Data.DataProvider)

        DevExpress.Skins.SkinManager.EnableFormSkins()
        InitializeComponent()
        ' Must follow InitializeComponent because it adds columns to grView, which exists only
        ' after that call.
        Localize()
        cn = Connection
    End Sub

    Private Sub WWSUserSearch_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        lockForm(True)
        ' The provider is passed as the work-item state, which LoadData casts back to a
        ' DataProvider.
        System.Threading.ThreadPool.QueueUserWorkItem(AddressOf Me.LoadData, cn.Clone)
    End Sub

    Private Sub Localize()
        Dim Rm As New System.Resources.ResourceManager("Obvoza.Common.WWSUserSearchTranslation", Me.GetType.Assembly)
        Dim MyCol As DevExpress.XtraGrid.Columns.GridColumn = Nothing
        MyCol = grView.Columns.Add
        With MyCol
            .Name = "Id"
            .Caption = Rm.GetString("IdColumn_Caption")
            ' This field name is what cmdOk_Click reads from the focused row.
            .FieldName = "ID"
            .Visible = True
            .VisibleIndex = 0
        End With
        MyCol = grView.Columns.Add
        With MyCol
            .Name = "Name"
            .Caption = Rm.GetString("NameColumn_Caption")
            .FieldName = "Name"
            .Visible = True
            .VisibleIndex = 1
        End With
    End Sub

    Public ReadOnly Property SelectedWWSUserId() As Integer
        Get
            ' Throws until OK has been pressed with at least one row in the grid.
            If mySelectedWWSUserId = -1 Then
                Throw New System.NullReferenceException
            End If
            Return mySelectedWWSUserId
        End Get
    End Property

    Private Sub grOverView_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grOverView.MouseDoubleClick
        ' A double-click takes the same path as the OK button.
        cmdOk_Click(Nothing, New EventArgs)
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Hide keeps the instance alive, so the caller can still read its properties.
        Me.Hide()
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Try
            ' With an empty grid nothing is stored or raised, yet the dialog still closes with OK,
            ' so SelectedWWSUserId then throws.
            If Me.grView.RowCount <> 0 Then
                mySelectedWWSUserId = CInt(Me.grView.GetFocusedRowCellValue("ID"))
                Dim UserSelectedResultEvent As WWSUserSearchResultEventArgs = New WWSUserSearchResultEventArgs(mySelectedWWSUserId)
                RaiseEvent UserSelected(Me, UserSelectedResultEvent)
            End If
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Hide()
        Catch ex As Exception
            Universal4.FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
        End Try
    End Sub

    Private Sub LoadData(ByVal state As Object)
        Dim cn As Obvoza.Data.DataProvider = CType(state, Obvoza.Data.DataProvider)
        Dim cmd As System.Data.Common.DbCommand = Nothing

        Try
            cmd = cn.GetCommand
            Using cmd
                ' Rows come sorted by name.
                cmd.CommandText = "SELECT [ID], [Name] FROM [Mitarbeiter] ORDER BY [Name]"

                SetDataSource(cn.ReadData(cmd))
            End Using
        Catch ex As Exception
            ' On failure the error is logged and SetDataSource is not called, so the grid stays
            ' unbound.
            Universal4.FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
        End Try
    End Sub

    Private Sub SetDataSource(ByVal Table As DataTable)
        ' Called from the worker thread; Invoke runs the same method on the UI thread and blocks
        ' until it returns.
        If Me.InvokeRequired Then
            Dim del As New SetDataSourceDelegate(AddressOf Me.SetDataSource)
            Me.Invoke(del, New Object() {Table})
        Else
            grOverView.DataSource = Table
            lockForm(False)
        End If
    End Sub

    ''' <summary>
    ''' Same thread switch as SetDataSource, so it can be called from any thread.
    ''' </summary>
    Private Sub lockForm(ByVal Lock As Boolean)
        If Me.InvokeRequired Then
            Dim del As New lockFromDelegate(AddressOf Me.lockForm)
            Dim argsdel() As Object = New Object() {Lock}
            Me.Invoke(del, argsdel)
        Else
            If Lock Then
                Me.Cursor = Cursors.WaitCursor
            Else
                Me.Cursor = Cursors.Default
            End If
        End If
    End Sub

    Public Function SaveSettingsToString() As String
        Dim Str As System.IO.MemoryStream = Nothing
        Dim Sr As System.IO.StreamReader = Nothing

        Try
            Str = New System.IO.MemoryStream
            Me.grView.SaveLayoutToStream(Str)
            Str.Flush()
            ' The layout is written into the stream first, then the position is rewound so the
            ' reader starts at the beginning.
            Str.Seek(0, IO.SeekOrigin.Begin)

            Sr = New System.IO.StreamReader(Str)
            Return Sr.ReadToEnd()
        Catch ex As Exception
            Universal4.FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
            ' Errors are logged and then passed on to the caller.
            Throw
        Finally
            If Str IsNot Nothing Then Str.Close()
            If Sr IsNot Nothing Then Sr.Close()
        End Try
    End Function

    Public Sub ResotreSettingsFromString(ByVal Settings As String)
        ' A null or empty string leaves the current layout unchanged.
        If String.IsNullOrEmpty(Settings) Then Exit Sub

        Dim Str As System.IO.MemoryStream = Nothing
        Dim Sw As System.IO.StreamWriter = Nothing

        Try
            Str = New System.IO.MemoryStream
            Sw = New System.IO.StreamWriter(Str)
            Sw.Write(Settings)
            ' Flushing pushes the buffered text into the stream before rewinding; without it the
            ' grid would read partial or no data.
            Sw.Flush()
            Str.Seek(0, IO.SeekOrigin.Begin)

            Me.grView.RestoreLayoutFromStream(Str)
        Catch ex As Exception
            Universal4.FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
            Throw
        Finally
            If Str IsNot Nothing Then Str.Close()
            If Sw IsNot Nothing Then Sw.Close()
        End Try
    End Sub

End Class
