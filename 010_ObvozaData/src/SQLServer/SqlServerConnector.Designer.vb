Namespace SQLServer
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SqlServerConnector
    Inherits Obvoza.Data.BaseConnector

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SqlServerConnector))
        Me.lblServerName = New System.Windows.Forms.Label()
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.gbSecurity = New DevExpress.XtraEditors.GroupControl()
        Me.txtPassword = New DevExpress.XtraEditors.TextEdit()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.txtUserName = New DevExpress.XtraEditors.TextEdit()
        Me.lblUserName = New System.Windows.Forms.Label()
        Me.rgSecurity = New DevExpress.XtraEditors.RadioGroup()
        Me.lblDatabaseName = New System.Windows.Forms.Label()
        Me.txtDatabaseName = New DevExpress.XtraEditors.TextEdit()
        Me.cmbServerName = New DevExpress.XtraEditors.ComboBoxEdit()
        CType(Me.gbSecurity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbSecurity.SuspendLayout()
        CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgSecurity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDatabaseName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbServerName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblServerName
        '
        resources.ApplyResources(Me.lblServerName, "lblServerName")
        Me.lblServerName.Name = "lblServerName"
        '
        'DefaultLookAndFeel1
        '
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "Money Twins"
        '
        'gbSecurity
        '
        resources.ApplyResources(Me.gbSecurity, "gbSecurity")
        Me.gbSecurity.Controls.Add(Me.txtPassword)
        Me.gbSecurity.Controls.Add(Me.lblPassword)
        Me.gbSecurity.Controls.Add(Me.txtUserName)
        Me.gbSecurity.Controls.Add(Me.lblUserName)
        Me.gbSecurity.Controls.Add(Me.rgSecurity)
        Me.gbSecurity.Name = "gbSecurity"
        '
        'txtPassword
        '
        resources.ApplyResources(Me.txtPassword, "txtPassword")
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        '
        'lblPassword
        '
        resources.ApplyResources(Me.lblPassword, "lblPassword")
        Me.lblPassword.Name = "lblPassword"
        '
        'txtUserName
        '
        resources.ApplyResources(Me.txtUserName, "txtUserName")
        Me.txtUserName.Name = "txtUserName"
        '
        'lblUserName
        '
        resources.ApplyResources(Me.lblUserName, "lblUserName")
        Me.lblUserName.Name = "lblUserName"
        '
        'rgSecurity
        '
        resources.ApplyResources(Me.rgSecurity, "rgSecurity")
        Me.rgSecurity.Name = "rgSecurity"
        Me.rgSecurity.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(1, "NT-Authentifizierung"), New DevExpress.XtraEditors.Controls.RadioGroupItem(0, "SQL Server-Authentifizierung")})
        '
        'lblDatabaseName
        '
        resources.ApplyResources(Me.lblDatabaseName, "lblDatabaseName")
        Me.lblDatabaseName.Name = "lblDatabaseName"
        '
        'txtDatabaseName
        '
        resources.ApplyResources(Me.txtDatabaseName, "txtDatabaseName")
        Me.txtDatabaseName.Name = "txtDatabaseName"
        '
        'cmbServerName
        '
        resources.ApplyResources(Me.cmbServerName, "cmbServerName")
        Me.cmbServerName.Name = "cmbServerName"
        Me.cmbServerName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        '
        'SqlServerConnector
        '
        resources.ApplyResources(Me, "$this")
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.cmbServerName)
        Me.Controls.Add(Me.txtDatabaseName)
        Me.Controls.Add(Me.lblDatabaseName)
        Me.Controls.Add(Me.gbSecurity)
        Me.Controls.Add(Me.lblServerName)
        Me.Name = "SqlServerConnector"
        CType(Me.gbSecurity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbSecurity.ResumeLayout(False)
        Me.gbSecurity.PerformLayout()
        CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgSecurity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDatabaseName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbServerName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblServerName As System.Windows.Forms.Label
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents gbSecurity As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtPassword As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents txtUserName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblUserName As System.Windows.Forms.Label
    Friend WithEvents rgSecurity As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents lblDatabaseName As System.Windows.Forms.Label
    Friend WithEvents txtDatabaseName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cmbServerName As DevExpress.XtraEditors.ComboBoxEdit

End Class
End Namespace
