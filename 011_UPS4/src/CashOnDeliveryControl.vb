' A DevExpress user control for editing cash-on-delivery settings. The constructor sets captions
' from resources, fills the fund-type and currency lists from enums, and makes the three editors
' usable only while the checkbox is checked. Assigning Source rebinds the checkbox and each
' editor's EditValue to the matching property of that object, pushing every change to it at once.
' Toggling the checkbox also recolors the three editors.
Imports DevExpress.XtraEditors
Imports UPSShippingTool
Public Class CashOnDeliveryControl

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        LoadText()


        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        LoadFunds()
        LoadCurrencies()
        ' Binding Enabled to Checked, with formatting off, enables the editors only while the box
        ' is checked. These bindings are made once here, unlike the EditValue bindings, which are
        ' replaced on each Source change.
        cmbFundType.DataBindings.Add("Enabled", chkCODEnabled, "Checked", False, DataSourceUpdateMode.OnPropertyChanged)
        txtMonetaryValue.DataBindings.Add("Enabled", chkCODEnabled, "Checked", False, DataSourceUpdateMode.OnPropertyChanged)
        cmbCurrency.DataBindings.Add("Enabled", chkCODEnabled, "Checked", False, DataSourceUpdateMode.OnPropertyChanged)
    End Sub

    Protected Overridable Sub LoadText()
        chkCODEnabled.Text = My.Resources.CashOnDeliveryControlTranslation.chkCODEnabled_Text
        lblFundType.Text = My.Resources.CashOnDeliveryControlTranslation.lblFundType_Text
        lblMonetaryValue.Text = My.Resources.CashOnDeliveryControlTranslation.lblMonetaryValue_Text
        lblCurrency.Text = My.Resources.CashOnDeliveryControlTranslation.lblCurrency_Text
    End Sub

    Protected Overridable Sub LoadFunds()
        cmbFundType.Properties.Items.AddRange([Enum].GetValues(GetType(UPSShippingTool._PShipmentCODContainer.CODFundTypes)))
    End Sub

    Protected Overridable Sub LoadCurrencies()
        Dim temp As Array = [Enum].GetValues(GetType(UPSShippingTool.UPSShippingService.CurrencyCodes))
        ' The array is sorted with CurrencySorter before it is added, so the list order comes from
        ' that comparer rather than from the enum's declaration order.
        Array.Sort(temp, New CurrencySorter())
        cmbCurrency.Properties.Items.AddRange(temp)
    End Sub


    ''' <summary>
    ''' Holds the currently bound object; it is protected so derived controls can reach it.
    ''' </summary>
    Protected _source As Object
    Public Property Source() As ICashOnDelivery(Of UPSShippingTool._PShipmentCODContainer.CODFundTypes)
        Get
            Return _source
        End Get
        Set(ByVal value As ICashOnDelivery(Of UPSShippingTool._PShipmentCODContainer.CODFundTypes))
            ' The reference check skips rebinding when the same object is assigned again.
            If _source IsNot value Then
                _source = value
                BindControls()
            End If
        End Set
    End Property
    Protected Sub BindControls()
        Dim b As Binding
        ' The checkbox can clear all of its bindings. The other editors remove only their
        ' EditValue binding, because a full Clear would also drop their Enabled binding to the
        ' checkbox.
        chkCODEnabled.DataBindings.Clear()
        chkCODEnabled.DataBindings.Add("EditValue", _source, "CODOptionFlag", False, DataSourceUpdateMode.OnPropertyChanged)

        b = cmbFundType.DataBindings("EditValue")
        If b IsNot Nothing Then
            cmbFundType.DataBindings.Remove(b)
        End If
        cmbFundType.DataBindings.Add("EditValue", _source, "CODFundType", False, DataSourceUpdateMode.OnPropertyChanged)
        b = txtMonetaryValue.DataBindings("EditValue")
        If b IsNot Nothing Then
            txtMonetaryValue.DataBindings.Remove(b)
        End If
        txtMonetaryValue.DataBindings.Add("EditValue", _source, "CODMonetaryValue", False, DataSourceUpdateMode.OnPropertyChanged)

        b = cmbCurrency.DataBindings("EditValue")
        If b IsNot Nothing Then
            cmbCurrency.DataBindings.Remove(b)
        End If
        cmbCurrency.DataBindings.Add("EditValue", _source, "CODCurrencyCode", False, DataSourceUpdateMode.OnPropertyChanged)

    End Sub
    Private Sub chkCODEnabled_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCODEnabled.EditValueChanged
        Dim bkColor As Color
        ' A checked box gives the editors requiredBackColor; an unchecked box resets them to
        ' white.
        If chkCODEnabled.Checked Then bkColor = requiredBackColor Else bkColor = Color.White
        cmbFundType.BackColor = bkColor
        txtMonetaryValue.BackColor = bkColor
        cmbCurrency.BackColor = bkColor
    End Sub
End Class
