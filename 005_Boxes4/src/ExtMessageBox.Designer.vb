Partial Class ExtMessageBox
    Inherits System.Windows.Forms.Form

    'Die Form überschreibt den Löschvorgang der Basisklasse, um die Komponentenliste zu bereinigen.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows-Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows-Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ExtMessageBox))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Picture = New System.Windows.Forms.PictureBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnLeft = New DevExpress.XtraEditors.SimpleButton()
        Me.btnMiddle = New DevExpress.XtraEditors.SimpleButton()
        Me.btnRight = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel = New DevExpress.XtraEditors.GroupControl()
        Me.Message = New System.Windows.Forms.Label()
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.IconCollection = New DevExpress.Utils.ImageCollection(Me.components)
        Me.ButtonCollection = New DevExpress.Utils.ImageCollection(Me.components)
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel.SuspendLayout()
        CType(Me.IconCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonCollection, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(5, 184)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(422, 64)
        Me.Panel1.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Picture)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(72, 64)
        Me.Panel3.TabIndex = 0
        '
        'Picture
        '
        Me.Picture.Location = New System.Drawing.Point(16, 8)
        Me.Picture.Name = "Picture"
        Me.Picture.Size = New System.Drawing.Size(48, 48)
        Me.Picture.TabIndex = 0
        Me.Picture.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnLeft)
        Me.Panel2.Controls.Add(Me.btnMiddle)
        Me.Panel2.Controls.Add(Me.btnRight)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel2.Location = New System.Drawing.Point(78, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(344, 64)
        Me.Panel2.TabIndex = 1
        '
        'btnLeft
        '
        Me.btnLeft.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnLeft.Location = New System.Drawing.Point(8, 8)
        Me.btnLeft.Name = "btnLeft"
        Me.btnLeft.Size = New System.Drawing.Size(104, 48)
        Me.btnLeft.TabIndex = 0
        Me.btnLeft.Text = "btnLeft"
        '
        'btnMiddle
        '
        Me.btnMiddle.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnMiddle.Location = New System.Drawing.Point(120, 8)
        Me.btnMiddle.Name = "btnMiddle"
        Me.btnMiddle.Size = New System.Drawing.Size(104, 48)
        Me.btnMiddle.TabIndex = 1
        Me.btnMiddle.Text = "btnMiddle"
        '
        'btnRight
        '
        Me.btnRight.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnRight.Location = New System.Drawing.Point(232, 8)
        Me.btnRight.Name = "btnRight"
        Me.btnRight.Size = New System.Drawing.Size(104, 48)
        Me.btnRight.TabIndex = 2
        Me.btnRight.Text = "btnRight"
        '
        'Panel
        '
        Me.Panel.Controls.Add(Me.Message)
        Me.Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel.Location = New System.Drawing.Point(5, 5)
        Me.Panel.Name = "Panel"
        Me.Panel.Padding = New System.Windows.Forms.Padding(5)
        Me.Panel.Size = New System.Drawing.Size(422, 179)
        Me.Panel.TabIndex = 0
        Me.Panel.Text = "Panel"
        '
        'Message
        '
        Me.Message.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Message.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Message.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Message.Location = New System.Drawing.Point(7, 26)
        Me.Message.Name = "Message"
        Me.Message.Size = New System.Drawing.Size(408, 146)
        Me.Message.TabIndex = 0
        Me.Message.Text = "Message"
        Me.Message.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DefaultLookAndFeel1
        '
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "Money Twins"
        '
        'IconCollection
        '
        Me.IconCollection.ImageSize = New System.Drawing.Size(48, 48)
        Me.IconCollection.ImageStream = CType(resources.GetObject("IconCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'ButtonCollection
        '
        Me.ButtonCollection.ImageSize = New System.Drawing.Size(24, 24)
        Me.ButtonCollection.ImageStream = CType(resources.GetObject("ButtonCollection.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        '
        'ExtMessageBox
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(432, 253)
        Me.Controls.Add(Me.Panel)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ExtMessageBox"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.Text = "ExtMessageBox"
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel.ResumeLayout(False)
        CType(Me.IconCollection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonCollection, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel As DevExpress.XtraEditors.GroupControl
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnLeft As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRight As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Message As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Picture As System.Windows.Forms.PictureBox
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents IconCollection As DevExpress.Utils.ImageCollection
    Friend WithEvents ButtonCollection As DevExpress.Utils.ImageCollection
    Friend WithEvents btnMiddle As DevExpress.XtraEditors.SimpleButton

End Class
