<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNoLizenz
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
        Me.lblMeldung = New DevExpress.XtraEditors.LabelControl()
        Me.btnLizenzdatei = New DevExpress.XtraEditors.SimpleButton()
        Me.btnFreigeben = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAbbrechen = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'lblMeldung
        '
        Me.lblMeldung.Location = New System.Drawing.Point(12, 12)
        Me.lblMeldung.Name = "lblMeldung"
        Me.lblMeldung.TabIndex = 0
        '
        'btnLizenzdatei
        '
        Me.btnLizenzdatei.Location = New System.Drawing.Point(12, 110)
        Me.btnLizenzdatei.Name = "btnLizenzdatei"
        Me.btnLizenzdatei.Size = New System.Drawing.Size(150, 48)
        Me.btnLizenzdatei.TabIndex = 1
        Me.btnLizenzdatei.Text = "Lizenzdatei einlesen"
        '
        'btnFreigeben
        '
        Me.btnFreigeben.Location = New System.Drawing.Point(168, 110)
        Me.btnFreigeben.Name = "btnFreigeben"
        Me.btnFreigeben.Size = New System.Drawing.Size(150, 48)
        Me.btnFreigeben.TabIndex = 2
        Me.btnFreigeben.Text = "Mitarbeiter freigeben"
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(374, 110)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(104, 48)
        Me.btnAbbrechen.TabIndex = 3
        Me.btnAbbrechen.Text = "Abbrechen"
        '
        'frmNoLizenz
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(490, 170)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.btnFreigeben)
        Me.Controls.Add(Me.btnLizenzdatei)
        Me.Controls.Add(Me.lblMeldung)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNoLizenz"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Keine Lizenz"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMeldung As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnLizenzdatei As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnFreigeben As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAbbrechen As DevExpress.XtraEditors.SimpleButton
End Class
