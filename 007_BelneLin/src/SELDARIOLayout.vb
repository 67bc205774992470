' Stores and restores DevExpress grid view layouts per user, program, form and grid control, and
' records which saved layout was last used, together with a few display settings. SaveLayoutInDB
' deletes any layout of the same name, serializes each view into one GridLayouts row and can then
' call SetLastLayoutID. LoadLayoutFromDB builds the matching query and hands it to
' LoadLayoutIntoGrid, which parses each row and restores the view of the same name.
' SetLastLayoutID creates or updates the GridLayoutStatus row; SetLastLayoutSettings only updates
' it, so it needs that row to exist. Apart from SaveLayoutInDB and SqlText, each operation has a
' shared-connection overload and an IDbConnection overload.
Imports System.IO
Imports ZENTEDOR
Imports Universal4
Imports DevExpress.XtraGrid

''' <summary>
''' All members are Shared and the class keeps no fields, so each call stands alone and gets
''' everything it needs from its arguments and the database.
''' </summary>
Public Class SELDARIOLayout


  ''' <summary>
  '''   Doubles single quotes so that a value can be placed inside an SQL string literal.
  ''' </summary>
  Private Shared Function SqlText(Value As String) As String
    ' Every single quote becomes two, so a value such as it's is written as it''s and stays inside
    ' the surrounding '...' of the query text.
    Return Replace(Value, "'", "''")
  End Function

  ''' <summary>
  '''   Loads and applys the layouts for the GridControl and its GridViews.
  ''' </summary>
  ''' <param name="SQL_String">SQL-String for the database query</param>
  ''' <param name="GridControl">GridControl object</param>
  ''' <returns>True when the LoadLayoutIntoGrid command has been successful, False if not.</returns>
  Private Shared Function LoadLayoutIntoGrid(SQL_String As String,
                                             ByRef GridControl As GridControl,
                                             Optional DeleteLoadedLayouts As Boolean = False) As Boolean

    Try

      ' Only rows read by DBSRead land here; if the read reports success but leaves the table
      ' Nothing, no branch below returns and the function ends with the Boolean default False.
      Dim Daten_Tabelle As DataTable = Nothing

      ' Gefundene Layouts in Datatable laden
      If Database.DBSRead(Daten_Tabelle, SQL_String, Nothing, False, True) = True Then
        If Daten_Tabelle IsNot Nothing Then
          ' An empty result gives False, so callers cannot tell a missing layout from a failed
          ' read.
          If Daten_Tabelle.Rows.Count > 0 Then
            For i = 0 To Daten_Tabelle.Rows.Count - 1
              ' Each row is compared with every view by name: a row whose GridViewName matches no
              ' view is skipped, and if two rows name the same view the later row is restored last
              ' and wins.
              For j = 0 To GridControl.Views.Count - 1
                If Database.NINS(Daten_Tabelle.Rows(i)("GridViewName"), "", "") = GridControl.Views(j).Name Then
                  ' The stored text has the form "|b|b|..." with each byte in decimal, so "|60|63"
                  ' splits into {"", "60", "63"}.
                  Dim Layout_Data = Database.NINS(Daten_Tabelle.Rows(i)("Layout"), "", "").Split("|"c)
                  Dim Layout_Stream As New MemoryStream
                  Layout_Stream.Seek(0, SeekOrigin.Begin)
                  ' Starting at 1 skips the empty element created by the leading separator; for
                  ' "|60|63" the bytes 60 and 63 are written.
                  For k As Integer = 1 To Layout_Data.Length - 1
                    ' A piece that is not a number, or is above 255, makes CByte throw; the Catch
                    ' below logs it and the whole load returns False, even if earlier views were
                    ' already restored.
                    Layout_Stream.WriteByte(CByte(Layout_Data(k)))
                  Next
                  ' Writing left the position at the end of the stream; without rewinding,
                  ' RestoreLayoutFromStream would read nothing.
                  Layout_Stream.Seek(0, SeekOrigin.Begin)
                  ' FullLayout restores every layout option stored in the stream, not just a
                  ' subset.
                  GridControl.Views(j).RestoreLayoutFromStream(Layout_Stream, DevExpress.Utils.OptionsLayoutBase.FullLayout)
                End If
              Next
            Next
            ' True once at least one row was read, even when no row matched any view name.
            Return True
          Else
            Return False
          End If
        End If
      Else
        Return False
      End If

    Catch ex As Exception
      Universal4.FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
      Return False
    End Try

  End Function

  ''' <summary>
  ''' Same parsing and restoring as the overload above, but the rows are read through DBRead on the
  ''' given connection with the Standard connection type.
  ''' </summary>
  Private Shared Function LoadLayoutIntoGrid(ByRef dbc As IDbConnection,
                                             SQL_String As String,
                                             ByRef GridControl As GridControl,
                                             Optional DeleteLoadedLayouts As Boolean = False) As Boolean

    Try

      Dim Daten_Tabelle As DataTable = Nothing

      ' Gefundene Layouts in Datatable laden
      If Database.DBRead(dbc, Daten_Tabelle, SQL_String, Nothing, False, True, Database.EnumConnectionType.Standard) = True Then
        If Daten_Tabelle IsNot Nothing Then
          If Daten_Tabelle.Rows.Count > 0 Then
            For i = 0 To Daten_Tabelle.Rows.Count - 1
              For j = 0 To GridControl.Views.Count - 1
                If Database.NINS(Daten_Tabelle.Rows(i)("GridViewName"), "", "") = GridControl.Views(j).Name Then
                  Dim Layout_Data = Database.NINS(Daten_Tabelle.Rows(i)("Layout"), "", "").Split("|"c)
                  Dim Layout_Stream As New MemoryStream
                  Layout_Stream.Seek(0, SeekOrigin.Begin)
                  For k As Integer = 1 To Layout_Data.Length - 1
                    Layout_Stream.WriteByte(CByte(Layout_Data(k)))
                  Next
                  Layout_Stream.Seek(0, SeekOrigin.Begin)
                  GridControl.Views(j).RestoreLayoutFromStream(Layout_Stream, DevExpress.Utils.OptionsLayoutBase.FullLayout)
                End If
              Next
            Next
            Return True
          Else
            Return False
          End If
        End If
      Else
        Return False
      End If

    Catch ex As Exception
      Universal4.FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
      Return False
    End Try

  End Function

  ''' <summary>
  '''   Loads the layout for a specified GridControl (and its Gridviews) om a given user-ID and
  '''   programm and formular name of the datatbase.
  ''' </summary>
  ''' <param name="GridControl">Reference to an existing GridControl object</param>
  ''' <param name="UserID">User-ID</param>
  ''' <param name="ProgrammName">Programm Name</param>
  ''' <param name="FormularName">Formular Name</param>
  ''' <returns>True on success, False on an error</returns>
  Public Shared Function LoadLayoutFromDB(ByRef GridControl As GridControl,
                                          UserID As Integer,
                                          ProgrammName As String,
                                          FormularName As String,
                                          Optional ByVal LayoutName As String = "") As Boolean

    ' Builds a SELECT over GridLayouts for this user, program, form and grid control, then lets
    ' LoadLayoutIntoGrid restore the views.
    Try

      Dim Daten_Ok = True

      Dim SQL_String As New Text.StringBuilder()
      SQL_String.Append("SELECT ")
      SQL_String.Append("[GridViewName], [Layout] ")
      SQL_String.Append("FROM ")
      SQL_String.Append("[GridLayouts] ")
      SQL_String.Append("WHERE ")
      ' UserID is an Integer, so it is placed into the query without quotes.
      SQL_String.Append("[UserID] = " & UserID & " AND ")
      SQL_String.Append("[ProgrammName] = '" & SqlText(ProgrammName) & "' AND ")
      SQL_String.Append("[FormularName] = '" & SqlText(FormularName) & "' AND ")
      ' The grid is identified by its Name, so a form that renames its GridControl no longer finds
      ' earlier saved rows.
      SQL_String.Append("[GridControlName] = '" & GridControl.Name & "' AND ")

      ' An empty LayoutName selects the reserved name 'LastUsedView', the same name SaveLayoutInDB
      ' uses for an empty name; a LayoutName of Nothing makes .Length throw, which is logged and
      ' gives False.
      If LayoutName.Length > 0 Then
        SQL_String.Append("[LayoutName] = '" & SqlText(LayoutName) & "'")
      Else
        SQL_String.Append("[LayoutName] = 'LastUsedView'")
      End If

      ' The result is whatever LoadLayoutIntoGrid returns, so False also covers the case of no
      ' stored rows for this name.
      Return LoadLayoutIntoGrid(SQL_String.ToString(), GridControl, True)

    Catch ex As Exception
      Universal4.FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
      Return False
    End Try

  End Function

  ''' <summary>
  ''' Same query as the overload above; the given connection is passed on to the matching
  ''' LoadLayoutIntoGrid overload.
  ''' </summary>
  Public Shared Function LoadLayoutFromDB(ByRef dbc As IDbConnection,
                                          ByRef GridControl As GridControl,
                                          UserID As Integer,
                                          ProgrammName As String,
                                          FormularName As String,
                                          Optional ByVal LayoutName As String = "") As Boolean

    Try

      Dim Daten_Ok = True

      Dim SQL_String As New Text.StringBuilder()
      SQL_String.Append("SELECT ")
      SQL_String.Append("[GridViewName], [Layout] ")
      SQL_String.Append("FROM ")
      SQL_String.Append("[GridLayouts] ")
      SQL_String.Append("WHERE ")
      SQL_String.Append("[UserID] = " & UserID & " AND ")
      SQL_String.Append("[ProgrammName] = '" & SqlText(ProgrammName) & "' AND ")
      SQL_String.Append("[FormularName] = '" & SqlText(FormularName) & "' AND ")
      SQL_String.Append("[GridControlName] = '" & GridControl.Name & "' AND ")

      If LayoutName.Length > 0 Then
        SQL_String.Append("[LayoutName] = '" & SqlText(LayoutName) & "'")
      Else
        SQL_String.Append("[LayoutName] = 'LastUsedView'")
      End If

      Return LoadLayoutIntoGrid(dbc, SQL_String.ToString(), GridControl, True)

    Catch ex As Exception
      Universal4.FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
      Return False
    End Try

  End Function

  ''' <summary>
  ''' Removes every row of one named layout, one row per view, for this user, program, form and
  ''' grid; SaveLayoutInDB calls it before inserting so that a re-save replaces rather than
  ''' duplicates.
  ''' </summary>
  Public Shared Function DeleteLayoutFromDB(UserID As Integer,
                                            ProgrammName As String,
                                            FormularName As String,
                                            GridControlName As String,
                                            LayoutName As String) As Boolean

    Try

      Dim DBQuery As New Text.StringBuilder()

      DBQuery.Append("DELETE FROM ")
      DBQuery.Append("[GridLayouts] ")
      DBQuery.Append("WHERE ")
      DBQuery.Append("[UserID] = " & UserID & " AND ")
      DBQuery.Append("[ProgrammName] = '" & SqlText(ProgrammName) & "' AND ")
      DBQuery.Append("[FormularName] = '" & SqlText(FormularName) & "' AND ")
      DBQuery.Append("[GridControlName] = '" & SqlText(GridControlName) & "' AND ")
      DBQuery.Append("[LayoutName] = '" & SqlText(LayoutName) & "'")

      ' The return value of DBSExecute is not inspected, so True means only that no exception was
      ' thrown.
      Database.DBSExecute(DBQuery.ToString(), Nothing, False, True, Nothing)

      Return True

    Catch ex As Exception
      Universal4.FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
      Return False
    End Try

  End Function

  ''' <summary>
  ''' Same DELETE as the overload above, run through DBExecute on the given connection.
  ''' </summary>
  Public Shared Function DeleteLayoutFromDB(ByRef dbc As IDbConnection,
                                            UserID As Integer,
                                            ProgrammName As String,
                                            FormularName As String,
                                            GridControlName As String,
                                            LayoutName As String) As Boolean

    Try

      Dim DBQuery As New Text.StringBuilder()

      DBQuery.Append("DELETE FROM ")
      DBQuery.Append("[GridLayouts] ")
      DBQuery.Append("WHERE ")
      DBQuery.Append("[UserID] = " & UserID & " AND ")
      DBQuery.Append("[ProgrammName] = '" & SqlText(ProgrammName) & "' AND ")
      DBQuery.Append("[FormularName] = '" & SqlText(FormularName) & "' AND ")
      DBQuery.Append("[GridControlName] = '" & SqlText(GridControlName) & "' AND ")
      DBQuery.Append("[LayoutName] = '" & SqlText(LayoutName) & "'")

      Database.DBExecute(dbc, DBQuery.ToString(), Nothing, False, True, Database.EnumConnectionType.Standard, Nothing)

      Return True

    Catch ex As Exception
      Universal4.FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
      Return False
    End Try

  End Function

  ''' <summary>
  '''   Saves the layouts of a GridControl (and its Gridviews) for a given user-ID and programm and
  '''   formular name in the database: one row per view, the layout stream written as "|byte|byte|…",
  '''   as LoadLayoutIntoGrid reads it. A layout stored before under the same name is replaced.
  ''' </summary>
  ''' <param name="LayoutName">Layout Name; an empty name saves under the reserved name 'LastUsedView'</param>
  ''' <param name="SetLastLayout">True also records this layout as the last one used (SetLastLayoutID)</param>
  ''' <returns>True on success, False on an error</returns>
  Public Shared Function SaveLayoutInDB(UserID As Integer,
                                        ProgrammName As String,
                                        FormularName As String,
                                        ByRef GridControl As GridControl,
                                        LayoutName As String,
                                        SetLastLayout As Boolean) As Boolean

    Try

      ' Saving with an empty name writes to 'LastUsedView', the name LoadLayoutFromDB reads when
      ' it is given no name.
      If LayoutName.Length = 0 Then LayoutName = "LastUsedView"

      ' The old rows are deleted first; if the delete reports failure, nothing is inserted.
      If DeleteLayoutFromDB(UserID, ProgrammName, FormularName, GridControl.Name, LayoutName) = False Then Return False

      ' One row is written per view, keyed by the view's Name, which is how LoadLayoutIntoGrid
      ' later matches rows to views.
      For j = 0 To GridControl.Views.Count - 1
        Dim Layout_Stream As New MemoryStream
        ' SaveLayoutToStream writes the view's layout into the memory stream; ToArray below takes
        ' all written bytes regardless of the stream position.
        GridControl.Views(j).SaveLayoutToStream(Layout_Stream)
        Dim Layout_Data As New Text.StringBuilder()
        ' Each byte becomes "|" plus its decimal value, so bytes 60 and 63 give "|60|63", the
        ' exact form LoadLayoutIntoGrid splits again.
        For Each Layout_Byte As Byte In Layout_Stream.ToArray()
          Layout_Data.Append("|" & Layout_Byte)
        Next

        ' Unlike the query strings in this class, the insert passes its values through
        ' DBSParameterAdd, so quotes in names need no doubling here.
        Dim DBSAddValues As New ArrayList()
        Database.DBSParameterAdd(DBSAddValues, UserID, "[UserID]", OleDb.OleDbType.Integer, 0, False)
        Database.DBSParameterAdd(DBSAddValues, ProgrammName, "[ProgrammName]", OleDb.OleDbType.VarChar, 255, False)
        Database.DBSParameterAdd(DBSAddValues, FormularName, "[FormularName]", OleDb.OleDbType.VarChar, 255, False)
        Database.DBSParameterAdd(DBSAddValues, GridControl.Name, "[GridControlName]", OleDb.OleDbType.VarChar, 255, False)
        Database.DBSParameterAdd(DBSAddValues, GridControl.Views(j).Name, "[GridViewName]", OleDb.OleDbType.VarChar, 255, False)
        Database.DBSParameterAdd(DBSAddValues, LayoutName, "[LayoutName]", OleDb.OleDbType.VarChar, 255, False)
        ' The text can take up to four characters per byte (for example, 1000 layout bytes give up
        ' to 4000 characters), so it is passed as LongVarChar with size 0.
        Database.DBSParameterAdd(DBSAddValues, Layout_Data.ToString(), "[Layout]", OleDb.OleDbType.LongVarChar, 0, False)
        ' A failed insert returns False at once; the old rows are already deleted and rows
        ' inserted for earlier views stay in the table.
        If Database.DBSInsert("[GridLayouts]", DBSAddValues, False, False) = False Then Return False
      Next

      ' SetLastLayoutID looks up the LayoutID of the row just inserted for the first view, so it
      ' has to run after the loop.
      If SetLastLayout Then SetLastLayoutID(UserID, ProgrammName, FormularName, GridControl, LayoutName)

      Return True

    Catch ex As Exception
      Universal4.FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
      Return False
    End Try

  End Function

  ''' <summary>
  ''' Returns one entry per stored GridLayouts row, with no DISTINCT, so a grid with two views saved
  ''' under "A" lists "A" twice.
  ''' </summary>
  Public Shared Function LoadLayoutListFromDB(ByRef GridControl As GridControl,
                                              UserID As Integer,
                                              ProgrammName As String,
                                              FormularName As String) As List(Of String)

    ' The list is created before the Try so that the Catch can return it; on an error it holds the
    ' names collected so far.
    Dim Layout_List As New List(Of String)

    Try

      Dim Daten_Tabelle As New DataTable()
      Dim DBQuery As New Text.StringBuilder()

      DBQuery.Append("SELECT ")
      DBQuery.Append("[LayoutName] ")
      DBQuery.Append("FROM ")
      DBQuery.Append("[GridLayouts] ")
      DBQuery.Append("WHERE ")
      DBQuery.Append("[UserID] = " & UserID & " AND ")
      DBQuery.Append("[ProgrammName] = '" & SqlText(ProgrammName) & "' AND ")
      DBQuery.Append("[FormularName] = '" & SqlText(FormularName) & "' AND ")
      DBQuery.Append("[GridControlName] = '" & GridControl.Name & "' ")
      ' Rows come back ordered by LayoutID.
      DBQuery.Append("ORDER BY LayoutID ")

      ' Gefundene Layouts in Datatable laden
      If Database.DBSRead(Daten_Tabelle, DBQuery.ToString(), Nothing, False, True) = True Then
        If Daten_Tabelle IsNot Nothing Then
          For Each Daten_Zeile As DataRow In Daten_Tabelle.Rows
            ' CStr throws on a DBNull value; that is caught and the partial list is returned.
            Layout_List.Add(CStr(Daten_Zeile("LayoutName")))
          Next
        End If
      End If

      Return Layout_List

    Catch ex As Exception
      Universal4.FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
      Return Layout_List
    End Try

  End Function

  ''' <summary>
  ''' Same query and list building as the overload above, read through DBRead on the given
  ''' connection.
  ''' </summary>
  Public Shared Function LoadLayoutListFromDB(ByRef dbc As IDbConnection,
                                              ByRef GridControl As GridControl,
                                              UserID As Integer,
                                              ProgrammName As String,
                                              FormularName As String) As List(Of String)

    Dim Layout_List As New List(Of String)

    Try

      Dim Daten_Tabelle As New DataTable()
      Dim DBQuery As New Text.StringBuilder()

      DBQuery.Append("SELECT ")
      DBQuery.Append("[LayoutName] ")
      DBQuery.Append("FROM ")
      DBQuery.Append("[GridLayouts] ")
      DBQuery.Append("WHERE ")
      DBQuery.Append("[UserID] = " & UserID & " AND ")
      DBQuery.Append("[ProgrammName] = '" & SqlText(ProgrammName) & "' AND ")
      DBQuery.Append("[FormularName] = '" & SqlText(FormularName) & "' AND ")
      DBQuery.Append("[GridControlName] = '" & GridControl.Name & "' ")
      DBQuery.Append("ORDER BY LayoutID ")

      ' Gefundene Layouts in Datatable laden
      If Database.DBRead(dbc, Daten_Tabelle, DBQuery.ToString(), Nothing, False, True, Database.EnumConnectionType.Standard) = True Then
        If Daten_Tabelle IsNot Nothing Then
          For Each Daten_Zeile As DataRow In Daten_Tabelle.Rows
            Layout_List.Add(CStr(Daten_Zeile("LayoutName")))
          Next
        End If
      End If

      Return Layout_List

    Catch ex As Exception
      Universal4.FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
      Return Layout_List
    End Try

  End Function

  ''' <summary>
  ''' Reads LastUsedLayoutID from the status row of this user, program, form and grid; -1 means no
  ''' row was found, the read failed, or an error occurred.
  ''' </summary>
  Public Shared Function GetLastLayoutID(UserID As Integer,
                                         ProgrammName As String,
                                         FormularName As String,
                                         GridControlName As String) As Integer

    Dim Last_Field_ID As Integer = -1

    Try

      Dim SQLQuery_String As String = String.Empty
      Dim Daten_Tabelle As New DataTable()

      SQLQuery_String = "SELECT LastUsedLayoutID FROM GridLayoutStatus "
      SQLQuery_String = SQLQuery_String & "WHERE [UserID] = " & UserID & " "
      SQLQuery_String = SQLQuery_String & "AND [ProgrammName] = '" & SqlText(ProgrammName) & "' "
      SQLQuery_String = SQLQuery_String & "AND [FormularName] = '" & SqlText(FormularName) & "' "
      ' GridLayoutStatus keys the grid by the column [GridContolName], while GridLayouts uses
      ' [GridControlName]; each query uses its own table's column name.
      SQLQuery_String = SQLQuery_String & "AND [GridContolName] = '" & SqlText(GridControlName) & "' "

      If Database.DBSRead(Daten_Tabelle, SQLQuery_String, Nothing, False, True) = True Then
        If Daten_Tabelle IsNot Nothing Then
          If Daten_Tabelle.Rows.Count > 0 Then
            ' Only the first matching row is used; a DBNull there makes CInt throw, and the Catch
            ' returns -1.
            Last_Field_ID = CInt(Daten_Tabelle.Rows(0)("LastUsedLayoutID"))
          End If
        End If
      End If

      Return Last_Field_ID

    Catch ex As Exception
      Universal4.FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
      Return Last_Field_ID
    End Try

  End Function

  ''' <summary>
  ''' Same lookup as the overload above, read through DBRead on the given connection.
  ''' </summary>
  Public Shared Function GetLastLayoutID(ByRef dbc As IDbConnection,
                                         UserID As Integer,
                                         ProgrammName As String,
                                         FormularName As String,
                                         GridControlName As String) As Integer

    Dim Last_Field_ID As Integer = -1

    Try

      Dim SQLQuery_String As String = String.Empty
      Dim Daten_Tabelle As New DataTable()

      SQLQuery_String = "SELECT LastUsedLayoutID FROM GridLayoutStatus "
      SQLQuery_String = SQLQuery_String & "WHERE [UserID] = " & UserID & " "
      SQLQuery_String = SQLQuery_String & "AND [ProgrammName] = '" & SqlText(ProgrammName) & "' "
      SQLQuery_String = SQLQuery_String & "AND [FormularName] = '" & SqlText(FormularName) & "' "
      SQLQuery_String = SQLQuery_String & "AND [GridContolName] = '" & SqlText(GridControlName) & "' "

      If Database.DBRead(dbc, Daten_Tabelle, SQLQuery_String, Nothing, False, True, Database.EnumConnectionType.Standard) = True Then
        If Daten_Tabelle IsNot Nothing Then
          If Daten_Tabelle.Rows.Count > 0 Then
            Last_Field_ID = CInt(Daten_Tabelle.Rows(0)("LastUsedLayoutID"))
          End If
        End If
      End If

      Return Last_Field_ID

    Catch ex As Exception
      Universal4.FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
      Return Last_Field_ID
    End Try

  End Function

  ''' <summary>
  ''' Works in two steps: GetLastLayoutID yields the stored LayoutID, then that ID is looked up in
  ''' GridLayouts to get its LayoutName.
  ''' </summary>
  Public Shared Function GetLastLayoutName(UserID As Integer,
                                           ProgrammName As String,
                                           FormularName As String,
                                           GridControlName As String) As String

    Try

      Dim SQLQuery_String As String = String.Empty
      Dim Last_Field_Name As String = String.Empty
      Dim Daten_Tabelle As New DataTable()

      SQLQuery_String = "SELECT LayoutName FROM GridLayouts "
      ' The ID, including -1, is placed into the query as is; when no row has that LayoutID the
      ' function returns the empty string.
      SQLQuery_String = SQLQuery_String & "WHERE LayoutID = " & GetLastLayoutID(UserID, ProgrammName, FormularName, GridControlName)

      If Database.DBSRead(Daten_Tabelle, SQLQuery_String, Nothing, False, True) = True Then
        If Daten_Tabelle IsNot Nothing Then
          If Daten_Tabelle.Rows.Count > 0 Then
            Last_Field_Name = CStr(Daten_Tabelle.Rows(0)("LayoutName"))
          End If
        End If
      End If

      Return Last_Field_Name

    Catch ex As Exception
      Universal4.FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
      ' Any error gives an empty name, the same result as not finding a layout.
      Return ""
    End Try

  End Function

  ''' <summary>
  ''' Same two-step lookup, both reads on the given connection.
  ''' </summary>
  Public Shared Function GetLastLayoutName(ByRef dbc As IDbConnection,
                                           UserID As Integer,
                                           ProgrammName As String,
                                           FormularName As String,
                                           GridControlName As String) As String

    Try

      Dim SQLQuery_String As String = String.Empty
      Dim Last_Field_Name As String = String.Empty
      Dim Daten_Tabelle As New DataTable()

      SQLQuery_String = "SELECT LayoutName FROM GridLayouts "
      ' The nested ID lookup runs on the same connection as the name lookup below.
      SQLQuery_String = SQLQuery_String & "WHERE LayoutID = " & GetLastLayoutID(dbc, UserID, ProgrammName, FormularName, GridControlName)

      If Database.DBRead(dbc, Daten_Tabelle, SQLQuery_String, Nothing, False, True, Database.EnumConnectionType.Standard) = True Then
        If Daten_Tabelle IsNot Nothing Then
          If Daten_Tabelle.Rows.Count > 0 Then
            Last_Field_Name = CStr(Daten_Tabelle.Rows(0)("LayoutName"))
          End If
        End If
      End If

      Return Last_Field_Name

    Catch ex As Exception
      Universal4.FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
      Return ""
    End Try

  End Function

  ''' <summary>
  ''' Records a named layout as the last used one: it finds the layout's LayoutID in GridLayouts,
  ''' then updates the status row for this grid or inserts one if none exists.
  ''' </summary>
  Public Shared Sub SetLastLayoutID(UserID As Integer,
                                    ProgrammName As String,
                                    FormularName As String,
                                    GridControl As GridControl,
                                    LayoutName As String)

    Try

      Dim SQLQuery_String As String = String.Empty
      Dim Daten_Tabelle As New DataTable()

      ' The ID is kept as text so that it can be concatenated into the UPDATE; if no layout row is
      ' found, "-1" is stored.
      Dim Layout_ID = "-1"

      SQLQuery_String = "SELECT LayoutID FROM GridLayouts WHERE [UserID] = " & UserID & " "
      SQLQuery_String = SQLQuery_String & "AND [ProgrammName] = '" & SqlText(ProgrammName) & "' "
      SQLQuery_String = SQLQuery_String & "AND [FormularName] = '" & SqlText(FormularName) & "' "
      SQLQuery_String = SQLQuery_String & "AND [GridControlName] = '" & GridControl.Name & "' "
      ' Only the first view's row is looked up, since a save writes one row per view under the
      ' same LayoutName; a grid with no views makes Views(0) throw, which is logged.
      SQLQuery_String = SQLQuery_String & "AND [GridViewName] = '" & GridControl.Views(0).Name & "' "
      SQLQuery_String = SQLQuery_String & "AND [LayoutName] = '" & SqlText(LayoutName) & "'"

      ' Gefundenen Layoutnamen aus Datatable auswerten
      If Database.DBSRead(Daten_Tabelle, SQLQuery_String, Nothing, False, True) = True Then
        If Daten_Tabelle IsNot Nothing Then
          If Daten_Tabelle.Rows.Count > 0 Then
            ' Of several matching rows only the first one's LayoutID is taken.
            Layout_ID = CStr(Daten_Tabelle.Rows(0)("LayoutID"))
          End If
        End If
      End If

      ' A fresh table keeps the count query's result from being mixed with the rows of the first
      ' query.
      Daten_Tabelle = New DataTable()

      ' The count decides between updating the existing status row and inserting a new one.
      SQLQuery_String = "SELECT COUNT(UserID) AS Anzahl FROM GridLayoutStatus "
      SQLQuery_String = SQLQuery_String & "WHERE [UserID] = " & UserID & " "
      SQLQuery_String = SQLQuery_String & "AND [ProgrammName] = '" & SqlText(ProgrammName) & "' "
      SQLQuery_String = SQLQuery_String & "AND [FormularName] = '" & SqlText(FormularName) & "' "
      SQLQuery_String = SQLQuery_String & "AND [GridContolName] = '" & GridControl.Name & "' "

      If Database.DBSRead(Daten_Tabelle, SQLQuery_String, Nothing, False, True) = True Then
        If Daten_Tabelle IsNot Nothing Then
          If Daten_Tabelle.Rows.Count > 0 Then
            ' The cell is an Object, so this comparison is resolved at run time against 0.
            If Daten_Tabelle.Rows(0)("Anzahl") > 0 Then
              ' Layout_ID goes into the statement unquoted, as a number.
              SQLQuery_String = "UPDATE GridLayoutStatus SET LastUsedLayoutID = " & Layout_ID & " "
              SQLQuery_String = SQLQuery_String & "WHERE [UserID] = " & UserID & " "
              SQLQuery_String = SQLQuery_String & "AND [ProgrammName] = '" & SqlText(ProgrammName) & "' "
              SQLQuery_String = SQLQuery_String & "AND [FormularName] = '" & SqlText(FormularName) & "' "
              SQLQuery_String = SQLQuery_String & "AND [GridContolName] = '" & GridControl.Name & "' "
              Database.DBSExecute(SQLQuery_String, Nothing, False, True, Nothing)
            Else
              ' The insert fills only these five columns; the display settings columns of the new
              ' row get whatever the table supplies until SetLastLayoutSettings updates them.
              Dim DBSAddValues As New ArrayList()
              DBSAddValues.Clear()
              Database.DBSParameterAdd(DBSAddValues, UserID,
                                       "[UserID]",
                                       OleDb.OleDbType.Integer, 0, False)
              Database.DBSParameterAdd(DBSAddValues, ProgrammName,
                                       "[ProgrammName]",
                                       OleDb.OleDbType.VarChar, 255, False)
              Database.DBSParameterAdd(DBSAddValues, FormularName,
                                       "[FormularName]",
                                       OleDb.OleDbType.VarChar, 255, False)
              Database.DBSParameterAdd(DBSAddValues, GridControl.Name,
                                       "[GridContolName]",
                                       OleDb.OleDbType.VarChar, 255, False)
              Database.DBSParameterAdd(DBSAddValues, Layout_ID,
                                       "[LastUsedLayoutID]",
                                       OleDb.OleDbType.Integer, 0, False)
              Database.DBSInsert("[GridLayoutStatus]", DBSAddValues, False, False)
              DBSAddValues = Nothing
            End If
          End If
        End If
      End If

    Catch ex As Exception
      ' Failures are only logged; as a Sub it gives callers no way to detect them.
      Universal4.FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
    End Try

  End Sub

  ''' <summary>
  ''' Same lookup, count and update-or-insert as the overload above, with every step run on the
  ''' given connection.
  ''' </summary>
  Public Shared Sub SetLastLayoutID(ByRef dbc As IDbConnection,
                                    UserID As Integer,
                                    ProgrammName As String,
                                    FormularName As String,
                                    GridControl As GridControl,
                                    LayoutName As String)

    Try

      Dim SQLQuery_String As String = String.Empty
      Dim Daten_Tabelle As New DataTable()

      Dim Layout_ID = "-1"

      SQLQuery_String = "SELECT LayoutID FROM GridLayouts WHERE [UserID] = " & UserID & " "
      SQLQuery_String = SQLQuery_String & "AND [ProgrammName] = '" & SqlText(ProgrammName) & "' "
      SQLQuery_String = SQLQuery_String & "AND [FormularName] = '" & SqlText(FormularName) & "' "
      SQLQuery_String = SQLQuery_String & "AND [GridControlName] = '" & GridControl.Name & "' "
      SQLQuery_String = SQLQuery_String & "AND [GridViewName] = '" & GridControl.Views(0).Name & "' "
      SQLQuery_String = SQLQuery_String & "AND [LayoutName] = '" & SqlText(LayoutName) & "'"

      ' Gefundenen Layoutnamen aus Datatable auswerten
      If Database.DBRead(dbc, Daten_Tabelle, SQLQuery_String, Nothing, False, True, Database.EnumConnectionType.Standard) = True Then
        If Daten_Tabelle IsNot Nothing Then
          If Daten_Tabelle.Rows.Count > 0 Then
            Layout_ID = CStr(Daten_Tabelle.Rows(0)("LayoutID"))
          End If
        End If
      End If

      Daten_Tabelle = New DataTable()

      SQLQuery_String = "SELECT COUNT(UserID) AS Anzahl FROM GridLayoutStatus "
      SQLQuery_String = SQLQuery_String & "WHERE [UserID] = " & UserID & " "
      SQLQuery_String = SQLQuery_String & "AND [ProgrammName] = '" & SqlText(ProgrammName) & "' "
      SQLQuery_String = SQLQuery_String & "AND [FormularName] = '" & SqlText(FormularName) & "' "
      SQLQuery_String = SQLQuery_String & "AND [GridContolName] = '" & GridControl.Name & "' "

      If Database.DBRead(dbc, Daten_Tabelle, SQLQuery_String, Nothing, False, True, Database.EnumConnectionType.Standard) = True Then
        If Daten_Tabelle IsNot Nothing Then
          If Daten_Tabelle.Rows.Count > 0 Then
            If Daten_Tabelle.Rows(0)("Anzahl") > 0 Then
              SQLQuery_String = "UPDATE GridLayoutStatus SET LastUsedLayoutID = " & Layout_ID & " "
              SQLQuery_String = SQLQuery_String & "WHERE [UserID] = " & UserID & " "
              SQLQuery_String = SQLQuery_String & "AND [ProgrammName] = '" & SqlText(ProgrammName) & "' "
              SQLQuery_String = SQLQuery_String & "AND [FormularName] = '" & SqlText(FormularName) & "' "
              SQLQuery_String = SQLQuery_String & "AND [GridContolName] = '" & GridControl.Name & "' "
              Database.DBExecute(dbc, SQLQuery_String, Nothing, False, True, Database.EnumConnectionType.Standard, Nothing)
            Else
              Dim DBSAddValues As New ArrayList()
              DBSAddValues.Clear()
              ' The insert values are built with DBParameterAdd for this connection, not with
              ' DBSParameterAdd.
              Database.DBParameterAdd(dbc, DBSAddValues, UserID,
                                      "[UserID]",
                                      OleDb.OleDbType.Integer, 0, False)
              Database.DBParameterAdd(dbc, DBSAddValues, ProgrammName,
                                      "[ProgrammName]",
                                      OleDb.OleDbType.VarChar, 255, False)
              Database.DBParameterAdd(dbc, DBSAddValues, FormularName,
                                      "[FormularName]",
                                      OleDb.OleDbType.VarChar, 255, False)
              Database.DBParameterAdd(dbc, DBSAddValues, GridControl.Name,
                                      "[GridContolName]",
                                      OleDb.OleDbType.VarChar, 255, False)
              Database.DBParameterAdd(dbc, DBSAddValues, Layout_ID,
                                      "[LastUsedLayoutID]",
                                      OleDb.OleDbType.Integer, 0, False)
              Database.DBInsert(dbc, "[GridLayoutStatus]", DBSAddValues, False, False)
              DBSAddValues = Nothing
            End If
          End If
        End If
      End If

    Catch ex As Exception
      Universal4.FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
    End Try

  End Sub

  ''' <summary>
  ''' Stores the display settings in the existing status row; it runs only an UPDATE, so when no row
  ''' exists yet nothing is stored, and SetLastLayoutID has to have created the row first.
  ''' </summary>
  Public Shared Sub SetLastLayoutSettings(UserID As Integer,
                                          ProgrammName As String,
                                          FormularName As String,
                                          GridControlName As String,
                                          Status As Integer,
                                          Größe As Integer,
                                          ZusätzlicheFilterAnzeigen As Boolean,
                                          SpaltenbeschriftungAnzeigen As Boolean,
                                          GelöschteAdressenAnzeigen As Boolean)

    Try

      Dim SQLQuery_String As String = String.Empty

      SQLQuery_String = "UPDATE [GridLayoutStatus] SET "
      ' Status and Größe are Integers and go into the statement unquoted.
      SQLQuery_String = SQLQuery_String & "[Sichtbar] = " & Status & ", "
      SQLQuery_String = SQLQuery_String & "[Groesse] = " & Größe & ", "
      ' The three flags are written as the values MyZahlen.BooleanToByte returns for them.
      SQLQuery_String = SQLQuery_String & "[ZusaetzlicheFilter] = " & MyZahlen.BooleanToByte(ZusätzlicheFilterAnzeigen, 0) & ", "
      SQLQuery_String = SQLQuery_String & "[Spaltenbeschriftung] = " & MyZahlen.BooleanToByte(SpaltenbeschriftungAnzeigen, 0) & ", "
      SQLQuery_String = SQLQuery_String & "[Geloeschte] = " & MyZahlen.BooleanToByte(GelöschteAdressenAnzeigen, 0) & " "
      SQLQuery_String = SQLQuery_String & "WHERE [UserID] = " & UserID & " "
      SQLQuery_String = SQLQuery_String & "AND [ProgrammName] = '" & SqlText(ProgrammName) & "' "
      SQLQuery_String = SQLQuery_String & "AND [FormularName] = '" & SqlText(FormularName) & "' "
      SQLQuery_String = SQLQuery_String & "AND [GridContolName] = '" & SqlText(GridControlName) & "' "

      ' The execute result is not checked; errors surface only as a log entry.
      Database.DBSExecute(SQLQuery_String, Nothing, False, True, Nothing)

    Catch ex As Exception
      Universal4.FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
    End Try

  End Sub

  ''' <summary>
  ''' Same UPDATE as the overload above, run through DBExecute on the given connection.
  ''' </summary>
  Public Shared Sub SetLastLayoutSettings(ByRef dbc As IDbConnection,
                                          UserID As Integer,
                                          ProgrammName As String,
                                          FormularName As String,
                                          GridControlName As String,
                                          Status As Integer,
                                          Größe As Integer,
                                          ZusätzlicheFilterAnzeigen As Boolean,
                                          SpaltenbeschriftungAnzeigen As Boolean,
                                          GelöschteAdressenAnzeigen As Boolean)

    Try

      Dim SQLQuery_String As String = String.Empty

      SQLQuery_String = "UPDATE [GridLayoutStatus] SET "
      SQLQuery_String = SQLQuery_String & "[Sichtbar] = " & Status & ", "
      SQLQuery_String = SQLQuery_String & "[Groesse] = " & Größe & ", "
      SQLQuery_String = SQLQuery_String & "[ZusaetzlicheFilter] = " & MyZahlen.BooleanToByte(ZusätzlicheFilterAnzeigen, 0) & ", "
      SQLQuery_String = SQLQuery_String & "[Spaltenbeschriftung] = " & MyZahlen.BooleanToByte(SpaltenbeschriftungAnzeigen, 0) & ", "
      SQLQuery_String = SQLQuery_String & "[Geloeschte] = " & MyZahlen.BooleanToByte(GelöschteAdressenAnzeigen, 0) & " "
      SQLQuery_String = SQLQuery_String & "WHERE [UserID] = " & UserID & " "
      SQLQuery_String = SQLQuery_String & "AND [ProgrammName] = '" & SqlText(ProgrammName) & "' "
      SQLQuery_String = SQLQuery_String & "AND [FormularName] = '" & SqlText(FormularName) & "' "
      SQLQuery_String = SQLQuery_String & "AND [GridContolName] = '" & SqlText(GridControlName) & "' "

      Database.DBExecute(dbc, SQLQuery_String, Nothing, False, True, Database.EnumConnectionType.Standard, Nothing)

    Catch ex As Exception
      Universal4.FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
    End Try

  End Sub

  ''' <summary>
  ''' Fills the ByRef outputs from the status row; when no row exists or the read fails they keep
  ''' their incoming values, so the caller's initial values serve as fallbacks.
  ''' </summary>
  Public Shared Sub GetLastLayoutSettings(UserID As Integer,
                                          ProgrammName As String,
                                          FormularName As String,
                                          GridControlName As String,
                                          ByRef Status As Integer,
                                          ByRef Größe As Integer,
                                          ByRef ZusätzlicheFilterAnzeigen As Boolean,
                                          ByRef SpaltenbeschriftungAnzeigen As Boolean,
                                          ByRef GelöschteAdressenAnzeigen As Boolean)

    Try

      Dim SQLQuery_String As String = String.Empty
      Dim Daten_Tabelle As New DataTable()

      SQLQuery_String = "SELECT [Sichtbar],[Groesse],[ZusaetzlicheFilter],[Spaltenbeschriftung],[Geloeschte] FROM [GridLayoutStatus] "
      SQLQuery_String = SQLQuery_String & "WHERE [UserID] = " & UserID & " "
      SQLQuery_String = SQLQuery_String & "AND [ProgrammName] = '" & SqlText(ProgrammName) & "' "
      SQLQuery_String = SQLQuery_String & "AND [FormularName] = '" & SqlText(FormularName) & "' "
      SQLQuery_String = SQLQuery_String & "AND [GridContolName] = '" & SqlText(GridControlName) & "' "

      If Database.DBSRead(Daten_Tabelle, SQLQuery_String, Nothing, False, True) = True Then
        If Daten_Tabelle IsNot Nothing Then
          If Daten_Tabelle.Rows.Count > 0 Then
            ' Status and Größe are read through Database.NINI with the arguments shown.
            Status = Database.NINI(Daten_Tabelle.Rows(0)("Sichtbar"), 0, 0)
            Größe = Database.NINI(Daten_Tabelle.Rows(0)("Groesse"), 120, 0)
            ' The flag columns pass through CInt before NINB, so a DBNull there throws; the Catch
            ' logs it, outputs already assigned keep their new values and the rest keep the
            ' caller's.
            ZusätzlicheFilterAnzeigen = Database.NINB(CInt(Daten_Tabelle.Rows(0)("ZusaetzlicheFilter")), True)
            SpaltenbeschriftungAnzeigen = Database.NINB(CInt(Daten_Tabelle.Rows(0)("Spaltenbeschriftung")), True)
            GelöschteAdressenAnzeigen = Database.NINB(CInt(Daten_Tabelle.Rows(0)("Geloeschte")), True)
          End If
        End If
      End If

    Catch ex As Exception
      Universal4.FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
    End Try

  End Sub

  ''' <summary>
  ''' Same read and assignments as the overload above, through DBRead on the given connection.
  ''' </summary>
  Public Shared Sub GetLastLayoutSettings(ByRef dbc As IDbConnection,
                                          UserID As Integer,
                                          ProgrammName As String,
                                          FormularName As String,
                                          GridControlName As String,
                                          ByRef Status As Integer,
                                          ByRef Größe As Integer,
                                          ByRef ZusätzlicheFilterAnzeigen As Boolean,
                                          ByRef SpaltenbeschriftungAnzeigen As Boolean,
                                          ByRef GelöschteAdressenAnzeigen As Boolean)

    Try

      Dim SQLQuery_String As String = String.Empty
      Dim Daten_Tabelle As New DataTable()

      SQLQuery_String = "SELECT [Sichtbar],[Groesse],[ZusaetzlicheFilter],[Spaltenbeschriftung],[Geloeschte] FROM [GridLayoutStatus] "
      SQLQuery_String = SQLQuery_String & "WHERE [UserID] = " & UserID & " "
      SQLQuery_String = SQLQuery_String & "AND [ProgrammName] = '" & SqlText(ProgrammName) & "' "
      SQLQuery_String = SQLQuery_String & "AND [FormularName] = '" & SqlText(FormularName) & "' "
      SQLQuery_String = SQLQuery_String & "AND [GridContolName] = '" & SqlText(GridControlName) & "' "

      If Database.DBRead(dbc, Daten_Tabelle, SQLQuery_String, Nothing, False, True, Database.EnumConnectionType.Standard) = True Then
        If Daten_Tabelle IsNot Nothing Then
          If Daten_Tabelle.Rows.Count > 0 Then
            Status = Database.NINI(Daten_Tabelle.Rows(0)("Sichtbar"), 0, 0)
            Größe = Database.NINI(Daten_Tabelle.Rows(0)("Groesse"), 120, 0)
            ZusätzlicheFilterAnzeigen = Database.NINB(CInt(Daten_Tabelle.Rows(0)("ZusaetzlicheFilter")), True)
            SpaltenbeschriftungAnzeigen = Database.NINB(CInt(Daten_Tabelle.Rows(0)("Spaltenbeschriftung")), True)
            GelöschteAdressenAnzeigen = Database.NINB(CInt(Daten_Tabelle.Rows(0)("Geloeschte")), True)
          End If
        End If
      End If

    Catch ex As Exception
      Universal4.FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
    End Try

  End Sub


End Class
