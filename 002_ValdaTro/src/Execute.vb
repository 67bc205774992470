' Runs SQL commands against the database described by DBConnectionParameter(0), choosing SqlClient
' or the Jet OLE DB provider by that entry's Type. The Execute overloads run non-queries, either
' on a connection built here from the stored settings or on one the caller passes in. Parameter
' turns an ArrayList of IDataParameter into SET, WHERE and value-list fragments, using either ?
' placeholders or literals from MakeRealValue, which callers can splice into statements and pass
' along with the same list to Execute. ExecuteScalar and ExecuteScalarBinary return one value as a
' string, the latter from an INSERT it builds from DBFields. Errors are mostly reported through
' RetErrStr or WriteErrorLog instead of being thrown.
Imports Universal4
Imports System.Data.SqlClient
Imports Universal4.Database
Imports System.Data.OleDb
Public Class Execute
    ''' <summary>
    ''' Shared by all callers, and only the SQL branch of the first Execute uses it, under cnLock.
    ''' Each call closes the previous instance and replaces it, so the field only holds the latest
    ''' call's connection.
    ''' </summary>
    Private Shared cn As SqlClient.SqlConnection
    ''' <summary>
    ''' Holds the OLE DB connection created by the latest Access-branch call of the first Execute.
    ''' It stays open after that call only when AutoCloseConnection is False.
    ''' </summary>
    Private Shared AccCn As OleDb.OleDbConnection
    ''' <summary>
    ''' Used only as the SyncLock monitor, so that building, opening, executing and closing cn in
    ''' one call cannot interleave with another thread's call.
    ''' </summary>
    Private Shared ReadOnly cnLock As New Object
    ''' <summary>
    ''' Runs sqlstr as a non-query and sets SqlAffectedRows from ExecuteNonQuery. Exception text is
    ''' appended to RetErrStr rather than replacing it, so errors pile up when a caller reuses one
    ''' variable across calls. The result is True on success and False when the statement fails.
    ''' </summary>
    Public Shared Function Execute(ByRef sqlstr As String, Optional ByRef RetErrStr As String = "", Optional ByRef SqlAffectedRows As Integer = 0, Optional ByVal AutoCloseConnection As Boolean = True) As Boolean
        Try
            Dim tmpCon As DBConnectionParameterData = DBConnectionParameter(0)
            Select Case tmpCon.Type
                Case EnumConnectionType.Access
                    Try
                        ' The Jet 4.0 provider takes the Database setting as a file path in Data
                        ' Source.
                        AccCn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & tmpCon.Database & ";")


                        ' A connection object that was just constructed is Closed, so this opens
                        ' it on every call.
                        If AccCn.State = ConnectionState.Closed Then AccCn.Open()
                        Dim ODBCom As New OleDb.OleDbCommand(sqlstr, AccCn)
                        ' ExecuteNonQuery gives the rows affected for INSERT, UPDATE and DELETE,
                        ' and -1 for other statements.
                        SqlAffectedRows = ODBCom.ExecuteNonQuery()
                        Return True
                    Catch ex As Exception
                        RetErrStr = RetErrStr & ex.ToString
                        Return False
                    Finally
                        ' The Finally block runs after either Return, so the connection is closed
                        ' before the caller sees the result. It stays open only when
                        ' AutoCloseConnection is False.
                        If AutoCloseConnection And AccCn.State <> ConnectionState.Closed Then
                            AccCn.Close()
                        End If
                    End Try

                Case EnumConnectionType.SQL
                    ' A second thread blocks here until the first call's Finally has closed or
                    ' left cn, because both calls would otherwise overwrite the same shared field.
                    SyncLock cnLock
                    Try
                        Dim ConnectionString As String
                        ' The Pwd key is left out entirely when Password is empty. For example,
                        ' Server S, Database D, User U and Password "" give "Server=S;database= D
                        ' ;User ID =U;Application Name=" followed by the assembly name.
                        If tmpCon.Password.Length > 0 Then
                            ConnectionString = "Server=" & tmpCon.Server & ";database= " & tmpCon.Database & " ;User ID =" & tmpCon.User & ";Pwd=" & tmpCon.Password & ";Application Name=" & My.Application.Info.AssemblyName
                        Else
                            ConnectionString = "Server=" & tmpCon.Server & ";database= " & tmpCon.Database & " ;User ID =" & tmpCon.User & ";Application Name=" & My.Application.Info.AssemblyName
                        End If

                        ' A connection left open by an earlier call with AutoCloseConnection False
                        ' is closed here before the field is overwritten, so it is not left open
                        ' without a reference.
                        If cn IsNot Nothing AndAlso cn.State <> ConnectionState.Closed Then cn.Close()
                        cn = New SqlClient.SqlConnection(ConnectionString)

                        If cn.State = ConnectionState.Closed Then cn.Open()
                        Dim SQLCom As New SqlCommand(sqlstr, cn)
                        SqlAffectedRows = SQLCom.ExecuteNonQuery()
                        Return True
                    Catch ex As Exception
                        RetErrStr = RetErrStr & ex.ToString
                        Return False
                    Finally
                        ' The connection is kept open after the call only when the caller passed
                        ' AutoCloseConnection False. The next SQL call then closes it before it
                        ' replaces cn.
                        If AutoCloseConnection And cn.State <> ConnectionState.Closed Then cn.Close()
                    End Try
                    End SyncLock
            End Select
        Catch ex As Exception
            ' This catches failures outside the branch bodies, such as reading
            ' DBConnectionParameter(0). Execution then leaves the function without a Return, so
            ' the result is the Boolean default, False. A Type matching neither Case also ends
            ' with False.
            RetErrStr = RetErrStr & ex.ToString
        End Try
    End Function

    ''' <summary>
    ''' Runs CommandString on the caller's connection. The branch is chosen by the stored Type, not
    ''' by the connection's class, so DBConnection must be a SqlConnection for SQL and an
    ''' OleDbConnection for Access; a mismatch fails when the connection is assigned to the command
    ''' and is caught. RetErrStr is overwritten here, not appended to. Return True converts to the
    ''' Integer -1 and False to 0, so callers should test for a nonzero result.
    ''' </summary>
    Public Shared Function Execute(ByRef DBConnection As IDbConnection, ByVal CommandString As String, Optional ByVal ParameterList As ArrayList = Nothing, Optional ByVal InsertBrackets As Boolean = False, Optional ByVal AutoCloseConnection As Boolean = True, Optional ByVal ConstraintList As ArrayList = Nothing, Optional ByRef RetErrStr As String = "") As Integer

        Dim tmpCon As DBConnectionParameterData = DBConnectionParameter(0)
        Select Case tmpCon.Type
            Case EnumConnectionType.SQL
                Dim DBParameter As IDataParameter = Nothing
                Dim DBCommand As IDbCommand = Nothing
                Try
                    DBCommand = New SqlCommand
                    DBParameter = New SqlParameter
                    With DBCommand
                        ' 10 * 60 = 600 seconds, which is ten minutes.
                        .CommandTimeout = 10 * 60
                        .CommandType = CommandType.Text

                        .CommandText = CommandString
                        .Connection = DBConnection
                    End With

                    If Not ParameterList Is Nothing Then
                        ' For Each assigns each element to DBParameter in turn. The elements must
                        ' be the provider's own parameter type, because SqlParameterCollection
                        ' rejects other IDataParameter implementations with an exception that the
                        ' Catch turns into a False result.
                        For Each DBParameter In ParameterList
                            ' MakeBrackets renames the caller's parameter object in place, so the
                            ' name stays bracketed after the call. A later call leaves an already
                            ' bracketed name unchanged.
                            If InsertBrackets Then DBParameter.ParameterName = MakeBrackets(DBParameter.ParameterName)
                            DBCommand.Parameters.Add(DBParameter)
                        Next
                    End If
                    If Not ConstraintList Is Nothing Then
                        For Each DBParameter In ConstraintList
                            If InsertBrackets Then DBParameter.ParameterName = MakeBrackets(DBParameter.ParameterName)
                            DBCommand.Parameters.Add(DBParameter)
                        Next
                    End If
                    ' Only a closed connection is opened here. A caller can therefore open the
                    ' connection itself and run several commands on it with AutoCloseConnection
                    ' False.
                    If DBConnection.State = ConnectionState.Closed Then DBConnection.Open()
                    DBCommand.ExecuteNonQuery()
                    Return True
                Catch ex As Exception
                    RetErrStr = ex.ToString
                    Return False
                Finally
                    If AutoCloseConnection Then
                        If DBConnection.State <> ConnectionState.Closed Then DBConnection.Close()
                    End If
                    ' Disposing the command does not close the connection, which is why the
                    ' connection is closed separately above.
                    If Not DBCommand Is Nothing Then DBCommand.Dispose()
                    DBParameter = Nothing
                End Try
            ' The OLE DB provider binds ? placeholders by the order in which parameters are added,
            ' not by name. ParameterList entries therefore fill the placeholders first and
            ' ConstraintList entries after them, for example SET values before WHERE values.
            Case EnumConnectionType.Access
                Dim DBParameter As IDataParameter = Nothing
                Dim DBCommand As IDbCommand = Nothing
                Try
                    DBCommand = New OleDb.OleDbCommand
                    DBParameter = New OleDbParameter
                    With DBCommand
                        .CommandTimeout = 10 * 60
                        .CommandType = CommandType.Text

                        .CommandText = CommandString
                        .Connection = DBConnection
                    End With

                    If Not ParameterList Is Nothing Then
                        For Each DBParameter In ParameterList
                            If InsertBrackets Then DBParameter.ParameterName = MakeBrackets(DBParameter.ParameterName)
                            DBCommand.Parameters.Add(DBParameter)
                        Next
                    End If
                    If Not ConstraintList Is Nothing Then
                        For Each DBParameter In ConstraintList
                            If InsertBrackets Then DBParameter.ParameterName = MakeBrackets(DBParameter.ParameterName)
                            DBCommand.Parameters.Add(DBParameter)
                        Next
                    End If
                    If DBConnection.State = ConnectionState.Closed Then DBConnection.Open()
                    DBCommand.ExecuteNonQuery()
                    Return True
                Catch ex As Exception
                    RetErrStr = ex.ToString
                    Return False
                Finally
                    If AutoCloseConnection Then
                        If DBConnection.State <> ConnectionState.Closed Then DBConnection.Close()
                    End If
                    If Not DBCommand Is Nothing Then DBCommand.Dispose()
                    DBParameter = Nothing
                End Try
        End Select
    End Function
    Private Shared Function MakeBrackets(ByVal ParameterName As String) As String
        Try
            If String.IsNullOrEmpty(ParameterName) Then
                Return ParameterName
            End If
            ParameterName = ParameterName.Trim
            If Not ParameterName.StartsWith("[") Then ParameterName = "[" & ParameterName
            If Not ParameterName.EndsWith("]") Then ParameterName = ParameterName & "]"
            Return ParameterName
        Catch ex As Exception

            Return ParameterName
        End Try

    End Function
    ''' <summary>
    ''' Builds fragments for items StartIndex through EndIndex. ValueList gets one ? per item,
    ''' SetList reads "SET a=?, b=?", WhereList reads "WHERE a=? AND b=?", and RealValueList and
    ''' RealWhereList hold MakeRealValue literals in place of ?. On any exception it returns
    ''' Nothing, meaning a ParameterList whose fields are all Nothing.
    ''' </summary>
    Public Shared Function Parameter(ByRef DBArrayList As ArrayList, Optional ByVal InsertBrackets As Boolean = False, Optional ByVal IndexStart As Integer = -1, Optional ByVal IndexEnd As Integer = -1) As ParameterList
        Try
            ' The indexes are clamped and ordered. For example, with Count 5, IndexStart 7 and
            ' IndexEnd -1, both indexes become 4, so only the last item is used; IndexStart 3 with
            ' IndexEnd 1 is swapped to 1 through 3. With an empty list both indexes become -1,
            ' reading index -1 throws, and the result is Nothing.
            Dim StartIndex As Integer = 0
            Dim EndIndex As Integer = DBArrayList.Count - 1
            If IndexStart >= 0 Then StartIndex = IndexStart
            If IndexEnd >= 0 Then EndIndex = IndexEnd
            If StartIndex > DBArrayList.Count - 1 Then StartIndex = DBArrayList.Count - 1
            If EndIndex > DBArrayList.Count - 1 Then EndIndex = DBArrayList.Count - 1
            If StartIndex > EndIndex Then
                Dim tmpIndex As Integer = EndIndex
                EndIndex = StartIndex
                StartIndex = tmpIndex
            End If

            Dim iCount As Integer
            Dim DBParameterItem As IDataParameter
            ' Parameter here is the function's implicit return variable. Its fields are filled in
            ' place and returned when the function ends, since the success path has no Return
            ' statement.
            With Parameter
                .c = String.Empty
                .ValueList = String.Empty
                .SetList = String.Empty
                .WhereList = String.Empty
                .RealValueList = String.Empty
                .RealWhereList = String.Empty
                ' Type is read once before the loop. The SQL and Access branches build the same
                ' text, and any other Type adds nothing, which leaves every fragment empty.
                Dim tmpCon As DBConnectionParameterData = DBConnectionParameter(0)
                For iCount = StartIndex To EndIndex
                    DBParameterItem = DBArrayList(iCount)
                    Select Case tmpCon.Type
                        Case EnumConnectionType.SQL
                            ' Each item adds ",?", and the leading comma is removed after the
                            ' loop.
                            .ValueList = .ValueList & ",?"
                            If InsertBrackets Then

                                .c = .c & ", " & MakeBrackets(DBParameterItem.ParameterName)
                                ' The first item in the range supplies the SET or WHERE keyword,
                                ' and later items add ", " or " AND ". For names @Name and @Age
                                ' this builds "SET @Name=?, @Age=?" and "WHERE @Name=? AND
                                ' @Age=?", and the @ signs are removed afterwards.
                                If iCount = StartIndex Then
                                    .SetList = .SetList & "SET " & MakeBrackets(DBParameterItem.ParameterName) & "=?"
                                    .WhereList = .WhereList & "WHERE " & MakeBrackets(DBParameterItem.ParameterName) & "=?"
                                    .RealWhereList = .RealWhereList & "WHERE " & MakeBrackets(DBParameterItem.ParameterName) & "=" & MakeRealValue(DBParameterItem)
                                Else
                                    .SetList = .SetList & ", " & MakeBrackets(DBParameterItem.ParameterName) & "=?"
                                    .WhereList = .WhereList & " AND " & MakeBrackets(DBParameterItem.ParameterName) & "=?"
                                    .RealWhereList = .RealWhereList & " AND " & MakeBrackets(DBParameterItem.ParameterName) & "=" & MakeRealValue(DBParameterItem)
                                End If
                            Else

                                .c = .c & ", " & DBParameterItem.ParameterName
                                If iCount = StartIndex Then

                                    .SetList = .SetList & "SET " & DBParameterItem.ParameterName & "=?"
                                    .WhereList = .WhereList & "WHERE " & DBParameterItem.ParameterName & "=?"
                                    .RealWhereList = .RealWhereList & "WHERE " & DBParameterItem.ParameterName & "=" & MakeRealValue(DBParameterItem)
                                Else

                                    .SetList = .SetList & ", " & DBParameterItem.ParameterName & "=?"
                                    .WhereList = .WhereList & " AND " & DBParameterItem.ParameterName & "=?"
                                    .RealWhereList = .RealWhereList & " AND " & DBParameterItem.ParameterName & "=" & MakeRealValue(DBParameterItem)
                                End If
                            End If
                            ' RealValueList is filled the same way whether or not InsertBrackets
                            ' is set, because it holds values and not names.
                            .RealValueList = .RealValueList & "," & MakeRealValue(DBParameterItem)


                        Case EnumConnectionType.Access
                            .ValueList = .ValueList & ",?"
                            If InsertBrackets Then
                                .c = .c & ", " & MakeBrackets(DBParameterItem.ParameterName)
                                If iCount = StartIndex Then
                                    .SetList = .SetList & "SET " & MakeBrackets(DBParameterItem.ParameterName) & "=?"
                                    .WhereList = .WhereList & "WHERE " & MakeBrackets(DBParameterItem.ParameterName) & "=?"
                                    .RealWhereList = .RealWhereList & "WHERE " & MakeBrackets(DBParameterItem.ParameterName) & "=" & MakeRealValue(DBParameterItem)
                                Else
                                    .SetList = .SetList & ", " & MakeBrackets(DBParameterItem.ParameterName) & "=?"
                                    .WhereList = .WhereList & " AND " & MakeBrackets(DBParameterItem.ParameterName) & "=?"
                                    .RealWhereList = .RealWhereList & " AND " & MakeBrackets(DBParameterItem.ParameterName) & "=" & MakeRealValue(DBParameterItem)
                                End If
                            Else
                                .c = .c & ", " & DBParameterItem.ParameterName
                                If iCount = StartIndex Then
                                    .SetList = .SetList & "SET " & DBParameterItem.ParameterName & "=?"
                                    .WhereList = .WhereList & "WHERE " & DBParameterItem.ParameterName & "=?"
                                    .RealWhereList = .RealWhereList & "WHERE " & DBParameterItem.ParameterName & "=" & MakeRealValue(DBParameterItem)
                                Else

                                    .SetList = .SetList & ", " & DBParameterItem.ParameterName & "=?"
                                    .WhereList = .WhereList & " AND " & DBParameterItem.ParameterName & "=?"
                                    .RealWhereList = .RealWhereList & " AND " & DBParameterItem.ParameterName & "=" & MakeRealValue(DBParameterItem)
                                End If
                            End If
                            .RealValueList = .RealValueList & "," & MakeRealValue(DBParameterItem)

                    End Select
                Next
                ' Each name was added with a leading ", ", which Substring(2) drops, and the @ and
                ' : prefixes are removed. For example ", @Name, @Age" becomes "Name, Age", and ",
                ' [@Id]" becomes "[Id]". The Length guard leaves an empty string alone.
                If .c.Length > 2 Then
                    .c = .c.Replace("@", String.Empty)
                    .c = .c.Replace(":", String.Empty)
                    .c = .c.Substring(2)
                End If

                ' For example, ",?,?" becomes "?,?". An empty string is left as it is.
                If .ValueList.Length > 1 Then .ValueList = .ValueList.Substring(1)
                If .RealValueList.Length > 1 Then .RealValueList = .RealValueList.Substring(1)

                ' SetList and WhereList contain only names, ?, keywords and separators, so these
                ' Replace calls change only the names. RealWhereList has only @ removed.
                .WhereList = .WhereList.Replace("@", String.Empty)
                .SetList = .SetList.Replace("@", String.Empty)

                .WhereList = .WhereList.Replace(":", String.Empty)
                .SetList = .SetList.Replace(":", String.Empty)
                .RealWhereList = .RealWhereList.Replace("@", String.Empty)

            End With

        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Renders the parameter's Value as SQL literal text according to its DbType. Nothing becomes
    ''' NULL, and any exception during conversion yields "?". DBNull.Value is not Nothing, so it
    ''' goes through the DbType switch.
    ''' </summary>
    Private Shared Function MakeRealValue(ByVal DBParameterItem As IDataParameter) As String
        Try
            If Not DBParameterItem.Value Is Nothing Then
                Select Case DBParameterItem.DbType
                    Case DbType.AnsiString, DbType.String, DbType.AnsiStringFixedLength, DbType.StringFixedLength
                        ' Strings are quoted and each embedded single quote is doubled, so O'Neil
                        ' becomes 'O''Neil'.
                        Return "'" & NINS(DBParameterItem.Value, "", "").Replace("'", "''") & "'"
                    Case DbType.Boolean
                        Return NINS(DBParameterItem.Value, "", "")
                    Case DbType.Byte, DbType.Currency, DbType.Double, DbType.Decimal, _
                        DbType.Int16, DbType.Int32, DbType.Int64, DbType.SByte, DbType.Single, _
                        DbType.UInt16, DbType.UInt32, DbType.VarNumeric
                        ' A comma in the converted number becomes a dot, so text formatted under a
                        ' comma-decimal culture, such as 3,5, is written as 3.5 for SQL.
                        Return NIND(DBParameterItem.Value, 0, 0).ToString.Replace(",", ".")
                    Case DbType.Date, DbType.DateTime, DbType.Time
                        ' Dates are formatted with the SQL connection type whatever the stored
                        ' Type is.
                        Return DBDate(NINT(DBParameterItem.Value, Nothing, Nothing), EnumConnectionType.SQL, 0)
                    Case Else
                        Return NINS(DBParameterItem.Value, "", "")
                End Select
            Else
                Return "NULL"
            End If
        Catch ex As Exception
            Return "?"
        End Try
    End Function

    ''' <summary>
    ''' Holds the text fragments that Parameter returns. As a Structure it is copied on assignment,
    ''' so changing a copy does not change the original.
    ''' </summary>
    Public Structure ParameterList
        Dim c As String
        Dim ValueList As String
        Dim SetList As String
        Dim WhereList As String
        Dim RealValueList As String
        Dim RealWhereList As String
    End Structure
    ''' <summary>
    ''' Returns the first column of the first row, converted to a String, from the caller's
    ''' connection. On an exception it logs the error and returns Nothing. A query with no rows also
    ''' yields Nothing, while a DBNull result fails the String conversion and is logged.
    ''' </summary>
    Public Shared Function ExecuteScalar(ByRef sc As SqlClient.SqlConnection, ByVal Query As String, Optional ByVal AutoCloseConnection As Boolean = True) As String
        Try
            Dim Ret As String = ""
            Try
                Dim commd As New SqlCommand(Query, sc)
                commd.CommandText = Query
                If sc.State = ConnectionState.Closed Then
                    sc.Open()
                End If
                Ret = commd.ExecuteScalar()
                Return Ret
            Catch ex As Exception
                WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
                Return Nothing
            Finally
                ' With AutoCloseConnection True the connection is closed even if it was already
                ' open before this call.
                If AutoCloseConnection Then
                    sc.Close()
                End If
            End Try

        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Opens a new SqlConnection from the stored settings on each call and closes it in Finally. A
    ''' non-SQL Type returns an empty string without running Query.
    ''' </summary>
    Public Shared Function ExecuteScalar(ByVal Query As String, Optional ByVal AutoCloseConnection As Boolean = True) As String
        Try
            Dim tmpSQLConnection As SqlClient.SqlConnection = Nothing
            Dim tmpConnectString As String
            Dim Ret As String = ""
            Dim tmpCon As DBConnectionParameterData = DBConnectionParameter(0)
            Select Case tmpCon.Type
                Case EnumConnectionType.SQL
                    Try
                        If tmpCon.Password.Length > 0 Then
                            tmpConnectString = "Server=" & tmpCon.Server & ";database= " & tmpCon.Database & " ;User ID =" & tmpCon.User & ";Pwd=" & tmpCon.Password & ";Application Name=" & My.Application.Info.AssemblyName
                        Else
                            tmpConnectString = "Server=" & tmpCon.Server & ";database= " & tmpCon.Database & " ;User ID =" & tmpCon.User & ";Application Name=" & My.Application.Info.AssemblyName
                        End If

                        tmpSQLConnection = New SqlClient.SqlConnection(tmpConnectString)
                        Dim commd As New SqlCommand(Query, tmpSQLConnection)
                        commd.CommandText = Query
                        If tmpSQLConnection.State = ConnectionState.Closed Then
                            tmpSQLConnection.Open()
                        End If
                        Ret = commd.ExecuteScalar()
                        Return Ret
                    Catch ex As Exception
                        WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
                        Return Nothing
                    Finally
                        If Not IsNothing(tmpSQLConnection) Then
                            tmpSQLConnection.Close()
                        End If
                    End Try
            End Select
            ' This line is reached only for a non-SQL Type, since the SQL branch returns from
            ' inside its Try or its Catch.
            Return ""
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Inserts one row into TableName with a named parameter per FieldArray entry. When
    ''' AutoAddReturnString is set, the result is SCOPE_IDENTITY() as a string. Without it the
    ''' INSERT returns no result set, so ExecuteScalar gives Nothing. Errors are logged and return
    ''' Nothing.
    ''' </summary>
    Public Shared Function ExecuteScalarBinary(ByVal dbf As DBFields, ByVal TableName As String, Optional ByVal AutoCloseConnection As Boolean = True, Optional ByVal AutoAddReturnString As Boolean = True) As String
        Try
            Dim tmpSQLConnection As SqlClient.SqlConnection = Nothing
            Dim tmpConnectString As String
            Dim Ret As String = ""
            Dim tmpCon As DBConnectionParameterData = DBConnectionParameter(0)
            Select Case tmpCon.Type
                Case EnumConnectionType.SQL
                    Try
                        If tmpCon.Password.Length > 0 Then
                            tmpConnectString = "Server=" & tmpCon.Server & ";database= " & tmpCon.Database & " ;User ID =" & tmpCon.User & ";Pwd=" & tmpCon.Password & ";Application Name=" & My.Application.Info.AssemblyName
                        Else
                            tmpConnectString = "Server=" & tmpCon.Server & ";database= " & tmpCon.Database & " ;User ID =" & tmpCon.User & ";Application Name=" & My.Application.Info.AssemblyName
                        End If

                        tmpSQLConnection = New SqlClient.SqlConnection(tmpConnectString)
                        Dim strQuery As String = "INSERT INTO " & TableName & " ("
                        For iCount As Integer = 0 To dbf.FieldArray.Count - 1
                            ' The last field gets no trailing comma. For fields A and B on table T
                            ' the statement is "INSERT INTO T (A, B) VALUES (@A, @B)".
                            If iCount < dbf.FieldArray.Count - 1 Then
                                strQuery = strQuery & dbf.FieldArray(iCount).FieldName & ", "
                            Else
                                strQuery &= dbf.FieldArray(iCount).FieldName
                            End If
                        Next
                        strQuery &= ") VALUES ("
                        For iCount As Integer = 0 To dbf.FieldArray.Count - 1
                            If iCount < dbf.FieldArray.Count - 1 Then
                                strQuery = strQuery & "@" & dbf.FieldArray(iCount).FieldName & ", "
                            Else
                                strQuery = strQuery & "@" & dbf.FieldArray(iCount).FieldName
                            End If
                        Next
                        strQuery &= ")"

                        Dim commd As New SqlCommand(strQuery, tmpSQLConnection)
                        For iCount As Integer = 0 To dbf.FieldArray.Count - 1
                            ' The values are sent as parameters instead of text, so binary values
                            ' such as byte arrays go in unchanged. AddWithValue infers each
                            ' SqlDbType from the .NET type of its value.
                            commd.Parameters.AddWithValue("@" & dbf.FieldArray(iCount).FieldName, dbf.FieldArray(iCount).FieldValue)
                        Next
                        If AutoAddReturnString Then
                            ' The SELECT runs in the same batch and scope as the INSERT, so
                            ' SCOPE_IDENTITY() returns the identity value produced by this INSERT
                            ' rather than one from another session.
                            commd.CommandText &= "; SELECT SCOPE_IDENTITY()"
                        End If

                        If tmpSQLConnection.State = ConnectionState.Closed Then
                            tmpSQLConnection.Open()
                        End If
                        Ret = commd.ExecuteScalar()
                        Return Ret
                    Catch ex As Exception
                        WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
                        Return Nothing
                    Finally
                        If Not IsNothing(tmpSQLConnection) Then
                            tmpSQLConnection.Close()
                        End If
                    End Try
            End Select
            ' A non-SQL Type returns an empty string without inserting anything.
            Return ""
        Catch ex As Exception
            WriteErrorLog(ex, Nothing, False, "ERROR.LOG", False)
            Return Nothing
        End Try
    End Function

End Class
