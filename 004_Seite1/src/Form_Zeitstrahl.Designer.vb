<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form_Zeitstrahl
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Zeitstrahl))
        Me.pan_Scrollpanel = New System.Windows.Forms.Panel()
        Me.lbl_Ereignis = New System.Windows.Forms.Label()
        Me.lbl_Ort = New System.Windows.Forms.Label()
        Me.lbl_Beteiligte = New System.Windows.Forms.Label()
        Me.lbl_Kapitel = New System.Windows.Forms.Label()
        Me.pan_Buttons = New System.Windows.Forms.Panel()
        Me.t_CAL_ID = New System.Windows.Forms.TextBox()
        Me.tt_Zeitstrahl = New System.Windows.Forms.ToolTip(Me.components)
        Me.btn_OK = New System.Windows.Forms.Button()
        Me.pan_Titelzeile = New System.Windows.Forms.Panel()
        Me.lbl_Datum = New System.Windows.Forms.Label()
        Me.lbl_Hilfe = New System.Windows.Forms.Label()
        Me.cms_Beteiligte = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmItem_Karteikarte = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmItem_Handlungsstrang = New System.Windows.Forms.ToolStripMenuItem()
        Me.pic_Jahresübersicht = New System.Windows.Forms.PictureBox()
        Me.t_KapKurzRich = New System.Windows.Forms.RichTextBox()
        Me.pan_Kurzfassung = New System.Windows.Forms.Panel()
        Me.cms_Dummy = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.pic_ScrollLeft = New System.Windows.Forms.PictureBox()
        Me.pic_ScrollRight = New System.Windows.Forms.PictureBox()
        Me.pan_Titelzeile.SuspendLayout()
        Me.cms_Beteiligte.SuspendLayout()
        CType(Me.pic_Jahresübersicht, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_Kurzfassung.SuspendLayout()
        CType(Me.pic_ScrollLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_ScrollRight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pan_Scrollpanel
        '
        Me.pan_Scrollpanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pan_Scrollpanel.AutoScroll = True
        Me.pan_Scrollpanel.BackColor = System.Drawing.Color.Transparent
        Me.pan_Scrollpanel.Location = New System.Drawing.Point(0, 95)
        Me.pan_Scrollpanel.Name = "pan_Scrollpanel"
        Me.pan_Scrollpanel.Size = New System.Drawing.Size(884, 677)
        Me.pan_Scrollpanel.TabIndex = 1
        '
        'lbl_Ereignis
        '
        Me.lbl_Ereignis.BackColor = System.Drawing.Color.Gainsboro
        Me.lbl_Ereignis.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Ereignis.Location = New System.Drawing.Point(140, 0)
        Me.lbl_Ereignis.Name = "lbl_Ereignis"
        Me.lbl_Ereignis.Size = New System.Drawing.Size(206, 30)
        Me.lbl_Ereignis.TabIndex = 2
        Me.lbl_Ereignis.Text = "Ereignis"
        Me.lbl_Ereignis.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Ort
        '
        Me.lbl_Ort.BackColor = System.Drawing.Color.Gainsboro
        Me.lbl_Ort.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Ort.Location = New System.Drawing.Point(350, 0)
        Me.lbl_Ort.Name = "lbl_Ort"
        Me.lbl_Ort.Size = New System.Drawing.Size(176, 30)
        Me.lbl_Ort.TabIndex = 2
        Me.lbl_Ort.Text = "Ort"
        Me.lbl_Ort.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Beteiligte
        '
        Me.lbl_Beteiligte.BackColor = System.Drawing.Color.Gainsboro
        Me.lbl_Beteiligte.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Beteiligte.Location = New System.Drawing.Point(530, 0)
        Me.lbl_Beteiligte.Name = "lbl_Beteiligte"
        Me.lbl_Beteiligte.Size = New System.Drawing.Size(176, 30)
        Me.lbl_Beteiligte.TabIndex = 2
        Me.lbl_Beteiligte.Text = "Beteiligte"
        Me.lbl_Beteiligte.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Kapitel
        '
        Me.lbl_Kapitel.BackColor = System.Drawing.Color.Gainsboro
        Me.lbl_Kapitel.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Kapitel.Location = New System.Drawing.Point(710, 0)
        Me.lbl_Kapitel.Name = "lbl_Kapitel"
        Me.lbl_Kapitel.Size = New System.Drawing.Size(155, 30)
        Me.lbl_Kapitel.TabIndex = 2
        Me.lbl_Kapitel.Text = "Kapitel"
        Me.lbl_Kapitel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pan_Buttons
        '
        Me.pan_Buttons.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan_Buttons.BackColor = System.Drawing.Color.Transparent
        Me.pan_Buttons.ForeColor = System.Drawing.Color.Gray
        Me.pan_Buttons.Location = New System.Drawing.Point(41, 30)
        Me.pan_Buttons.Name = "pan_Buttons"
        Me.pan_Buttons.Size = New System.Drawing.Size(800, 34)
        Me.pan_Buttons.TabIndex = 213
        '
        't_CAL_ID
        '
        Me.t_CAL_ID.BackColor = System.Drawing.Color.PowderBlue
        Me.t_CAL_ID.Location = New System.Drawing.Point(776, 1)
        Me.t_CAL_ID.Name = "t_CAL_ID"
        Me.t_CAL_ID.Size = New System.Drawing.Size(56, 26)
        Me.t_CAL_ID.TabIndex = 216
        Me.t_CAL_ID.Text = "0"
        Me.t_CAL_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.t_CAL_ID.Visible = False
        '
        'btn_OK
        '
        Me.btn_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_OK.BackColor = System.Drawing.Color.Transparent
        Me.btn_OK.BackgroundImage = CType(resources.GetObject("btn_OK.BackgroundImage"), System.Drawing.Image)
        Me.btn_OK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_OK.FlatAppearance.BorderSize = 0
        Me.btn_OK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_OK.Location = New System.Drawing.Point(743, 778)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(118, 33)
        Me.btn_OK.TabIndex = 250
        Me.btn_OK.TabStop = False
        Me.btn_OK.Tag = "0"
        Me.btn_OK.Text = "OK"
        Me.tt_Zeitstrahl.SetToolTip(Me.btn_OK, "Schließt das Zeitstrahl-Fenster")
        Me.btn_OK.UseVisualStyleBackColor = False
        '
        'pan_Titelzeile
        '
        Me.pan_Titelzeile.BackColor = System.Drawing.Color.White
        Me.pan_Titelzeile.Controls.Add(Me.lbl_Datum)
        Me.pan_Titelzeile.Controls.Add(Me.lbl_Ereignis)
        Me.pan_Titelzeile.Controls.Add(Me.lbl_Ort)
        Me.pan_Titelzeile.Controls.Add(Me.lbl_Beteiligte)
        Me.pan_Titelzeile.Controls.Add(Me.lbl_Kapitel)
        Me.pan_Titelzeile.Controls.Add(Me.t_CAL_ID)
        Me.pan_Titelzeile.Location = New System.Drawing.Point(0, 65)
        Me.pan_Titelzeile.Name = "pan_Titelzeile"
        Me.pan_Titelzeile.Size = New System.Drawing.Size(867, 30)
        Me.pan_Titelzeile.TabIndex = 248
        '
        'lbl_Datum
        '
        Me.lbl_Datum.BackColor = System.Drawing.Color.Gainsboro
        Me.lbl_Datum.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Datum.Image = My.Resources.Resources.DatumZuklappen
        Me.lbl_Datum.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbl_Datum.Location = New System.Drawing.Point(0, 0)
        Me.lbl_Datum.Name = "lbl_Datum"
        Me.lbl_Datum.Size = New System.Drawing.Size(136, 30)
        Me.lbl_Datum.TabIndex = 2
        Me.lbl_Datum.Tag = "1"
        Me.lbl_Datum.Text = "     Datum"
        Me.lbl_Datum.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Hilfe
        '
        Me.lbl_Hilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_Hilfe.AutoSize = True
        Me.lbl_Hilfe.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Hilfe.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Hilfe.ForeColor = System.Drawing.Color.MediumBlue
        Me.lbl_Hilfe.Location = New System.Drawing.Point(12, 785)
        Me.lbl_Hilfe.Name = "lbl_Hilfe"
        Me.lbl_Hilfe.Size = New System.Drawing.Size(38, 18)
        Me.lbl_Hilfe.TabIndex = 249
        Me.lbl_Hilfe.Text = "Hilfe"
        '
        'cms_Beteiligte
        '
        Me.cms_Beteiligte.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmItem_Karteikarte, Me.tsmItem_Handlungsstrang})
        Me.cms_Beteiligte.Name = "cms_Beteiligte"
        Me.cms_Beteiligte.Size = New System.Drawing.Size(204, 48)
        '
        'tsmItem_Karteikarte
        '
        Me.tsmItem_Karteikarte.Name = "tsmItem_Karteikarte"
        Me.tsmItem_Karteikarte.Size = New System.Drawing.Size(203, 22)
        Me.tsmItem_Karteikarte.Text = "Karteikarte öffnen"
        '
        'tsmItem_Handlungsstrang
        '
        Me.tsmItem_Handlungsstrang.Name = "tsmItem_Handlungsstrang"
        Me.tsmItem_Handlungsstrang.Size = New System.Drawing.Size(203, 22)
        Me.tsmItem_Handlungsstrang.Text = "Handlungsstrang öffnen"
        '
        'pic_Jahresübersicht
        '
        Me.pic_Jahresübersicht.BackColor = System.Drawing.Color.Transparent
        Me.pic_Jahresübersicht.Image = My.Resources.Resources.Zum_Kalender__22
        Me.pic_Jahresübersicht.Location = New System.Drawing.Point(4, 4)
        Me.pic_Jahresübersicht.Name = "pic_Jahresübersicht"
        Me.pic_Jahresübersicht.Size = New System.Drawing.Size(22, 22)
        Me.pic_Jahresübersicht.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Jahresübersicht.TabIndex = 252
        Me.pic_Jahresübersicht.TabStop = False
        '
        't_KapKurzRich
        '
        Me.t_KapKurzRich.BackColor = System.Drawing.Color.Ivory
        Me.t_KapKurzRich.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.t_KapKurzRich.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_KapKurzRich.Location = New System.Drawing.Point(10, 10)
        Me.t_KapKurzRich.Name = "t_KapKurzRich"
        Me.t_KapKurzRich.ReadOnly = True
        Me.t_KapKurzRich.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.t_KapKurzRich.ShortcutsEnabled = False
        Me.t_KapKurzRich.Size = New System.Drawing.Size(262, 110)
        Me.t_KapKurzRich.TabIndex = 0
        Me.t_KapKurzRich.TabStop = False
        Me.t_KapKurzRich.Text = ""
        '
        'pan_Kurzfassung
        '
        Me.pan_Kurzfassung.BackColor = System.Drawing.Color.Ivory
        Me.pan_Kurzfassung.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_Kurzfassung.Controls.Add(Me.t_KapKurzRich)
        Me.pan_Kurzfassung.Location = New System.Drawing.Point(394, 778)
        Me.pan_Kurzfassung.Name = "pan_Kurzfassung"
        Me.pan_Kurzfassung.Size = New System.Drawing.Size(282, 130)
        Me.pan_Kurzfassung.TabIndex = 253
        Me.pan_Kurzfassung.Visible = False
        '
        'cms_Dummy
        '
        Me.cms_Dummy.Name = "cms_Dummy"
        Me.cms_Dummy.Size = New System.Drawing.Size(61, 4)
        '
        'pic_ScrollLeft
        '
        Me.pic_ScrollLeft.BackColor = System.Drawing.Color.Transparent
        Me.pic_ScrollLeft.Location = New System.Drawing.Point(1, 30)
        Me.pic_ScrollLeft.Name = "pic_ScrollLeft"
        Me.pic_ScrollLeft.Size = New System.Drawing.Size(39, 34)
        Me.pic_ScrollLeft.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pic_ScrollLeft.TabIndex = 254
        Me.pic_ScrollLeft.TabStop = False
        '
        'pic_ScrollRight
        '
        Me.pic_ScrollRight.BackColor = System.Drawing.Color.Transparent
        Me.pic_ScrollRight.Location = New System.Drawing.Point(843, 30)
        Me.pic_ScrollRight.Name = "pic_ScrollRight"
        Me.pic_ScrollRight.Size = New System.Drawing.Size(39, 34)
        Me.pic_ScrollRight.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pic_ScrollRight.TabIndex = 254
        Me.pic_ScrollRight.TabStop = False
        '
        'Form_Zeitstrahl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(884, 819)
        Me.Controls.Add(Me.pic_ScrollRight)
        Me.Controls.Add(Me.pic_ScrollLeft)
        Me.Controls.Add(Me.pan_Kurzfassung)
        Me.Controls.Add(Me.pic_Jahresübersicht)
        Me.Controls.Add(Me.btn_OK)
        Me.Controls.Add(Me.lbl_Hilfe)
        Me.Controls.Add(Me.pan_Titelzeile)
        Me.Controls.Add(Me.pan_Scrollpanel)
        Me.Controls.Add(Me.pan_Buttons)
        Me.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximumSize = New System.Drawing.Size(900, 2000)
        Me.MinimumSize = New System.Drawing.Size(900, 500)
        Me.Name = "Form_Zeitstrahl"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Zeitstrahl"
        Me.pan_Titelzeile.ResumeLayout(False)
        Me.pan_Titelzeile.PerformLayout()
        Me.cms_Beteiligte.ResumeLayout(False)
        CType(Me.pic_Jahresübersicht, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_Kurzfassung.ResumeLayout(False)
        CType(Me.pic_ScrollLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_ScrollRight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents pan_Scrollpanel As Panel
    Friend WithEvents lbl_Datum As Label
    Friend WithEvents lbl_Ereignis As Label
    Friend WithEvents lbl_Ort As Label
    Friend WithEvents lbl_Beteiligte As Label
    Friend WithEvents lbl_Kapitel As Label
    Friend WithEvents pan_Buttons As Panel
    Friend WithEvents t_CAL_ID As TextBox
    Friend WithEvents tt_Zeitstrahl As ToolTip
    Friend WithEvents pan_Titelzeile As Panel
    Friend WithEvents btn_OK As Button
    Friend WithEvents lbl_Hilfe As Label
    Friend WithEvents pic_Jahresübersicht As PictureBox
    Friend WithEvents cms_Beteiligte As ContextMenuStrip
    Friend WithEvents tsmItem_Karteikarte As ToolStripMenuItem
    Friend WithEvents tsmItem_Handlungsstrang As ToolStripMenuItem
    Friend WithEvents t_KapKurzRich As RichTextBox
    Friend WithEvents pan_Kurzfassung As Panel
    Friend WithEvents cms_Dummy As ContextMenuStrip
    Friend WithEvents pic_ScrollLeft As PictureBox
    Friend WithEvents pic_ScrollRight As PictureBox
End Class
