<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAP_Mailadr_Auswahl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAP_Mailadr_Auswahl))
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.btnSuchen = New DevExpress.XtraEditors.SimpleButton
        Me.gKontaktauswahl = New DevExpress.XtraGrid.GridControl
        Me.gvKontaktauswahl = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.teSuchbegriff = New DevExpress.XtraEditors.TextEdit
        Me.btnAbbrechen = New DevExpress.XtraEditors.SimpleButton
        Me.btnÜbernehmen = New DevExpress.XtraEditors.SimpleButton
        CType(Me.gKontaktauswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvKontaktauswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.teSuchbegriff.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Abteilung"
        Me.GridColumn5.FieldName = "Abteilung"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 4
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "ID"
        Me.GridColumn6.FieldName = "ID"
        Me.GridColumn6.Name = "GridColumn6"
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Name"
        Me.GridColumn3.FieldName = "Name"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 2
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Vorname"
        Me.GridColumn4.FieldName = "Vorname"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 3
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "PLZ"
        Me.GridColumn7.FieldName = "PLZ1"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 5
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "Anrede"
        Me.GridColumn10.FieldName = "Anrede"
        Me.GridColumn10.Name = "GridColumn10"
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "Bildpfad"
        Me.GridColumn11.FieldName = "Bildpfad"
        Me.GridColumn11.Name = "GridColumn11"
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "Ort"
        Me.GridColumn8.FieldName = "Ort1"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 6
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "EMail"
        Me.GridColumn9.FieldName = "EMail"
        Me.GridColumn9.Name = "GridColumn9"
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Firma"
        Me.GridColumn1.FieldName = "Name1"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 1
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(5, 8)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(59, 13)
        Me.LabelControl1.TabIndex = 2
        Me.LabelControl1.Text = "Suchbegriff:"
        '
        'btnSuchen
        '
        Me.btnSuchen.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSuchen.Image = CType(resources.GetObject("btnSuchen.Image"), System.Drawing.Image)
        Me.btnSuchen.Location = New System.Drawing.Point(889, 5)
        Me.btnSuchen.Name = "btnSuchen"
        Me.btnSuchen.Size = New System.Drawing.Size(21, 20)
        Me.btnSuchen.TabIndex = 1
        Me.btnSuchen.ToolTip = "Suchen"
        '
        'gKontaktauswahl
        '
        Me.gKontaktauswahl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gKontaktauswahl.EmbeddedNavigator.Name = ""
        Me.gKontaktauswahl.Location = New System.Drawing.Point(0, 0)
        Me.gKontaktauswahl.MainView = Me.gvKontaktauswahl
        Me.gKontaktauswahl.Name = "gKontaktauswahl"
        Me.gKontaktauswahl.Size = New System.Drawing.Size(916, 470)
        Me.gKontaktauswahl.TabIndex = 3
        Me.gKontaktauswahl.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvKontaktauswahl})
        '
        'gvKontaktauswahl
        '
        Me.gvKontaktauswahl.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn2, Me.GridColumn1, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6, Me.GridColumn7, Me.GridColumn8, Me.GridColumn9, Me.GridColumn10, Me.GridColumn11, Me.GridColumn12})
        Me.gvKontaktauswahl.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvKontaktauswahl.GridControl = Me.gKontaktauswahl
        Me.gvKontaktauswahl.Name = "gvKontaktauswahl"
        Me.gvKontaktauswahl.OptionsBehavior.Editable = False
        Me.gvKontaktauswahl.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvKontaktauswahl.OptionsView.EnableAppearanceEvenRow = True
        Me.gvKontaktauswahl.OptionsView.EnableAppearanceOddRow = True
        Me.gvKontaktauswahl.OptionsView.ShowAutoFilterRow = True
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Kundennummer"
        Me.GridColumn2.FieldName = "Kundennummer"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 0
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "EMailPrivat"
        Me.GridColumn12.FieldName = "EMailPrivat"
        Me.GridColumn12.Name = "GridColumn12"
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Controls.Add(Me.btnSuchen)
        Me.PanelControl1.Controls.Add(Me.teSuchbegriff)
        Me.PanelControl1.Controls.Add(Me.btnAbbrechen)
        Me.PanelControl1.Controls.Add(Me.btnÜbernehmen)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl1.Location = New System.Drawing.Point(0, 470)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(916, 90)
        Me.PanelControl1.TabIndex = 2
        Me.PanelControl1.Text = "PanelControl1"
        '
        'teSuchbegriff
        '
        Me.teSuchbegriff.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.teSuchbegriff.Location = New System.Drawing.Point(70, 5)
        Me.teSuchbegriff.Name = "teSuchbegriff"
        Me.teSuchbegriff.Size = New System.Drawing.Size(813, 20)
        Me.teSuchbegriff.TabIndex = 0
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Image = CType(resources.GetObject("btnAbbrechen.Image"), System.Drawing.Image)
        Me.btnAbbrechen.Location = New System.Drawing.Point(806, 36)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(104, 48)
        Me.btnAbbrechen.TabIndex = 4
        Me.btnAbbrechen.Text = "Abbrechen"
        '
        'btnÜbernehmen
        '
        Me.btnÜbernehmen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnÜbernehmen.Image = CType(resources.GetObject("btnÜbernehmen.Image"), System.Drawing.Image)
        Me.btnÜbernehmen.Location = New System.Drawing.Point(696, 36)
        Me.btnÜbernehmen.Name = "btnÜbernehmen"
        Me.btnÜbernehmen.Size = New System.Drawing.Size(104, 48)
        Me.btnÜbernehmen.TabIndex = 3
        Me.btnÜbernehmen.Text = "Übernehmen"
        '
        'frmAP_Mailadr_Auswahl
        '
        Me.ClientSize = New System.Drawing.Size(916, 560)
        Me.ControlBox = False
        Me.Controls.Add(Me.gKontaktauswahl)
        Me.Controls.Add(Me.PanelControl1)
        Me.Name = "frmAP_Mailadr_Auswahl"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ansprechpartner E-Mail Adressen Auswahl"
        CType(Me.gKontaktauswahl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvKontaktauswahl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.teSuchbegriff.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnSuchen As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gKontaktauswahl As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvKontaktauswahl As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents teSuchbegriff As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnAbbrechen As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnÜbernehmen As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridColumn12 As DevExpress.XtraGrid.Columns.GridColumn
End Class
