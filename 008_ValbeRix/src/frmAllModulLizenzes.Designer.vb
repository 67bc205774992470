<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAllModulLizenzes
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridLevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAllModulLizenzes))
        Me.gvMitarbeiter = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gcProgramme = New DevExpress.XtraGrid.GridControl()
        Me.gvProgramme = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.repModulIcon = New DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox()
        Me.icModulIcons = New DevExpress.Utils.ImageCollection(Me.components)
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.btnSchließen = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.gvMitarbeiter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gcProgramme, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvProgramme, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.repModulIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.icModulIcons, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'gvMitarbeiter
        '
        Me.gvMitarbeiter.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn6, Me.GridColumn7})
        Me.gvMitarbeiter.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvMitarbeiter.GridControl = Me.gcProgramme
        Me.gvMitarbeiter.Name = "gvMitarbeiter"
        Me.gvMitarbeiter.OptionsBehavior.Editable = False
        Me.gvMitarbeiter.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvMitarbeiter.OptionsView.EnableAppearanceEvenRow = True
        Me.gvMitarbeiter.OptionsView.EnableAppearanceOddRow = True
        Me.gvMitarbeiter.OptionsView.ShowColumnHeaders = False
        Me.gvMitarbeiter.OptionsView.ShowDetailButtons = False
        Me.gvMitarbeiter.OptionsView.ShowGroupPanel = False
        Me.gvMitarbeiter.OptionsView.ShowHorizontalLines = DevExpress.Utils.DefaultBoolean.[True]
        Me.gvMitarbeiter.OptionsView.ShowIndicator = False
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "GridColumn6"
        Me.GridColumn6.FieldName = "Name"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 0
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "GridColumn7"
        Me.GridColumn7.FieldName = "ID"
        Me.GridColumn7.Name = "GridColumn7"
        '
        'gcProgramme
        '
        Me.gcProgramme.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gcProgramme.EmbeddedNavigator.Buttons.Append.Visible = False
        Me.gcProgramme.EmbeddedNavigator.Buttons.CancelEdit.Visible = False
        Me.gcProgramme.EmbeddedNavigator.Buttons.Edit.Visible = False
        Me.gcProgramme.EmbeddedNavigator.Buttons.EndEdit.Visible = False
        Me.gcProgramme.EmbeddedNavigator.Buttons.Remove.Visible = False
        Me.gcProgramme.EmbeddedNavigator.TextStringFormat = "Modul {0} von {1}"
        GridLevelNode1.LevelTemplate = Me.gvMitarbeiter
        GridLevelNode1.RelationName = "Mitarbeiter"
        Me.gcProgramme.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1})
        Me.gcProgramme.Location = New System.Drawing.Point(0, 0)
        Me.gcProgramme.MainView = Me.gvProgramme
        Me.gcProgramme.Name = "gcProgramme"
        Me.gcProgramme.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.repModulIcon})
        Me.gcProgramme.Size = New System.Drawing.Size(981, 481)
        Me.gcProgramme.TabIndex = 5
        Me.gcProgramme.UseEmbeddedNavigator = True
        Me.gcProgramme.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvProgramme, Me.gvMitarbeiter})
        '
        'gvProgramme
        '
        Me.gvProgramme.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn5, Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4})
        Me.gvProgramme.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.gvProgramme.GridControl = Me.gcProgramme
        Me.gvProgramme.Name = "gvProgramme"
        Me.gvProgramme.OptionsBehavior.Editable = False
        Me.gvProgramme.OptionsDetail.ShowDetailTabs = False
        Me.gvProgramme.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.gvProgramme.OptionsView.EnableAppearanceEvenRow = True
        Me.gvProgramme.OptionsView.EnableAppearanceOddRow = True
        Me.gvProgramme.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.GridColumn5, DevExpress.Data.ColumnSortOrder.Ascending)})
        '
        'GridColumn5
        '
        Me.GridColumn5.ColumnEdit = Me.repModulIcon
        Me.GridColumn5.FieldName = "FeldPID"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.OptionsColumn.AllowFocus = False
        Me.GridColumn5.OptionsColumn.FixedWidth = True
        Me.GridColumn5.SortMode = DevExpress.XtraGrid.ColumnSortMode.Value
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 0
        Me.GridColumn5.Width = 40
        '
        'repModulIcon
        '
        Me.repModulIcon.AutoHeight = False
        Me.repModulIcon.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.repModulIcon.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 0, -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 1, 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 2, 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 3, 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 4, 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 5, 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 6, 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 7, 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 8, 11), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 9, 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 99, 8), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 11, 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 30, 14), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 35, 13), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 34, 2), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 20, 9), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 21, 12), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 28, 1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 29, 6), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 36, 4), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 37, 16), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 32, 7), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 25, 10), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 33, 5), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 38, 3), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("", 26, 15)})
        Me.repModulIcon.LargeImages = Me.icModulIcons
        Me.repModulIcon.Name = "repModulIcon"
        Me.repModulIcon.SmallImages = Me.icModulIcons
        '
        'icModulIcons
        '
        Me.icModulIcons.ImageStream = CType(resources.GetObject("icModulIcons.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'GridColumn1
        '
        Me.GridColumn1.AppearanceCell.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GridColumn1.AppearanceCell.Options.UseFont = True
        Me.GridColumn1.Caption = "Programm Modul Bezeichnung"
        Me.GridColumn1.FieldName = "ProgrammBezeichnung"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowFocus = False
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 1
        Me.GridColumn1.Width = 670
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "ProgrammID"
        Me.GridColumn2.FieldName = "FeldPID"
        Me.GridColumn2.Name = "GridColumn2"
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Maximale Anzahl an User"
        Me.GridColumn3.FieldName = "Feld3"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowFocus = False
        Me.GridColumn3.OptionsColumn.AllowSize = False
        Me.GridColumn3.OptionsColumn.FixedWidth = True
        Me.GridColumn3.OptionsColumn.ReadOnly = True
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 2
        Me.GridColumn3.Width = 150
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Angemeldete User"
        Me.GridColumn4.FieldName = "LoggedInUsers"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowFocus = False
        Me.GridColumn4.OptionsColumn.AllowSize = False
        Me.GridColumn4.OptionsColumn.FixedWidth = True
        Me.GridColumn4.OptionsColumn.ReadOnly = True
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 3
        Me.GridColumn4.Width = 120
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.btnSchließen)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl1.Location = New System.Drawing.Point(0, 481)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(981, 59)
        Me.PanelControl1.TabIndex = 6
        '
        'btnSchließen
        '
        Me.btnSchließen.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnSchließen.Image = CType(resources.GetObject("btnSchließen.Image"), System.Drawing.Image)
        Me.btnSchließen.Location = New System.Drawing.Point(872, 6)
        Me.btnSchließen.Name = "btnSchließen"
        Me.btnSchließen.Size = New System.Drawing.Size(104, 48)
        Me.btnSchließen.TabIndex = 23
        Me.btnSchließen.Text = "Schließen"
        '
        'frmAllModulLizenzes
        '
        Me.ClientSize = New System.Drawing.Size(981, 540)
        Me.Controls.Add(Me.gcProgramme)
        Me.Controls.Add(Me.PanelControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAllModulLizenzes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lizenzen Übersicht"
        CType(Me.gvMitarbeiter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcProgramme, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvProgramme, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.repModulIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.icModulIcons, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents icModulIcons As DevExpress.Utils.ImageCollection
    Friend WithEvents gcProgramme As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvMitarbeiter As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents gvProgramme As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents repModulIcon As DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnSchließen As DevExpress.XtraEditors.SimpleButton
End Class
