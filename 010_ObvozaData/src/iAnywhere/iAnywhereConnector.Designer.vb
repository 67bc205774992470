Namespace iAnywhere
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class iAnywhereConnector
    Inherits BaseConnector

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(iAnywhereConnector))
        Me.gbSecurity = New DevExpress.XtraEditors.GroupControl()
        Me.txtPassword = New DevExpress.XtraEditors.TextEdit()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.txtUserName = New DevExpress.XtraEditors.TextEdit()
        Me.lblUserName = New System.Windows.Forms.Label()
        Me.rgSecurity = New DevExpress.XtraEditors.RadioGroup()
        Me.txtServerName = New DevExpress.XtraEditors.TextEdit()
        Me.lblServerName = New System.Windows.Forms.Label()
        CType(Me.gbSecurity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbSecurity.SuspendLayout()
        CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgSecurity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtServerName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.rgSecurity.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(True, "NT-Sicherheit"), New DevExpress.XtraEditors.Controls.RadioGroupItem(False, "Integrierte Sicherheit")})
        '
        'txtServerName
        '
        resources.ApplyResources(Me.txtServerName, "txtServerName")
        Me.txtServerName.Name = "txtServerName"
        '
        'lblServerName
        '
        resources.ApplyResources(Me.lblServerName, "lblServerName")
        Me.lblServerName.Name = "lblServerName"
        '
        'iAnywhereConnector
        '
        resources.ApplyResources(Me, "$this")
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.gbSecurity)
        Me.Controls.Add(Me.txtServerName)
        Me.Controls.Add(Me.lblServerName)
        Me.Name = "iAnywhereConnector"
        CType(Me.gbSecurity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbSecurity.ResumeLayout(False)
        Me.gbSecurity.PerformLayout()
        CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgSecurity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtServerName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbSecurity As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtPassword As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents txtUserName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblUserName As System.Windows.Forms.Label
    Friend WithEvents rgSecurity As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents txtServerName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblServerName As System.Windows.Forms.Label

End Class
End Namespace
