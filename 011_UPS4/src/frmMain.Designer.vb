<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm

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
        Me.mnuMain = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileShipment = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileSettingsDatabase = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileSettingsProgram = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileSettingsUser = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileClose = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuWindow = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuWindow})
        Me.mnuMain.MdiWindowListItem = Me.mnuWindow
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.TabIndex = 0
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileShipment, Me.mnuFileSettings, Me.mnuFileClose})
        Me.mnuFile.Name = "mnuFile"
        '
        'mnuFileShipment
        '
        Me.mnuFileShipment.Image = My.Resources.Images16x16.package_add
        Me.mnuFileShipment.Name = "mnuFileShipment"
        '
        'mnuFileSettings
        '
        Me.mnuFileSettings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileSettingsDatabase, Me.mnuFileSettingsProgram, Me.mnuFileSettingsUser})
        Me.mnuFileSettings.Image = My.Resources.Images16x16.gears
        Me.mnuFileSettings.Name = "mnuFileSettings"
        '
        'mnuFileSettingsDatabase
        '
        Me.mnuFileSettingsDatabase.Image = My.Resources.Images16x16.data
        Me.mnuFileSettingsDatabase.Name = "mnuFileSettingsDatabase"
        '
        'mnuFileSettingsProgram
        '
        Me.mnuFileSettingsProgram.Image = My.Resources.Images16x16.application_enterprise
        Me.mnuFileSettingsProgram.Name = "mnuFileSettingsProgram"
        '
        'mnuFileSettingsUser
        '
        Me.mnuFileSettingsUser.Image = My.Resources.Images16x16.user3
        Me.mnuFileSettingsUser.Name = "mnuFileSettingsUser"
        '
        'mnuFileClose
        '
        Me.mnuFileClose.Image = My.Resources.Images16x16._exit
        Me.mnuFileClose.Name = "mnuFileClose"
        '
        'mnuWindow
        '
        Me.mnuWindow.Name = "mnuWindow"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(Me.mnuMain)
        Me.Icon = My.Resources.Images16x16.UPS_icon
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.mnuMain
        Me.Name = "frmMain"
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileShipment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileSettingsDatabase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileSettingsProgram As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileSettingsUser As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWindow As System.Windows.Forms.ToolStripMenuItem
End Class
