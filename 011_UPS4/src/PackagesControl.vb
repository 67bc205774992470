' A user control that lists a shipping transaction's packages in a grid and lets the user add,
' edit and delete them from toolbar items. Assigning Source fills the grid by copying the
' transaction's packages, by index, into a new list. Each toolbar action first changes the
' transaction and then rebuilds that list, so grid list index i keeps matching package index i in
' the transaction. Double-clicking a row runs the edit action. Only add and delete raise
' PackagesChanged.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils

Public Class PackagesControl

    ''' <summary>
    ''' Raised after a package is added or removed; an edit does not raise it.
    ''' </summary>
    Public Event PackagesChanged()

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        LoadText()

        ' The columns are built in code here, and LoadPackages later binds data to them.
        FormatGrid()

    End Sub

    Private Sub LoadText()

        tbPackageAdd.Caption = My.Resources.PackagesControlTranslation.tbPackageAdd_Caption
        tbPackageEdit.Caption = My.Resources.PackagesControlTranslation.tbPackageEdit_Caption
        tbPackageDelete.Caption = My.Resources.PackagesControlTranslation.tbPackageDelete_Caption

    End Sub

    Private Sub FormatGrid()

        With GridView1

            ' Clearing first drops any columns already on the view, so only the eight columns
            ' added below are shown.
            .Columns.Clear()

            With .Columns.Add

                .Name = "colDescription"
                .Caption = My.Resources.PackagesControlTranslation.colDescription_Caption
                ' Each FieldName must match a public property of Package, or that column stays
                ' empty when the list is bound.
                .FieldName = "Description"
                .VisibleIndex = 0
                .Visible = True

            End With

            With .Columns.Add

                .Name = "colPackageType"
                .Caption = My.Resources.PackagesControlTranslation.colPackageType_Caption
                .FieldName = "PackageType_Required"
                .VisibleIndex = 1
                .Visible = True

            End With

            With .Columns.Add

                .Name = "colDimensionUnit"
                .Caption = My.Resources.PackagesControlTranslation.colDimensionUnit_Caption
                .FieldName = "DimensionalUnitOfMeasure"
                .VisibleIndex = 2
                .Visible = True

            End With

            With .Columns.Add

                .Name = "colDimensionHeight"
                .Caption = My.Resources.PackagesControlTranslation.colDimensionHeight_Caption
                .FieldName = "DimensionHeight"
                .VisibleIndex = 3
                .Visible = True

            End With

            With .Columns.Add

                .Name = "colDimensionLength"
                .Caption = My.Resources.PackagesControlTranslation.colDimensionLength_Caption
                .FieldName = "DimensionLength"
                .VisibleIndex = 4
                .Visible = True

            End With

            With .Columns.Add

                .Name = "colDimensionWidth"
                .Caption = My.Resources.PackagesControlTranslation.colDimensionWidth_Caption
                .FieldName = "DimensionWidth"
                .VisibleIndex = 5
                .Visible = True

            End With

            With .Columns.Add

                .Name = "colWeightUnit"
                .Caption = My.Resources.PackagesControlTranslation.colWeightUnit_Caption
                .FieldName = "WeightUnitOfMeasure"
                .VisibleIndex = 6
                .Visible = True

            End With

            With .Columns.Add

                .Name = "colWeight"
                .Caption = My.Resources.PackagesControlTranslation.colWeight_Caption
                .FieldName = "Weight_Required"
                .VisibleIndex = 7
                .Visible = True

            End With

            ' No data is bound yet, so this fits the columns to their captions; LoadPackages fits
            ' them again once rows exist.
            .BestFitColumns()

        End With

    End Sub

    ''' <summary>
    ''' Builds a new list in transaction order, so list index i is the transaction's package i; the
    ''' edit and delete branches rely on this. It needs _source to be set.
    ''' </summary>
    Private Sub LoadPackages()
        Dim p As UPSShippingTool.Package
        Dim l As List(Of UPSShippingTool.Package)

        l = New List(Of UPSShippingTool.Package)

        For i As Integer = 0 To _source.GetTotalPackageCountInShipment - 1
            p = _source.GetPackageDetailFromShipment(i)
            l.Add(p)
        Next

        grPackageOverview.DataSource = l
        GridView1.BestFitColumns()

    End Sub

    Private _source As UPSShippingTool.ShippingTransaction
    Public Property Source() As UPSShippingTool.ShippingTransaction
        Get
            Return _source
        End Get
        Set(ByVal value As UPSShippingTool.ShippingTransaction)
            ' Assigning the instance already held does not reload the grid.
            If _source IsNot value Then
                _source = value
                LoadPackages()
            End If
        End Set
    End Property

    Private Sub BarManager1_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarManager1.ItemClick

        ' The branch is chosen by the bar item's Name, so renaming a toolbar item stops its
        ' action.
        Select Case e.Item.Name

            Case "tbPackageAdd"

                Dim p As New UPSShippingTool.Package
                ' New packages start in centimetres and kilograms, with euro for insured value and
                ' COD.
                p.DimensionalUnitOfMeasure = UPSShippingTool.Package.DimensionalUnitOfMeasures.CM
                p.WeightUnitOfMeasure = UPSShippingTool.UPSShippingService.WeightUnitOfMeasure.KGS
                p.ServiceOptions.InsuredMonetaryValueCurrencyCode = UPSShippingTool.UPSShippingService.CurrencyCodes.EUR
                p.ServiceOptions.CODInformation.CODCurrencyCode_Required = UPSShippingTool.UPSShippingService.CurrencyCodes.EUR

                Dim prog As New cProgramm
                ' The description default comes from key Paketbezeichnung in section Vorgabe and
                ' is applied only when the result is non-empty.
                If Universal4.Database.NINS(Universal4.FileIO.INIRead(prog.INI, "Vorgabe", "Paketbezeichnung", "", Universal4.FileIO.TextEncodings.Default, True, False), "", "").Length > 0 Then
                    p.Description = Universal4.Database.NINS(Universal4.FileIO.INIRead(prog.INI, "Vorgabe", "Paketbezeichnung", "", Universal4.FileIO.TextEncodings.Default, True, False), "", "")
                End If

                ' The package is added only when the editor returns True; otherwise the new
                ' package is dropped.
                If frmPackageEditor.EditPackage(p) Then
                    _source.AddPackageToShipment(p)
                    LoadPackages()

                    RaiseEvent PackagesChanged()

                End If

            Case "tbPackageEdit"

                Dim i As Integer
                Dim p As UPSShippingTool.Package

                ' The focused row handle is converted to an index in the bound list, which can
                ' differ from the visible position when the view is sorted; a negative result
                ' means no data row is focused.
                i = GridView1.GetDataSourceRowIndex(GridView1.FocusedRowHandle)
                If i < 0 Then Exit Sub

                p = CType(GridView1.DataSource, List(Of UPSShippingTool.Package))(i)

                If frmPackageEditor.EditPackage(p) Then
                    ' The edited package is written back at the same index, and the grid is
                    ' reloaded.
                    _source.UpdatePackageInShipment(i, p)
                    LoadPackages()

                End If

            Case "tbPackageDelete"

                Dim i As Integer

                i = GridView1.GetDataSourceRowIndex(GridView1.FocusedRowHandle)
                If i < 0 Then Exit Sub

                ' Reloading right after the removal re-aligns the list indices with the
                ' transaction's.
                _source.RemovePackageFromShipment(i)

                LoadPackages()

                RaiseEvent PackagesChanged()

        End Select

    End Sub

    Private Sub GridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView1.DoubleClick

        ' Runs the edit branch; with no data row focused, that branch exits without doing
        ' anything.
        BarManager1_ItemClick(Nothing, New DevExpress.XtraBars.ItemClickEventArgs(tbPackageEdit, Nothing))

    End Sub

End Class
