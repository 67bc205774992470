''' <summary>
''' Lets a user edit the insured value and its currency on a package service options object. The
''' constructor sets the label text from resources and fills the currency list. Assigning Source
''' rebinds both editors, and each edit is written back to the object when the editor's value
''' changes.
''' </summary>
Public Class PackageServiceControl
    Inherits System.Windows.Forms.UserControl

    Public Sub New()
        Me.InitializeComponent()
        Me.LoadText()
        Me.LoadCurrenies()
    End Sub

    Private Sub LoadText()
        Me.lblInsuredCurrency.Text = My.Resources.PackageServiceControlTranslation.lblInsuredCurrency_Text
        Me.lblInsuredValue.Text = My.Resources.PackageServiceControlTranslation.lblInsuredValue_Text
    End Sub

    Private Sub LoadCurrenies()
        Dim helperCurrency As Array = [Enum].GetValues(GetType(UPSShippingTool.UPSShippingService.CurrencyCodes))

        ' Sorts the enum values in place, in the order CurrencySorter decides, before they become
        ' the combo items.
        Array.Sort(helperCurrency, New CurrencySorter)

        Me.cmbInsuredCurrency.Properties.Items.AddRange(helperCurrency)
    End Sub

    Private _source As UPSShippingTool._PPackageServiceOptionsContainer
    Public Property Source() As UPSShippingTool._PPackageServiceOptionsContainer
        Get
            Return Me._source
        End Get
        Set(ByVal value As UPSShippingTool._PPackageServiceOptionsContainer)
            ' Assigning the same instance again skips rebinding.
            If Me._source IsNot value Then
                Me._source = value

                Me.BindControls()
            End If
        End Set
    End Property

    Private Sub BindControls()

        ' Existing bindings must be cleared first, because adding a second binding to EditValue
        ' throws.
        Me.cmbInsuredCurrency.DataBindings.Clear()
        Me.txtInsuredValue.DataBindings.Clear()

        Me.cmbInsuredCurrency.DataBindings.Add("EditValue", Me._source, "InsuredMonetaryValueCurrencyCode", False, DataSourceUpdateMode.OnPropertyChanged)
        Me.txtInsuredValue.DataBindings.Add("EditValue", Me._source, "InsuredMonetaryValue", False, DataSourceUpdateMode.OnPropertyChanged)
    End Sub
End Class
