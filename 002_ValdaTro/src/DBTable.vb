' Builds and runs SQL Server DDL from an in-memory list of column descriptions. DBTable keeps a
' table name plus DBTableField entries, and CreateTableInDatabase first asks sys.tables whether a
' user table of that name exists. If not, it emits one CREATE TABLE with every field, an optional
' IDENTITY, NOT NULL and DEFAULT clause, and a composite primary key constraint; if so, and the
' caller allows it, it reads one row to learn the existing columns and emits ALTER TABLE ... ADD
' for the missing ones only. The generated SQL text is returned in both cases, and TestOnly
' returns it without executing. DBTableField and its nested IdentityField are immutable
' descriptions whose values are fixed by their constructors.
Imports Universal4.Database

''' <summary>
''' Fields must be added before CreateTableInDatabase is called, since their list order is the
''' column order of the generated statement.
''' </summary>
Public Class DBTable
    Private pName As String = ""
    Private pFields As New List(Of DBTableField)

    Public Sub New(ByVal TableName As String)
        pName = TableName
        ' The list is replaced here as well as in its declaration, so a new DBTable always starts
        ' with no fields.
        pFields = New List(Of DBTableField)
    End Sub

    Public Sub AddField(ByVal TableField As DBTableField)
        Me.pFields.Add(TableField)
    End Sub
    Public Sub RemoveField(ByVal FieldName As String)
        ' Find returns Nothing when no field has that name, and removing Nothing from the list
        ' does nothing; with duplicate names only the first match is removed.
        Me.pFields.Remove(pFields.Find(Function(Feld) Feld.FieldName = FieldName))
    End Sub

    ''' <summary>
    ''' Returns the executed or test-only SQL, an empty string when the table exists and
    ''' IfExistsAddFields is False or no columns are missing, or one of three fixed error texts. dbc
    ''' is passed through to every ExecuteSelect and Execute call.
    ''' </summary>
    Public Function CreateTableInDatabase(ByRef dbc As IDbConnection, ByVal IfExistsAddFields As Boolean, Optional ByVal TestOnly As Boolean = False) As String
        Try
            Dim dt As New DataTable
            Dim SQL_End As String = ""
            ' type 'U' limits the match to user tables; doubling single quotes keeps a name such
            ' as O'Neil inside the string literal.
            Dim SQL_Check As String = "SELECT * FROM sys.tables WHERE type = 'U' AND name = '" & Replace(pName, "'", "''") & "'"

            Dim SQL_Fields As String = ""
            Dim SQL_PrimaryKeys As String = ""
            ExecuteSelect.ExecuteSelect(dbc, dt, SQL_Check, True)
            ' A table that came back as Nothing means the existence check itself could not run,
            ' which is reported as "ERROR Checking Table".
            If IsNothing(dt) = False Then
                If dt.Rows.Count = 0 Then
                    'Eine neue Tabelle hinzufügen
                    SQL_Check = "CREATE TABLE " & pName & " (" & vbCrLf
                    For Each Feld In Me.pFields
                        ' Assigned, not appended, so each pass starts a fresh column definition of
                        ' the form name type [IDENTITY] [NOT NULL] [DEFAULT], then the separator.
                        SQL_Fields = Feld.FieldName & " "
                        Select Case Feld.FType
                            Case DBTableField.FieldType.sBit
                                SQL_Fields &= "bit "

                            Case DBTableField.FieldType.sChar
                                ' A length of 0 or the default -1 falls back to char(250); the
                                ' varchar, nvarchar and varbinary cases below fall back to max
                                ' instead.
                                If Feld.FieldLength > 0 Then
                                    SQL_Fields &= "char(" & Feld.FieldLength & ") "
                                Else
                                    SQL_Fields &= "char(250) "
                                End If

                            Case DBTableField.FieldType.sDate
                                SQL_Fields &= "datetime "

                            Case DBTableField.FieldType.sFloat
                                SQL_Fields &= "float "

                            Case DBTableField.FieldType.sInt
                                SQL_Fields &= "int "

                            ' sLong produces the same 4-byte int column as sInt; bigint is only
                            ' emitted for sBigInt.
                            Case DBTableField.FieldType.sLong
                                SQL_Fields &= "int "

                            Case DBTableField.FieldType.sBigInt
                                SQL_Fields &= "bigint "

                            Case DBTableField.FieldType.sSmallint
                                SQL_Fields &= "smallint "

                            Case DBTableField.FieldType.sText
                                SQL_Fields &= "text "

                            Case DBTableField.FieldType.sVarchar
                                If Feld.FieldLength > 0 Then
                                    SQL_Fields &= "varchar(" & Feld.FieldLength & ") "
                                Else
                                    SQL_Fields &= "varchar(max) "
                                End If
                            Case DBTableField.FieldType.sNText
                                SQL_Fields &= "ntext "
                            Case DBTableField.FieldType.sNVarchar
                                If Feld.FieldLength > 0 Then
                                    SQL_Fields &= "nvarchar(" & Feld.FieldLength & ") "
                                Else
                                    SQL_Fields &= "nvarchar(max) "
                                End If
                            Case DBTableField.FieldType.sVarBinary
                                If Feld.FieldLength > 0 Then
                                    SQL_Fields &= "varbinary(" & Feld.FieldLength & ") "
                                Else
                                    SQL_Fields &= "varbinary(max) "
                                End If

                        End Select
                        ' Start and Increment are concatenated as given, e.g. IdentityField(100,
                        ' 5) gives IDENTITY(100,5).
                        If IsNothing(Feld.Identity) = False Then
                            SQL_Fields &= "IDENTITY(" & Feld.Identity.Start & "," & Feld.Identity.Increment & ") "
                        End If
                        ' Only NOT NULL is ever written; nullable columns rely on the server
                        ' default.
                        If Feld.NULLallowed = False Then
                            SQL_Fields &= "NOT NULL "
                        End If
                        ' Primary key columns are collected across all fields into one comma list,
                        ' producing a single composite constraint rather than one per column.
                        If Feld.IsPrimaryKey = True Then
                            SQL_PrimaryKeys &= Feld.FieldName & ","
                        End If
                        ' Only bit, char, date, float, int, long, bigint, smallint, text and
                        ' varchar get a DEFAULT; nchar-style, ntext and varbinary fields fall
                        ' through to Case Else and their DefaultValue is ignored.
                        If IsNothing(Feld.DefaultValue) = False Then
                            Select Case Feld.FType
                                Case DBTableField.FieldType.sBit
                                    SQL_Fields &= "DEFAULT(" & NINI(Feld.DefaultValue, 0, 0) & ") "
                                Case DBTableField.FieldType.sChar
                                    ' Text defaults are wrapped in single quotes exactly as
                                    ' returned by NINS, without doubling any quote inside the
                                    ' value.
                                    SQL_Fields &= "DEFAULT('" & NINS(Feld.DefaultValue, "", "") & "') "
                                Case DBTableField.FieldType.sDate
                                    ' A date default is used unchanged when it already starts and
                                    ' ends with a quote, otherwise it is wrapped: x becomes 'x'
                                    ' while 'x' stays 'x'.
                                    SQL_Fields &= "DEFAULT(" & IIf(NINS(Feld.DefaultValue, "", "").StartsWith("'") And NINS(Feld.DefaultValue, "", "").EndsWith("'"), NINS(Feld.DefaultValue, "", ""), "'" & NINS(Feld.DefaultValue, "", "") & "'") & ") "
                                Case DBTableField.FieldType.sFloat
                                    ' Float defaults go through NIND, the integer types through
                                    ' NINI, so each DEFAULT is written without quotes.
                                    SQL_Fields &= "DEFAULT(" & NIND(Feld.DefaultValue, 0, 0) & ") "
                                Case DBTableField.FieldType.sInt
                                    SQL_Fields &= "DEFAULT(" & NINI(Feld.DefaultValue, 0, 0) & ") "
                                Case DBTableField.FieldType.sLong
                                    SQL_Fields &= "DEFAULT(" & NINI(Feld.DefaultValue, 0, 0) & ") "
                                Case DBTableField.FieldType.sBigInt
                                    SQL_Fields &= "DEFAULT(" & NINI(Feld.DefaultValue, 0, 0) & ") "
                                Case DBTableField.FieldType.sSmallint
                                    SQL_Fields &= "DEFAULT(" & NINI(Feld.DefaultValue, 0, 0) & ") "
                                Case DBTableField.FieldType.sText
                                    SQL_Fields &= "DEFAULT('" & NINS(Feld.DefaultValue, "", "") & "') "
                                Case DBTableField.FieldType.sVarchar
                                    SQL_Fields &= "DEFAULT('" & NINS(Feld.DefaultValue, "", "") & "') "
                                Case Else
                            End Select
                        End If
                        ' Every column, including the last, ends with ", " plus CRLF; the trailing
                        ' one is cut off after the loop.
                        SQL_Fields &= ", " & vbCrLf
                        SQL_Check &= SQL_Fields
                    Next
                    ' Drops the last comma of the key list, e.g. "ID,Name," becomes "ID,Name" in
                    ' PRIMARY KEY (ID,Name).
                    If SQL_PrimaryKeys.Length > 0 Then
                        If SQL_PrimaryKeys.EndsWith(",") Then
                            SQL_PrimaryKeys = SQL_PrimaryKeys.Substring(0, SQL_PrimaryKeys.Length - 1)
                        End If
                        ' The constraint follows the last column's separator, so with keys the
                        ' comma stays in place and the trim below does not apply.
                        SQL_Check &= "CONSTRAINT PK_" & pName & " PRIMARY KEY (" & SQL_PrimaryKeys & ")" & vbCrLf
                    End If
                    ' Without a primary key the statement ends in the last column's separator,
                    ' which is removed here so the closing parenthesis follows a column
                    ' definition.
                    If SQL_Check.EndsWith(", " & vbCrLf) Then
                        SQL_Check = SQL_Check.Substring(0, SQL_Check.Length - (", " & vbCrLf).Length)
                    End If
                    SQL_Check &= vbCrLf & ")"
                    ' With TestOnly the statement is only built and returned, so callers can
                    ' inspect the DDL without changing the database.
                    If Not TestOnly Then
                        Execute.Execute(dbc, SQL_Check, Nothing, False, True, Nothing, "")
                    End If
                    SQL_End = SQL_Check
                Else
                    ' When the table exists and IfExistsAddFields is False, no branch runs and the
                    ' empty SQL_End is returned.
                    If IfExistsAddFields = True Then
                        ' One row is enough because only the resulting DataTable's column names
                        ' are needed to find the fields that already exist.
                        SQL_Check = "SELECT TOP 1 * FROM " & pName
                        ExecuteSelect.ExecuteSelect(dbc, dt, SQL_Check, True)
                        If IsNothing(dt) = False Then
                            SQL_Check = "ALTER TABLE " & pName & " ADD " & vbCrLf
                            For Each Feld In Me.pFields
                                ' Fields already present are skipped, so only missing columns are
                                ' added; existing columns are never altered to match a changed
                                ' type, length or default.
                                If dt.Columns.Contains(Feld.FieldName) = False Then
                                    SQL_Fields = Feld.FieldName & " "
                                    Select Case Feld.FType
                                        Case DBTableField.FieldType.sBit
                                            SQL_Fields &= "bit "

                                        Case DBTableField.FieldType.sChar
                                            If Feld.FieldLength > 0 Then
                                                SQL_Fields &= "char(" & Feld.FieldLength & ") "
                                            Else
                                                SQL_Fields &= "char(250) "
                                            End If

                                        Case DBTableField.FieldType.sDate
                                            SQL_Fields &= "datetime "

                                        Case DBTableField.FieldType.sFloat
                                            SQL_Fields &= "float "

                                        Case DBTableField.FieldType.sInt
                                            SQL_Fields &= "int "

                                        Case DBTableField.FieldType.sLong
                                            SQL_Fields &= "int "

                                        Case DBTableField.FieldType.sBigInt
                                            SQL_Fields &= "bigint "

                                        Case DBTableField.FieldType.sSmallint
                                            SQL_Fields &= "smallint "

                                        Case DBTableField.FieldType.sText
                                            SQL_Fields &= "text "

                                        Case DBTableField.FieldType.sVarchar
                                            If Feld.FieldLength > 0 Then
                                                SQL_Fields &= "varchar(" & Feld.FieldLength & ") "
                                            Else
                                                SQL_Fields &= "varchar(max) "
                                            End If
                                        Case DBTableField.FieldType.sNText
                                            SQL_Fields &= "ntext "
                                        Case DBTableField.FieldType.sNVarchar
                                            If Feld.FieldLength > 0 Then
                                                SQL_Fields &= "nvarchar(" & Feld.FieldLength & ") "
                                            Else
                                                SQL_Fields &= "nvarchar(max) "
                                            End If
                                        Case DBTableField.FieldType.sVarBinary
                                            If Feld.FieldLength > 0 Then
                                                SQL_Fields &= "varbinary(" & Feld.FieldLength & ") "
                                            Else
                                                SQL_Fields &= "varbinary(max) "
                                            End If

                                    End Select
                                    If IsNothing(Feld.Identity) = False Then
                                        SQL_Fields &= "IDENTITY(" & Feld.Identity.Start & "," & Feld.Identity.Increment & ") "
                                    End If
                                    If Feld.NULLallowed = False Then
                                        SQL_Fields &= "NOT NULL "
                                    End If
                                    ' Only missing fields contribute to the key list here, so a
                                    ' constraint is added only for primary key columns that are
                                    ' new in this call.
                                    If Feld.IsPrimaryKey = True Then
                                        SQL_PrimaryKeys &= Feld.FieldName & ","
                                    End If
                                    If IsNothing(Feld.DefaultValue) = False Then
                                        Select Case Feld.FType
                                            Case DBTableField.FieldType.sBit
                                                SQL_Fields &= "DEFAULT(" & NINI(Feld.DefaultValue, 0, 0) & ") "
                                            Case DBTableField.FieldType.sChar
                                                SQL_Fields &= "DEFAULT('" & NINS(Feld.DefaultValue, "", "") & "') "
                                            Case DBTableField.FieldType.sDate
                                                SQL_Fields &= "DEFAULT(" & IIf(NINS(Feld.DefaultValue, "", "").StartsWith("'") And NINS(Feld.DefaultValue, "", "").EndsWith("'"), NINS(Feld.DefaultValue, "", ""), "'" & NINS(Feld.DefaultValue, "", "") & "'") & ") "
                                            Case DBTableField.FieldType.sFloat
                                                SQL_Fields &= "DEFAULT(" & NIND(Feld.DefaultValue, 0, 0) & ") "
                                            Case DBTableField.FieldType.sInt
                                                SQL_Fields &= "DEFAULT(" & NINI(Feld.DefaultValue, 0, 0) & ") "
                                            Case DBTableField.FieldType.sLong
                                                SQL_Fields &= "DEFAULT(" & NINI(Feld.DefaultValue, 0, 0) & ") "
                                            Case DBTableField.FieldType.sBigInt
                                                SQL_Fields &= "DEFAULT(" & NINI(Feld.DefaultValue, 0, 0) & ") "
                                            Case DBTableField.FieldType.sSmallint
                                                SQL_Fields &= "DEFAULT(" & NINI(Feld.DefaultValue, 0, 0) & ") "
                                            Case DBTableField.FieldType.sText
                                                SQL_Fields &= "DEFAULT('" & NINS(Feld.DefaultValue, "", "") & "') "
                                            Case DBTableField.FieldType.sVarchar
                                                SQL_Fields &= "DEFAULT('" & NINS(Feld.DefaultValue, "", "") & "') "
                                            Case Else
                                        End Select
                                    End If
                                    SQL_Fields &= ", " & vbCrLf
                                    SQL_Check &= SQL_Fields
                                End If
                            Next
                            ' Same trimming as in the CREATE branch, applied to the keys of the
                            ' added columns.
                            If SQL_PrimaryKeys.Length > 0 Then
                                If SQL_PrimaryKeys.EndsWith(",") Then
                                    SQL_PrimaryKeys = SQL_PrimaryKeys.Substring(0, SQL_PrimaryKeys.Length - 1)
                                End If
                                SQL_Check &= "CONSTRAINT PK_" & pName & " PRIMARY KEY (" & SQL_PrimaryKeys & ")" & vbCrLf
                            End If
                            ' A single ADD clause carries all new columns separated by commas, so
                            ' only the final separator is removed.
                            If SQL_Check.EndsWith(", " & vbCrLf) Then
                                SQL_Check = SQL_Check.Substring(0, SQL_Check.Length - (", " & vbCrLf).Length)
                            End If
                            ' If no field was missing the statement is still just its ALTER
                            ' header, so it is cleared and neither executed nor returned.
                            If SQL_Check.EndsWith("ADD " & vbCrLf) Then
                                SQL_Check = ""
                            End If
                            ' The length check stops an empty statement from being executed when
                            ' nothing was missing.
                            If Not TestOnly AndAlso SQL_Check.Length > 0 Then
                                Execute.Execute(dbc, SQL_Check, Nothing, False, True, Nothing, "")
                            End If

                            SQL_End = SQL_Check
                        Else
                            ' Reported when the one-row select left the table as Nothing.
                            Return "ERROR Getting Table Columns"
                        End If
                    End If
                End If
            Else
                Return "ERROR Checking Table"
            End If
            Return SQL_End
        Catch ex As Exception
            ' Any exception while building or executing ends here, so the caller cannot tell from
            ' the return value whether part of the DDL already ran.
            Return "Failure in Function 'CreateTableInDatabase'"
        End Try
    End Function
End Class

''' <summary>Verweis auf eine Tabellenspalte</summary>
''' <remarks>Nähere Infos findet man über folgende Links:
''' <a href="http://msdn.microsoft.com/en-us/library/cc441865.aspx">Datatypes</a>  
''' <a href="http://msdn.microsoft.com/en-us/library/ms187752.aspx">Default values</a></remarks>
Public Class DBTableField
    Private pFieldName As String = ""
    Private pType As FieldType = FieldType.sNone
    ''' <summary>
    ''' -1 means no length was given; CreateTableInDatabase treats any value of 0 or less the same
    ''' way and picks char(250) or max.
    ''' </summary>
    Private pFieldLength As Integer = -1
    Private pNULLallowed As Boolean = True
    Private pIsPrimaryKey As Boolean = False
    ''' <summary>
    ''' Nothing here means no DEFAULT clause is generated.
    ''' </summary>
    Private pDefaultValue As Object = Nothing
    ''' <summary>
    ''' Nothing here means the column gets no IDENTITY clause.
    ''' </summary>
    Private pIdentitiy As IdentityField = Nothing

    ''' <summary>
    ''' Start and increment for an IDENTITY column; the constructor always sets both, so the initial
    ''' 1 and 1 are replaced.
    ''' </summary>
    Class IdentityField
        Private pStart As Integer = 1
        Private pIncrement As Integer = 1
        ''' <summary>
        ''' Declared without a type, so Start and Increment return Object values that are
        ''' concatenated into the IDENTITY clause.
        ''' </summary>
        Public ReadOnly Property Start()
            Get
                Return pStart
            End Get
        End Property
        Public ReadOnly Property Increment()
            Get
                Return pIncrement
            End Get
        End Property
        Public Sub New(ByVal iStart As Integer, ByVal iIncrement As Integer)
            pStart = iStart
            pIncrement = iIncrement
        End Sub
    End Class

    ''' <summary>Verfügbare Datentypen</summary>
    ''' <remarks>Nähere Infos findet man über folgenden Link:
    ''' <a href="http://msdn.microsoft.com/en-us/library/cc441865.aspx">
    '''     Datatypes
    ''' </a>
    ''' </remarks>
    Public Enum FieldType As Byte
        ''' <summary>no type</summary>
        sNone = 0
        ''' <summary>boolean: 1
        ''' <br />=> 1 byte</summary>
        sBit = 1
        ''' <summary>integer: -32.768 - +32.767
        ''' <br />=> 2 byte</summary>
        sSmallint = 2
        ''' <summary>integer: -2.147.483.648 - +2.147.483.647
        ''' <br />=> 4 byte</summary>
        sInt = 3
        ''' <summary>integer: -2.147.483.648 - +2.147.483.647
        ''' <br />=> 4 byte</summary>
        sLong = 4
        ''' <summary>integer: -9.223.372.036.854.775.808 - +9.223.372.036.854.775.807
        ''' <br />=> 8 byte</summary>
        sBigInt = 5
        ''' <summary>decimal number with precession: ±1,79E+308
        ''' <br />=> ff (abhängig von Mantisse 1- oder 2-faches einer Single), Bsp.:"5.023,3562" (Precession 4)</summary>
        sFloat = 8
        ''' <summary>Text (max. 4.000 Zeichen)</summary>
        sChar = 11
        ''' <summary>Text (max. 8.000 Zeichen)</summary>
        sVarchar = 12
        ''' <summary>Text (max. 2 GB)</summary>
        sText = 13
        ''' <summary>Datum, Uhrzeit, Datum & Uhrzeit)
        ''' <br />=> 8 Bytes</summary>
        sDate = 21
        ''' <summary>Hiermit können Zeichen verschiedener Sprachen unicodekonform gespeichert werden (max. 1 GB)</summary>
        sNVarchar = 42
        ''' <summary>Hiermit können Zeichen verschiedener Sprachen unicodekonform gespeichert werden (max. 2 GB)</summary>
        sNText = 43
        ''' <summary>Binaries</summary>
        sVarBinary = 91
    End Enum

    ''' <summary>
    ''' All properties are read-only, so a field's description can only be changed by creating a new
    ''' DBTableField and swapping it in through RemoveField and AddField.
    ''' </summary>
    Public ReadOnly Property FieldName() As String
        Get
            Return pFieldName
        End Get
    End Property
    Public ReadOnly Property FType() As FieldType
        Get
            Return pType
        End Get
    End Property
    Public ReadOnly Property FieldLength() As Integer
        Get
            Return pFieldLength
        End Get
    End Property
    Public ReadOnly Property NULLallowed() As Boolean
        Get
            Return pNULLallowed
        End Get
    End Property
    Public ReadOnly Property IsPrimaryKey() As Boolean
        Get
            Return pIsPrimaryKey
        End Get
    End Property
    ''' <summary>
    ''' Diser Default-Wert kann entweder direkt ein Objekt sein oder mit ' gekapselt sein und wird im letzteren automatisch gekapselt, wenn nötig
    ''' </summary>
    Public ReadOnly Property DefaultValue() As Object
        Get
            Return pDefaultValue
        End Get
    End Property
    Public ReadOnly Property Identity() As IdentityField
        Get
            Return pIdentitiy
        End Get
    End Property

    ''' <summary>
    ''' Stores every argument without checking it; DefaultValue and IdentityF are optional and leave
    ''' their clauses out when omitted.
    ''' </summary>
    Public Sub New(ByVal fFieldName As String, ByVal fFtype As FieldType, ByVal fFieldLength As Integer, ByVal fNULLallowed As Boolean, ByVal fIsPrimaryKey As Boolean, Optional ByVal DefaultValue As Object = Nothing, Optional ByVal IdentityF As IdentityField = Nothing)
        pFieldName = fFieldName
        pType = fFtype
        pFieldLength = fFieldLength
        pNULLallowed = fNULLallowed
        pIsPrimaryKey = fIsPrimaryKey
        pDefaultValue = DefaultValue
        pIdentitiy = IdentityF
    End Sub
End Class
