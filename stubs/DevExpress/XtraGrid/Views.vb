' Stand-in für die Ansichten aus DevExpress.XtraGrid.Views (DevExpress WinForms, kommerziell,
' hier nicht erhältlich): BaseView, ColumnView und GridView mit Zeilen, Auswahl, Filter und
' Layout, ihre Optionen und die Trefferauskunft. Die Klassennamen sind die des Originals, weil
' der Aufrufer nach GetType.Name unterscheidet. Optionen, die nur das Aussehen ändern, werden
' nur gespeichert.
Imports System.ComponentModel
Imports System.IO
Imports System.Text
Imports System.Xml
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo

Namespace Global.DevExpress.XtraGrid.Views.Base

    ''' <summary>
    ''' Eine Ansicht ist kein Steuerelement: das GridControl zeigt seine Hauptansicht und reicht ihr
    ''' Maus-Ereignisse weiter.
    ''' </summary>
    Public Class BaseView
        Inherits Component
        Implements ISupportInitialize

        Private _gridControl As GridControl

        ''' <summary>
        ''' Zwischen BeginInit und EndInit wird nichts angezeigt.
        ''' </summary>
        Friend Initialisierung As Boolean

        Public Event MouseDown As MouseEventHandler
        Public Event DoubleClick As EventHandler

        Public Property Name As String = ""

        Public Property GridControl As GridControl
            Get
                Return _gridControl
            End Get
            Set(ByVal value As GridControl)
                _gridControl = value
                Neuaufbau()
            End Set
        End Property

        ''' <summary>
        ''' True, wenn das Grid diese Ansicht zeigt.
        ''' </summary>
        Friend ReadOnly Property IstHauptansicht As Boolean
            Get
                Return _gridControl IsNot Nothing AndAlso _gridControl.MainView Is Me
            End Get
        End Property

        Friend Sub OnMouseDown(ByVal e As MouseEventArgs)
            RaiseEvent MouseDown(Me, e)
        End Sub

        Friend Sub OnDoubleClick(ByVal e As EventArgs)
            RaiseEvent DoubleClick(Me, e)
        End Sub

        ''' <summary>
        ''' Liest die Daten des Grids neu ein und zeigt sie an.
        ''' </summary>
        Friend Overridable Sub Neuaufbau()
        End Sub

        Public Overridable Sub SaveLayoutToStream(ByVal stream As Stream)
        End Sub

        Public Overridable Sub RestoreLayoutFromStream(ByVal stream As Stream)
        End Sub

        Public Sub RestoreLayoutFromStream(ByVal stream As Stream, ByVal options As OptionsLayoutBase)
            RestoreLayoutFromStream(stream)
        End Sub

        Public Sub SaveLayoutToXml(ByVal xmlFile As String)
            Using f As New FileStream(xmlFile, FileMode.Create)
                SaveLayoutToStream(f)
            End Using
        End Sub

        Public Sub RestoreLayoutFromXml(ByVal xmlFile As String)
            Using f As New FileStream(xmlFile, FileMode.Open, FileAccess.Read)
                RestoreLayoutFromStream(f)
            End Using
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            Initialisierung = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Initialisierung = False
            Neuaufbau()
        End Sub
    End Class

    ''' <summary>
    ''' Ansicht mit Spalten, Filter und Sortierung. Eine Zeilennummer (row handle) ist die Nummer
    ''' der Zeile in der gefilterten und sortierten Anzeige; ungültig ist jede negative Nummer.
    ''' </summary>
    Public Class ColumnView
        Inherits BaseView

        ''' <summary>
        ''' Zeilennummer für "keine Zeile".
        ''' </summary>
        Friend Const KeineZeile As Integer = Integer.MinValue

        Private _filter As String = ""
        Private _ansicht As DataView
        Private _fokus As Integer = KeineZeile

        ''' <summary>
        ''' Die angezeigten Zeilen: eine eigene DataView über die Tabelle oder die Liste selbst.
        ''' </summary>
        Private _zeilen As IList

        Public ReadOnly Property Columns As GridColumnCollection
        Public ReadOnly Property SortInfo As New GridColumnSortInfoCollection

        Public Sub New()
            Columns = New GridColumnCollection(Me)
        End Sub

        ''' <summary>
        ''' Der Zeilenfilter; gibt genau den gesetzten Text zurück, "" = kein Filter.
        ''' </summary>
        Public Property ActiveFilterString As String
            Get
                Return _filter
            End Get
            Set(ByVal value As String)
                _filter = If(value, "")
                Neuaufbau()
            End Set
        End Property

        ''' <summary>
        ''' Die Liste, die das Grid zeigt.
        ''' </summary>
        Public ReadOnly Property DataSource As Object
            Get
                Return If(GridControl Is Nothing, Nothing, GridControl.DataSource)
            End Get
        End Property

        ''' <summary>
        ''' Anzahl der Zeilen nach dem Filter.
        ''' </summary>
        Public ReadOnly Property RowCount As Integer
            Get
                Return If(_zeilen Is Nothing, 0, _zeilen.Count)
            End Get
        End Property

        ''' <summary>
        ''' Die aktuelle Zeile; nach dem Laden die erste, ohne Zeilen ungültig.
        ''' </summary>
        Public Property FocusedRowHandle As Integer
            Get
                Return _fokus
            End Get
            Set(ByVal value As Integer)
                _fokus = If(value >= 0 AndAlso value < RowCount, value, KeineZeile)
                If IstHauptansicht Then GridControl.FokusAnzeigen(_fokus)
            End Set
        End Property

        Public Function GetDataRow(ByVal rowHandle As Integer) As DataRow
            Dim z As DataRowView = TryCast(Zeile(rowHandle), DataRowView)
            Return If(z Is Nothing, Nothing, z.Row)
        End Function

        ''' <summary>
        ''' Nummer der Zeile in der Datenquelle (Tabelle oder Liste); negativ, wenn die Zeile ungültig ist.
        ''' </summary>
        Public Function GetDataSourceRowIndex(ByVal rowHandle As Integer) As Integer
            Dim z As Object = Zeile(rowHandle)
            If z Is Nothing Then Return KeineZeile
            If TypeOf z Is DataRowView Then Return _ansicht.Table.Rows.IndexOf(DirectCast(z, DataRowView).Row)
            Return rowHandle
        End Function

        Public Function GetFocusedRowCellValue(ByVal fieldName As String) As Object
            Return Wert(_fokus, fieldName)
        End Function

        Public Sub ClearColumnsFilter()
            ActiveFilterString = ""
        End Sub

        Public Sub ClearSorting()
            SortInfo.Clear()
            Neuaufbau()
        End Sub

        ''' <summary>
        ''' Die Zeile zur Zeilennummer (DataRowView oder Listeneintrag), Nothing wenn ungültig.
        ''' </summary>
        Private Function Zeile(ByVal rowHandle As Integer) As Object
            If rowHandle < 0 OrElse rowHandle >= RowCount Then Return Nothing
            Return _zeilen(rowHandle)
        End Function

        ''' <summary>
        ''' Die DataRow bzw. der Listeneintrag zur Zeilennummer; bleibt gleich, wenn Filter oder
        ''' Sortierung die Nummer ändern.
        ''' </summary>
        Private Function Datensatz(ByVal rowHandle As Integer) As Object
            Dim z As Object = Zeile(rowHandle)
            Return If(TypeOf z Is DataRowView, DirectCast(z, DataRowView).Row, z)
        End Function

        ''' <summary>
        ''' Der Wert eines Feldes einer Zeile; Nothing, wenn Zeile oder Feld fehlen.
        ''' </summary>
        Friend Function Wert(ByVal rowHandle As Integer, ByVal fieldName As String) As Object
            Dim z As Object = Zeile(rowHandle)
            If z Is Nothing OrElse String.IsNullOrEmpty(fieldName) Then Return Nothing
            Dim drv As DataRowView = TryCast(z, DataRowView)
            If drv IsNot Nothing Then Return If(drv.Row.Table.Columns.Contains(fieldName), drv(fieldName), Nothing)
            Dim p As PropertyDescriptor = TypeDescriptor.GetProperties(z).Find(fieldName, True)
            Return If(p Is Nothing, Nothing, p.GetValue(z))
        End Function

        ''' <summary>
        ''' Die sichtbaren Spalten in der Reihenfolge ihres VisibleIndex.
        ''' </summary>
        Friend Function SichtbareSpalten() As List(Of GridColumn)
            Return Columns.Where(Function(c) c.Visible).OrderBy(Function(c) If(c.VisibleIndex < 0, Integer.MaxValue, c.VisibleIndex)).ToList
        End Function

        Friend Sub SpaltenGeändert()
            If Not Initialisierung AndAlso IstHauptansicht Then GridControl.SpaltenAnzeigen()
        End Sub

        ''' <summary>
        ''' Bildet die angezeigten Zeilen aus DataSource, Filter und Sortierung; die aktuelle Zeile
        ''' bleibt stehen, solange sie angezeigt wird.
        ''' </summary>
        Friend Overrides Sub Neuaufbau()
            If Initialisierung Then Return
            If IstHauptansicht Then GridControl.SpaltenAnzeigen()
            Dim alt As Object = Datensatz(_fokus)
            If _ansicht IsNot Nothing Then RemoveHandler _ansicht.ListChanged, AddressOf ListeGeändert
            _ansicht = Nothing
            _zeilen = Nothing
            If IstHauptansicht Then
                Dim dv As DataView = TryCast(GridControl.DataSource, DataView)
                Dim dt As DataTable = If(dv IsNot Nothing, dv.Table, TryCast(GridControl.DataSource, DataTable))
                If dt IsNot Nothing Then
                    _ansicht = New DataView(dt)
                    Try
                        _ansicht.Sort = String.Join(", ", SortInfo.Where(Function(s) s.Column IsNot Nothing AndAlso dt.Columns.Contains(s.Column.FieldName)).Select(Function(s) "[" & s.Column.FieldName & "]"))
                        Dim f As String = RowFilterAus(_filter, dt)
                        If dv IsNot Nothing AndAlso dv.RowFilter <> "" Then f = "(" & dv.RowFilter & ")" & If(f = "", "", " AND (" & f & ")")
                        _ansicht.RowFilter = f
                    Catch ex As Exception
                        ' Ein Filter, den die DataView nicht versteht, filtert nicht.
                        _ansicht.RowFilter = ""
                    End Try
                    AddHandler _ansicht.ListChanged, AddressOf ListeGeändert
                    _zeilen = _ansicht
                Else
                    _zeilen = TryCast(GridControl.DataSource, IList)
                End If
            End If
            _fokus = If(RowCount > 0, 0, KeineZeile)
            For i As Integer = 0 To If(alt Is Nothing, -1, RowCount - 1)
                If Datensatz(i) Is alt Then _fokus = i
            Next
            If IstHauptansicht Then GridControl.ZeilenAnzeigen()
        End Sub

        Private Sub ListeGeändert(ByVal sender As Object, ByVal e As ListChangedEventArgs)
            If _fokus >= RowCount Then _fokus = RowCount - 1
            If _fokus < 0 Then _fokus = If(RowCount > 0, 0, KeineZeile)
            If IstHauptansicht Then GridControl.ZeilenAnzeigen()
        End Sub

        Friend Sub FokusGeändert(ByVal rowHandle As Integer)
            _fokus = rowHandle
        End Sub

#Region "Filter"

        ''' <summary>
        ''' Übersetzt den Filtertext der Ansicht in einen RowFilter der DataView: LIKE vergleicht den
        ''' Text jedes Feldes (auch Zahl und Datum), %, *, [ und ] im Suchtext zählen als Zeichen, und
        ''' Bedingungen auf Felder, die die Tabelle nicht hat, fallen mit ihrem AND/OR weg.
        ''' </summary>
        Friend Shared Function RowFilterAus(ByVal filter As String, ByVal tabelle As DataTable) As String
            Dim teile As New List(Of String)
            Dim bedingung As New List(Of String)
            Dim verbinderWeg As Boolean = False
            For Each t As String In Zerlegen(filter).Concat({")"})
                Dim verbinder As Boolean = t.Equals("AND", StringComparison.OrdinalIgnoreCase) OrElse t.Equals("OR", StringComparison.OrdinalIgnoreCase)
                If Not verbinder AndAlso t <> "(" AndAlso t <> ")" Then
                    bedingung.Add(t)
                    Continue For
                End If
                If bedingung.Count > 0 Then
                    Dim b As String = Übersetzen(bedingung, tabelle)
                    bedingung.Clear()
                    If b IsNot Nothing Then
                        teile.Add(b)
                    ElseIf teile.Count > 0 AndAlso (teile.Last = "AND" OrElse teile.Last = "OR") Then
                        teile.RemoveAt(teile.Count - 1)
                    Else
                        verbinderWeg = True
                    End If
                End If
                If verbinder Then
                    If verbinderWeg OrElse teile.Count = 0 OrElse teile.Last = "(" Then
                        verbinderWeg = False
                    Else
                        teile.Add(t.ToUpperInvariant)
                    End If
                Else
                    teile.Add(t)
                End If
            Next
            teile.RemoveAt(teile.Count - 1)
            Return String.Join(" ", teile)
        End Function

        ''' <summary>
        ''' Zerlegt den Filtertext in [Feld], 'Text', #Datum#, Klammern, Vergleichszeichen und Wörter.
        ''' </summary>
        Private Shared Function Zerlegen(ByVal s As String) As List(Of String)
            Dim t As New List(Of String)
            Dim i As Integer = 0
            While i < s.Length
                If Char.IsWhiteSpace(s(i)) Then
                    i += 1
                    Continue While
                End If
                Dim ende As Integer = i + 1
                Select Case s(i)
                    Case "["c
                        ende = s.IndexOf("]"c, i) + 1
                    Case "#"c
                        ende = s.IndexOf("#"c, i + 1) + 1
                    Case "'"c
                        Do
                            ende = s.IndexOf("'"c, ende) + 1
                            If ende = 0 OrElse ende >= s.Length OrElse s(ende) <> "'"c Then Exit Do
                            ende += 1
                        Loop
                    Case "("c, ")"c
                    Case "<"c, ">"c, "="c, "!"c
                        While ende < s.Length AndAlso "<>=".IndexOf(s(ende)) >= 0
                            ende += 1
                        End While
                    Case Else
                        While ende < s.Length AndAlso Not Char.IsWhiteSpace(s(ende)) AndAlso "[]#'()<>=!".IndexOf(s(ende)) < 0
                            ende += 1
                        End While
                End Select
                If ende <= i Then ende = s.Length
                t.Add(s.Substring(i, ende - i))
                i = ende
            End While
            Return t
        End Function

        ''' <summary>
        ''' Eine Bedingung für die DataView; Nothing, wenn sie ein Feld nennt, das die Tabelle nicht hat.
        ''' </summary>
        Private Shared Function Übersetzen(ByVal t As List(Of String), ByVal tabelle As DataTable) As String
            Dim iLike As Integer = t.FindIndex(Function(x) x.Equals("LIKE", StringComparison.OrdinalIgnoreCase))
            For i As Integer = 0 To t.Count - 1
                If t(i).StartsWith("[") Then
                    If Not tabelle.Columns.Contains(t(i).Trim("["c, "]"c)) Then Return Nothing
                    If i < iLike Then t(i) = "Convert(" & t(i) & ", 'System.String')"
                ElseIf i = iLike + 1 AndAlso iLike >= 0 AndAlso t(i).Length >= 2 AndAlso t(i).StartsWith("'") AndAlso t(i).EndsWith("'") Then
                    t(i) = "'" & Muster(t(i).Substring(1, t(i).Length - 2)) & "'"
                End If
            Next
            Return String.Join(" ", t)
        End Function

        ''' <summary>
        ''' % am Anfang und Ende bleiben Platzhalter; jedes %, *, [ und ] dazwischen wird zum Zeichen.
        ''' </summary>
        Private Shared Function Muster(ByVal p As String) As String
            Dim kern As String = p.Trim("%"c)
            Dim vorn As String = If(p.StartsWith("%"), "%", "")
            Dim hinten As String = If(p.EndsWith("%"), "%", "")
            If kern = "" Then Return If(vorn & hinten = "", "", "%")
            Dim sb As New StringBuilder(vorn)
            For Each c As Char In kern
                sb.Append(If("*%[]".IndexOf(c) >= 0, "[" & c & "]", c))
            Next
            Return sb.Append(hinten).ToString
        End Function

#End Region

#Region "Layout"

        ''' <summary>
        ''' Speichert Sichtbarkeit, Reihenfolge und Breite der Spalten, Sortierung und Filter als
        ''' XML (UTF-8). Die Spalten heißen nach Name, ohne Namen nach FieldName.
        ''' </summary>
        Public Overrides Sub SaveLayoutToStream(ByVal stream As Stream)
            Dim x As New XElement("GridLayout",
                Columns.Select(Function(c) <Spalte Name=<%= Schlüssel(c) %> Visible=<%= c.Visible %> VisibleIndex=<%= c.VisibleIndex %> Width=<%= c.Width %>/>),
                SortInfo.Where(Function(s) s.Column IsNot Nothing).Select(Function(s) <Sortierung Spalte=<%= Schlüssel(s.Column) %>/>),
                New XElement("Filter", _filter))
            Using w As XmlWriter = XmlWriter.Create(stream, New XmlWriterSettings With {.Encoding = New UTF8Encoding(False), .Indent = True, .CloseOutput = False})
                x.Save(w)
            End Using
        End Sub

        ''' <summary>
        ''' Stellt ein mit SaveLayoutToStream gespeichertes Layout wieder her. Was kein solches Layout
        ''' ist (ein fremdes Format oder kein XML), lässt die Ansicht unverändert.
        ''' </summary>
        Public Overrides Sub RestoreLayoutFromStream(ByVal stream As Stream)
            Dim x As XElement
            Try
                x = XElement.Load(stream)
            Catch ex As XmlException
                Return
            End Try
            If x.Name <> "GridLayout" Then Return
            BeginInit()
            Try
                For Each e As XElement In x.Elements("Spalte")
                    Dim c As GridColumn = Columns.FirstOrDefault(Function(s) Schlüssel(s) = CStr(e.@Name))
                    Dim index, breite As Integer
                    If c Is Nothing OrElse Not Integer.TryParse(e.@VisibleIndex, index) OrElse Not Integer.TryParse(e.@Width, breite) Then Continue For
                    c.VisibleIndex = index
                    c.Visible = CStr(e.@Visible) = "true"
                    c.Width = breite
                Next
                SortInfo.Clear()
                For Each e As XElement In x.Elements("Sortierung")
                    Dim c As GridColumn = Columns.FirstOrDefault(Function(s) Schlüssel(s) = CStr(e.@Spalte))
                    If c IsNot Nothing Then SortInfo.Add(New GridColumnSortInfo(c, DevExpress.Data.ColumnSortOrder.Ascending))
                Next
                _filter = If(CStr(x.<Filter>.FirstOrDefault), "")
            Finally
                EndInit()
            End Try
        End Sub

        Private Shared Function Schlüssel(ByVal c As GridColumn) As String
            Return If(c.Name <> "", c.Name, c.FieldName)
        End Function

#End Region

    End Class

    Public Enum ShowFilterPanelMode
        [Default]
        Never
    End Enum

End Namespace

Namespace Global.DevExpress.XtraGrid.Views.Grid

    Public Class GridView
        Inherits DevExpress.XtraGrid.Views.Base.ColumnView

        Public ReadOnly Property OptionsBehavior As New GridOptionsBehavior
        Public ReadOnly Property OptionsView As New GridOptionsView
        Public ReadOnly Property OptionsSelection As New GridOptionsSelection
        Public ReadOnly Property OptionsPrint As New GridOptionsPrint
        Public ReadOnly Property OptionsDetail As New GridOptionsDetail
        Public ReadOnly Property OptionsCustomization As New GridOptionsCustomization
        Public ReadOnly Property FormatConditions As New StyleFormatConditionCollection
        Public ReadOnly Property GroupSummary As New GridGroupSummaryItemCollection
        Public Property FocusRectStyle As DrawFocusRectStyle
        Public Property GroupCount As Integer

        Public Sub New()
            OptionsSelection.View = Me
        End Sub

        ''' <summary>
        ''' Überschrift der Ansicht; "" solange keine gesetzt ist.
        ''' </summary>
        Public ReadOnly Property ViewCaption As String
            Get
                Return ""
            End Get
        End Property

        Public ReadOnly Property SelectedRowsCount As Integer
            Get
                Return GetSelectedRows.Length
            End Get
        End Property

        ''' <summary>
        ''' Die gewählten Zeilen, aufsteigend; ohne Mehrfachauswahl die aktuelle Zeile, ohne Zeilen keine.
        ''' </summary>
        Public Function GetSelectedRows() As Integer()
            If Not OptionsSelection.MultiSelect Then Return If(FocusedRowHandle >= 0, {FocusedRowHandle}, New Integer() {})
            If Not IstHauptansicht Then Return New Integer() {}
            Return GridControl.GewählteZeilen
        End Function

        ''' <summary>
        ''' Nimmt eine Zeile zur Auswahl hinzu; ohne Mehrfachauswahl geschieht nichts.
        ''' </summary>
        Public Sub SelectRow(ByVal rowHandle As Integer)
            If OptionsSelection.MultiSelect AndAlso IstHauptansicht AndAlso rowHandle >= 0 AndAlso rowHandle < RowCount Then GridControl.ZeileWählen(rowHandle)
        End Sub

        ''' <summary>
        ''' Die Zeile unter einem Punkt (Koordinaten des Grids), sonst eine ungültige Zeilennummer.
        ''' </summary>
        Public Function CalcHitInfo(ByVal pt As Point) As GridHitInfo
            Return New GridHitInfo With {.RowHandle = If(IstHauptansicht, GridControl.ZeileBei(pt), KeineZeile)}
        End Function

        Public Sub ClearGrouping()
            GroupCount = 0
        End Sub

        Public Sub ExpandAllGroups()
        End Sub

        Public Sub BestFitColumns()
        End Sub

        Public Sub GuessAutoFilterRowValuesFromFilter()
        End Sub
    End Class

    Public Class GridOptionsBehavior
        Public Property Editable As Boolean = True
    End Class

    Public Class GridOptionsView
        Public Property ColumnAutoWidth As Boolean = True
        Public Property EnableAppearanceEvenRow As Boolean
        Public Property EnableAppearanceOddRow As Boolean
        Public Property RowAutoHeight As Boolean
        Public Property ShowAutoFilterRow As Boolean
        Public Property ShowColumnHeaders As Boolean = True
        Public Property ShowDetailButtons As Boolean = True
        Public Property ShowFilterPanelMode As DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode
        Public Property ShowGroupPanel As Boolean = True
        Public Property ShowHorizontalLines As DefaultBoolean
        Public Property ShowIndicator As Boolean = True
    End Class

    Public Class GridOptionsSelection
        Private _multiSelect As Boolean

        Friend View As GridView

        ''' <summary>
        ''' Mehrere Zeilen wählbar; auch zur Laufzeit umschaltbar.
        ''' </summary>
        Public Property MultiSelect As Boolean
            Get
                Return _multiSelect
            End Get
            Set(ByVal value As Boolean)
                _multiSelect = value
                View.SpaltenGeändert()
            End Set
        End Property

        Public Property EnableAppearanceFocusedCell As Boolean = True
    End Class

    Public Class GridOptionsPrint
        Public Property AutoWidth As Boolean = True
        Public Property EnableAppearanceEvenRow As Boolean
        Public Property EnableAppearanceOddRow As Boolean
    End Class

    Public Class GridOptionsDetail
        Public Property ShowDetailTabs As Boolean = True
    End Class

    Public Class GridOptionsCustomization
        Public Property AllowGroup As Boolean = True
    End Class

    Public Enum DrawFocusRectStyle
        CellFocus
        RowFocus
    End Enum

End Namespace

Namespace Global.DevExpress.XtraGrid.Views.Grid.ViewInfo

    ''' <summary>
    ''' Was unter einem Punkt der Ansicht liegt.
    ''' </summary>
    Public Class GridHitInfo
        Public Property RowHandle As Integer
        ''' <summary>Der Punkt liegt auf einer Datenzeile.</summary>
        Public ReadOnly Property InRow As Boolean
            Get
                Return RowHandle >= 0
            End Get
        End Property
    End Class

End Namespace
