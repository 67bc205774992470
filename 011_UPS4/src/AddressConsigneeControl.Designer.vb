<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddressConsigneeControl
    Inherits AddressControl

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cmdReceiverSearch = New DevExpress.XtraEditors.SimpleButton
        Me.btnAnsprechpartner = New DevExpress.XtraEditors.SimpleButton
        CType(Me.txtContactName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRoom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaxId.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhoneNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFaxNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPostalCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStreet.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCompanyOrName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDepartment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblStreet
        '
        Me.lblStreet.TabIndex = 5
        '
        'lblContactName
        '
        Me.lblContactName.TabIndex = 3
        '
        'txtContactName
        '
        Me.txtContactName.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.txtContactName.Properties.Appearance.Options.UseBackColor = True
        Me.txtContactName.Size = New System.Drawing.Size(227, 20)
        Me.txtContactName.TabIndex = 4
        '
        'lblRoom
        '
        Me.lblRoom.TabIndex = 7
        '
        'txtRoom
        '
        Me.txtRoom.TabIndex = 8
        '
        'lblPostalCode_City
        '
        Me.lblPostalCode_City.TabIndex = 9
        '
        'lblCountry
        '
        Me.lblCountry.TabIndex = 12
        '
        'txtTaxId
        '
        Me.txtTaxId.TabIndex = 21
        '
        'lblTaxId
        '
        Me.lblTaxId.TabIndex = 20
        '
        'txtPhoneNumber
        '
        Me.txtPhoneNumber.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.txtPhoneNumber.Properties.Appearance.Options.UseBackColor = True
        Me.txtPhoneNumber.TabIndex = 15
        '
        'lblPhoneNumber
        '
        Me.lblPhoneNumber.TabIndex = 14
        '
        'txtFaxNumber
        '
        Me.txtFaxNumber.TabIndex = 17
        '
        'lblFaxNumber
        '
        Me.lblFaxNumber.TabIndex = 16
        '
        'txtEmail
        '
        Me.txtEmail.TabIndex = 19
        '
        'lblEmail
        '
        Me.lblEmail.TabIndex = 18
        '
        'txtCity
        '
        Me.txtCity.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.txtCity.Properties.Appearance.Options.UseBackColor = True
        Me.txtCity.TabIndex = 11
        '
        'txtPostalCode
        '
        Me.txtPostalCode.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.txtPostalCode.Properties.Appearance.Options.UseBackColor = True
        Me.txtPostalCode.TabIndex = 10
        '
        'txtStreet
        '
        Me.txtStreet.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.txtStreet.Properties.Appearance.Options.UseBackColor = True
        Me.txtStreet.TabIndex = 6
        '
        'txtCompanyOrName
        '
        Me.txtCompanyOrName.Properties.Appearance.BackColor = System.Drawing.Color.Gold
        Me.txtCompanyOrName.Properties.Appearance.Options.UseBackColor = True
        Me.txtCompanyOrName.Size = New System.Drawing.Size(227, 20)
        '
        'cmdReceiverSearch
        '
        Me.cmdReceiverSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdReceiverSearch.Image = My.Resources.Images16x16.find
        Me.cmdReceiverSearch.Location = New System.Drawing.Point(378, 0)
        Me.cmdReceiverSearch.Name = "cmdReceiverSearch"
        Me.cmdReceiverSearch.Size = New System.Drawing.Size(22, 22)
        Me.cmdReceiverSearch.TabIndex = 2
        Me.cmdReceiverSearch.TabStop = False
        '
        'btnAnsprechpartner
        '
        Me.btnAnsprechpartner.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnsprechpartner.Image = My.Resources.Images16x16.user3
        Me.btnAnsprechpartner.Location = New System.Drawing.Point(378, 24)
        Me.btnAnsprechpartner.Name = "btnAnsprechpartner"
        Me.btnAnsprechpartner.Size = New System.Drawing.Size(22, 22)
        Me.btnAnsprechpartner.TabIndex = 22
        Me.btnAnsprechpartner.TabStop = False
        Me.btnAnsprechpartner.ToolTipTitle = "Ansprechpartner wählen"
        '
        'AddressConsigneeControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.btnAnsprechpartner)
        Me.Controls.Add(Me.cmdReceiverSearch)
        Me.Name = "AddressConsigneeControl"
        Me.Controls.SetChildIndex(Me.lblState, 0)
        Me.Controls.SetChildIndex(Me.lblDepartment, 0)
        Me.Controls.SetChildIndex(Me.txtDepartment, 0)
        Me.Controls.SetChildIndex(Me.txtCompanyOrName, 0)
        Me.Controls.SetChildIndex(Me.txtStreet, 0)
        Me.Controls.SetChildIndex(Me.txtPostalCode, 0)
        Me.Controls.SetChildIndex(Me.txtCity, 0)
        Me.Controls.SetChildIndex(Me.lblCompanyOrName, 0)
        Me.Controls.SetChildIndex(Me.lblStreet, 0)
        Me.Controls.SetChildIndex(Me.txtContactName, 0)
        Me.Controls.SetChildIndex(Me.lblContactName, 0)
        Me.Controls.SetChildIndex(Me.lblRoom, 0)
        Me.Controls.SetChildIndex(Me.txtRoom, 0)
        Me.Controls.SetChildIndex(Me.lblPostalCode_City, 0)
        Me.Controls.SetChildIndex(Me.lblCountry, 0)
        Me.Controls.SetChildIndex(Me.txtTaxId, 0)
        Me.Controls.SetChildIndex(Me.lblTaxId, 0)
        Me.Controls.SetChildIndex(Me.lblPhoneNumber, 0)
        Me.Controls.SetChildIndex(Me.txtPhoneNumber, 0)
        Me.Controls.SetChildIndex(Me.lblFaxNumber, 0)
        Me.Controls.SetChildIndex(Me.txtFaxNumber, 0)
        Me.Controls.SetChildIndex(Me.lblEmail, 0)
        Me.Controls.SetChildIndex(Me.txtEmail, 0)
        Me.Controls.SetChildIndex(Me.cmdReceiverSearch, 0)
        Me.Controls.SetChildIndex(Me.btnAnsprechpartner, 0)
        CType(Me.txtContactName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRoom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaxId.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhoneNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFaxNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPostalCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStreet.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCompanyOrName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDepartment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cmdReceiverSearch As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAnsprechpartner As DevExpress.XtraEditors.SimpleButton

End Class
