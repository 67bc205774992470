<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PickUpSettingsControl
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
        Me.lblPicUpOffset = New System.Windows.Forms.Label
        Me.rgPicUpOffset = New DevExpress.XtraEditors.RadioGroup
        Me.lblPicUpStart = New System.Windows.Forms.Label
        Me.txtPicUpStart = New DevExpress.XtraEditors.TimeEdit
        Me.txtPicUpEnd = New DevExpress.XtraEditors.TimeEdit
        Me.lblPicUpEnd = New System.Windows.Forms.Label
        CType(Me.rgPicUpOffset.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPicUpStart.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPicUpEnd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblPicUpOffset
        '
        Me.lblPicUpOffset.Location = New System.Drawing.Point(-3, 0)
        Me.lblPicUpOffset.Name = "lblPicUpOffset"
        Me.lblPicUpOffset.Size = New System.Drawing.Size(210, 41)
        Me.lblPicUpOffset.TabIndex = 0
        Me.lblPicUpOffset.Text = "lblPicUpOffset"
        '
        'rgPicUpOffset
        '
        Me.rgPicUpOffset.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rgPicUpOffset.Location = New System.Drawing.Point(213, 0)
        Me.rgPicUpOffset.Name = "rgPicUpOffset"
        Me.rgPicUpOffset.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(0, "rgToday"), New DevExpress.XtraEditors.Controls.RadioGroupItem(1, "rgTomorrow")})
        Me.rgPicUpOffset.Size = New System.Drawing.Size(173, 41)
        Me.rgPicUpOffset.TabIndex = 1
        '
        'lblPicUpStart
        '
        Me.lblPicUpStart.AutoSize = True
        Me.lblPicUpStart.Location = New System.Drawing.Point(-3, 50)
        Me.lblPicUpStart.Name = "lblPicUpStart"
        Me.lblPicUpStart.Size = New System.Drawing.Size(68, 13)
        Me.lblPicUpStart.TabIndex = 2
        Me.lblPicUpStart.Text = "lblPicUpStart"
        '
        'txtPicUpStart
        '
        Me.txtPicUpStart.EditValue = New Date(2007, 2, 26, 0, 0, 0, 0)
        Me.txtPicUpStart.Location = New System.Drawing.Point(213, 47)
        Me.txtPicUpStart.Name = "txtPicUpStart"
        Me.txtPicUpStart.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.txtPicUpStart.Properties.Mask.EditMask = "t"
        Me.txtPicUpStart.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtPicUpStart.Size = New System.Drawing.Size(89, 20)
        Me.txtPicUpStart.TabIndex = 3
        '
        'txtPicUpEnd
        '
        Me.txtPicUpEnd.EditValue = New Date(2007, 2, 26, 0, 0, 0, 0)
        Me.txtPicUpEnd.Location = New System.Drawing.Point(213, 73)
        Me.txtPicUpEnd.Name = "txtPicUpEnd"
        Me.txtPicUpEnd.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton})
        Me.txtPicUpEnd.Properties.Mask.EditMask = "t"
        Me.txtPicUpEnd.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtPicUpEnd.Size = New System.Drawing.Size(89, 20)
        Me.txtPicUpEnd.TabIndex = 5
        '
        'lblPicUpEnd
        '
        Me.lblPicUpEnd.AutoSize = True
        Me.lblPicUpEnd.Location = New System.Drawing.Point(-3, 76)
        Me.lblPicUpEnd.Name = "lblPicUpEnd"
        Me.lblPicUpEnd.Size = New System.Drawing.Size(65, 13)
        Me.lblPicUpEnd.TabIndex = 4
        Me.lblPicUpEnd.Text = "lblPicUpEnd"
        '
        'PickUpSettingsControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.txtPicUpEnd)
        Me.Controls.Add(Me.lblPicUpEnd)
        Me.Controls.Add(Me.txtPicUpStart)
        Me.Controls.Add(Me.lblPicUpStart)
        Me.Controls.Add(Me.rgPicUpOffset)
        Me.Controls.Add(Me.lblPicUpOffset)
        Me.Name = "PickUpSettingsControl"
        Me.Size = New System.Drawing.Size(386, 93)
        CType(Me.rgPicUpOffset.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPicUpStart.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPicUpEnd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblPicUpOffset As System.Windows.Forms.Label
    Friend WithEvents rgPicUpOffset As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents lblPicUpStart As System.Windows.Forms.Label
    Friend WithEvents txtPicUpStart As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents txtPicUpEnd As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents lblPicUpEnd As System.Windows.Forms.Label

End Class
