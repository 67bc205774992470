' Round-trip tests for the ValdaTro database and grid helpers: SQL text built from DBFields,
' parameter lists from Execute.Parameter, grid layout files, and the login dialog. Tests that open
' a dialog first pass BeiDialog an action that fills in and accepts the form, and then call the
' method that shows it. Each test puts back the shared state it changes: the connection type, the
' layout folder, and the database rows.
Imports System.Data.OleDb
Imports System.IO
Imports Universal4.Database
Imports ValdaTro
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports Xunit

Public Class ValdaTroTests

    Private Shared ReadOnly Zeitpunkt As New Date(2024, 3, 5, 9, 5, 7)

    ''' <summary>
    ''' The four fields cover each value style. O'Neil needs its quote doubled, the number 12.5 is
    ''' written bare, the string "3" typed as ZahlINT is written unquoted as 3, and the date is
    ''' written as a formatted literal.
    ''' </summary>
    Private Shared Function Felder() As DBFields
        Dim f As New DBFields
        f.Add("Name", "O'Neil", DBFieldArray.DatenTyp.Text)
        f.Add("Menge", 12.5, DBFieldArray.DatenTyp.ZahlDBL)
        f.Add("Anzahl", "3", DBFieldArray.DatenTyp.ZahlINT)
        f.Add("Datum", Zeitpunkt, DBFieldArray.DatenTyp.Datum)
        Return f
    End Function

    <Fact>
    Public Sub DBFields_baut_INSERT_UPDATE_DELETE_und_WHERE()
        Dim f As DBFields = Felder()
        ' Under SQL the date 2024-03-05 09:05:07 is written as '20240305 09:05:07'. Replacing "
        ' AND " with ", " turns this WHERE list into the matching SET list for UPDATE.
        Const Werte As String = "Name='O''Neil' AND Menge=12.5 AND Anzahl=3 AND Datum='20240305 09:05:07'"
        Assert.Equal("INSERT INTO T (Name, Menge, Anzahl, Datum) VALUES ('O''Neil', 12.5, 3, '20240305 09:05:07')", f.CreateQuery(DBFields.QueryType.INSERT, EnumConnectionType.SQL, "T"))
        Assert.Equal("UPDATE T SET " & Werte.Replace(" AND ", ", ") & " WHERE ID=1", f.CreateQuery(DBFields.QueryType.UPDATE, EnumConnectionType.SQL, "T", "ID=1"))
        Assert.Equal("DELETE FROM T WHERE " & Werte, f.CreateQuery(DBFields.QueryType.DELETE, EnumConnectionType.SQL, "T"))
        Assert.Equal(" WHERE " & Werte, f.CreateWhereCondition(EnumConnectionType.SQL))
        ' Access schreibt Datumswerte zwischen Rauten
        Assert.EndsWith("Datum=#03/05/2024 09:05:07#", f.CreateWhereCondition(EnumConnectionType.Access))
        ' Ein Datum vor 1800 bleibt weg, ohne ein Komma zu hinterlassen
        f.Clear()
        f.Add("Name", "x", DBFieldArray.DatenTyp.Text)
        f.Add("Datum", New Date(1700, 1, 1), DBFieldArray.DatenTyp.Datum)
        ' The condition is passed here as "WHERE ID=1" rather than "ID=1", and the result still
        ' has a single WHERE. The 1700 date is dropped, so only Name=x stays in SET.
        Assert.Equal("UPDATE T SET Name='x' WHERE ID=1", f.CreateQuery(DBFields.QueryType.UPDATE, EnumConnectionType.SQL, "T", "WHERE ID=1"))
        ' Ein INSERT schreibt für ein solches oder ein leeres Datum NULL
        f.Add("Geliefert", "", DBFieldArray.DatenTyp.Datum)
        ' Both the pre-1800 date and the empty Geliefert string become NULL in the VALUES list.
        Assert.Equal("INSERT INTO T (Name, Datum, Geliefert) VALUES ('x', NULL, NULL)", f.CreateQuery(DBFields.QueryType.INSERT, EnumConnectionType.SQL, "T"))
        ' Ein DELETE lässt keine Bedingung weg: ein Datum vor 1800 verhindert es, ein NText-Feld bleibt Bedingung
        Assert.Equal("", f.CreateQuery(DBFields.QueryType.DELETE, EnumConnectionType.SQL, "T"))
        f.Clear()
        f.Add("Notiz", "Grüße", DBFieldArray.DatenTyp.NText)
        ' An NText value gets the N prefix, so Grüße is compared as a Unicode literal.
        Assert.Equal("DELETE FROM T WHERE Notiz=N'Grüße'", f.CreateQuery(DBFields.QueryType.DELETE, EnumConnectionType.SQL, "T"))
    End Sub

    <Fact>
    Public Sub Execute_Parameter_baut_Spalten_Werte_SET_und_WHERE_Listen()
        ' DBConnectionParameter(0) is shared global state. Its type decides the date format in
        ' RealValueList, so it is set to SQL here and restored at the end.
        Dim vorher As EnumConnectionType = DBConnectionParameter(0).Type
        DBConnectionParameter(0).Type = EnumConnectionType.SQL
        Dim Liste As New ArrayList
        DBSParameterAdd(Liste, "O'Neil", "Name", OleDbType.VarChar, 50)
        ' The leading @ in "@Menge" does not appear in the column, SET or WHERE lists.
        DBSParameterAdd(Liste, 12.5, "@Menge", OleDbType.Double, 0)
        DBSParameterAdd(Liste, Zeitpunkt, "Datum", OleDbType.Date, 0)

        Dim p As Execute.ParameterList = Execute.Parameter(Liste)
        Assert.Equal("Name, Menge, Datum", p.c)
        ' For each parameter, ValueList, SetList and WhereList use a ? placeholder, while the Real
        ' lists hold the formatted literal values.
        Assert.Equal("?,?,?", p.ValueList)
        Assert.Equal("SET Name=?, Menge=?, Datum=?", p.SetList)
        Assert.Equal("WHERE Name=? AND Menge=? AND Datum=?", p.WhereList)
        Assert.Equal("'O''Neil',12.5,'20240305 09:05:07'", p.RealValueList)
        Assert.Equal("WHERE Name='O''Neil' AND Menge=12.5 AND Datum='20240305 09:05:07'", p.RealWhereList)

        ' With True as the second argument, every column name is wrapped in square brackets.
        p = Execute.Parameter(Liste, True)
        Assert.Equal("[Name], [Menge], [Datum]", p.c)
        Assert.Equal("WHERE [Name]=? AND [Menge]=? AND [Datum]=?", p.WhereList)
        DBConnectionParameter(0).Type = vorher
    End Sub

    <Fact>
    Public Sub Layout_speichern_auflisten_laden_zurücksetzen_und_löschen()
        ' Ticks give each run its own layout folder under Application.StartupPath\Layout. The
        ' Finally block deletes that folder.
        Dim Pfad As String = "ValdaTroTest" & Now.Ticks
        Dim gc As New DevExpress.XtraGrid.GridControl
        Dim gv As New DevExpress.XtraGrid.Views.Grid.GridView
        Dim colName As New GridColumn With {.FieldName = "Name", .Visible = True, .VisibleIndex = 0}
        Dim colOrt As New GridColumn With {.FieldName = "Ort", .Visible = True, .VisibleIndex = 1}
        gc.MainView = gv
        gc.ViewCollection.AddRange(New BaseView() {gv})
        gv.GridControl = gc
        gv.Columns.AddRange(New GridColumn() {colName, colOrt})
        Dim lb As New DevExpress.XtraEditors.ListBoxControl
        Try
            ' The layout is saved with Ort hidden and Name at width 140. Both are changed before
            ' loading so that the load visibly restores them.
            colOrt.Visible = False
            colName.Width = 140
            ' Der Name wird abgefragt; was kein Dateiname sein darf, fällt weg
            BeiDialog(Of Form)(Sub(dlg)
                                   ' The slash cannot appear in a file name, so the layout is
                                   ' listed afterwards as MeinLayout.
                                   dlg.Controls.OfType(Of TextBox).First.Text = "Mein/Layout"
                                   dlg.AcceptButton.PerformClick()
                               End Sub)
            Assert.True(GridView.SaveLayout(gv, "Standard", Nothing, Pfad))
            Assert.True(GridView.GetLayoutList(gv, lb, Pfad))
            Assert.Equal({"MeinLayout"}, lb.Items.Cast(Of Object).Select(Function(o) o.ToString))
            ' LoadLayout returns False while the list box has no selection.
            Assert.False(GridView.LoadLayout(gv, lb, Pfad)) ' nichts gewählt

            colOrt.Visible = True
            colName.Width = 75
            lb.SelectedIndex = 0
            Assert.True(GridView.LoadLayout(gv, lb, Pfad))
            Assert.False(colOrt.Visible)
            Assert.Equal(140, colName.Width)

            gv.ActiveFilterString = "[Name] LIKE '%a%'"
            ' ResetLayout brings back the hidden column and clears the active filter.
            Assert.True(GridView.ResetLayout(CType(gv, BaseView)))
            Assert.True(colOrt.Visible)
            Assert.Equal("", gv.ActiveFilterString)

            Assert.True(GridView.DeleteLayout(gv, lb, Pfad))
            ' The overload without a list box returns the layout names directly; after deletion it
            ' returns none. Deleting MeinLayout by name then reports False.
            Assert.Empty(GridView.GetLayoutList(gv, Pfad))
            Assert.False(GridView.DeleteLayout(gv, "MeinLayout", Pfad))
        Finally
            Dim Ordner As String = Path.Combine(Application.StartupPath, "Layout", Pfad)
            If Directory.Exists(Ordner) Then Directory.Delete(Ordner, True)
        End Try
    End Sub

    <Fact>
    Public Sub Anmeldung_mit_Firma_Mitarbeiter_und_verschlüsseltem_Kennwort()
        Dim conn As IDbConnection = StandInVerbindung()
        Dim Kennwort As New ArrayList
        ' Only employee 7102 gets the encrypted password, passed as the ? parameter. Employee 7101
        ' gets the plain value x.
        DBSParameterAdd(Kennwort, BELRORA.Kennwort.Verschlüsseln("geheim"), "Kennwort", OleDbType.VarChar, 50)
        Try
            Assert.True(DBExecute(conn, "INSERT INTO [Firmenstamm] ([Nummer], [Name]) VALUES ('702', 'Test Firma 702')"))
            Assert.True(DBExecute(conn, "INSERT INTO [Mitarbeiter] ([ID], [Name], [Kennwort]) VALUES (7101, 'Test Anna', 'x'), (7102, 'Test Erika', ?)", Kennwort))

            BeiDialog(Of Form)(Sub(dlg)
                                   Dim Firmen As DevExpress.XtraEditors.ImageComboBoxEdit = dlg.Controls.OfType(Of DevExpress.XtraEditors.ImageComboBoxEdit).First
                                   ' The firm is chosen by its item value "702", not by its
                                   ' position in the list.
                                   Firmen.SelectedIndex = Firmen.Properties.Items.Cast(Of DevExpress.XtraEditors.Controls.ImageComboBoxItem).ToList.FindIndex(Function(i) CStr(i.Value) = "702")
                                   Dim Liste As DevExpress.XtraEditors.ImageListBoxControl = dlg.Controls.OfType(Of DevExpress.XtraEditors.ImageListBoxControl).First
                                   ' The employee list items carry the employee ID in ImageIndex,
                                   ' so 7102 selects Test Erika.
                                   Liste.SelectedIndex = DirectCast(Liste, ListBox).Items.Cast(Of DevExpress.XtraEditors.Controls.ImageListBoxItem).ToList.FindIndex(Function(i) i.ImageIndex = 7102)
                                   ' The password is typed in plain text and must match the
                                   ' encrypted value stored for 7102.
                                   dlg.Controls.OfType(Of DevExpress.XtraEditors.TextEdit).First.Text = "geheim"
                                   dlg.AcceptButton.PerformClick()
                               End Sub)
            Dim Benutzer As UserLogin.StructureUserLogin = UserLogin.Show(conn, False)
            Assert.Equal(DialogResult.OK, Benutzer.DialogResult)
            Assert.Equal(7102, Benutzer.ID)
            Assert.Equal("Test Erika", Benutzer.Name)
            Assert.Equal("702", Benutzer.FirmID)
            Assert.Equal("Test Firma 702", Benutzer.Firm)
        Finally
            ' Both deletes run even when an assertion failed, so the IDs 702, 7101 and 7102 are
            ' free for the next run.
            DBExecute(conn, "DELETE FROM [Firmenstamm] WHERE [Nummer] = '702'")
            DBExecute(conn, "DELETE FROM [Mitarbeiter] WHERE [ID] IN (7101, 7102)")
        End Try
    End Sub

End Class
