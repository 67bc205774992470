' Provides shared data-access helpers for Access (Jet OLE DB) and SQL Server, with the provider
' always chosen by entry 0 of DBConnectionParameter. ExecuteSelect fills a DataTable either on a
' connection it builds itself, kept in the shared fields, or on one the caller supplies; GetNewID
' and the GetLastInsertedID variants derive keys; Insert turns DataRows into literal INSERT
' statements run through Execute.Execute; Transaction runs a list of statements atomically on one
' OleDb connection. Failures are logged to ERROR.LOG or collected in an error string, and reported
' through return values rather than exceptions.
Imports Universal4.Database
Imports Universal4.MsgBox
Imports Universal4.FileIO
Public Class ExecuteSelect
    ''' <summary>
    ''' Shared by all callers: each call of the first ExecuteSelect overload replaces the object, so
    ''' with AutoCloseConnection False the open connection stays only in this field until the next
    ''' call.
    ''' </summary>
    Shared cn As System.Data.SqlClient.SqlConnection
    Shared AccCn As System.Data.OleDb.OleDbConnection
    ''' <summary>
    ''' On success dt is replaced by a new filled table and True is returned; on a caught error dt
    ''' becomes Nothing and the result is False. A connection type other than the two cases falls
    ''' through the Select, so the function returns the Boolean default False.
    ''' </summary>
    Public Shared Function ExecuteSelect(ByRef dt As DataTable, ByRef sqlstr As String, Optional ByVal AutoCloseConnection As Boolean = True) As Boolean
        Try
            Dim DBParam As DBConnectionParameterData = DBConnectionParameter(0)
            Select Case DBParam.Type
                Case EnumConnectionType.MsAccess
                    Dim sql As String = sqlstr
                    Try
                        ' For Access, the Database setting is the path of the database file.
                        AccCn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & DBParam.Database & ";")
                        If AccCn.State = ConnectionState.Closed Then AccCn.Open()
                        Dim adp As New OleDb.OleDbDataAdapter(sql, AccCn)
                        dt = New DataTable
                        adp.Fill(dt)
                        Return True
                    Catch ex As Exception
                        dt = Nothing
                        WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
                        Return False
                    Finally
                        If AutoCloseConnection Then If AccCn.State <> ConnectionState.Closed Then AccCn.Close()
                    End Try

                Case EnumConnectionType.Sql2005
                    Dim sql As String = sqlstr
                    Try
                        Dim connstring As String
                        ' The Pwd part is left out when the password is empty; Application Name is
                        ' set to this assembly's name.
                        If DBParam.Password.Length > 0 Then connstring = "Server=" & DBParam.Server & ";database= " & DBParam.Database & " ;User ID =" & DBParam.User & ";Pwd=" & DBParam.Password & ";Application Name=" & My.Application.Info.AssemblyName Else connstring = "Server=" & DBParam.Server & ";database= " & DBParam.Database & " ;User ID =" & DBParam.User & ";Application Name=" & My.Application.Info.AssemblyName
                        cn = New SqlClient.SqlConnection(connstring)
                        If cn.State = ConnectionState.Closed Then cn.Open()
                        Dim adp As New SqlClient.SqlDataAdapter(sql, cn)
                        dt = New DataTable
                        adp.Fill(dt)
                        adp.Dispose()
                        Return True
                    Catch ex As Exception
                        dt = Nothing
                        WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
                        Return False
                    Finally
                        If AutoCloseConnection Then If cn.State <> ConnectionState.Closed Then cn.Close()
                    End Try
            End Select
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
        End Try
    End Function
    ''' <summary>
    ''' Runs on the caller's connection, but the adapter class is still picked from
    ''' DBConnectionParameter(0).Type. The connection must therefore be an OleDbConnection or
    ''' SqlConnection to match; otherwise the assignment to IDBCn throws, which is caught, sets dt
    ''' to Nothing and returns False.
    ''' </summary>
    Public Shared Function ExecuteSelect(ByRef IDBConn As IDbConnection, ByRef dt As DataTable, ByRef sqlstr As String, Optional ByVal AutoCloseConnection As Boolean = True) As Boolean
        Try
            Dim DBParam As DBConnectionParameterData = DBConnectionParameter(0)
            Select Case DBParam.Type
                Case EnumConnectionType.MsAccess
                    Dim sql As String = sqlstr
                    Try
                        If IDBConn.State = ConnectionState.Closed Then IDBConn.Open()
                        Dim IDBCn As New OleDb.OleDbConnection
                        ' IDBCn ends up referring to the caller's connection, typed as the adapter
                        ' requires.
                        IDBCn = IDBConn
                        Dim adp As New OleDb.OleDbDataAdapter(sql, IDBCn)
                        dt = New DataTable
                        adp.Fill(dt)
                        Return True
                    Catch ex As Exception
                        dt = Nothing
                        WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
                        Return False
                    Finally
                        ' Closing here closes the caller's own connection object.
                        If AutoCloseConnection Then If IDBConn.State <> ConnectionState.Closed Then IDBConn.Close()
                    End Try

                Case EnumConnectionType.Sql2005
                    Dim sql As String = sqlstr
                    Try
                        If IDBConn.State = ConnectionState.Closed Then IDBConn.Open()
                        Dim IDBCn As New SqlClient.SqlConnection
                        IDBCn = IDBConn
                        Dim adp As New SqlClient.SqlDataAdapter(sql, IDBCn)
                        dt = New DataTable
                        adp.Fill(dt)
                        adp.Dispose()
                        Return True
                    Catch ex As Exception
                        dt = Nothing
                        WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
                        Return False
                    Finally
                        If AutoCloseConnection Then If IDBConn.State <> ConnectionState.Closed Then IDBConn.Close()
                    End Try
            End Select
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
        End Try
    End Function
    ''' <summary>
    ''' Returns MAX(IDField)+1, so a maximum of 41 gives 42, and an empty table (MAX is NULL) gives
    ''' 1. TableName and IDField are spliced into the SQL as written. If ExecuteSelect fails, dt
    ''' becomes Nothing, dt.Rows throws, and the catch returns -1.
    ''' </summary>
    Public Shared Function GetNewID(ByVal TableName As String, Optional ByVal IDField As String = "ID") As Integer
        Try
            Dim dt As New DataTable
            Dim sql As String = "SELECT MAX(" & IDField & ") AS MaxID FROM " & TableName
            ExecuteSelect(dt, sql, True)
            If dt.Rows.Count < 1 Then Return 1
            If Not IsDBNull(dt.Rows(0)("MaxID")) Then
                Return CInt(dt.Rows(0)("MaxID")) + 1
            Else
                Return 1
            End If
        Catch ex As Exception
            Return -1
        End Try
    End Function
    Public Shared Function GetLastInsertedID_SQLScalar(ByRef IDBConn As IDbConnection, ByVal TableName As String, Optional ByVal AutoCloseConnection As Boolean = True) As Integer
        Try
            Dim cn As New SqlClient.SqlConnection
            Dim sql As String = "SELECT @@Identity FROM " & TableName
            Dim retval As String = ""
            Dim DBParam As DBConnectionParameterData = DBConnectionParameter(0)
            Select Case DBParam.Type
                Case EnumConnectionType.Sql2005
                    Try
                        ' The caller's connection must be a SqlConnection; any other type throws
                        ' here and the function returns 0.
                        cn = IDBConn
                        Dim cmd As New SqlClient.SqlCommand(sql, cn)
                        cmd.CommandText = sql
                        If cn.State = ConnectionState.Closed Then cn.Open()
                        retval = cmd.ExecuteScalar
                        If IsNumeric(retval) Then
                            Return CInt(retval)
                        Else
                            Return -1
                        End If
                    Catch ex As Exception
                        WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
                        Return 0
                    Finally
                        ' With AutoCloseConnection, this closes the caller's connection.
                        If AutoCloseConnection Then cn.Close()
                    End Try
                Case Else
                    Return -999
            End Select

        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
        End Try
    End Function
    Public Shared Function GetLastInsertedID_SQLScalar(ByVal TableName As String, Optional ByVal AutoCloseConnection As Boolean = True) As Integer
        Dim cn As SqlClient.SqlConnection = Nothing
        Try
            'Eine neue Verbindung kennt kein @@Identity, daher der letzte Identitätswert der Tabelle
            Dim sql As String = "SELECT IDENT_CURRENT(@Tabelle)"
            Dim retval As String = ""
            Dim DBParam As DBConnectionParameterData = DBConnectionParameter(0)
            Select Case DBParam.Type
                Case EnumConnectionType.Sql2005
                    Try
                        Dim connstring As String
                        If DBParam.Password.Length > 0 Then connstring = "Server=" & DBParam.Server & ";database= " & DBParam.Database & " ;User ID =" & DBParam.User & ";Pwd=" & DBParam.Password & ";Application Name=" & My.Application.Info.AssemblyName Else connstring = "Server=" & DBParam.Server & ";database= " & DBParam.Database & " ;User ID =" & DBParam.User & ";Application Name=" & My.Application.Info.AssemblyName
                        cn = New SqlClient.SqlConnection(connstring)
                        Dim cmd As New SqlClient.SqlCommand(sql, cn)
                        cmd.Parameters.AddWithValue("@Tabelle", TableName)
                        cmd.CommandText = sql
                        If cn.State = ConnectionState.Closed Then cn.Open()
                        retval = cmd.ExecuteScalar
                        If IsNumeric(retval) Then
                            Return CInt(retval)
                        Else
                            Return -1
                        End If
                    Catch ex As Exception
                        WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
                        Return 0
                    Finally
                        If AutoCloseConnection Then cn.Close()
                    End Try
                Case Else
                    Return -999
            End Select

        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
        End Try
    End Function

End Class

''' <summary>
''' Builds INSERT statements as SQL text from DataRow values, with a literal format chosen by each
''' column's DataType.
''' </summary>
Public Class Insert
    ''' <summary>
    ''' Sends one INSERT per row, with column names taken from DataColumn.Caption, which is also
    ''' used to read the values. Zero rows send nothing and leave SqlAffectedRows at 0. Otherwise
    ''' SqlAffectedRows counts the statements sent, not rows reported by the database.
    ''' </summary>
    Public Shared Sub InsertDT(ByRef dt As DataTable, ByVal TableName As String, Optional ByRef RetErrStr As String = "", Optional ByRef SqlAffectedRows As Integer = 0, Optional ByVal AutoCloseConnection As Boolean = True)
        Try
            Dim sql As String = ""
            Dim tmpint As Integer = 0
            SqlAffectedRows = tmpint
            Dim i As Integer
            For i = 0 To dt.Rows.Count - 1
                sql = "INSERT INTO " & TableName & "("
                For Each dc As DataColumn In dt.Columns
                    sql &= (dc.Caption & ", ")
                Next
                ' Removes the trailing ", " after the last column name; the same trimming is used
                ' for the value list below.
                sql = sql.Substring(0, sql.Length - 2)
                sql &= ") VALUES("
                For Each dc As DataColumn In dt.Columns
                    ' DBNull becomes NULL. Integer values are written as they are, and Double uses
                    ' the invariant culture so 3.5 is written as 3.5 and not 3,5. Strings and all
                    ' other types, such as dates or decimals, are quoted text.
                    If IsDBNull(dt.Rows(i)(dc.Caption)) Then
                        sql &= "NULL"
                    Else
                        If dc.DataType Is GetType(String) Then
                            sql &= QuoteLiteral(dt.Rows(i)(dc.Caption))
                        ElseIf dc.DataType Is GetType(Integer) Then
                            sql &= (dt.Rows(i)(dc.Caption))
                        ElseIf dc.DataType Is GetType(Double) Then
                            sql &= CDbl(dt.Rows(i)(dc.Caption)).ToString(Globalization.CultureInfo.InvariantCulture)
                        Else
                            sql &= QuoteLiteral(dt.Rows(i)(dc.Caption))
                        End If
                    End If
                    sql &= ", "
                Next
                sql = sql.Substring(0, sql.Length - 2)
                sql &= ")"
                ' Passes 0 for the affected-row argument; the count comes from tmpint instead.
                ' Execute errors are written to RetErrStr.
                Execute.Execute(sql, RetErrStr, 0, True)
                tmpint = tmpint + 1
            Next
            SqlAffectedRows = tmpint
        Catch ex As Exception
            ' Exception text is appended, so RetErrStr can collect messages from several calls.
            RetErrStr &= ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' Builds and sends a single INSERT for one row, formatting values the same way as InsertDT.
    ''' tmpint is passed to Execute.Execute, and its value afterwards becomes SqlAffectedRows.
    ''' </summary>
    Public Shared Sub InsertDR(ByRef dr As DataRow, ByVal TableName As String, Optional ByRef RetErrStr As String = "", Optional ByRef SqlAffectedRows As Integer = 0, Optional ByVal AutoCloseConnection As Boolean = True)
        Try
            Dim sql As String = ""
            Dim tmpint As Integer = 0
            SqlAffectedRows = tmpint
            sql = "INSERT INTO " & TableName & "("
            For Each dc As DataColumn In dr.Table.Columns
                sql &= (dc.Caption & ", ")
            Next
            sql = sql.Substring(0, sql.Length - 2)
            sql &= ") VALUES("
            For Each dc As DataColumn In dr.Table.Columns
                If IsDBNull(dr(dc.Caption)) Then
                    sql &= "NULL"
                Else
                    If dc.DataType Is GetType(String) Then
                        sql &= QuoteLiteral(dr(dc.Caption))
                    ElseIf dc.DataType Is GetType(Integer) Then
                        sql &= (dr(dc.Caption))
                    ElseIf dc.DataType Is GetType(Double) Then
                        sql &= CDbl(dr(dc.Caption)).ToString(Globalization.CultureInfo.InvariantCulture)
                    Else
                        sql &= QuoteLiteral(dr(dc.Caption))
                    End If
                End If
                sql &= ", "
            Next
            sql = sql.Substring(0, sql.Length - 2)
            sql &= ")"
            Execute.Execute(sql, RetErrStr, tmpint, True)
            SqlAffectedRows = tmpint
        Catch ex As Exception
            RetErrStr &= ex.ToString
        End Try
    End Sub

    ''' <summary>
    ''' Wraps the value's CStr text in single quotes and doubles any quotes inside it, so a'b
    ''' becomes 'a''b'. Non-string values are converted with the current culture.
    ''' </summary>
    Private Shared Function QuoteLiteral(ByVal value As Object) As String
        Return "'" & CStr(value).Replace("'", "''") & "'"
    End Function
