<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDatenbank
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.panelButtons = New System.Windows.Forms.Panel
        Me.btnVerbinden = New System.Windows.Forms.Button
        Me.panelButtonsAbstand = New System.Windows.Forms.Panel
        Me.btnAbbrechen = New System.Windows.Forms.Button
        Me.panelAbtand = New System.Windows.Forms.Panel
        Me.Verbindungsparameter = New System.Windows.Forms.GroupBox
        Me.panelKennwort = New System.Windows.Forms.Panel
        Me.teKennwort = New System.Windows.Forms.TextBox
        Me.lblKennwort = New System.Windows.Forms.Label
        Me.panelBenutzer = New System.Windows.Forms.Panel
        Me.teBenutzer = New System.Windows.Forms.TextBox
        Me.lblBenutzer = New System.Windows.Forms.Label
        Me.panelUseAuthentication = New System.Windows.Forms.Panel
        Me.ceUseAuthentication = New System.Windows.Forms.CheckBox
        Me.lblUseAuthentication = New System.Windows.Forms.Label
        Me.panelDatenbank = New System.Windows.Forms.Panel
        Me.teDatenbank = New System.Windows.Forms.TextBox
        Me.lblDatenbank = New System.Windows.Forms.Label
        Me.panelServer = New System.Windows.Forms.Panel
        Me.teServer = New System.Windows.Forms.TextBox
        Me.lblServer = New System.Windows.Forms.Label
        Me.groupDatenbank = New System.Windows.Forms.GroupBox
        Me.rbMsSql = New System.Windows.Forms.RadioButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.rbMsAccess = New System.Windows.Forms.RadioButton
        Me.panelButtons.SuspendLayout()
        Me.Verbindungsparameter.SuspendLayout()
        Me.panelKennwort.SuspendLayout()
        Me.panelBenutzer.SuspendLayout()
        Me.panelUseAuthentication.SuspendLayout()
        Me.panelDatenbank.SuspendLayout()
        Me.panelServer.SuspendLayout()
        Me.groupDatenbank.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelButtons
        '
        Me.panelButtons.Controls.Add(Me.btnVerbinden)
        Me.panelButtons.Controls.Add(Me.panelButtonsAbstand)
        Me.panelButtons.Controls.Add(Me.btnAbbrechen)
        Me.panelButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelButtons.Location = New System.Drawing.Point(8, 226)
        Me.panelButtons.Name = "panelButtons"
        Me.panelButtons.Padding = New System.Windows.Forms.Padding(0, 8, 0, 0)
        Me.panelButtons.Size = New System.Drawing.Size(332, 56)
        Me.panelButtons.TabIndex = 0
        '
        'btnVerbinden
        '
        Me.btnVerbinden.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnVerbinden.Enabled = False
        Me.btnVerbinden.Location = New System.Drawing.Point(116, 8)
        Me.btnVerbinden.Name = "btnVerbinden"
        Me.btnVerbinden.Size = New System.Drawing.Size(104, 48)
        Me.btnVerbinden.TabIndex = 2
        Me.btnVerbinden.Text = "Verbinden"
        Me.btnVerbinden.UseVisualStyleBackColor = True
        '
        'panelButtonsAbstand
        '
        Me.panelButtonsAbstand.Dock = System.Windows.Forms.DockStyle.Right
        Me.panelButtonsAbstand.Location = New System.Drawing.Point(220, 8)
        Me.panelButtonsAbstand.Name = "panelButtonsAbstand"
        Me.panelButtonsAbstand.Padding = New System.Windows.Forms.Padding(0, 0, 8, 0)
        Me.panelButtonsAbstand.Size = New System.Drawing.Size(8, 48)
        Me.panelButtonsAbstand.TabIndex = 1
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnAbbrechen.Location = New System.Drawing.Point(228, 8)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(104, 48)
        Me.btnAbbrechen.TabIndex = 0
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'panelAbtand
        '
        Me.panelAbtand.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelAbtand.Location = New System.Drawing.Point(8, 77)
        Me.panelAbtand.Name = "panelAbtand"
        Me.panelAbtand.Padding = New System.Windows.Forms.Padding(0, 8, 0, 0)
        Me.panelAbtand.Size = New System.Drawing.Size(332, 8)
        Me.panelAbtand.TabIndex = 1
        '
        'Verbindungsparameter
        '
        Me.Verbindungsparameter.Controls.Add(Me.panelKennwort)
        Me.Verbindungsparameter.Controls.Add(Me.panelBenutzer)
        Me.Verbindungsparameter.Controls.Add(Me.panelUseAuthentication)
        Me.Verbindungsparameter.Controls.Add(Me.panelDatenbank)
        Me.Verbindungsparameter.Controls.Add(Me.panelServer)
        Me.Verbindungsparameter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Verbindungsparameter.Location = New System.Drawing.Point(8, 85)
        Me.Verbindungsparameter.Name = "Verbindungsparameter"
        Me.Verbindungsparameter.Padding = New System.Windows.Forms.Padding(8, 4, 8, 4)
        Me.Verbindungsparameter.Size = New System.Drawing.Size(332, 141)
        Me.Verbindungsparameter.TabIndex = 0
        Me.Verbindungsparameter.TabStop = False
        Me.Verbindungsparameter.Text = "Verbindungsparameter"
        '
        'panelKennwort
        '
        Me.panelKennwort.Controls.Add(Me.teKennwort)
        Me.panelKennwort.Controls.Add(Me.lblKennwort)
        Me.panelKennwort.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelKennwort.Location = New System.Drawing.Point(8, 113)
        Me.panelKennwort.Name = "panelKennwort"
        Me.panelKennwort.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.panelKennwort.Size = New System.Drawing.Size(316, 24)
        Me.panelKennwort.TabIndex = 4
        '
        'teKennwort
        '
        Me.teKennwort.Dock = System.Windows.Forms.DockStyle.Fill
        Me.teKennwort.Enabled = False
        Me.teKennwort.Location = New System.Drawing.Point(108, 0)
        Me.teKennwort.Name = "teKennwort"
        Me.teKennwort.Size = New System.Drawing.Size(208, 20)
        Me.teKennwort.TabIndex = 1
        '
        'lblKennwort
        '
        Me.lblKennwort.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblKennwort.Location = New System.Drawing.Point(0, 0)
        Me.lblKennwort.Name = "lblKennwort"
        Me.lblKennwort.Size = New System.Drawing.Size(108, 20)
        Me.lblKennwort.TabIndex = 0
        Me.lblKennwort.Text = "Kennwort:"
        Me.lblKennwort.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'panelBenutzer
        '
        Me.panelBenutzer.Controls.Add(Me.teBenutzer)
        Me.panelBenutzer.Controls.Add(Me.lblBenutzer)
        Me.panelBenutzer.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelBenutzer.Location = New System.Drawing.Point(8, 89)
        Me.panelBenutzer.Name = "panelBenutzer"
        Me.panelBenutzer.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.panelBenutzer.Size = New System.Drawing.Size(316, 24)
        Me.panelBenutzer.TabIndex = 3
        '
        'teBenutzer
        '
        Me.teBenutzer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.teBenutzer.Enabled = False
        Me.teBenutzer.Location = New System.Drawing.Point(108, 0)
        Me.teBenutzer.Name = "teBenutzer"
        Me.teBenutzer.Size = New System.Drawing.Size(208, 20)
        Me.teBenutzer.TabIndex = 1
        '
        'lblBenutzer
        '
        Me.lblBenutzer.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblBenutzer.Location = New System.Drawing.Point(0, 0)
        Me.lblBenutzer.Name = "lblBenutzer"
        Me.lblBenutzer.Size = New System.Drawing.Size(108, 20)
        Me.lblBenutzer.TabIndex = 0
        Me.lblBenutzer.Text = "Benutzer:"
        Me.lblBenutzer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'panelUseAuthentication
        '
        Me.panelUseAuthentication.Controls.Add(Me.ceUseAuthentication)
        Me.panelUseAuthentication.Controls.Add(Me.lblUseAuthentication)
        Me.panelUseAuthentication.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelUseAuthentication.Location = New System.Drawing.Point(8, 65)
        Me.panelUseAuthentication.Name = "panelUseAuthentication"
        Me.panelUseAuthentication.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.panelUseAuthentication.Size = New System.Drawing.Size(316, 24)
        Me.panelUseAuthentication.TabIndex = 2
        '
        'ceUseAuthentication
        '
        Me.ceUseAuthentication.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ceUseAuthentication.Enabled = False
        Me.ceUseAuthentication.Location = New System.Drawing.Point(108, 0)
        Me.ceUseAuthentication.Name = "ceUseAuthentication"
        Me.ceUseAuthentication.Size = New System.Drawing.Size(208, 20)
        Me.ceUseAuthentication.TabIndex = 0
        Me.ceUseAuthentication.Text = "verwenden"
        Me.ceUseAuthentication.UseVisualStyleBackColor = True
        '
        'lblUseAuthentication
        '
        Me.lblUseAuthentication.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblUseAuthentication.Location = New System.Drawing.Point(0, 0)
        Me.lblUseAuthentication.Name = "lblUseAuthentication"
        Me.lblUseAuthentication.Size = New System.Drawing.Size(108, 20)
        Me.lblUseAuthentication.TabIndex = 1
        Me.lblUseAuthentication.Text = "Benutzeranmeldung"
        Me.lblUseAuthentication.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'panelDatenbank
        '
        Me.panelDatenbank.Controls.Add(Me.teDatenbank)
        Me.panelDatenbank.Controls.Add(Me.lblDatenbank)
        Me.panelDatenbank.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelDatenbank.Location = New System.Drawing.Point(8, 41)
        Me.panelDatenbank.Name = "panelDatenbank"
        Me.panelDatenbank.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.panelDatenbank.Size = New System.Drawing.Size(316, 24)
        Me.panelDatenbank.TabIndex = 1
        '
        'teDatenbank
        '
        Me.teDatenbank.Dock = System.Windows.Forms.DockStyle.Fill
        Me.teDatenbank.Enabled = False
        Me.teDatenbank.Location = New System.Drawing.Point(108, 0)
        Me.teDatenbank.Name = "teDatenbank"
        Me.teDatenbank.Size = New System.Drawing.Size(208, 20)
        Me.teDatenbank.TabIndex = 1
        '
        'lblDatenbank
        '
        Me.lblDatenbank.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblDatenbank.Location = New System.Drawing.Point(0, 0)
        Me.lblDatenbank.Name = "lblDatenbank"
        Me.lblDatenbank.Size = New System.Drawing.Size(108, 20)
        Me.lblDatenbank.TabIndex = 0
        Me.lblDatenbank.Text = "Datenbank:"
        Me.lblDatenbank.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'panelServer
        '
        Me.panelServer.Controls.Add(Me.teServer)
        Me.panelServer.Controls.Add(Me.lblServer)
        Me.panelServer.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelServer.Location = New System.Drawing.Point(8, 17)
        Me.panelServer.Name = "panelServer"
        Me.panelServer.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.panelServer.Size = New System.Drawing.Size(316, 24)
        Me.panelServer.TabIndex = 0
        '
        'teServer
        '
        Me.teServer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.teServer.Enabled = False
        Me.teServer.Location = New System.Drawing.Point(108, 0)
        Me.teServer.Name = "teServer"
        Me.teServer.Size = New System.Drawing.Size(208, 20)
        Me.teServer.TabIndex = 1
        '
        'lblServer
        '
        Me.lblServer.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblServer.Location = New System.Drawing.Point(0, 0)
        Me.lblServer.Name = "lblServer"
        Me.lblServer.Size = New System.Drawing.Size(108, 20)
        Me.lblServer.TabIndex = 0
        Me.lblServer.Text = "Server:"
        Me.lblServer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'groupDatenbank
        '
        Me.groupDatenbank.Controls.Add(Me.rbMsSql)
        Me.groupDatenbank.Controls.Add(Me.Panel1)
        Me.groupDatenbank.Controls.Add(Me.rbMsAccess)
        Me.groupDatenbank.Dock = System.Windows.Forms.DockStyle.Fill
        Me.groupDatenbank.Location = New System.Drawing.Point(8, 8)
        Me.groupDatenbank.Name = "groupDatenbank"
        Me.groupDatenbank.Padding = New System.Windows.Forms.Padding(8, 4, 8, 8)
        Me.groupDatenbank.Size = New System.Drawing.Size(332, 69)
        Me.groupDatenbank.TabIndex = 2
        Me.groupDatenbank.TabStop = False
        Me.groupDatenbank.Text = "Datenbank"
        '
        'rbMsSql
        '
        Me.rbMsSql.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rbMsSql.Location = New System.Drawing.Point(8, 41)
        Me.rbMsSql.Name = "rbMsSql"
        Me.rbMsSql.Size = New System.Drawing.Size(316, 20)
        Me.rbMsSql.TabIndex = 0
        Me.rbMsSql.TabStop = True
        Me.rbMsSql.Text = "Microsoft SQL Server"
        Me.rbMsSql.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(8, 37)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(316, 4)
        Me.Panel1.TabIndex = 2
        '
        'rbMsAccess
        '
        Me.rbMsAccess.Dock = System.Windows.Forms.DockStyle.Top
        Me.rbMsAccess.Location = New System.Drawing.Point(8, 17)
        Me.rbMsAccess.Name = "rbMsAccess"
        Me.rbMsAccess.Size = New System.Drawing.Size(316, 20)
        Me.rbMsAccess.TabIndex = 1
        Me.rbMsAccess.TabStop = True
        Me.rbMsAccess.Text = "Microsoft Access"
        Me.rbMsAccess.UseVisualStyleBackColor = True
        '
        'frmDatenbank
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(348, 290)
        Me.Controls.Add(Me.groupDatenbank)
        Me.Controls.Add(Me.panelAbtand)
        Me.Controls.Add(Me.Verbindungsparameter)
        Me.Controls.Add(Me.panelButtons)
        Me.KeyPreview = True
        Me.Name = "frmDatenbank"
        Me.Padding = New System.Windows.Forms.Padding(8)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Datenbankverbindung herstellen"
        Me.panelButtons.ResumeLayout(False)
        Me.Verbindungsparameter.ResumeLayout(False)
        Me.panelKennwort.ResumeLayout(False)
        Me.panelKennwort.PerformLayout()
        Me.panelBenutzer.ResumeLayout(False)
        Me.panelBenutzer.PerformLayout()
        Me.panelUseAuthentication.ResumeLayout(False)
        Me.panelDatenbank.ResumeLayout(False)
        Me.panelDatenbank.PerformLayout()
        Me.panelServer.ResumeLayout(False)
        Me.panelServer.PerformLayout()
        Me.groupDatenbank.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panelButtons As System.Windows.Forms.Panel
    Friend WithEvents btnVerbinden As System.Windows.Forms.Button
    Friend WithEvents panelButtonsAbstand As System.Windows.Forms.Panel
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents panelAbtand As System.Windows.Forms.Panel
    Friend WithEvents Verbindungsparameter As System.Windows.Forms.GroupBox
    Friend WithEvents groupDatenbank As System.Windows.Forms.GroupBox
    Friend WithEvents rbMsSql As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rbMsAccess As System.Windows.Forms.RadioButton
    Friend WithEvents panelUseAuthentication As System.Windows.Forms.Panel
    Friend WithEvents panelDatenbank As System.Windows.Forms.Panel
    Friend WithEvents teDatenbank As System.Windows.Forms.TextBox
    Friend WithEvents lblDatenbank As System.Windows.Forms.Label
    Friend WithEvents panelServer As System.Windows.Forms.Panel
    Friend WithEvents teServer As System.Windows.Forms.TextBox
    Friend WithEvents lblServer As System.Windows.Forms.Label
    Friend WithEvents panelKennwort As System.Windows.Forms.Panel
    Friend WithEvents teKennwort As System.Windows.Forms.TextBox
    Friend WithEvents lblKennwort As System.Windows.Forms.Label
    Friend WithEvents panelBenutzer As System.Windows.Forms.Panel
    Friend WithEvents teBenutzer As System.Windows.Forms.TextBox
    Friend WithEvents lblBenutzer As System.Windows.Forms.Label
    Friend WithEvents ceUseAuthentication As System.Windows.Forms.CheckBox
    Friend WithEvents lblUseAuthentication As System.Windows.Forms.Label
End Class
