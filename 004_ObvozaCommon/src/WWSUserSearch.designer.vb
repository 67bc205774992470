<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WWSUserSearch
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
    Me.components = New System.ComponentModel.Container
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WWSUserSearch))
    Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
    Me.cmdCancel = New DevExpress.XtraEditors.SimpleButton
    Me.cmdOk = New DevExpress.XtraEditors.SimpleButton
    Me.grOverView = New DevExpress.XtraGrid.GridControl
    Me.grView = New DevExpress.XtraGrid.Views.Grid.GridView
    CType(Me.grOverView, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.grView, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'DefaultLookAndFeel1
    '
    Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "Money Twins"
    '
    'cmdCancel
    '
    resources.ApplyResources(Me.cmdCancel, "cmdCancel")
    Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.cmdCancel.Image = My.Resources.Image24x24.Delete24x24
    Me.cmdCancel.Name = "cmdCancel"
    '
    'cmdOk
    '
    resources.ApplyResources(Me.cmdOk, "cmdOk")
    Me.cmdOk.DialogResult = System.Windows.Forms.DialogResult.OK
    Me.cmdOk.Image = My.Resources.Image24x24.Check24x24
    Me.cmdOk.Name = "cmdOk"
    '
    'grOverView
    '
    resources.ApplyResources(Me.grOverView, "grOverView")
    Me.grOverView.EmbeddedNavigator.Buttons.Append.Visible = False
    Me.grOverView.EmbeddedNavigator.Buttons.CancelEdit.Visible = False
    Me.grOverView.EmbeddedNavigator.Buttons.Edit.Visible = False
    Me.grOverView.EmbeddedNavigator.Buttons.EndEdit.Visible = False
    Me.grOverView.EmbeddedNavigator.Buttons.Remove.Visible = False
    Me.grOverView.EmbeddedNavigator.Name = ""
    Me.grOverView.EmbeddedNavigator.TextStringFormat = resources.GetString("grOverView.EmbeddedNavigator.TextStringFormat")
    Me.grOverView.MainView = Me.grView
    Me.grOverView.Name = "grOverView"
    Me.grOverView.UseEmbeddedNavigator = True
    Me.grOverView.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.grView})
    '
    'grView
    '
    Me.grView.GridControl = Me.grOverView
    Me.grView.Name = "grView"
    Me.grView.OptionsBehavior.Editable = False
    Me.grView.OptionsView.ColumnAutoWidth = False
    Me.grView.OptionsView.RowAutoHeight = True
    Me.grView.OptionsView.ShowAutoFilterRow = True
    Me.grView.OptionsView.ShowGroupPanel = False
    '
    'WWSUserSearch
    '
    Me.AcceptButton = Me.cmdOk
    resources.ApplyResources(Me, "$this")
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.White
    Me.CancelButton = Me.cmdCancel
    Me.Controls.Add(Me.grOverView)
    Me.Controls.Add(Me.cmdCancel)
    Me.Controls.Add(Me.cmdOk)
    Me.Name = "WWSUserSearch"
    Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
    CType(Me.grOverView, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.grView, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
  Friend WithEvents cmdCancel As DevExpress.XtraEditors.SimpleButton
  Friend WithEvents cmdOk As DevExpress.XtraEditors.SimpleButton
  Friend WithEvents grOverView As DevExpress.XtraGrid.GridControl
  Friend WithEvents grView As DevExpress.XtraGrid.Views.Grid.GridView
End Class