End Class

Public Class Transaction
    ''' <summary>
    ''' Runs all statements in order inside one transaction, with a 600-second command timeout each.
    ''' It commits only if every statement succeeds; otherwise it rolls back and returns False. The
    ''' connection is opened if it is closed and is left open afterwards.
    ''' </summary>
    Public Shared Function ExecuteTransaction(ByRef DBConnection As OleDb.OleDbConnection, ByRef QueryStrings As List(Of String)) As Boolean
        Try
            Dim cmd As New OleDb.OleDbCommand
            Dim Trans As OleDb.OleDbTransaction = Nothing
            Try
                cmd.Connection = DBConnection
                If DBConnection.State = ConnectionState.Closed Then DBConnection.Open()
                Trans = DBConnection.BeginTransaction
                cmd.Connection = DBConnection
                cmd.Transaction = Trans
                cmd.CommandTimeout = 600
                For Each sqlquery As String In QueryStrings
                    cmd.CommandText = sqlquery
                    cmd.ExecuteNonQuery()
                Next
                Trans.Commit()
                Return True
            Catch ex As Exception
                ' If Open or BeginTransaction failed, Trans is still Nothing. Rollback then
                ' throws, and the outer catch returns False.
                Trans.Rollback()
                Return False
            End Try
        Catch ex As Exception
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Works the same way as the overload above, but on the shared DB connection.
    ''' </summary>
    Public Shared Function ExecuteTransaction(ByRef QueryStrings As List(Of String)) As Boolean
        Try
            Dim cmd As New OleDb.OleDbCommand
            Dim Trans As OleDb.OleDbTransaction = Nothing
            Try
                cmd.Connection = DB
                If DB.State = ConnectionState.Closed Then DB.Open()
                Trans = DB.BeginTransaction
                cmd.Connection = DB
                cmd.Transaction = Trans
                cmd.CommandTimeout = 600
                For Each sqlquery As String In QueryStrings
                    cmd.CommandText = sqlquery
                    cmd.ExecuteNonQuery()
                Next
                Trans.Commit()
                Return True
            Catch ex As Exception
                Trans.Rollback()
                Return False
            End Try
        Catch ex As Exception
            Return False
        End Try

    End Function
End Class
