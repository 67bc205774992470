<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OnCallAirControl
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
        Me.grPickUpDate = New DevExpress.XtraEditors.GroupControl
        Me.txtPickUpTo = New DevExpress.XtraEditors.TimeEdit
        Me.lblPickUpTo = New System.Windows.Forms.Label
        Me.txtPickUpFrom = New DevExpress.XtraEditors.TimeEdit
        Me.lblPickUpFrom = New System.Windows.Forms.Label
        Me.txtPicUpDate = New DevExpress.XtraEditors.DateEdit
        Me.lblPickUpDate = New System.Windows.Forms.Label
        Me.grPickUpLocation = New DevExpress.XtraEditors.GroupControl
        Me.txtLocation = New UPS4.UPSTextEdit
        Me.lblLocation = New System.Windows.Forms.Label
        Me.txtFloor = New UPS4.UPSTextEdit
        Me.lblFloor = New System.Windows.Forms.Label
        Me.txtRoom = New UPS4.UPSTextEdit
        Me.lblRoom = New System.Windows.Forms.Label
        Me.txtPhoneNumber = New UPS4.UPSTextEdit
        Me.lblPhoneNumber = New System.Windows.Forms.Label
        Me.txtContactName = New UPS4.UPSTextEdit
        Me.lblContactName = New System.Windows.Forms.Label
        Me.chkOnCallAirEnabled = New DevExpress.XtraEditors.CheckEdit
        CType(Me.grPickUpDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grPickUpDate.SuspendLayout()
        CType(Me.txtPickUpTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPickUpFrom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPicUpDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grPickUpLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grPickUpLocation.SuspendLayout()
        CType(Me.txtLocation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFloor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRoom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhoneNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOnCallAirEnabled.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grPickUpDate
        '
        Me.grPickUpDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grPickUpDate.Controls.Add(Me.txtPickUpTo)
        Me.grPickUpDate.Controls.Add(Me.lblPickUpTo)
        Me.grPickUpDate.Controls.Add(Me.txtPickUpFrom)
        Me.grPickUpDate.Controls.Add(Me.lblPickUpFrom)
        Me.grPickUpDate.Controls.Add(Me.txtPicUpDate)
        Me.grPickUpDate.Controls.Add(Me.lblPickUpDate)
        Me.grPickUpDate.Location = New System.Drawing.Point(0, 25)
        Me.grPickUpDate.Name = "grPickUpDate"
        Me.grPickUpDate.Size = New System.Drawing.Size(574, 106)
        Me.grPickUpDate.TabIndex = 0
        Me.grPickUpDate.Text = "grPickUpDate"
        '
        'txtPickUpTo
        '
        Me.txtPickUpTo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPickUpTo.EditValue = New Date(2007, 3, 6, 0, 0, 0, 0)
        Me.txtPickUpTo.Location = New System.Drawing.Point(112, 75)
        Me.txtPickUpTo.Name = "txtPickUpTo"
        Me.txtPickUpTo.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtPickUpTo.Properties.Appearance.Options.UseBackColor = True
        Me.txtPickUpTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtPickUpTo.Properties.Mask.EditMask = "t"
        Me.txtPickUpTo.Size = New System.Drawing.Size(457, 20)
        Me.txtPickUpTo.TabIndex = 5
        '
        'lblPickUpTo
        '
        Me.lblPickUpTo.AutoSize = True
        Me.lblPickUpTo.Location = New System.Drawing.Point(5, 78)
        Me.lblPickUpTo.Name = "lblPickUpTo"
        Me.lblPickUpTo.Size = New System.Drawing.Size(65, 13)
        Me.lblPickUpTo.TabIndex = 4
        Me.lblPickUpTo.Text = "lblPickUpTo"
        '
        'txtPickUpFrom
        '
        Me.txtPickUpFrom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPickUpFrom.EditValue = New Date(2007, 3, 6, 0, 0, 0, 0)
        Me.txtPickUpFrom.Location = New System.Drawing.Point(112, 49)
        Me.txtPickUpFrom.Name = "txtPickUpFrom"
        Me.txtPickUpFrom.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtPickUpFrom.Properties.Appearance.Options.UseBackColor = True
        Me.txtPickUpFrom.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtPickUpFrom.Properties.Mask.EditMask = "t"
        Me.txtPickUpFrom.Size = New System.Drawing.Size(457, 20)
        Me.txtPickUpFrom.TabIndex = 3
        '
        'lblPickUpFrom
        '
        Me.lblPickUpFrom.AutoSize = True
        Me.lblPickUpFrom.Location = New System.Drawing.Point(5, 52)
        Me.lblPickUpFrom.Name = "lblPickUpFrom"
        Me.lblPickUpFrom.Size = New System.Drawing.Size(75, 13)
        Me.lblPickUpFrom.TabIndex = 2
        Me.lblPickUpFrom.Text = "lblPickUpFrom"
        '
        'txtPicUpDate
        '
        Me.txtPicUpDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPicUpDate.EditValue = Nothing
        Me.txtPicUpDate.Location = New System.Drawing.Point(112, 23)
        Me.txtPicUpDate.Name = "txtPicUpDate"
        Me.txtPicUpDate.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtPicUpDate.Properties.Appearance.Options.UseBackColor = True
        Me.txtPicUpDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtPicUpDate.Size = New System.Drawing.Size(457, 20)
        Me.txtPicUpDate.TabIndex = 1
        '
        'lblPickUpDate
        '
        Me.lblPickUpDate.AutoSize = True
        Me.lblPickUpDate.Location = New System.Drawing.Point(5, 26)
        Me.lblPickUpDate.Name = "lblPickUpDate"
        Me.lblPickUpDate.Size = New System.Drawing.Size(75, 13)
        Me.lblPickUpDate.TabIndex = 0
        Me.lblPickUpDate.Text = "lblPickUpDate"
        '
        'grPickUpLocation
        '
        Me.grPickUpLocation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grPickUpLocation.Controls.Add(Me.txtLocation)
        Me.grPickUpLocation.Controls.Add(Me.lblLocation)
        Me.grPickUpLocation.Controls.Add(Me.txtFloor)
        Me.grPickUpLocation.Controls.Add(Me.lblFloor)
        Me.grPickUpLocation.Controls.Add(Me.txtRoom)
        Me.grPickUpLocation.Controls.Add(Me.lblRoom)
        Me.grPickUpLocation.Controls.Add(Me.txtPhoneNumber)
        Me.grPickUpLocation.Controls.Add(Me.lblPhoneNumber)
        Me.grPickUpLocation.Controls.Add(Me.txtContactName)
        Me.grPickUpLocation.Controls.Add(Me.lblContactName)
        Me.grPickUpLocation.Location = New System.Drawing.Point(0, 137)
        Me.grPickUpLocation.Name = "grPickUpLocation"
        Me.grPickUpLocation.Size = New System.Drawing.Size(574, 157)
        Me.grPickUpLocation.TabIndex = 1
        Me.grPickUpLocation.Text = "grPickUpLocation"
        '
        'txtLocation
        '
        Me.txtLocation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLocation.Location = New System.Drawing.Point(112, 127)
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Properties.MaxLength = 11
        Me.txtLocation.Size = New System.Drawing.Size(457, 20)
        Me.txtLocation.TabIndex = 10
        '
        'lblLocation
        '
        Me.lblLocation.AutoSize = True
        Me.lblLocation.Location = New System.Drawing.Point(5, 130)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(58, 13)
        Me.lblLocation.TabIndex = 9
        Me.lblLocation.Text = "lblLocation"
        '
        'txtFloor
        '
        Me.txtFloor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFloor.Location = New System.Drawing.Point(112, 101)
        Me.txtFloor.Name = "txtFloor"
        Me.txtFloor.Properties.MaxLength = 3
        Me.txtFloor.Size = New System.Drawing.Size(457, 20)
        Me.txtFloor.TabIndex = 8
        '
        'lblFloor
        '
        Me.lblFloor.AutoSize = True
        Me.lblFloor.Location = New System.Drawing.Point(5, 104)
        Me.lblFloor.Name = "lblFloor"
        Me.lblFloor.Size = New System.Drawing.Size(40, 13)
        Me.lblFloor.TabIndex = 7
        Me.lblFloor.Text = "lblFloor"
        '
        'txtRoom
        '
        Me.txtRoom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRoom.Location = New System.Drawing.Point(112, 75)
        Me.txtRoom.Name = "txtRoom"
        Me.txtRoom.Properties.MaxLength = 8
        Me.txtRoom.Size = New System.Drawing.Size(457, 20)
        Me.txtRoom.TabIndex = 6
        '
        'lblRoom
        '
        Me.lblRoom.AutoSize = True
        Me.lblRoom.Location = New System.Drawing.Point(5, 78)
        Me.lblRoom.Name = "lblRoom"
        Me.lblRoom.Size = New System.Drawing.Size(45, 13)
        Me.lblRoom.TabIndex = 5
        Me.lblRoom.Text = "lblRoom"
        '
        'txtPhoneNumber
        '
        Me.txtPhoneNumber.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPhoneNumber.Location = New System.Drawing.Point(112, 49)
        Me.txtPhoneNumber.Name = "txtPhoneNumber"
        Me.txtPhoneNumber.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtPhoneNumber.Properties.Appearance.Options.UseBackColor = True
        Me.txtPhoneNumber.Properties.MaxLength = 15
        Me.txtPhoneNumber.Size = New System.Drawing.Size(457, 20)
        Me.txtPhoneNumber.TabIndex = 4
        '
        'lblPhoneNumber
        '
        Me.lblPhoneNumber.AutoSize = True
        Me.lblPhoneNumber.Location = New System.Drawing.Point(5, 52)
        Me.lblPhoneNumber.Name = "lblPhoneNumber"
        Me.lblPhoneNumber.Size = New System.Drawing.Size(85, 13)
        Me.lblPhoneNumber.TabIndex = 3
        Me.lblPhoneNumber.Text = "lblPhoneNumber"
        '
        'txtContactName
        '
        Me.txtContactName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtContactName.Location = New System.Drawing.Point(112, 23)
        Me.txtContactName.Name = "txtContactName"
        Me.txtContactName.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.txtContactName.Properties.Appearance.Options.UseBackColor = True
        Me.txtContactName.Properties.MaxLength = 35
        Me.txtContactName.Size = New System.Drawing.Size(457, 20)
        Me.txtContactName.TabIndex = 2
        '
        'lblContactName
        '
        Me.lblContactName.AutoSize = True
        Me.lblContactName.Location = New System.Drawing.Point(5, 26)
        Me.lblContactName.Name = "lblContactName"
        Me.lblContactName.Size = New System.Drawing.Size(82, 13)
        Me.lblContactName.TabIndex = 1
        Me.lblContactName.Text = "lblContactName"
        '
        'chkOnCallAirEnabled
        '
        Me.chkOnCallAirEnabled.Location = New System.Drawing.Point(0, 0)
        Me.chkOnCallAirEnabled.Name = "chkOnCallAirEnabled"
        Me.chkOnCallAirEnabled.Properties.Caption = "chkOnCallAirEnabled"
        Me.chkOnCallAirEnabled.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.chkOnCallAirEnabled.Size = New System.Drawing.Size(222, 18)
        Me.chkOnCallAirEnabled.TabIndex = 2
        '
        'OnCallAirControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.chkOnCallAirEnabled)
        Me.Controls.Add(Me.grPickUpLocation)
        Me.Controls.Add(Me.grPickUpDate)
        Me.Name = "OnCallAirControl"
        Me.Size = New System.Drawing.Size(574, 294)
        CType(Me.grPickUpDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grPickUpDate.ResumeLayout(False)
        Me.grPickUpDate.PerformLayout()
        CType(Me.txtPickUpTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPickUpFrom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPicUpDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grPickUpLocation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grPickUpLocation.ResumeLayout(False)
        Me.grPickUpLocation.PerformLayout()
        CType(Me.txtLocation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFloor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRoom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhoneNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContactName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOnCallAirEnabled.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grPickUpDate As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtPickUpTo As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents lblPickUpTo As System.Windows.Forms.Label
    Friend WithEvents txtPickUpFrom As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents lblPickUpFrom As System.Windows.Forms.Label
    Friend WithEvents txtPicUpDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents lblPickUpDate As System.Windows.Forms.Label
    Friend WithEvents grPickUpLocation As DevExpress.XtraEditors.GroupControl
    Friend WithEvents chkOnCallAirEnabled As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtLocation As UPS4.UPSTextEdit
    Friend WithEvents lblLocation As System.Windows.Forms.Label
    Friend WithEvents txtFloor As UPS4.UPSTextEdit
    Friend WithEvents lblFloor As System.Windows.Forms.Label
    Friend WithEvents txtRoom As UPS4.UPSTextEdit
    Friend WithEvents lblRoom As System.Windows.Forms.Label
    Friend WithEvents txtPhoneNumber As UPS4.UPSTextEdit
    Friend WithEvents lblPhoneNumber As System.Windows.Forms.Label
    Friend WithEvents txtContactName As UPS4.UPSTextEdit
    Friend WithEvents lblContactName As System.Windows.Forms.Label
End Class
