' Modal editor for one Package object, which it changes in place. The constructor sets captions,
' fills the combo boxes with enum values and then binds each editor to a Package property with
' writing back switched off. Only cmdSave pushes the editor values into the package, and
' EditPackage reports True only then, while cancel or closing leaves the package unchanged.
Imports UPSShippingTool

''' <summary>
''' Der Paket-Editor: Bezeichnung, Verpackung, Abmessungen, Gewicht, zusätzliche Handhabung und
''' Übergröße eines Pakets. Erst Speichern schreibt die Eingaben ins Paket.
''' </summary>
Public Class frmPackageEditor

    Private _paket As Package
    ''' <summary>
    ''' Every binding made by Binden, in the order of BindControls, so cmdSave can write them all.
    ''' </summary>
    Private _bindungen As New List(Of Binding)

    Private Sub New(ByVal Paket As Package)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        _paket = Paket
        LoadText()
        ' Lists come before bindings because the combo boxes must already hold the enum values
        ' when the bindings read the current package values into EditValue.
        LoadLists()
        BindControls()

    End Sub

    ''' <summary>
    ''' Zeigt das Paket zum Bearbeiten; True, wenn gespeichert wurde.
    ''' </summary>
    Public Shared Function EditPackage(ByVal Paket As Package) As Boolean
        Using f As New frmPackageEditor(Paket)
            ' The result is taken before Using disposes the form; only cmdSave sets
            ' DialogResult.OK, so cancel and the close box give False.
            Return f.ShowDialog = DialogResult.OK
        End Using
    End Function

    Private Sub LoadText()
        Me.Text = My.Resources.frmPackageEditorTranslation.PackageEditor_Text
        lblDescription.Text = My.Resources.frmPackageEditorTranslation.lblDescription_Text
        lblPackageType.Text = My.Resources.frmPackageEditorTranslation.lblPackageType_Text
        grDimensions.Text = My.Resources.frmPackageEditorTranslation.grDimensions_Text
        lblDimensionUnit.Text = My.Resources.frmPackageEditorTranslation.lblDimensionUnit_Text
        lblDimensionLength.Text = My.Resources.frmPackageEditorTranslation.lblDimensionLength_Text
        lblDimensionWidth.Text = My.Resources.frmPackageEditorTranslation.lblDimensionWidth_Text
        lblDimensionHeight.Text = My.Resources.frmPackageEditorTranslation.lblDimensionHeight_Text
        grWeight.Text = My.Resources.frmPackageEditorTranslation.grWeight_Text
        lblWeight.Text = My.Resources.frmPackageEditorTranslation.lblWeight_Text
        lblWeightUnit.Text = My.Resources.frmPackageEditorTranslation.lblWeightUnit_Text
        chkAdditionalHandling.Text = My.Resources.frmPackageEditorTranslation.chkAdditionalHandling_Text
        lblOverSize.Text = My.Resources.frmPackageEditorTranslation.lblOverSize_Text
        cmdSave.Text = My.Resources.frmPackageEditorTranslation.cmdSave_Text
        cmdCancel.Text = My.Resources.frmPackageEditorTranslation.cmdCancel_Text
    End Sub

    Private Sub LoadLists()
        ' The items are the enum values themselves, not their texts, so a selected EditValue
        ' already has the type the bound Package property expects.
        cmbPackageType.Properties.Items.AddRange([Enum].GetValues(GetType(Package.PackageTypes)))
        cmbDimensionUnit.Properties.Items.AddRange([Enum].GetValues(GetType(Package.DimensionalUnitOfMeasures)))
        cmbWeightUnit.Properties.Items.AddRange([Enum].GetValues(GetType(UPSShippingService.WeightUnitOfMeasure)))
        cmbOverSize.Properties.Items.AddRange([Enum].GetValues(GetType(Package.OverSizeTypes)))
    End Sub

    Private Sub BindControls()
        Binden(txtDescription, "Description")
        ' Property names are plain strings checked when the binding is created, so a renamed
        ' Package property makes this constructor throw.
        Binden(cmbPackageType, "PackageType_Required")
        Binden(cmbDimensionUnit, "DimensionalUnitOfMeasure")
        Binden(txtDimensionLength, "DimensionLength")
        Binden(txtDimensionWidth, "DimensionWidth")
        Binden(txtDimensionHeight, "DimensionHeight")
        Binden(txtWeight, "Weight_Required")
        Binden(cmbWeightUnit, "WeightUnitOfMeasure")
        Binden(chkAdditionalHandling, "AdditionalHandling")
        Binden(cmbOverSize, "OverSize")
    End Sub

    ''' <summary>
    ''' Never: die Eingabe bleibt im Editor, bis Speichern sie schreibt; Abbrechen lässt das Paket
    ''' unverändert.
    ''' </summary>
    Private Sub Binden(ByVal Editor As Control, ByVal Feld As String)
        _bindungen.Add(Editor.DataBindings.Add("EditValue", _paket, Feld, False, DataSourceUpdateMode.Never))
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            ' Writes go in list order; if one throws, the values already written stay in the
            ' package and the dialog remains open.
            For Each b As Binding In _bindungen
                b.WriteValue()
            Next
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            ' DialogResult stays unset here, so after the message the user can correct the entry
            ' and save again.
            Universal4.FileIO.WriteErrorLog(ex, Nothing, True, "ERROR.LOG", False)
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
