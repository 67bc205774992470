<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAPEmailvonFirma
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAPEmailvonFirma))
        Me.btnAbbrechen = New DevExpress.XtraEditors.SimpleButton()
        Me.btnÜbernehmen = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GC_AP = New DevExpress.XtraGrid.GridControl()
        Me.GV_AP = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Panel1.SuspendLayout()
        CType(Me.GC_AP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GV_AP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Image = CType(resources.GetObject("btnAbbrechen.Image"), System.Drawing.Image)
        Me.btnAbbrechen.Location = New System.Drawing.Point(650, 14)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(104, 48)
        Me.btnAbbrechen.TabIndex = 2
        Me.btnAbbrechen.Text = "Abbrechen"
        '
        'btnÜbernehmen
        '
        Me.btnÜbernehmen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnÜbernehmen.Image = CType(resources.GetObject("btnÜbernehmen.Image"), System.Drawing.Image)
        Me.btnÜbernehmen.Location = New System.Drawing.Point(538, 14)
        Me.btnÜbernehmen.Name = "btnÜbernehmen"
        Me.btnÜbernehmen.Size = New System.Drawing.Size(104, 48)
        Me.btnÜbernehmen.TabIndex = 0
        Me.btnÜbernehmen.Text = "Übernehmen"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.btnAbbrechen)
        Me.Panel1.Controls.Add(Me.btnÜbernehmen)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 451)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(766, 70)
        Me.Panel1.TabIndex = 12
        '
        'GC_AP
        '
        Me.GC_AP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GC_AP.EmbeddedNavigator.Name = ""
        Me.GC_AP.Location = New System.Drawing.Point(0, 0)
        Me.GC_AP.MainView = Me.GV_AP
        Me.GC_AP.Name = "GC_AP"
        Me.GC_AP.Size = New System.Drawing.Size(766, 451)
        Me.GC_AP.TabIndex = 13
        Me.GC_AP.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GV_AP})
        '
        'GV_AP
        '
        Me.GV_AP.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn5})
        Me.GV_AP.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GV_AP.GridControl = Me.GC_AP
        Me.GV_AP.Name = "GV_AP"
        Me.GV_AP.OptionsBehavior.Editable = False
        Me.GV_AP.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GV_AP.OptionsSelection.MultiSelect = True
        Me.GV_AP.OptionsView.EnableAppearanceEvenRow = True
        Me.GV_AP.OptionsView.EnableAppearanceOddRow = True
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Vorname"
        Me.GridColumn1.FieldName = "Vorname"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Name"
        Me.GridColumn2.FieldName = "Name"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 1
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Abteilung"
        Me.GridColumn3.FieldName = "Abteilung"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 2
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "EMail"
        Me.GridColumn5.FieldName = "EMail"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 3
        '
        'frmAPEmailvonFirma
        '
        Me.ClientSize = New System.Drawing.Size(766, 521)
        Me.Controls.Add(Me.GC_AP)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmAPEmailvonFirma"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "E-Mail Empfängerauswahl"
        Me.Panel1.ResumeLayout(False)
        CType(Me.GC_AP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GV_AP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnAbbrechen As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnÜbernehmen As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GC_AP As DevExpress.XtraGrid.GridControl
    Friend WithEvents GV_AP As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
End Class
