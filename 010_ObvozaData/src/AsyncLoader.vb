' <summary>
' Load entities asynchronously
' </summary>
' <typeparam name="T"></typeparam>
' <remarks></remarks>
Imports System.Windows.Forms

''' <summary>
''' Each row is created with New T and fills itself from the current reader position through Init.
''' </summary>
Public Class AsyncLoader(Of T As {New, IAsyncLoader})

    ''' <summary>
    ''' Delegate holds a reference to the function for reading data
    ''' </summary>
    ''' <param name="Connection"></param>
    ''' <param name="Command"></param>
    ''' <remarks></remarks>
    Private Delegate Sub ReadDataDelegate(ByVal Connection As DataProvider, ByVal Command As Common.DbCommand)

#Region "Public methods"
    ''' <summary>
    ''' Start method
    ''' </summary>
    ''' <param name="Connection"></param>
    ''' <param name="Command"></param>
    ''' <param name="Callback"></param>
    ''' <returns>IAsyncResult as result of the internal BeginInvoke method</returns>
    ''' <remarks></remarks>
    Public Function Start(ByVal Connection As DataProvider, ByVal Command As Common.DbCommand, ByVal Callback As ResultCallback(Of T)) As IAsyncResult
        Return Start(Connection, Command, Nothing, Callback)
    End Function
    ''' <summary>
    ''' Start method
    ''' </summary>
    ''' <param name="Connection"></param>
    ''' <param name="Command"></param>
    ''' <param name="CallbackControl"></param>
    ''' <param name="Callback"></param>
    ''' <returns>IAsyncResult as result of the internal BeginInvoke method</returns>
    ''' <remarks></remarks>
    Public Function Start(ByVal Connection As DataProvider, ByVal Command As Common.DbCommand, ByVal CallbackControl As Control, ByVal Callback As ResultCallback(Of T)) As IAsyncResult
        If (Callback Is Nothing) Then
            Throw New ArgumentNullException("Callback")
        End If
        ' Callback and control are kept in fields, so one instance serves one load at a time; a
        ' second Start before the first finishes redirects the first result.
        MyCallbackControl = CallbackControl
        MyCallback = Callback
        Dim d As New ReadDataDelegate(AddressOf ReadData)
        ' Runs ReadData on a thread-pool thread; the returned IAsyncResult lets a caller wait for
        ' it to finish.
        Return d.BeginInvoke(Connection, Command, Nothing, Nothing)
    End Function
#End Region
#Region "Private fields"
    Private MyCallback As ResultCallback(Of T) = Nothing
    Private MyCallbackControl As Control = Nothing
#End Region
#Region "Private methods"
    Private Sub ReadData(ByVal Connection As DataProvider, ByVal Command As Common.DbCommand)
        Dim myDrv As DataManager = New DataManager(Connection)
        Dim rdr As Common.DbDataReader = Nothing
        Dim result As List(Of T)
        Dim row As T
        Try
            rdr = Connection.ExecReader(Command)
            ' The reader stays open until the callback has returned, because the callback runs
            ' inside this block.
            Using (rdr)
                result = New List(Of T)
                row = New T
                While rdr.Read
                    row = New T
                    row.Init(rdr)
                    result.Add(row)
                End While
                ' Without a control, the callback runs on the background thread. Zero rows still
                ' produce a callback with an empty list.
                If (MyCallbackControl Is Nothing) Then
                    MyCallback.Invoke(Me, result)
                Else
                    ' Control.Invoke runs the callback on the control's thread and blocks this
                    ' thread until it returns. The control's handle must exist.
                    MyCallbackControl.Invoke(MyCallback, Me, result)
                End If
            End Using
        Finally
            If (myDrv IsNot Nothing) Then
                myDrv.Dispose()
            End If
        End Try
    End Sub
#End Region

End Class
