' Stores two grid layouts in GridLayouts and checks that SELDARIOLayout.LoadLayoutFromDB applies
' each row to the view of the same name on one GridControl. The main view's real layout is saved
' after setting a width and a filter, and both are then changed, so only a successful load can
' bring them back. The second view gets a minimal serializer document without column data, and its
' width must stay as set.
Imports System.IO
Imports System.Text
Imports BelneLin
Imports Universal4.Database
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports Xunit

''' <summary>
''' Grid-Layouts in der Tabelle GridLayouts (007_BelneLin, SELDARIOLayout) auf dem Datenbank-Stand-in.
''' </summary>
Public Class GridTests

    <Fact>
    Public Sub SELDARIOLayout_lädt_das_Layout_je_Ansicht_und_übergeht_ein_fremdes()
        Dim dbc As IDbConnection = StandInVerbindung()
        Dim gc As New GridControl With {.Name = "gcTest"}
        Dim gv As New GridView With {.Name = "gvHaupt"}
        Dim gvFremd As New GridView With {.Name = "gvFremd"}
        gc.MainView = gv
        gc.ViewCollection.AddRange(New BaseView() {gv, gvFremd})
        Dim colName As New GridColumn With {.Name = "colName", .FieldName = "Name", .Visible = True, .VisibleIndex = 0}
        Dim colFremd As New GridColumn With {.Name = "colName", .FieldName = "Name", .Visible = True, .VisibleIndex = 0}
        gv.Columns.Add(colName)
        gvFremd.Columns.Add(colFremd)

        ' gespeichert wird je Ansicht "x|Byte|Byte|..."
        colName.Width = 140
        gv.ActiveFilterString = "[Name] LIKE '%a%'"
        Dim ms As New MemoryStream
        gv.SaveLayoutToStream(ms)
        Dim fremd As Byte() = Encoding.UTF8.GetBytes("<XtraSerializer version=""1.0""><property name=""Columns"" /></XtraSerializer>")
        ' User 9001 is deleted both before the insert and in Finally, so every run starts from the
        ' same rows.
        Assert.True(DBExecute(dbc, "DELETE FROM [GridLayouts] WHERE [UserID] = 9001"))
        Assert.True(DBExecute(dbc, "INSERT INTO [GridLayouts] ([UserID], [ProgrammName], [FormularName], [GridControlName], [GridViewName], [LayoutName], [Layout]) VALUES " &
                   "(9001, 'Test.dll', 'frmTest', 'gcTest', 'gvHaupt', 'LastUsedView', '0|" & String.Join("|", ms.ToArray) & "'), " &
                   "(9001, 'Test.dll', 'frmTest', 'gcTest', 'gvFremd', 'LastUsedView', '0|" & String.Join("|", fremd) & "')"))
        colName.Width = 75
        gv.ActiveFilterString = ""
        colFremd.Width = 90
        ' Finally removes the test rows even when an assertion fails.
        Try
            Assert.True(SELDARIOLayout.LoadLayoutFromDB(dbc, gc, 9001, "Test.dll", "frmTest"))
            Assert.Equal(140, colName.Width)
            Assert.Equal("[Name] LIKE '%a%'", gv.ActiveFilterString)
            Assert.Equal(90, colFremd.Width)
        Finally
            DBExecute(dbc, "DELETE FROM [GridLayouts] WHERE [UserID] = 9001")
        End Try
    End Sub

End Class
