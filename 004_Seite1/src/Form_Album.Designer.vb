<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Album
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Album))
        Me.pic_Album_1 = New System.Windows.Forms.PictureBox()
        Me.cms_Album = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cms_Insert = New NorvoZo.Drawing.MenuItem()
        Me.cms_Delete = New System.Windows.Forms.ToolStripMenuItem()
        Me.cms_Print = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.t_Bildtitel_8 = New System.Windows.Forms.TextBox()
        Me.t_Bildtitel_6 = New System.Windows.Forms.TextBox()
        Me.t_Bildtitel_4 = New System.Windows.Forms.TextBox()
        Me.t_Bildtitel_3 = New System.Windows.Forms.TextBox()
        Me.t_Bildtitel_7 = New System.Windows.Forms.TextBox()
        Me.t_Bildtitel_5 = New System.Windows.Forms.TextBox()
        Me.t_Bildtitel_2 = New System.Windows.Forms.TextBox()
        Me.t_Bildtitel_1 = New System.Windows.Forms.TextBox()
        Me.pic_Album_8 = New System.Windows.Forms.PictureBox()
        Me.pic_Album_4 = New System.Windows.Forms.PictureBox()
        Me.pic_Album_6 = New System.Windows.Forms.PictureBox()
        Me.pic_Album_2 = New System.Windows.Forms.PictureBox()
        Me.pic_Album_7 = New System.Windows.Forms.PictureBox()
        Me.pic_Album_5 = New System.Windows.Forms.PictureBox()
        Me.pic_Album_3 = New System.Windows.Forms.PictureBox()
        Me.t_ObjRef = New System.Windows.Forms.TextBox()
        Me.t_ObjTyp = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.OpenFileDialogAlbum = New System.Windows.Forms.OpenFileDialog()
        Me.lbl_Hilfe = New System.Windows.Forms.Label()
        Me.btn_OK_Album = New System.Windows.Forms.Button()
        CType(Me.pic_Album_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cms_Album.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.pic_Album_8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Album_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Album_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Album_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Album_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Album_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Album_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pic_Album_1
        '
        Me.pic_Album_1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pic_Album_1.BackgroundImage = CType(resources.GetObject("pic_Album_1.BackgroundImage"), System.Drawing.Image)
        Me.pic_Album_1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pic_Album_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_Album_1.ContextMenuStrip = Me.cms_Album
        Me.pic_Album_1.InitialImage = Nothing
        Me.pic_Album_1.Location = New System.Drawing.Point(4, 4)
        Me.pic_Album_1.Margin = New System.Windows.Forms.Padding(4)
        Me.pic_Album_1.Name = "pic_Album_1"
        Me.pic_Album_1.Size = New System.Drawing.Size(320, 240)
        Me.pic_Album_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Album_1.TabIndex = 0
        Me.pic_Album_1.TabStop = False
        '
        'cms_Album
        '
        Me.cms_Album.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cms_Insert, Me.cms_Delete, Me.cms_Print})
        Me.cms_Album.Name = "cms_Album"
        Me.cms_Album.Size = New System.Drawing.Size(138, 70)
        '
        'cms_Insert
        '
        Me.cms_Insert.Name = "cms_Insert"
        Me.cms_Insert.Size = New System.Drawing.Size(137, 22)
        Me.cms_Insert.Text = "Einfügen"
        '
        'cms_Delete
        '
        Me.cms_Delete.Name = "cms_Delete"
        Me.cms_Delete.Size = New System.Drawing.Size(137, 22)
        Me.cms_Delete.Text = "Löschen"
        '
        'cms_Print
        '
        Me.cms_Print.Name = "cms_Print"
        Me.cms_Print.Size = New System.Drawing.Size(137, 22)
        Me.cms_Print.Text = "Ausdrucken"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.t_Bildtitel_8)
        Me.Panel1.Controls.Add(Me.t_Bildtitel_6)
        Me.Panel1.Controls.Add(Me.t_Bildtitel_4)
        Me.Panel1.Controls.Add(Me.t_Bildtitel_3)
        Me.Panel1.Controls.Add(Me.t_Bildtitel_7)
        Me.Panel1.Controls.Add(Me.t_Bildtitel_5)
        Me.Panel1.Controls.Add(Me.t_Bildtitel_2)
        Me.Panel1.Controls.Add(Me.t_Bildtitel_1)
        Me.Panel1.Controls.Add(Me.pic_Album_8)
        Me.Panel1.Controls.Add(Me.pic_Album_4)
        Me.Panel1.Controls.Add(Me.pic_Album_6)
        Me.Panel1.Controls.Add(Me.pic_Album_2)
        Me.Panel1.Controls.Add(Me.pic_Album_7)
        Me.Panel1.Controls.Add(Me.pic_Album_5)
        Me.Panel1.Controls.Add(Me.pic_Album_3)
        Me.Panel1.Controls.Add(Me.pic_Album_1)
        Me.Panel1.Location = New System.Drawing.Point(16, 17)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1316, 591)
        Me.Panel1.TabIndex = 1
        '
        't_Bildtitel_8
        '
        Me.t_Bildtitel_8.BackColor = System.Drawing.Color.AliceBlue
        Me.t_Bildtitel_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_Bildtitel_8.Location = New System.Drawing.Point(988, 552)
        Me.t_Bildtitel_8.MaxLength = 100
        Me.t_Bildtitel_8.Name = "t_Bildtitel_8"
        Me.t_Bildtitel_8.ShortcutsEnabled = False
        Me.t_Bildtitel_8.Size = New System.Drawing.Size(320, 26)
        Me.t_Bildtitel_8.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.t_Bildtitel_8, "Speichern mit <ENTER>")
        Me.t_Bildtitel_8.WordWrap = False
        '
        't_Bildtitel_6
        '
        Me.t_Bildtitel_6.BackColor = System.Drawing.Color.AliceBlue
        Me.t_Bildtitel_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_Bildtitel_6.Location = New System.Drawing.Point(660, 552)
        Me.t_Bildtitel_6.MaxLength = 100
        Me.t_Bildtitel_6.Name = "t_Bildtitel_6"
        Me.t_Bildtitel_6.ShortcutsEnabled = False
        Me.t_Bildtitel_6.Size = New System.Drawing.Size(320, 26)
        Me.t_Bildtitel_6.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.t_Bildtitel_6, "Speichern mit <ENTER>")
        Me.t_Bildtitel_6.WordWrap = False
        '
        't_Bildtitel_4
        '
        Me.t_Bildtitel_4.BackColor = System.Drawing.Color.AliceBlue
        Me.t_Bildtitel_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_Bildtitel_4.Location = New System.Drawing.Point(332, 552)
        Me.t_Bildtitel_4.MaxLength = 100
        Me.t_Bildtitel_4.Name = "t_Bildtitel_4"
        Me.t_Bildtitel_4.ShortcutsEnabled = False
        Me.t_Bildtitel_4.Size = New System.Drawing.Size(320, 26)
        Me.t_Bildtitel_4.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.t_Bildtitel_4, "Speichern mit <ENTER>")
        Me.t_Bildtitel_4.WordWrap = False
        '
        't_Bildtitel_3
        '
        Me.t_Bildtitel_3.BackColor = System.Drawing.Color.AliceBlue
        Me.t_Bildtitel_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_Bildtitel_3.Location = New System.Drawing.Point(4, 552)
        Me.t_Bildtitel_3.MaxLength = 100
        Me.t_Bildtitel_3.Name = "t_Bildtitel_3"
        Me.t_Bildtitel_3.ShortcutsEnabled = False
        Me.t_Bildtitel_3.Size = New System.Drawing.Size(320, 26)
        Me.t_Bildtitel_3.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.t_Bildtitel_3, "Speichern mit <ENTER>")
        Me.t_Bildtitel_3.WordWrap = False
        '
        't_Bildtitel_7
        '
        Me.t_Bildtitel_7.BackColor = System.Drawing.Color.AliceBlue
        Me.t_Bildtitel_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_Bildtitel_7.Location = New System.Drawing.Point(988, 251)
        Me.t_Bildtitel_7.MaxLength = 100
        Me.t_Bildtitel_7.Name = "t_Bildtitel_7"
        Me.t_Bildtitel_7.ShortcutsEnabled = False
        Me.t_Bildtitel_7.Size = New System.Drawing.Size(320, 26)
        Me.t_Bildtitel_7.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.t_Bildtitel_7, "Speichern mit <ENTER>")
        Me.t_Bildtitel_7.WordWrap = False
        '
        't_Bildtitel_5
        '
        Me.t_Bildtitel_5.BackColor = System.Drawing.Color.AliceBlue
        Me.t_Bildtitel_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_Bildtitel_5.Location = New System.Drawing.Point(660, 251)
        Me.t_Bildtitel_5.MaxLength = 100
        Me.t_Bildtitel_5.Name = "t_Bildtitel_5"
        Me.t_Bildtitel_5.ShortcutsEnabled = False
        Me.t_Bildtitel_5.Size = New System.Drawing.Size(320, 26)
        Me.t_Bildtitel_5.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.t_Bildtitel_5, "Speichern mit <ENTER>")
        Me.t_Bildtitel_5.WordWrap = False
        '
        't_Bildtitel_2
        '
        Me.t_Bildtitel_2.BackColor = System.Drawing.Color.AliceBlue
        Me.t_Bildtitel_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_Bildtitel_2.Location = New System.Drawing.Point(332, 251)
        Me.t_Bildtitel_2.MaxLength = 100
        Me.t_Bildtitel_2.Name = "t_Bildtitel_2"
        Me.t_Bildtitel_2.ShortcutsEnabled = False
        Me.t_Bildtitel_2.Size = New System.Drawing.Size(320, 26)
        Me.t_Bildtitel_2.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.t_Bildtitel_2, "Speichern mit <ENTER>")
        Me.t_Bildtitel_2.WordWrap = False
        '
        't_Bildtitel_1
        '
        Me.t_Bildtitel_1.BackColor = System.Drawing.Color.AliceBlue
        Me.t_Bildtitel_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_Bildtitel_1.Location = New System.Drawing.Point(4, 251)
        Me.t_Bildtitel_1.MaxLength = 100
        Me.t_Bildtitel_1.Name = "t_Bildtitel_1"
        Me.t_Bildtitel_1.ShortcutsEnabled = False
        Me.t_Bildtitel_1.Size = New System.Drawing.Size(320, 26)
        Me.t_Bildtitel_1.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.t_Bildtitel_1, "Speichern mit <ENTER>")
        Me.t_Bildtitel_1.WordWrap = False
        '
        'pic_Album_8
        '
        Me.pic_Album_8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pic_Album_8.BackgroundImage = CType(resources.GetObject("pic_Album_8.BackgroundImage"), System.Drawing.Image)
        Me.pic_Album_8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pic_Album_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_Album_8.ContextMenuStrip = Me.cms_Album
        Me.pic_Album_8.InitialImage = Nothing
        Me.pic_Album_8.Location = New System.Drawing.Point(988, 305)
        Me.pic_Album_8.Margin = New System.Windows.Forms.Padding(4)
        Me.pic_Album_8.Name = "pic_Album_8"
        Me.pic_Album_8.Size = New System.Drawing.Size(320, 240)
        Me.pic_Album_8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Album_8.TabIndex = 0
        Me.pic_Album_8.TabStop = False
        '
        'pic_Album_4
        '
        Me.pic_Album_4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pic_Album_4.BackgroundImage = CType(resources.GetObject("pic_Album_4.BackgroundImage"), System.Drawing.Image)
        Me.pic_Album_4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pic_Album_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_Album_4.ContextMenuStrip = Me.cms_Album
        Me.pic_Album_4.InitialImage = Nothing
        Me.pic_Album_4.Location = New System.Drawing.Point(332, 305)
        Me.pic_Album_4.Margin = New System.Windows.Forms.Padding(4)
        Me.pic_Album_4.Name = "pic_Album_4"
        Me.pic_Album_4.Size = New System.Drawing.Size(320, 240)
        Me.pic_Album_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Album_4.TabIndex = 0
        Me.pic_Album_4.TabStop = False
        '
        'pic_Album_6
        '
        Me.pic_Album_6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pic_Album_6.BackgroundImage = CType(resources.GetObject("pic_Album_6.BackgroundImage"), System.Drawing.Image)
        Me.pic_Album_6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pic_Album_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_Album_6.ContextMenuStrip = Me.cms_Album
        Me.pic_Album_6.InitialImage = Nothing
        Me.pic_Album_6.Location = New System.Drawing.Point(660, 305)
        Me.pic_Album_6.Margin = New System.Windows.Forms.Padding(4)
        Me.pic_Album_6.Name = "pic_Album_6"
        Me.pic_Album_6.Size = New System.Drawing.Size(320, 240)
        Me.pic_Album_6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Album_6.TabIndex = 0
        Me.pic_Album_6.TabStop = False
        '
        'pic_Album_2
        '
        Me.pic_Album_2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pic_Album_2.BackgroundImage = CType(resources.GetObject("pic_Album_2.BackgroundImage"), System.Drawing.Image)
        Me.pic_Album_2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pic_Album_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_Album_2.ContextMenuStrip = Me.cms_Album
        Me.pic_Album_2.InitialImage = Nothing
        Me.pic_Album_2.Location = New System.Drawing.Point(332, 4)
        Me.pic_Album_2.Margin = New System.Windows.Forms.Padding(4)
        Me.pic_Album_2.Name = "pic_Album_2"
        Me.pic_Album_2.Size = New System.Drawing.Size(320, 240)
        Me.pic_Album_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Album_2.TabIndex = 0
        Me.pic_Album_2.TabStop = False
        '
        'pic_Album_7
        '
        Me.pic_Album_7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pic_Album_7.BackgroundImage = CType(resources.GetObject("pic_Album_7.BackgroundImage"), System.Drawing.Image)
        Me.pic_Album_7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pic_Album_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_Album_7.ContextMenuStrip = Me.cms_Album
        Me.pic_Album_7.InitialImage = Nothing
        Me.pic_Album_7.Location = New System.Drawing.Point(988, 4)
        Me.pic_Album_7.Margin = New System.Windows.Forms.Padding(4)
        Me.pic_Album_7.Name = "pic_Album_7"
        Me.pic_Album_7.Size = New System.Drawing.Size(320, 240)
        Me.pic_Album_7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Album_7.TabIndex = 0
        Me.pic_Album_7.TabStop = False
        '
        'pic_Album_5
        '
        Me.pic_Album_5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pic_Album_5.BackgroundImage = CType(resources.GetObject("pic_Album_5.BackgroundImage"), System.Drawing.Image)
        Me.pic_Album_5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pic_Album_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_Album_5.ContextMenuStrip = Me.cms_Album
        Me.pic_Album_5.InitialImage = Nothing
        Me.pic_Album_5.Location = New System.Drawing.Point(660, 4)
        Me.pic_Album_5.Margin = New System.Windows.Forms.Padding(4)
        Me.pic_Album_5.Name = "pic_Album_5"
        Me.pic_Album_5.Size = New System.Drawing.Size(320, 240)
        Me.pic_Album_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Album_5.TabIndex = 0
        Me.pic_Album_5.TabStop = False
        '
        'pic_Album_3
        '
        Me.pic_Album_3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pic_Album_3.BackgroundImage = CType(resources.GetObject("pic_Album_3.BackgroundImage"), System.Drawing.Image)
        Me.pic_Album_3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pic_Album_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_Album_3.ContextMenuStrip = Me.cms_Album
        Me.pic_Album_3.InitialImage = Nothing
        Me.pic_Album_3.Location = New System.Drawing.Point(4, 305)
        Me.pic_Album_3.Margin = New System.Windows.Forms.Padding(4)
        Me.pic_Album_3.Name = "pic_Album_3"
        Me.pic_Album_3.Size = New System.Drawing.Size(320, 240)
        Me.pic_Album_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Album_3.TabIndex = 0
        Me.pic_Album_3.TabStop = False
        '
        't_ObjRef
        '
        Me.t_ObjRef.BackColor = System.Drawing.Color.PowderBlue
        Me.t_ObjRef.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ObjRef.Location = New System.Drawing.Point(156, 616)
        Me.t_ObjRef.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.t_ObjRef.MaxLength = 6
        Me.t_ObjRef.Name = "t_ObjRef"
        Me.t_ObjRef.Size = New System.Drawing.Size(71, 27)
        Me.t_ObjRef.TabIndex = 205
        Me.t_ObjRef.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't_ObjTyp
        '
        Me.t_ObjTyp.BackColor = System.Drawing.Color.PowderBlue
        Me.t_ObjTyp.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ObjTyp.Location = New System.Drawing.Point(75, 616)
        Me.t_ObjTyp.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.t_ObjTyp.MaxLength = 6
        Me.t_ObjTyp.Name = "t_ObjTyp"
        Me.t_ObjTyp.Size = New System.Drawing.Size(71, 27)
        Me.t_ObjTyp.TabIndex = 206
        Me.t_ObjTyp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'OpenFileDialogAlbum
        '
        Me.OpenFileDialogAlbum.FileName = "OpenFileDialog"
        Me.OpenFileDialogAlbum.Filter = "Grafikdateien|*.png;*.jpg;*.bmp;*.gif"
        '
        'lbl_Hilfe
        '
        Me.lbl_Hilfe.AutoSize = True
        Me.lbl_Hilfe.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Hilfe.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Hilfe.ForeColor = System.Drawing.Color.MediumBlue
        Me.lbl_Hilfe.Location = New System.Drawing.Point(17, 620)
        Me.lbl_Hilfe.Name = "lbl_Hilfe"
        Me.lbl_Hilfe.Size = New System.Drawing.Size(38, 18)
        Me.lbl_Hilfe.TabIndex = 207
        Me.lbl_Hilfe.Text = "Hilfe"
        '
        'btn_OK_Album
        '
        Me.btn_OK_Album.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_OK_Album.BackColor = System.Drawing.Color.Transparent
        Me.btn_OK_Album.BackgroundImage = CType(resources.GetObject("btn_OK_Album.BackgroundImage"), System.Drawing.Image)
        Me.btn_OK_Album.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_OK_Album.FlatAppearance.BorderSize = 0
        Me.btn_OK_Album.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_OK_Album.Location = New System.Drawing.Point(1201, 613)
        Me.btn_OK_Album.Name = "btn_OK_Album"
        Me.btn_OK_Album.Size = New System.Drawing.Size(131, 33)
        Me.btn_OK_Album.TabIndex = 208
        Me.btn_OK_Album.Tag = "0"
        Me.btn_OK_Album.Text = "OK"
        Me.btn_OK_Album.UseVisualStyleBackColor = False
        '
        'Form_Album
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1344, 652)
        Me.Controls.Add(Me.btn_OK_Album)
        Me.Controls.Add(Me.lbl_Hilfe)
        Me.Controls.Add(Me.t_ObjRef)
        Me.Controls.Add(Me.t_ObjTyp)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Album"
        Me.ShowIcon = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Album von "
        CType(Me.pic_Album_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cms_Album.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.pic_Album_8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Album_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Album_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Album_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Album_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Album_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Album_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout

End Sub

    Friend WithEvents pic_Album_1 As PictureBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents pic_Album_8 As PictureBox
    Friend WithEvents pic_Album_4 As PictureBox
    Friend WithEvents pic_Album_6 As PictureBox
    Friend WithEvents pic_Album_2 As PictureBox
    Friend WithEvents pic_Album_7 As PictureBox
    Friend WithEvents pic_Album_5 As PictureBox
    Friend WithEvents pic_Album_3 As PictureBox
    Friend WithEvents cms_Album As ContextMenuStrip
    Friend WithEvents cms_Insert As NorvoZo.Drawing.MenuItem
    Friend WithEvents cms_Delete As ToolStripMenuItem
    Friend WithEvents t_Bildtitel_8 As TextBox
    Friend WithEvents t_Bildtitel_6 As TextBox
    Friend WithEvents t_Bildtitel_4 As TextBox
    Friend WithEvents t_Bildtitel_3 As TextBox
    Friend WithEvents t_Bildtitel_7 As TextBox
    Friend WithEvents t_Bildtitel_5 As TextBox
    Friend WithEvents t_Bildtitel_2 As TextBox
    Friend WithEvents t_Bildtitel_1 As TextBox
    Friend WithEvents cms_Print As ToolStripMenuItem
    Friend WithEvents t_ObjRef As TextBox
    Friend WithEvents t_ObjTyp As TextBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents OpenFileDialogAlbum As OpenFileDialog
    Friend WithEvents lbl_Hilfe As Label
    Friend WithEvents btn_OK_Album As Button
End Class
