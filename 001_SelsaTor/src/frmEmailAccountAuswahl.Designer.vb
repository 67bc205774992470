<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEmailAccountAuswahl
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEmailAccountAuswahl))
        Me.ImageComboBoxEditEmailAdresse = New DevExpress.XtraEditors.ImageComboBoxEdit()
        Me.btnAbbrechen = New DevExpress.XtraEditors.SimpleButton()
        Me.btnÜbernehmen = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.Mainlabel = New System.Windows.Forms.Label()
        CType(Me.ImageComboBoxEditEmailAdresse.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageComboBoxEditEmailAdresse
        '
        Me.ImageComboBoxEditEmailAdresse.Location = New System.Drawing.Point(6, 38)
        Me.ImageComboBoxEditEmailAdresse.Name = "ImageComboBoxEditEmailAdresse"
        Me.ImageComboBoxEditEmailAdresse.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ImageComboBoxEditEmailAdresse.Size = New System.Drawing.Size(672, 20)
        Me.ImageComboBoxEditEmailAdresse.TabIndex = 5
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Image = CType(resources.GetObject("btnAbbrechen.Image"), System.Drawing.Image)
        Me.btnAbbrechen.Location = New System.Drawing.Point(574, 72)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(104, 48)
        Me.btnAbbrechen.TabIndex = 7
        Me.btnAbbrechen.Text = "Abbrechen"
        '
        'btnÜbernehmen
        '
        Me.btnÜbernehmen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnÜbernehmen.Image = CType(resources.GetObject("btnÜbernehmen.Image"), System.Drawing.Image)
        Me.btnÜbernehmen.Location = New System.Drawing.Point(464, 72)
        Me.btnÜbernehmen.Name = "btnÜbernehmen"
        Me.btnÜbernehmen.Size = New System.Drawing.Size(104, 48)
        Me.btnÜbernehmen.TabIndex = 6
        Me.btnÜbernehmen.Text = "Übernehmen"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.Mainlabel)
        Me.PanelControl1.Controls.Add(Me.btnÜbernehmen)
        Me.PanelControl1.Controls.Add(Me.ImageComboBoxEditEmailAdresse)
        Me.PanelControl1.Controls.Add(Me.btnAbbrechen)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(10, 10)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(687, 126)
        Me.PanelControl1.TabIndex = 8
        Me.PanelControl1.Text = "PanelControl1"
        '
        'Mainlabel
        '
        Me.Mainlabel.AutoSize = True
        Me.Mainlabel.Location = New System.Drawing.Point(6, 13)
        Me.Mainlabel.Name = "Mainlabel"
        Me.Mainlabel.Size = New System.Drawing.Size(132, 13)
        Me.Mainlabel.TabIndex = 8
        Me.Mainlabel.Text = "LABELTEXT LABELTEXT"
        '
        'frmEmailAccountAuswahl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(707, 146)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanelControl1)
        Me.Name = "frmEmailAccountAuswahl"
        Me.Padding = New System.Windows.Forms.Padding(10)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "E-Mail Account Auswahl"
        CType(Me.ImageComboBoxEditEmailAdresse.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImageComboBoxEditEmailAdresse As DevExpress.XtraEditors.ImageComboBoxEdit
    Friend WithEvents btnAbbrechen As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnÜbernehmen As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Mainlabel As System.Windows.Forms.Label
End Class
