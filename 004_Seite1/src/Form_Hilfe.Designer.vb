<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Hilfe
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Hilfe))
        Me.t_Help_ID = New System.Windows.Forms.TextBox()
        Me.pan_Hilfe = New System.Windows.Forms.Panel()
        Me.lbl_Seitentitel = New System.Windows.Forms.Label()
        Me.lbl_Lesezeichen = New System.Windows.Forms.Label()
        Me.pan_Lesezeichen = New System.Windows.Forms.Panel()
        Me.tt_Main = New System.Windows.Forms.ToolTip(Me.components)
        Me.pic_BackToLastPage = New System.Windows.Forms.PictureBox()
        Me.pic_GotoStartPage = New System.Windows.Forms.PictureBox()
        Me.pic_SetBookmark = New System.Windows.Forms.PictureBox()
        Me.pic_Search = New System.Windows.Forms.PictureBox()
        Me.pic_Inhaltsverzeichnis = New System.Windows.Forms.PictureBox()
        Me.pic_Index = New System.Windows.Forms.PictureBox()
        Me.t_Help_Search = New System.Windows.Forms.TextBox()
        Me.btn_FAQ = New System.Windows.Forms.Button()
        Me.pic_kill_Favoriten = New System.Windows.Forms.PictureBox()
        Me.lbl_PageNo = New System.Windows.Forms.Label()
        CType(Me.pic_BackToLastPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_GotoStartPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_SetBookmark, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Search, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Inhaltsverzeichnis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Index, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_kill_Favoriten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        't_Help_ID
        '
        Me.t_Help_ID.BackColor = System.Drawing.Color.PowderBlue
        Me.t_Help_ID.Enabled = False
        Me.t_Help_ID.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_Help_ID.Location = New System.Drawing.Point(714, 7)
        Me.t_Help_ID.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.t_Help_ID.MaxLength = 6
        Me.t_Help_ID.Name = "t_Help_ID"
        Me.t_Help_ID.Size = New System.Drawing.Size(59, 27)
        Me.t_Help_ID.TabIndex = 45
        Me.t_Help_ID.Text = "Help-ID"
        Me.t_Help_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pan_Hilfe
        '
        Me.pan_Hilfe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pan_Hilfe.AutoScroll = True
        Me.pan_Hilfe.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pan_Hilfe.ForeColor = System.Drawing.Color.White
        Me.pan_Hilfe.Location = New System.Drawing.Point(10, 42)
        Me.pan_Hilfe.Name = "pan_Hilfe"
        Me.pan_Hilfe.Size = New System.Drawing.Size(1000, 638)
        Me.pan_Hilfe.TabIndex = 46
        '
        'lbl_Seitentitel
        '
        Me.lbl_Seitentitel.AutoSize = True
        Me.lbl_Seitentitel.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Seitentitel.ForeColor = System.Drawing.Color.Navy
        Me.lbl_Seitentitel.Location = New System.Drawing.Point(11, 13)
        Me.lbl_Seitentitel.MaximumSize = New System.Drawing.Size(740, 25)
        Me.lbl_Seitentitel.Name = "lbl_Seitentitel"
        Me.lbl_Seitentitel.Size = New System.Drawing.Size(87, 23)
        Me.lbl_Seitentitel.TabIndex = 0
        Me.lbl_Seitentitel.Text = "Seitentitel"
        '
        'lbl_Lesezeichen
        '
        Me.lbl_Lesezeichen.AutoSize = True
        Me.lbl_Lesezeichen.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Lesezeichen.ForeColor = System.Drawing.Color.Navy
        Me.lbl_Lesezeichen.Location = New System.Drawing.Point(1024, 49)
        Me.lbl_Lesezeichen.Name = "lbl_Lesezeichen"
        Me.lbl_Lesezeichen.Size = New System.Drawing.Size(113, 23)
        Me.lbl_Lesezeichen.TabIndex = 47
        Me.lbl_Lesezeichen.Text = "Favoritenliste"
        '
        'pan_Lesezeichen
        '
        Me.pan_Lesezeichen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pan_Lesezeichen.AutoScroll = True
        Me.pan_Lesezeichen.BackColor = System.Drawing.Color.Transparent
        Me.pan_Lesezeichen.Location = New System.Drawing.Point(1028, 80)
        Me.pan_Lesezeichen.Name = "pan_Lesezeichen"
        Me.pan_Lesezeichen.Size = New System.Drawing.Size(288, 600)
        Me.pan_Lesezeichen.TabIndex = 49
        '
        'tt_Main
        '
        Me.tt_Main.AutoPopDelay = 5000
        Me.tt_Main.BackColor = System.Drawing.Color.Ivory
        Me.tt_Main.ForeColor = System.Drawing.Color.Navy
        Me.tt_Main.InitialDelay = 200
        Me.tt_Main.IsBalloon = True
        Me.tt_Main.ReshowDelay = 100
        '
        'pic_BackToLastPage
        '
        Me.pic_BackToLastPage.Image = CType(resources.GetObject("pic_BackToLastPage.Image"), System.Drawing.Image)
        Me.pic_BackToLastPage.Location = New System.Drawing.Point(860, 5)
        Me.pic_BackToLastPage.Name = "pic_BackToLastPage"
        Me.pic_BackToLastPage.Size = New System.Drawing.Size(30, 30)
        Me.pic_BackToLastPage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_BackToLastPage.TabIndex = 73
        Me.pic_BackToLastPage.TabStop = False
        Me.tt_Main.SetToolTip(Me.pic_BackToLastPage, "Seite zurück blättern")
        '
        'pic_GotoStartPage
        '
        Me.pic_GotoStartPage.Image = CType(resources.GetObject("pic_GotoStartPage.Image"), System.Drawing.Image)
        Me.pic_GotoStartPage.Location = New System.Drawing.Point(900, 5)
        Me.pic_GotoStartPage.Name = "pic_GotoStartPage"
        Me.pic_GotoStartPage.Size = New System.Drawing.Size(30, 30)
        Me.pic_GotoStartPage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_GotoStartPage.TabIndex = 73
        Me.pic_GotoStartPage.TabStop = False
        Me.tt_Main.SetToolTip(Me.pic_GotoStartPage, "Zurück zur Startseite")
        '
        'pic_SetBookmark
        '
        Me.pic_SetBookmark.Image = CType(resources.GetObject("pic_SetBookmark.Image"), System.Drawing.Image)
        Me.pic_SetBookmark.Location = New System.Drawing.Point(940, 5)
        Me.pic_SetBookmark.Name = "pic_SetBookmark"
        Me.pic_SetBookmark.Size = New System.Drawing.Size(30, 30)
        Me.pic_SetBookmark.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_SetBookmark.TabIndex = 73
        Me.pic_SetBookmark.TabStop = False
        Me.tt_Main.SetToolTip(Me.pic_SetBookmark, "Seite als Favorit aufnehmen")
        '
        'pic_Search
        '
        Me.pic_Search.Image = CType(resources.GetObject("pic_Search.Image"), System.Drawing.Image)
        Me.pic_Search.Location = New System.Drawing.Point(1286, 6)
        Me.pic_Search.Name = "pic_Search"
        Me.pic_Search.Size = New System.Drawing.Size(30, 30)
        Me.pic_Search.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_Search.TabIndex = 73
        Me.pic_Search.TabStop = False
        Me.tt_Main.SetToolTip(Me.pic_Search, "Volltextsuche")
        '
        'pic_Inhaltsverzeichnis
        '
        Me.pic_Inhaltsverzeichnis.Image = CType(resources.GetObject("pic_Inhaltsverzeichnis.Image"), System.Drawing.Image)
        Me.pic_Inhaltsverzeichnis.Location = New System.Drawing.Point(980, 5)
        Me.pic_Inhaltsverzeichnis.Name = "pic_Inhaltsverzeichnis"
        Me.pic_Inhaltsverzeichnis.Size = New System.Drawing.Size(30, 30)
        Me.pic_Inhaltsverzeichnis.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_Inhaltsverzeichnis.TabIndex = 73
        Me.pic_Inhaltsverzeichnis.TabStop = False
        Me.tt_Main.SetToolTip(Me.pic_Inhaltsverzeichnis, "Inhaltsverzeichnis anzeigen")
        '
        'pic_Index
        '
        Me.pic_Index.Image = CType(resources.GetObject("pic_Index.Image"), System.Drawing.Image)
        Me.pic_Index.Location = New System.Drawing.Point(566, 5)
        Me.pic_Index.Name = "pic_Index"
        Me.pic_Index.Size = New System.Drawing.Size(30, 30)
        Me.pic_Index.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_Index.TabIndex = 73
        Me.pic_Index.TabStop = False
        Me.tt_Main.SetToolTip(Me.pic_Index, "Schlagwortindex anzeigen")
        Me.pic_Index.Visible = False
        '
        't_Help_Search
        '
        Me.t_Help_Search.ForeColor = System.Drawing.Color.SteelBlue
        Me.t_Help_Search.Location = New System.Drawing.Point(1028, 10)
        Me.t_Help_Search.Name = "t_Help_Search"
        Me.t_Help_Search.Size = New System.Drawing.Size(255, 26)
        Me.t_Help_Search.TabIndex = 74
        Me.t_Help_Search.Text = "Suchtext hier eingeben"
        Me.tt_Main.SetToolTip(Me.t_Help_Search, "Führt eine VOLLTEXT-Suche auf der Hilfe-Datenbank durch")
        '
        'btn_FAQ
        '
        Me.btn_FAQ.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_FAQ.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_FAQ.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_FAQ.Location = New System.Drawing.Point(780, 5)
        Me.btn_FAQ.Name = "btn_FAQ"
        Me.btn_FAQ.Size = New System.Drawing.Size(55, 30)
        Me.btn_FAQ.TabIndex = 106
        Me.btn_FAQ.Text = "FAQ"
        Me.btn_FAQ.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_FAQ.UseVisualStyleBackColor = True
        Me.btn_FAQ.Visible = False
        '
        'pic_kill_Favoriten
        '
        Me.pic_kill_Favoriten.BackColor = System.Drawing.Color.Transparent
        Me.pic_kill_Favoriten.Image = CType(resources.GetObject("pic_kill_Favoriten.Image"), System.Drawing.Image)
        Me.pic_kill_Favoriten.Location = New System.Drawing.Point(1144, 44)
        Me.pic_kill_Favoriten.Margin = New System.Windows.Forms.Padding(4)
        Me.pic_kill_Favoriten.Name = "pic_kill_Favoriten"
        Me.pic_kill_Favoriten.Size = New System.Drawing.Size(29, 30)
        Me.pic_kill_Favoriten.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_kill_Favoriten.TabIndex = 109
        Me.pic_kill_Favoriten.TabStop = False
        '
        'lbl_PageNo
        '
        Me.lbl_PageNo.AutoSize = True
        Me.lbl_PageNo.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PageNo.ForeColor = System.Drawing.Color.Navy
        Me.lbl_PageNo.Location = New System.Drawing.Point(640, 10)
        Me.lbl_PageNo.MaximumSize = New System.Drawing.Size(740, 25)
        Me.lbl_PageNo.Name = "lbl_PageNo"
        Me.lbl_PageNo.Size = New System.Drawing.Size(71, 19)
        Me.lbl_PageNo.TabIndex = 110
        Me.lbl_PageNo.Text = "Seiten-Nr."
        '
        'Form_Hilfe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(1328, 692)
        Me.Controls.Add(Me.lbl_PageNo)
        Me.Controls.Add(Me.pic_kill_Favoriten)
        Me.Controls.Add(Me.btn_FAQ)
        Me.Controls.Add(Me.t_Help_Search)
        Me.Controls.Add(Me.pic_Search)
        Me.Controls.Add(Me.pic_Index)
        Me.Controls.Add(Me.pic_Inhaltsverzeichnis)
        Me.Controls.Add(Me.pic_SetBookmark)
        Me.Controls.Add(Me.pic_GotoStartPage)
        Me.Controls.Add(Me.pic_BackToLastPage)
        Me.Controls.Add(Me.pan_Lesezeichen)
        Me.Controls.Add(Me.lbl_Lesezeichen)
        Me.Controls.Add(Me.lbl_Seitentitel)
        Me.Controls.Add(Me.pan_Hilfe)
        Me.Controls.Add(Me.t_Help_ID)
        Me.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1344, 1600)
        Me.MinimumSize = New System.Drawing.Size(1344, 689)
        Me.Name = "Form_Hilfe"
        Me.ShowIcon = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Seite-1    Kontextsensitive Hilfe"
        CType(Me.pic_BackToLastPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_GotoStartPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_SetBookmark, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Search, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Inhaltsverzeichnis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Index, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_kill_Favoriten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents t_Help_ID As System.Windows.Forms.TextBox
    Friend WithEvents pan_Hilfe As System.Windows.Forms.Panel
    Friend WithEvents lbl_Seitentitel As System.Windows.Forms.Label
    Friend WithEvents lbl_Lesezeichen As System.Windows.Forms.Label
    Friend WithEvents pan_Lesezeichen As System.Windows.Forms.Panel
    Friend WithEvents tt_Main As System.Windows.Forms.ToolTip
    Friend WithEvents pic_BackToLastPage As System.Windows.Forms.PictureBox
    Friend WithEvents pic_GotoStartPage As System.Windows.Forms.PictureBox
    Friend WithEvents pic_SetBookmark As System.Windows.Forms.PictureBox
    Friend WithEvents pic_Search As System.Windows.Forms.PictureBox
    Friend WithEvents t_Help_Search As System.Windows.Forms.TextBox
    Friend WithEvents pic_Inhaltsverzeichnis As System.Windows.Forms.PictureBox
    Friend WithEvents pic_Index As System.Windows.Forms.PictureBox
    Friend WithEvents btn_FAQ As System.Windows.Forms.Button
    Friend WithEvents pic_kill_Favoriten As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_PageNo As System.Windows.Forms.Label
End Class
