<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMengenauswahl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMengenauswahl))
        Me.SE_Menge = New DevExpress.XtraEditors.SpinEdit
        Me.btnÜbernehmen = New DevExpress.XtraEditors.SimpleButton
        CType(Me.SE_Menge.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SE_Menge
        '
        Me.SE_Menge.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SE_Menge.Location = New System.Drawing.Point(12, 12)
        Me.SE_Menge.Name = "SE_Menge"
        Me.SE_Menge.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.SE_Menge.Properties.Appearance.Options.UseFont = True
        Me.SE_Menge.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.SE_Menge.Size = New System.Drawing.Size(175, 29)
        Me.SE_Menge.TabIndex = 0
        '
        'btnÜbernehmen
        '
        Me.btnÜbernehmen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnÜbernehmen.Image = CType(resources.GetObject("btnÜbernehmen.Image"), System.Drawing.Image)
        Me.btnÜbernehmen.Location = New System.Drawing.Point(83, 64)
        Me.btnÜbernehmen.Name = "btnÜbernehmen"
        Me.btnÜbernehmen.Size = New System.Drawing.Size(104, 48)
        Me.btnÜbernehmen.TabIndex = 1
        Me.btnÜbernehmen.Text = "Übernehmen"
        '
        'frmMengenauswahl
        '
        Me.ClientSize = New System.Drawing.Size(199, 124)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnÜbernehmen)
        Me.Controls.Add(Me.SE_Menge)
        Me.MaximumSize = New System.Drawing.Size(207, 151)
        Me.MinimumSize = New System.Drawing.Size(207, 151)
        Me.Name = "frmMengenauswahl"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mengenauswahl"
        CType(Me.SE_Menge.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SE_Menge As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents btnÜbernehmen As DevExpress.XtraEditors.SimpleButton
End Class
