Imports BelneLin
Imports Universal4.Database
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports Xunit

''' <summary>
''' Benannte Layouts und das zuletzt benutzte Layout (007_BelneLin, SELDARIOLayout) auf dem
''' Datenbank-Stand-in: die DBS-Familie über die gemeinsame Verbindung DB, die DB-Familie über eine
''' übergebene Verbindung (Zeilen des Benutzers 9002, danach entfernt).
''' </summary>
Public Class BelneLinTests
    Implements IDisposable

    ''' <summary>
    ''' This is a separate connection, used by the overloads that take one and by the cleanup. It is
    ''' apart from the shared DB that the constructor assigns.
    ''' </summary>
    Private ReadOnly dbc As IDbConnection = StandInVerbindung()
    ''' <summary>
    ''' The name gcTest is the grid key that GetLastLayoutName, GetLastLayoutID and
    ''' DeleteLayoutFromDB take as text, so those calls must pass this exact name.
    ''' </summary>
    Private ReadOnly gc As New GridControl With {.Name = "gcTest"}
    Private ReadOnly colName As New GridColumn With {.Name = "colName", .FieldName = "Name", .Visible = True, .VisibleIndex = 0}

    Public Sub New()
        Dim gv As New GridView With {.Name = "gvHaupt"}
        gc.MainView = gv
        ' A second view means every saved layout yields two rows. That is why each name appears
        ' twice in the expected lists.
        gc.ViewCollection.AddRange(New BaseView() {gv, New GridView With {.Name = "gvDetail"}})
        gv.Columns.Add(colName)
        DB = StandInVerbindung()
        ' xUnit builds a new instance for each test, so this cleanup runs before every test as
        ' well as in Dispose. Rows left by an aborted run therefore cannot change the expected
        ' lists or the last layout.
        Aufräumen()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Aufräumen()
        DB = Nothing
    End Sub

    Private Sub Aufräumen()
        DBExecute(dbc, "DELETE FROM [GridLayouts] WHERE [UserID] = 9002")
        DBExecute(dbc, "DELETE FROM [GridLayoutStatus] WHERE [UserID] = 9002")
    End Sub

    ''' <summary>Speichert die Hauptansicht mit dieser Spaltenbreite unter dem Namen.</summary>
    Private Sub Speichern(name As String, breite As Integer, Optional zuletzt As Boolean = False)
        ' The width serves as the marker. After a load, colName.Width tells which saved layout the
        ' grid received.
        colName.Width = breite
        ' The apostrophe in the form name is part of every key used in these tests, so saving,
        ' listing, deleting and loading must all carry it through the SQL intact.
        Assert.True(SELDARIOLayout.SaveLayoutInDB(9002, "Test.dll", "frm'Test", gc, name, zuletzt))
    End Sub

    <Fact>
    Public Sub Benannte_Layouts_speichern_auflisten_und_laden()
        Speichern("Breit", 140)
        Speichern("Schmal", 60)
        ' Saving Breit again replaces its two rows, and the new rows come after Schmal's. So
        ' Schmal, though saved second, now heads the list.
        Speichern("Breit", 150)
        ' je Ansicht eine Zeile, in der Reihenfolge der LayoutID; neu gespeichert ersetzt das alte
        Dim liste = {"Schmal", "Schmal", "Breit", "Breit"}
        Assert.Equal(liste, SELDARIOLayout.LoadLayoutListFromDB(gc, 9002, "Test.dll", "frm'Test"))
        Assert.Equal(liste, SELDARIOLayout.LoadLayoutListFromDB(dbc, gc, 9002, "Test.dll", "frm'Test"))

        Assert.True(SELDARIOLayout.LoadLayoutFromDB(gc, 9002, "Test.dll", "frm'Test", "Schmal"))
        Assert.Equal(60, colName.Width)
        Assert.True(SELDARIOLayout.LoadLayoutFromDB(dbc, gc, 9002, "Test.dll", "frm'Test", "Breit"))
        Assert.Equal(150, colName.Width)
        ' A name with no saved layout returns False and leaves the grid as it was, still at width
        ' 150.
        Assert.False(SELDARIOLayout.LoadLayoutFromDB(gc, 9002, "Test.dll", "frm'Test", "Fehlt"))
        Assert.Equal(150, colName.Width)
    End Sub

    <Fact>
    Public Sub Layout_löschen_entfernt_nur_den_Namen()
        Speichern("Breit", 140)
        Speichern("Schmal", 60)
        ' Deletion matches by grid name and layout name. Both view rows of Breit go, while Schmal
        ' keeps its two.
        Assert.True(SELDARIOLayout.DeleteLayoutFromDB(9002, "Test.dll", "frm'Test", "gcTest", "Breit"))
        Assert.Equal({"Schmal", "Schmal"}, SELDARIOLayout.LoadLayoutListFromDB(gc, 9002, "Test.dll", "frm'Test"))
        Assert.True(SELDARIOLayout.DeleteLayoutFromDB(dbc, 9002, "Test.dll", "frm'Test", "gcTest", "Schmal"))
        Assert.Empty(SELDARIOLayout.LoadLayoutListFromDB(dbc, gc, 9002, "Test.dll", "frm'Test"))
        Assert.False(SELDARIOLayout.LoadLayoutFromDB(dbc, gc, 9002, "Test.dll", "frm'Test", "Schmal"))
    End Sub

    <Fact>
    Public Sub Zuletzt_benutztes_Layout_setzen_lesen_und_laden()
        ' With no status row for this user, the last layout name is the empty string, not Nothing.
        Assert.Equal("", SELDARIOLayout.GetLastLayoutName(9002, "Test.dll", "frm'Test", "gcTest"))
        Speichern("Breit", 140, True)
        ' Saving without the flag leaves the status row alone, so Breit remains the last layout.
        Speichern("Schmal", 60)
        Assert.Equal("Breit", SELDARIOLayout.GetLastLayoutName(9002, "Test.dll", "frm'Test", "gcTest"))
        Assert.True(SELDARIOLayout.LoadLayoutFromDB(gc, 9002, "Test.dll", "frm'Test", SELDARIOLayout.GetLastLayoutName(9002, "Test.dll", "frm'Test", "gcTest")))
        Assert.Equal(140, colName.Width)

        ' die DB-Familie liest und schreibt nur über die übergebene Verbindung
        DB = Nothing
        ' Setting by name points the status at Schmal, so the next load applies width 60 instead
        ' of Breit's 140.
        SELDARIOLayout.SetLastLayoutID(dbc, 9002, "Test.dll", "frm'Test", gc, "Schmal")
        Assert.Equal("Schmal", SELDARIOLayout.GetLastLayoutName(dbc, 9002, "Test.dll", "frm'Test", "gcTest"))
        Assert.True(SELDARIOLayout.LoadLayoutFromDB(dbc, gc, 9002, "Test.dll", "frm'Test", SELDARIOLayout.GetLastLayoutName(dbc, 9002, "Test.dll", "frm'Test", "gcTest")))
        Assert.Equal(60, colName.Width)

        ' ein Name ohne gespeichertes Layout: kein zuletzt benutztes Layout mehr, beim Ändern wie beim ersten Mal
        SELDARIOLayout.SetLastLayoutID(dbc, 9002, "Test.dll", "frm'Test", gc, "Fehlt")
        Assert.Equal(-1, SELDARIOLayout.GetLastLayoutID(dbc, 9002, "Test.dll", "frm'Test", "gcTest"))
        DB = StandInVerbindung()
        ' Removing the status row makes the shared-connection call below run the case where no
        ' status row exists yet.
        DBSExecute("DELETE FROM [GridLayoutStatus] WHERE [UserID] = 9002")
        SELDARIOLayout.SetLastLayoutID(9002, "Test.dll", "frm'Test", gc, "Fehlt")
        Assert.Equal(-1, SELDARIOLayout.GetLastLayoutID(9002, "Test.dll", "frm'Test", "gcTest"))
    End Sub

End Class
