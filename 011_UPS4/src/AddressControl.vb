' A Windows Forms user control that edits an IAddress object through two-way bindings on
' DevExpress editors. The constructor sets up the country lookup, loads label captions from
' resources, fills the country list and tints the required fields. Nothing is bound until
' SetSource supplies an object; it then rebuilds every binding. Choosing a country reconfigures
' the state lookup for the US and Canada, and phone and fax edits rewrite a leading plus sign.
Imports Universal4
Public Class AddressControl

    ''' <summary>
    ''' The address currently bound to the editors. SetSource compares it by reference to decide
    ''' whether the bindings must be rebuilt.
    ''' </summary>
    Protected _source As IAddress

    Sub New()
        InitializeComponent()

        cmbCountry.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Code", 5))
        cmbCountry.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Description"))

        ' Both loaders are Overridable and are called from the constructor, so a subclass override
        ' runs before that subclass's own constructor body.
        LoadText()
        LoadCountries()

        txtCompanyOrName.BackColor = modMain.requiredBackColor
        txtStreet.BackColor = modMain.requiredBackColor
        txtPostalCode.BackColor = modMain.requiredBackColor
        txtCity.BackColor = modMain.requiredBackColor
        cmbCountry.BackColor = modMain.requiredBackColor
    End Sub

    Protected Overridable Sub LoadText()
        lblCompanyOrName.Text = My.Resources.AddressControlTranslation.lblCompanyOrName_Text
        lblContactName.Text = My.Resources.AddressControlTranslation.lblContactName_Text
        lblStreet.Text = My.Resources.AddressControlTranslation.lblStreet_Text
        lblRoom.Text = My.Resources.AddressControlTranslation.lblRoom_Text
        lblDepartment.Text = My.Resources.AddressControlTranslation.lblDepartment_Text
        lblPostalCode_City.Text = My.Resources.AddressControlTranslation.lblPostalCode_City_Text
        lblCountry.Text = My.Resources.AddressControlTranslation.lblCountry_Text
        lblPhoneNumber.Text = My.Resources.AddressControlTranslation.lblPhoneNumber_Text
        lblFaxNumber.Text = My.Resources.AddressControlTranslation.lblFaxNumber_Text
        lblEmail.Text = My.Resources.AddressControlTranslation.lblEmail_Text
        lblTaxId.Text = My.Resources.AddressControlTranslation.lblTaxId_Text
    End Sub

    Protected Overridable Sub LoadCountries()
        ' The array is sized to the dictionary's count, so CopyTo fills it exactly from index 0.
        ' An empty dictionary gives a zero-length array and an empty list.
        Dim CountryList As Country() = New Country(modMain.Countries.Count - 1) {}
        modMain.Countries.Values.CopyTo(CountryList, 0)
        ' Sorting by description orders the dropdown by visible name. ValueMember is Code, so the
        ' bound Country property receives the code, not the description.
        Array.Sort(CountryList, Country.DescriptionComparer)
        With cmbCountry.Properties
            .DisplayMember = "Description"
            .ValueMember = "Code"
            .DataSource = CountryList
        End With
    End Sub

    Protected Overridable Sub BindControls()
        ' WinForms rejects a second binding to the same control property. Each editor's bindings
        ' are therefore cleared before the new source is attached, which also detaches the
        ' previous source.
        txtCompanyOrName.DataBindings.Clear()
        txtContactName.DataBindings.Clear()
        txtStreet.DataBindings.Clear()
        txtRoom.DataBindings.Clear()
        txtDepartment.DataBindings.Clear()
        txtPostalCode.DataBindings.Clear()
        txtCity.DataBindings.Clear()
        cmbCountry.DataBindings.Clear()
        lueState.DataBindings.Clear()
        txtPhoneNumber.DataBindings.Clear()
        txtFaxNumber.DataBindings.Clear()
        txtEmail.DataBindings.Clear()
        txtTaxId.DataBindings.Clear()

        ' OnPropertyChanged writes each edit back to the source immediately instead of waiting for
        ' validation. Formatting is disabled, so EditValue is passed through as is.
        txtCompanyOrName.DataBindings.Add("EditValue", _source, "CompanyOrName", _
                                              False, DataSourceUpdateMode.OnPropertyChanged)
        txtContactName.DataBindings.Add("EditValue", _source, "ContactName", _
                                              False, DataSourceUpdateMode.OnPropertyChanged)
        txtStreet.DataBindings.Add("EditValue", _source, "Street", _
                                              False, DataSourceUpdateMode.OnPropertyChanged)
        txtRoom.DataBindings.Add("EditValue", _source, "Room", _
                                              False, DataSourceUpdateMode.OnPropertyChanged)
        txtDepartment.DataBindings.Add("EditValue", _source, "Department", _
                                              False, DataSourceUpdateMode.OnPropertyChanged)
        txtPostalCode.DataBindings.Add("EditValue", _source, "PostalCode", _
                                              False, DataSourceUpdateMode.OnPropertyChanged)
        txtCity.DataBindings.Add("EditValue", _source, "City", _
                                              False, DataSourceUpdateMode.OnPropertyChanged)
        cmbCountry.DataBindings.Add("EditValue", _source, "Country", _
                                              False, DataSourceUpdateMode.OnPropertyChanged)
        lueState.DataBindings.Add("EditValue", _source, "State", _
                                              False, DataSourceUpdateMode.OnPropertyChanged)
        txtPhoneNumber.DataBindings.Add("EditValue", _source, "Phone", _
                                              False, DataSourceUpdateMode.OnPropertyChanged)
        txtFaxNumber.DataBindings.Add("EditValue", _source, "Fax", _
                                              False, DataSourceUpdateMode.OnPropertyChanged)
        txtEmail.DataBindings.Add("EditValue", _source, "Email", _
                                              False, DataSourceUpdateMode.OnPropertyChanged)
        txtTaxId.DataBindings.Add("EditValue", _source, "TaxId", _
                                              False, DataSourceUpdateMode.OnPropertyChanged)
    End Sub

    Public Sub SetSource(ByVal Source As IAddress)
        ' Passing the object that is already bound does nothing, so repeated calls do not rebuild
        ' the bindings.
        If _source IsNot Source Then
            _source = Source
            BindControls()
        End If
    End Sub

    Private Sub cmbCountry_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCountry.EditValueChanged
        Try
            ' The NINS result of the selected code is compared with US and CA. For example,
            ' selecting US lists USState with a Code column and a Staat column, and binds the
            ' State value by code.
            If Database.NINS(cmbCountry.EditValue, "", "") = "US" Then
                lueState.Properties.Columns.Clear()
                lueState.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Code", 5))
                lueState.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Staat"))
                lueState.Properties.ValueMember = "Code"
                lueState.Properties.DisplayMember = "Staat"
                lueState.Properties.DataSource = modMain.USState
                lueState.BackColor = Color.Gold
                lueState.Enabled = True
            ElseIf Database.NINS(cmbCountry.EditValue, "", "") = "CA" Then
                lueState.Properties.Columns.Clear()
                lueState.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Code", 5))
                lueState.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Provinz"))
                lueState.Properties.ValueMember = "Code"
                lueState.Properties.DisplayMember = "Provinz"
                lueState.Properties.DataSource = modMain.CAProvince
                lueState.BackColor = Color.Gold
                lueState.Enabled = True
            Else
                lueState.BackColor = Color.White
                lueState.Properties.DataSource = Nothing
                lueState.EditValue = ""
                lueState.Enabled = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtPhoneNumber_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPhoneNumber.EditValueChanged
        ' Replace with start 1 and count 1 changes only the first plus, so "+49 30" becomes "0049
        ' 30". Setting Text raises this event again, but the new text starts with 0, so the
        ' handler stops after one pass.
        If txtPhoneNumber.Text.StartsWith("+") Then
            txtPhoneNumber.Text = Replace(txtPhoneNumber.Text, "+", "00", 1, 1)
        End If
    End Sub

    Private Sub txtFaxNumber_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFaxNumber.EditValueChanged
        ' Works the same way as the phone handler, applied to the fax number.
        If txtFaxNumber.Text.StartsWith("+") Then
            txtFaxNumber.Text = Replace(txtFaxNumber.Text, "+", "00", 1, 1)
        End If
    End Sub
End Class
