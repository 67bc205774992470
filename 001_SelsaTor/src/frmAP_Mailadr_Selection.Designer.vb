<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAP_Mailadr_Selection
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
        Me.TE_Business_Adr = New DevExpress.XtraEditors.TextEdit()
        Me.TE_Privat_Adr = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.SB_Chose_Busi_Adr = New DevExpress.XtraEditors.SimpleButton()
        Me.SB_Chose_Priv_Adr = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.TE_Business_Adr.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TE_Privat_Adr.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TE_Business_Adr
        '
        Me.TE_Business_Adr.Location = New System.Drawing.Point(12, 61)
        Me.TE_Business_Adr.Name = "TE_Business_Adr"
        Me.TE_Business_Adr.Properties.ReadOnly = True
        Me.TE_Business_Adr.Size = New System.Drawing.Size(421, 20)
        Me.TE_Business_Adr.TabIndex = 4
        '
        'TE_Privat_Adr
        '
        Me.TE_Privat_Adr.Location = New System.Drawing.Point(12, 109)
        Me.TE_Privat_Adr.Name = "TE_Privat_Adr"
        Me.TE_Privat_Adr.Properties.ReadOnly = True
        Me.TE_Privat_Adr.Size = New System.Drawing.Size(421, 20)
        Me.TE_Privat_Adr.TabIndex = 6
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(12, 12)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(76, 13)
        Me.LabelControl1.TabIndex = 2
        Me.LabelControl1.Text = "E-Mail Adressen"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(12, 42)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(62, 13)
        Me.LabelControl2.TabIndex = 3
        Me.LabelControl2.Text = "Geschäftlich:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(12, 90)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(32, 13)
        Me.LabelControl3.TabIndex = 5
        Me.LabelControl3.Text = "Privat:"
        '
        'SB_Chose_Busi_Adr
        '
        Me.SB_Chose_Busi_Adr.Location = New System.Drawing.Point(439, 58)
        Me.SB_Chose_Busi_Adr.Name = "SB_Chose_Busi_Adr"
        Me.SB_Chose_Busi_Adr.Size = New System.Drawing.Size(75, 23)
        Me.SB_Chose_Busi_Adr.TabIndex = 0
        Me.SB_Chose_Busi_Adr.Text = "auswählen"
        '
        'SB_Chose_Priv_Adr
        '
        Me.SB_Chose_Priv_Adr.Location = New System.Drawing.Point(439, 109)
        Me.SB_Chose_Priv_Adr.Name = "SB_Chose_Priv_Adr"
        Me.SB_Chose_Priv_Adr.Size = New System.Drawing.Size(75, 23)
        Me.SB_Chose_Priv_Adr.TabIndex = 1
        Me.SB_Chose_Priv_Adr.Text = "auswählen"
        '
        'frmAP_Mailadr_Selection
        '
        Me.ClientSize = New System.Drawing.Size(527, 160)
        Me.ControlBox = False
        Me.Controls.Add(Me.SB_Chose_Priv_Adr)
        Me.Controls.Add(Me.SB_Chose_Busi_Adr)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.TE_Privat_Adr)
        Me.Controls.Add(Me.TE_Business_Adr)
        Me.Name = "frmAP_Mailadr_Selection"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "E-Mail Adressen Auswahl"
        CType(Me.TE_Business_Adr.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TE_Privat_Adr.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TE_Business_Adr As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TE_Privat_Adr As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SB_Chose_Busi_Adr As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SB_Chose_Priv_Adr As DevExpress.XtraEditors.SimpleButton
End Class
