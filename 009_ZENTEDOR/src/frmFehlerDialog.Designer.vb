<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFehlerDialog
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
    'Das Bearbeiten ist mit dem Windows Form-Designer  möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFehlerDialog))
        Me.groupKundendaten = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.teBenutzer = New System.Windows.Forms.TextBox()
        Me.teFirma = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblBenutzer = New System.Windows.Forms.Label()
        Me.lblFirma = New System.Windows.Forms.Label()
        Me.groupKommentar = New System.Windows.Forms.GroupBox()
        Me.teKommentar = New System.Windows.Forms.TextBox()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.btnDetails = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.groupProgrammdaten = New System.Windows.Forms.GroupBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.teFunktion = New System.Windows.Forms.TextBox()
        Me.teFormular = New System.Windows.Forms.TextBox()
        Me.teProgramm = New System.Windows.Forms.TextBox()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.panelDetails = New System.Windows.Forms.Panel()
        Me.groupFehler = New System.Windows.Forms.GroupBox()
        Me.teFehler = New System.Windows.Forms.TextBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.groupDatumUndUhrzeit = New System.Windows.Forms.GroupBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.teUhrzeit = New System.Windows.Forms.TextBox()
        Me.teDatum = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lblUhrzeit = New System.Windows.Forms.Label()
        Me.lblDatum = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.groupKundendaten.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.groupKommentar.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.groupProgrammdaten.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.panelDetails.SuspendLayout()
        Me.groupFehler.SuspendLayout()
        Me.groupDatumUndUhrzeit.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'groupKundendaten
        '
        Me.groupKundendaten.Controls.Add(Me.Panel2)
        Me.groupKundendaten.Controls.Add(Me.Panel1)
        Me.groupKundendaten.Dock = System.Windows.Forms.DockStyle.Top
        Me.groupKundendaten.Location = New System.Drawing.Point(0, 0)
        Me.groupKundendaten.Name = "groupKundendaten"
        Me.groupKundendaten.Padding = New System.Windows.Forms.Padding(8)
        Me.groupKundendaten.Size = New System.Drawing.Size(552, 77)
        Me.groupKundendaten.TabIndex = 0
        Me.groupKundendaten.TabStop = False
        Me.groupKundendaten.Text = "Kundendaten"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.teBenutzer)
        Me.Panel2.Controls.Add(Me.teFirma)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(76, 21)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(468, 48)
        Me.Panel2.TabIndex = 1
        '
        'teBenutzer
        '
        Me.teBenutzer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.teBenutzer.Location = New System.Drawing.Point(0, 28)
        Me.teBenutzer.Name = "teBenutzer"
        Me.teBenutzer.Size = New System.Drawing.Size(468, 20)
        Me.teBenutzer.TabIndex = 1
        '
        'teFirma
        '
        Me.teFirma.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.teFirma.Location = New System.Drawing.Point(0, 0)
        Me.teFirma.Name = "teFirma"
        Me.teFirma.Size = New System.Drawing.Size(468, 20)
        Me.teFirma.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblBenutzer)
        Me.Panel1.Controls.Add(Me.lblFirma)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(8, 21)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(68, 48)
        Me.Panel1.TabIndex = 0
        '
        'lblBenutzer
        '
        Me.lblBenutzer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBenutzer.Location = New System.Drawing.Point(0, 28)
        Me.lblBenutzer.Name = "lblBenutzer"
        Me.lblBenutzer.Size = New System.Drawing.Size(60, 20)
        Me.lblBenutzer.TabIndex = 1
        Me.lblBenutzer.Text = "Benutzer:"
        Me.lblBenutzer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFirma
        '
        Me.lblFirma.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFirma.Location = New System.Drawing.Point(0, 0)
        Me.lblFirma.Name = "lblFirma"
        Me.lblFirma.Size = New System.Drawing.Size(60, 20)
        Me.lblFirma.TabIndex = 0
        Me.lblFirma.Text = "Firma:"
        Me.lblFirma.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'groupKommentar
        '
        Me.groupKommentar.Controls.Add(Me.teKommentar)
        Me.groupKommentar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.groupKommentar.Location = New System.Drawing.Point(8, 443)
        Me.groupKommentar.Name = "groupKommentar"
        Me.groupKommentar.Padding = New System.Windows.Forms.Padding(8)
        Me.groupKommentar.Size = New System.Drawing.Size(552, 144)
        Me.groupKommentar.TabIndex = 5
        Me.groupKommentar.TabStop = False
        Me.groupKommentar.Text = "Kommentar"
        '
        'teKommentar
        '
        Me.teKommentar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.teKommentar.Location = New System.Drawing.Point(8, 21)
        Me.teKommentar.Multiline = True
        Me.teKommentar.Name = "teKommentar"
        Me.teKommentar.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.teKommentar.Size = New System.Drawing.Size(536, 115)
        Me.teKommentar.TabIndex = 0
        '
        'Panel7
        '
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel7.Location = New System.Drawing.Point(0, 77)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(552, 8)
        Me.Panel7.TabIndex = 6
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Image = CType(resources.GetObject("btnOK.Image"), System.Drawing.Image)
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.Location = New System.Drawing.Point(120, 8)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(104, 48)
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "  Versenden"
        Me.btnOK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.Panel9)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel8.Location = New System.Drawing.Point(8, 587)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(552, 56)
        Me.Panel8.TabIndex = 8
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.btnDetails)
        Me.Panel9.Controls.Add(Me.btnCancel)
        Me.Panel9.Controls.Add(Me.btnOK)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel9.Location = New System.Drawing.Point(216, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(336, 56)
        Me.Panel9.TabIndex = 8
        '
        'btnDetails
        '
        Me.btnDetails.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnDetails.Image = CType(resources.GetObject("btnDetails.Image"), System.Drawing.Image)
        Me.btnDetails.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDetails.Location = New System.Drawing.Point(8, 8)
        Me.btnDetails.Name = "btnDetails"
        Me.btnDetails.Size = New System.Drawing.Size(104, 48)
        Me.btnDetails.TabIndex = 9
        Me.btnDetails.Text = "     Details       anzeigen"
        Me.btnDetails.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDetails.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(232, 8)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(104, 48)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "  Abbrechen"
        Me.btnCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'groupProgrammdaten
        '
        Me.groupProgrammdaten.Controls.Add(Me.Panel10)
        Me.groupProgrammdaten.Controls.Add(Me.Panel11)
        Me.groupProgrammdaten.Dock = System.Windows.Forms.DockStyle.Top
        Me.groupProgrammdaten.Location = New System.Drawing.Point(0, 85)
        Me.groupProgrammdaten.Name = "groupProgrammdaten"
        Me.groupProgrammdaten.Padding = New System.Windows.Forms.Padding(8)
        Me.groupProgrammdaten.Size = New System.Drawing.Size(552, 105)
        Me.groupProgrammdaten.TabIndex = 9
        Me.groupProgrammdaten.TabStop = False
        Me.groupProgrammdaten.Text = "Programmdaten"
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.teFunktion)
        Me.Panel10.Controls.Add(Me.teFormular)
        Me.Panel10.Controls.Add(Me.teProgramm)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel10.Location = New System.Drawing.Point(76, 21)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(468, 76)
        Me.Panel10.TabIndex = 1
        '
        'teFunktion
        '
        Me.teFunktion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.teFunktion.Location = New System.Drawing.Point(0, 56)
        Me.teFunktion.Name = "teFunktion"
        Me.teFunktion.Size = New System.Drawing.Size(468, 20)
        Me.teFunktion.TabIndex = 4
        '
        'teFormular
        '
        Me.teFormular.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.teFormular.Location = New System.Drawing.Point(0, 28)
        Me.teFormular.Name = "teFormular"
        Me.teFormular.Size = New System.Drawing.Size(468, 20)
        Me.teFormular.TabIndex = 3
        '
        'teProgramm
        '
        Me.teProgramm.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.teProgramm.Location = New System.Drawing.Point(0, 0)
        Me.teProgramm.Name = "teProgramm"
        Me.teProgramm.Size = New System.Drawing.Size(468, 20)
        Me.teProgramm.TabIndex = 2
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.Label2)
        Me.Panel11.Controls.Add(Me.Label3)
        Me.Panel11.Controls.Add(Me.Label4)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel11.Location = New System.Drawing.Point(8, 21)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(68, 76)
        Me.Panel11.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Location = New System.Drawing.Point(0, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 20)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Funktion:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Location = New System.Drawing.Point(0, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 20)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Formular:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 20)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Programm:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'panelDetails
        '
        Me.panelDetails.Controls.Add(Me.groupFehler)
        Me.panelDetails.Controls.Add(Me.Panel6)
        Me.panelDetails.Controls.Add(Me.groupDatumUndUhrzeit)
        Me.panelDetails.Controls.Add(Me.Panel3)
        Me.panelDetails.Controls.Add(Me.groupProgrammdaten)
        Me.panelDetails.Controls.Add(Me.Panel7)
        Me.panelDetails.Controls.Add(Me.groupKundendaten)
        Me.panelDetails.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelDetails.Location = New System.Drawing.Point(8, 8)
        Me.panelDetails.Name = "panelDetails"
        Me.panelDetails.Padding = New System.Windows.Forms.Padding(0, 0, 0, 8)
        Me.panelDetails.Size = New System.Drawing.Size(552, 435)
        Me.panelDetails.TabIndex = 11
        '
        'groupFehler
        '
        Me.groupFehler.Controls.Add(Me.teFehler)
        Me.groupFehler.Dock = System.Windows.Forms.DockStyle.Fill
        Me.groupFehler.Location = New System.Drawing.Point(0, 283)
        Me.groupFehler.Name = "groupFehler"
        Me.groupFehler.Padding = New System.Windows.Forms.Padding(8)
        Me.groupFehler.Size = New System.Drawing.Size(552, 144)
        Me.groupFehler.TabIndex = 13
        Me.groupFehler.TabStop = False
        Me.groupFehler.Text = "Fehlermeldung"
        '
        'teFehler
        '
        Me.teFehler.Dock = System.Windows.Forms.DockStyle.Fill
        Me.teFehler.Location = New System.Drawing.Point(8, 21)
        Me.teFehler.Multiline = True
        Me.teFehler.Name = "teFehler"
        Me.teFehler.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.teFehler.Size = New System.Drawing.Size(536, 115)
        Me.teFehler.TabIndex = 0
        '
        'Panel6
        '
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 275)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(552, 8)
        Me.Panel6.TabIndex = 12
        '
        'groupDatumUndUhrzeit
        '
        Me.groupDatumUndUhrzeit.Controls.Add(Me.Panel5)
        Me.groupDatumUndUhrzeit.Controls.Add(Me.Panel4)
        Me.groupDatumUndUhrzeit.Dock = System.Windows.Forms.DockStyle.Top
        Me.groupDatumUndUhrzeit.Location = New System.Drawing.Point(0, 198)
        Me.groupDatumUndUhrzeit.Name = "groupDatumUndUhrzeit"
        Me.groupDatumUndUhrzeit.Padding = New System.Windows.Forms.Padding(8)
        Me.groupDatumUndUhrzeit.Size = New System.Drawing.Size(552, 77)
        Me.groupDatumUndUhrzeit.TabIndex = 11
        Me.groupDatumUndUhrzeit.TabStop = False
        Me.groupDatumUndUhrzeit.Text = "Datum und Uhrzeit"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.teUhrzeit)
        Me.Panel5.Controls.Add(Me.teDatum)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(76, 21)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(468, 48)
        Me.Panel5.TabIndex = 4
        '
        'teUhrzeit
        '
        Me.teUhrzeit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.teUhrzeit.Location = New System.Drawing.Point(0, 28)
        Me.teUhrzeit.Name = "teUhrzeit"
        Me.teUhrzeit.Size = New System.Drawing.Size(468, 20)
        Me.teUhrzeit.TabIndex = 1
        '
        'teDatum
        '
        Me.teDatum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.teDatum.Location = New System.Drawing.Point(0, 0)
        Me.teDatum.Name = "teDatum"
        Me.teDatum.Size = New System.Drawing.Size(468, 20)
        Me.teDatum.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.lblUhrzeit)
        Me.Panel4.Controls.Add(Me.lblDatum)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel4.Location = New System.Drawing.Point(8, 21)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(68, 48)
        Me.Panel4.TabIndex = 1
        '
        'lblUhrzeit
        '
        Me.lblUhrzeit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUhrzeit.Location = New System.Drawing.Point(0, 28)
        Me.lblUhrzeit.Name = "lblUhrzeit"
        Me.lblUhrzeit.Size = New System.Drawing.Size(60, 20)
        Me.lblUhrzeit.TabIndex = 1
        Me.lblUhrzeit.Text = "Uhrzeit:"
        Me.lblUhrzeit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDatum
        '
        Me.lblDatum.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDatum.Location = New System.Drawing.Point(0, 0)
        Me.lblDatum.Name = "lblDatum"
        Me.lblDatum.Size = New System.Drawing.Size(60, 20)
        Me.lblDatum.TabIndex = 0
        Me.lblDatum.Text = "Datum:"
        Me.lblDatum.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel3
        '
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 190)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(552, 8)
        Me.Panel3.TabIndex = 10
        '
        'frmFehlerDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(568, 651)
        Me.Controls.Add(Me.groupKommentar)
        Me.Controls.Add(Me.panelDetails)
        Me.Controls.Add(Me.Panel8)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmFehlerDialog"
        Me.Padding = New System.Windows.Forms.Padding(8)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fehlerbericht senden"
        Me.groupKundendaten.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.groupKommentar.ResumeLayout(False)
        Me.groupKommentar.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.groupProgrammdaten.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.panelDetails.ResumeLayout(False)
        Me.groupFehler.ResumeLayout(False)
        Me.groupFehler.PerformLayout()
        Me.groupDatumUndUhrzeit.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents groupKundendaten As System.Windows.Forms.GroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblFirma As System.Windows.Forms.Label
    Friend WithEvents teBenutzer As System.Windows.Forms.TextBox
    Friend WithEvents teFirma As System.Windows.Forms.TextBox
    Friend WithEvents lblBenutzer As System.Windows.Forms.Label
    Friend WithEvents groupKommentar As System.Windows.Forms.GroupBox
    Friend WithEvents teKommentar As System.Windows.Forms.TextBox
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents groupProgrammdaten As System.Windows.Forms.GroupBox
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents teFunktion As System.Windows.Forms.TextBox
    Friend WithEvents teFormular As System.Windows.Forms.TextBox
    Friend WithEvents teProgramm As System.Windows.Forms.TextBox
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnDetails As System.Windows.Forms.Button
    Friend WithEvents panelDetails As System.Windows.Forms.Panel
    Friend WithEvents groupFehler As System.Windows.Forms.GroupBox
    Friend WithEvents teFehler As System.Windows.Forms.TextBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents groupDatumUndUhrzeit As System.Windows.Forms.GroupBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents teUhrzeit As System.Windows.Forms.TextBox
    Friend WithEvents teDatum As System.Windows.Forms.TextBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lblUhrzeit As System.Windows.Forms.Label
    Friend WithEvents lblDatum As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
End Class
