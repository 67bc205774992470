<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddressControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblCompanyOrName = New System.Windows.Forms.Label
        Me.lblStreet = New System.Windows.Forms.Label
        Me.lblContactName = New System.Windows.Forms.Label
        Me.lblRoom = New System.Windows.Forms.Label
        Me.lblPostalCode_City = New System.Windows.Forms.Label
        Me.lblCountry = New System.Windows.Forms.Label
        Me.lblTaxId = New System.Windows.Forms.Label
        Me.lblPhoneNumber = New System.Windows.Forms.Label
        Me.lblFaxNumber = New System.Windows.Forms.Label
        Me.lblEmail = New System.Windows.Forms.Label
        Me.lblDepartment = New System.Windows.Forms.Label
        Me.cmbCountry = New DevExpress.XtraEditors.LookUpEdit
        Me.lueState = New DevExpress.XtraEditors.LookUpEdit
        Me.lblState = New System.Windows.Forms.Label
        Me.txtDepartment = New UPS4.UPSTextEdit
        Me.txtEmail = New UPS4.UPSTextEdit
        Me.txtFaxNumber = New UPS4.UPSTextEdit
        Me.txtPhoneNumber = New UPS4.UPSTextEdit
        Me.txtTaxId = New UPS4.UPSTextEdit
        Me.txtRoom = New UPS4.UPSTextEdit
        Me.txtContactName = New UPS4.UPSTextEdit
        Me.txtCity = New UPS4.UPSTextEdit
        Me.txtPostalCode = New UPS4.UPSTextEdit
        Me.txtStreet = New UPS4.UPSTextEdit
        Me.txtCompanyOrName = New UPS4.UPSTextEdit
        CType(Me.cmbCountry.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lueState.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDepartment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFaxNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhoneNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaxId.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRoom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPostalCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStreet.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCompanyOrName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCompanyOrName
        '
        Me.lblCompanyOrName.AutoSize = True
        Me.lblCompanyOrName.Location = New System.Drawing.Point(0, 3)
        Me.lblCompanyOrName.Name = "lblCompanyOrName"
        Me.lblCompanyOrName.Size = New System.Drawing.Size(100, 13)
        Me.lblCompanyOrName.TabIndex = 0
        Me.lblCompanyOrName.Text = "lblCompanyOrName"
        '
        'lblStreet
        '
        Me.lblStreet.AutoSize = True
        Me.lblStreet.Location = New System.Drawing.Point(0, 55)
        Me.lblStreet.Name = "lblStreet"
        Me.lblStreet.Size = New System.Drawing.Size(45, 13)
        Me.lblStreet.TabIndex = 4
        Me.lblStreet.Text = "lblStreet"
        '
        'lblContactName
        '
        Me.lblContactName.AutoSize = True
        Me.lblContactName.Location = New System.Drawing.Point(0, 29)
        Me.lblContactName.Name = "lblContactName"
        Me.lblContactName.Size = New System.Drawing.Size(82, 13)
        Me.lblContactName.TabIndex = 2
        Me.lblContactName.Text = "lblContactName"
        '
        'lblRoom
        '
        Me.lblRoom.AutoSize = True
        Me.lblRoom.Location = New System.Drawing.Point(0, 81)
        Me.lblRoom.Name = "lblRoom"
        Me.lblRoom.Size = New System.Drawing.Size(45, 13)
        Me.lblRoom.TabIndex = 6
        Me.lblRoom.Text = "lblRoom"
        '
        'lblPostalCode_City
        '
        Me.lblPostalCode_City.AutoSize = True
        Me.lblPostalCode_City.Location = New System.Drawing.Point(0, 133)
        Me.lblPostalCode_City.Name = "lblPostalCode_City"
        Me.lblPostalCode_City.Size = New System.Drawing.Size(94, 13)
        Me.lblPostalCode_City.TabIndex = 10
        Me.lblPostalCode_City.Text = "lblPostalCode_City"
        '
        'lblCountry
        '
        Me.lblCountry.AutoSize = True
        Me.lblCountry.Location = New System.Drawing.Point(0, 159)
        Me.lblCountry.Name = "lblCountry"
        Me.lblCountry.Size = New System.Drawing.Size(53, 13)
        Me.lblCountry.TabIndex = 13
        Me.lblCountry.Text = "lblCountry"
        '
        'lblTaxId
        '
        Me.lblTaxId.AutoSize = True
        Me.lblTaxId.Location = New System.Drawing.Point(0, 301)
        Me.lblTaxId.Name = "lblTaxId"
        Me.lblTaxId.Size = New System.Drawing.Size(44, 13)
        Me.lblTaxId.TabIndex = 21
        Me.lblTaxId.Text = "lblTaxId"
        '
        'lblPhoneNumber
        '
        Me.lblPhoneNumber.AutoSize = True
        Me.lblPhoneNumber.Location = New System.Drawing.Point(0, 211)
        Me.lblPhoneNumber.Name = "lblPhoneNumber"
        Me.lblPhoneNumber.Size = New System.Drawing.Size(85, 13)
        Me.lblPhoneNumber.TabIndex = 15
        Me.lblPhoneNumber.Text = "lblPhoneNumber"
        '
        'lblFaxNumber
        '
        Me.lblFaxNumber.AutoSize = True
        Me.lblFaxNumber.Location = New System.Drawing.Point(0, 237)
        Me.lblFaxNumber.Name = "lblFaxNumber"
        Me.lblFaxNumber.Size = New System.Drawing.Size(71, 13)
        Me.lblFaxNumber.TabIndex = 17
        Me.lblFaxNumber.Text = "lblFaxNumber"
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Location = New System.Drawing.Point(0, 263)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(42, 13)
        Me.lblEmail.TabIndex = 19
        Me.lblEmail.Text = "lblEmail"
        '
        'lblDepartment
        '
        Me.lblDepartment.AutoSize = True
        Me.lblDepartment.Location = New System.Drawing.Point(0, 107)
        Me.lblDepartment.Name = "lblDepartment"
        Me.lblDepartment.Size = New System.Drawing.Size(72, 13)
        Me.lblDepartment.TabIndex = 8
        Me.lblDepartment.Text = "lblDepartment"
        '
        'cmbCountry
        '
        Me.cmbCountry.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbCountry.Location = New System.Drawing.Point(145, 156)
        Me.cmbCountry.Name = "cmbCountry"
        Me.cmbCountry.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCountry.Size = New System.Drawing.Size(255, 20)
        Me.cmbCountry.TabIndex = 14
        '
        'lueState
        '
        Me.lueState.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lueState.Enabled = False
        Me.lueState.Location = New System.Drawing.Point(145, 182)
        Me.lueState.Name = "lueState"
        Me.lueState.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lueState.Size = New System.Drawing.Size(255, 20)
        Me.lueState.TabIndex = 24
        '
        'lblState
        '
        Me.lblState.AutoSize = True
        Me.lblState.Location = New System.Drawing.Point(0, 185)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(32, 13)
        Me.lblState.TabIndex = 23
        Me.lblState.Text = "Staat"
        '
        'txtDepartment
        '
        Me.txtDepartment.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDepartment.Location = New System.Drawing.Point(145, 104)
        Me.txtDepartment.Name = "txtDepartment"
        Me.txtDepartment.Properties.MaxLength = 35
        Me.txtDepartment.Size = New System.Drawing.Size(255, 20)
        Me.txtDepartment.TabIndex = 9
        '
        'txtEmail
        '
        Me.txtEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEmail.Location = New System.Drawing.Point(145, 260)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Properties.MaxLength = 50
        Me.txtEmail.Size = New System.Drawing.Size(255, 20)
        Me.txtEmail.TabIndex = 20
        '
        'txtFaxNumber
        '
        Me.txtFaxNumber.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFaxNumber.Location = New System.Drawing.Point(145, 234)
        Me.txtFaxNumber.Name = "txtFaxNumber"
        Me.txtFaxNumber.Properties.MaxLength = 15
        Me.txtFaxNumber.Size = New System.Drawing.Size(255, 20)
        Me.txtFaxNumber.TabIndex = 18
        '
        'txtPhoneNumber
        '
        Me.txtPhoneNumber.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPhoneNumber.Location = New System.Drawing.Point(145, 208)
        Me.txtPhoneNumber.Name = "txtPhoneNumber"
        Me.txtPhoneNumber.Properties.MaxLength = 15
        Me.txtPhoneNumber.Size = New System.Drawing.Size(255, 20)
        Me.txtPhoneNumber.TabIndex = 16
        '
        'txtTaxId
        '
        Me.txtTaxId.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTaxId.Location = New System.Drawing.Point(145, 298)
        Me.txtTaxId.Name = "txtTaxId"
        Me.txtTaxId.Properties.MaxLength = 15
        Me.txtTaxId.Size = New System.Drawing.Size(255, 20)
        Me.txtTaxId.TabIndex = 22
        '
        'txtRoom
        '
        Me.txtRoom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRoom.Location = New System.Drawing.Point(145, 78)
        Me.txtRoom.Name = "txtRoom"
        Me.txtRoom.Properties.MaxLength = 35
        Me.txtRoom.Size = New System.Drawing.Size(255, 20)
        Me.txtRoom.TabIndex = 7
        '
        'txtContactName
        '
        Me.txtContactName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtContactName.Location = New System.Drawing.Point(145, 26)
        Me.txtContactName.Name = "txtContactName"
        Me.txtContactName.Properties.MaxLength = 35
        Me.txtContactName.Size = New System.Drawing.Size(255, 20)
        Me.txtContactName.TabIndex = 3
        '
        'txtCity
        '
        Me.txtCity.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCity.EditValue = ""
        Me.txtCity.Location = New System.Drawing.Point(199, 130)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Properties.MaxLength = 30
        Me.txtCity.Size = New System.Drawing.Size(201, 20)
        Me.txtCity.TabIndex = 12
        '
        'txtPostalCode
        '
        Me.txtPostalCode.EditValue = ""
        Me.txtPostalCode.Location = New System.Drawing.Point(145, 130)
        Me.txtPostalCode.Name = "txtPostalCode"
        Me.txtPostalCode.Properties.MaxLength = 10
        Me.txtPostalCode.Size = New System.Drawing.Size(48, 20)
        Me.txtPostalCode.TabIndex = 11
        '
        'txtStreet
        '
        Me.txtStreet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtStreet.Location = New System.Drawing.Point(145, 52)
        Me.txtStreet.Name = "txtStreet"
        Me.txtStreet.Properties.MaxLength = 35
        Me.txtStreet.Size = New System.Drawing.Size(255, 20)
        Me.txtStreet.TabIndex = 5
        '
        'txtCompanyOrName
        '
        Me.txtCompanyOrName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCompanyOrName.Location = New System.Drawing.Point(145, 0)
        Me.txtCompanyOrName.Name = "txtCompanyOrName"
        Me.txtCompanyOrName.Properties.MaxLength = 30
        Me.txtCompanyOrName.Size = New System.Drawing.Size(255, 20)
        Me.txtCompanyOrName.TabIndex = 1
        '
        'AddressControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.lueState)
        Me.Controls.Add(Me.lblState)
        Me.Controls.Add(Me.cmbCountry)
        Me.Controls.Add(Me.txtDepartment)
        Me.Controls.Add(Me.lblDepartment)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.txtFaxNumber)
        Me.Controls.Add(Me.lblFaxNumber)
        Me.Controls.Add(Me.txtPhoneNumber)
        Me.Controls.Add(Me.lblPhoneNumber)
        Me.Controls.Add(Me.lblTaxId)
        Me.Controls.Add(Me.txtTaxId)
        Me.Controls.Add(Me.lblCountry)
        Me.Controls.Add(Me.lblPostalCode_City)
        Me.Controls.Add(Me.txtRoom)
        Me.Controls.Add(Me.lblRoom)
        Me.Controls.Add(Me.lblContactName)
        Me.Controls.Add(Me.txtContactName)
        Me.Controls.Add(Me.lblStreet)
        Me.Controls.Add(Me.lblCompanyOrName)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.txtPostalCode)
        Me.Controls.Add(Me.txtStreet)
        Me.Controls.Add(Me.txtCompanyOrName)
        Me.Name = "AddressControl"
        Me.Size = New System.Drawing.Size(400, 328)
        CType(Me.cmbCountry.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lueState.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDepartment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFaxNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhoneNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaxId.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRoom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContactName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPostalCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStreet.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCompanyOrName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Protected WithEvents lblCompanyOrName As System.Windows.Forms.Label
    Protected WithEvents lblStreet As System.Windows.Forms.Label
    Protected WithEvents lblContactName As System.Windows.Forms.Label
    Protected WithEvents txtContactName As UPSTextEdit
    Protected WithEvents lblRoom As System.Windows.Forms.Label
    Protected WithEvents txtRoom As UPSTextEdit
    Protected WithEvents lblPostalCode_City As System.Windows.Forms.Label
    Protected WithEvents lblCountry As System.Windows.Forms.Label
    Protected WithEvents txtTaxId As UPSTextEdit
    Protected WithEvents lblTaxId As System.Windows.Forms.Label
    Protected WithEvents txtPhoneNumber As UPSTextEdit
    Protected WithEvents lblPhoneNumber As System.Windows.Forms.Label
    Protected WithEvents txtFaxNumber As UPSTextEdit
    Protected WithEvents lblFaxNumber As System.Windows.Forms.Label
    Protected WithEvents txtEmail As UPSTextEdit
    Protected WithEvents lblEmail As System.Windows.Forms.Label
    Protected WithEvents txtCity As UPSTextEdit
    Protected WithEvents txtPostalCode As UPSTextEdit
    Protected WithEvents txtStreet As UPSTextEdit
    Protected WithEvents txtCompanyOrName As UPSTextEdit
    Protected WithEvents txtDepartment As UPSTextEdit
    Protected WithEvents lblDepartment As System.Windows.Forms.Label
    Friend WithEvents cmbCountry As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents lueState As DevExpress.XtraEditors.LookUpEdit
    Protected WithEvents lblState As System.Windows.Forms.Label

End Class
