<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMitarbeiterauswahl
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
        Me.gMitarbeiter = New DevExpress.XtraGrid.GridControl
        Me.gvMitarbeiter = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colName = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colAbteilung = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colEMail = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colDurchwahl = New DevExpress.XtraGrid.Columns.GridColumn
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.teSuchbegriff = New DevExpress.XtraEditors.TextEdit
        Me.btnAbbrechen = New DevExpress.XtraEditors.SimpleButton
        Me.btnÜbernehmen = New DevExpress.XtraEditors.SimpleButton
        CType(Me.gMitarbeiter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvMitarbeiter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.teSuchbegriff.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gMitarbeiter
        '
        Me.gMitarbeiter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gMitarbeiter.Location = New System.Drawing.Point(0, 0)
        Me.gMitarbeiter.MainView = Me.gvMitarbeiter
        Me.gMitarbeiter.Name = "gMitarbeiter"
        Me.gMitarbeiter.Size = New System.Drawing.Size(600, 370)
        Me.gMitarbeiter.TabIndex = 1
        Me.gMitarbeiter.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvMitarbeiter})
        '
        'gvMitarbeiter
        '
        Me.gvMitarbeiter.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colID, Me.colName, Me.colAbteilung, Me.colEMail, Me.colDurchwahl})
        Me.gvMitarbeiter.GridControl = Me.gMitarbeiter
        Me.gvMitarbeiter.Name = "gvMitarbeiter"
        Me.gvMitarbeiter.OptionsBehavior.Editable = False
        '
        'colID
        '
        Me.colID.Caption = "ID"
        Me.colID.FieldName = "ID"
        Me.colID.Name = "colID"
        '
        'colName
        '
        Me.colName.Caption = "Name"
        Me.colName.FieldName = "Name"
        Me.colName.Name = "colName"
        Me.colName.Visible = True
        Me.colName.VisibleIndex = 0
        '
        'colAbteilung
        '
        Me.colAbteilung.Caption = "Abteilung"
        Me.colAbteilung.FieldName = "Abteilung"
        Me.colAbteilung.Name = "colAbteilung"
        Me.colAbteilung.Visible = True
        Me.colAbteilung.VisibleIndex = 1
        '
        'colEMail
        '
        Me.colEMail.Caption = "EMail"
        Me.colEMail.FieldName = "EMail"
        Me.colEMail.Name = "colEMail"
        Me.colEMail.Visible = True
        Me.colEMail.VisibleIndex = 2
        '
        'colDurchwahl
        '
        Me.colDurchwahl.Caption = "Durchwahl"
        Me.colDurchwahl.FieldName = "Durchwahl"
        Me.colDurchwahl.Name = "colDurchwahl"
        Me.colDurchwahl.Visible = True
        Me.colDurchwahl.VisibleIndex = 3
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Controls.Add(Me.teSuchbegriff)
        Me.PanelControl1.Controls.Add(Me.btnAbbrechen)
        Me.PanelControl1.Controls.Add(Me.btnÜbernehmen)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl1.Location = New System.Drawing.Point(0, 370)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(600, 90)
        Me.PanelControl1.TabIndex = 2
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(5, 8)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(59, 13)
        Me.LabelControl1.TabIndex = 2
        Me.LabelControl1.Text = "Suchbegriff:"
        '
        'teSuchbegriff
        '
        Me.teSuchbegriff.Location = New System.Drawing.Point(70, 5)
        Me.teSuchbegriff.Name = "teSuchbegriff"
        Me.teSuchbegriff.Size = New System.Drawing.Size(524, 20)
        Me.teSuchbegriff.TabIndex = 0
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.Location = New System.Drawing.Point(490, 36)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(104, 48)
        Me.btnAbbrechen.TabIndex = 4
        Me.btnAbbrechen.Text = "Abbrechen"
        '
        'btnÜbernehmen
        '
        Me.btnÜbernehmen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnÜbernehmen.Location = New System.Drawing.Point(380, 36)
        Me.btnÜbernehmen.Name = "btnÜbernehmen"
        Me.btnÜbernehmen.Size = New System.Drawing.Size(104, 48)
        Me.btnÜbernehmen.TabIndex = 3
        Me.btnÜbernehmen.Text = "Übernehmen"
        '
        'frmMitarbeiterauswahl
        '
        Me.ClientSize = New System.Drawing.Size(600, 460)
        Me.Controls.Add(Me.gMitarbeiter)
        Me.Controls.Add(Me.PanelControl1)
        Me.Name = "frmMitarbeiterauswahl"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mitarbeiterauswahl"
        CType(Me.gMitarbeiter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvMitarbeiter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.teSuchbegriff.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gMitarbeiter As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvMitarbeiter As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAbteilung As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colEMail As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDurchwahl As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents teSuchbegriff As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnAbbrechen As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnÜbernehmen As DevExpress.XtraEditors.SimpleButton
End Class
