' Edits third-party shipper billing data through a country lookup bound to an
' IBillThirdPartyShipperBilling source. The constructor loads the label text and a country list
' sorted by description before anything is bound. SetSource then swaps the PropertyChanged
' subscription and rebinds, and BindControls extends the base bindings with CountryCode.
Imports UPS4.modMain
Imports UPSShippingTool._PPayment_bill_shipper
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Public Class ThirdPartyShipperBillingControl
    Inherits BillReceiverControl(Of IBillThirdPartyShipperBilling)

    Public Sub New()
        MyBase.New(True)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        cmbCountryCode.Properties.Columns.Add(New LookUpColumnInfo("Code", 5))
        cmbCountryCode.Properties.Columns.Add(New LookUpColumnInfo("Description"))
        LoadText()
        LoadCountries()

        cmbCountryCode.BackColor = requiredBackColor
    End Sub


    Protected Overrides Sub LoadText()
        MyBase.LoadText()
        lblCountryCode.Text = My.Resources.ThirdPartyShipperBillingControlTranslation.lblCountryCode_Text
    End Sub

    Private Sub LoadCountries()
        ' Countries is copied into an array so the list can be sorted by description without
        ' changing the collection; an empty Countries gives a zero-length list.
        Dim tmp(Countries.Count - 1) As Country
        Countries.Values.CopyTo(tmp, 0)
        Array.Sort(tmp, Country.DescriptionComparer)
        cmbCountryCode.Properties.DisplayMember = "Description"
        cmbCountryCode.Properties.ValueMember = "Code"
        cmbCountryCode.Properties.DataSource = tmp
    End Sub

    ''' <summary>
    ''' Shadows hides the base SetSource, so calls made through a base-typed reference do not reach
    ''' this version.
    ''' </summary>
    Public Shadows Sub SetSource(ByVal Source As IBillThirdPartyShipperBilling)
        If Not (_source Is Nothing) Then
            RemoveHandler _source.PropertyChanged, AddressOf ChangeNotifier
        End If
        _source = Source
        AddHandler _source.PropertyChanged, AddressOf ChangeNotifier
        BindControls()
    End Sub

    Protected Overrides Sub BindControls()
        MyBase.BindControls()
        cmbCountryCode.DataBindings.Clear()
        ' EditValue carries the country Code because ValueMember is Code, so CountryCode receives
        ' the code rather than the description.
        cmbCountryCode.DataBindings.Add("EditValue", _source, "CountryCode")
    End Sub

End Class
