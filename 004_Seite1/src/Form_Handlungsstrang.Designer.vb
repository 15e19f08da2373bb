<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Handlungsstrang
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Handlungsstrang))
        Me.pan_Titelzeile = New System.Windows.Forms.Panel()
        Me.lbl_Datum = New System.Windows.Forms.Label()
        Me.lbl_Ereignis = New System.Windows.Forms.Label()
        Me.lbl_Ort = New System.Windows.Forms.Label()
        Me.lbl_Beteiligte = New System.Windows.Forms.Label()
        Me.lbl_Kapitel = New System.Windows.Forms.Label()
        Me.t_CAL_ID = New System.Windows.Forms.TextBox()
        Me.pan_Buttons = New System.Windows.Forms.Panel()
        Me.lbl_Hilfe = New System.Windows.Forms.Label()
        Me.pan_Scrollpanel = New System.Windows.Forms.Panel()
        Me.lbl_Charaktername = New System.Windows.Forms.Label()
        Me.tt_Handlungsstrang = New System.Windows.Forms.ToolTip(Me.components)
        Me.btn_OK = New System.Windows.Forms.Button()
        Me.pic_Jahresübersicht = New System.Windows.Forms.PictureBox()
        Me.t_KapKurzRich = New System.Windows.Forms.RichTextBox()
        Me.pan_Kurzfassung = New System.Windows.Forms.Panel()
        Me.cms_Dummy = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.pic_ScrollRight = New System.Windows.Forms.PictureBox()
        Me.pic_ScrollLeft = New System.Windows.Forms.PictureBox()
        Me.pic_Zeitstrahl = New System.Windows.Forms.PictureBox()
        Me.pan_Titelzeile.SuspendLayout()
        CType(Me.pic_Jahresübersicht, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_Kurzfassung.SuspendLayout()
        CType(Me.pic_ScrollRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_ScrollLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Zeitstrahl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.pan_Titelzeile.Location = New System.Drawing.Point(0, 66)
        Me.pan_Titelzeile.Name = "pan_Titelzeile"
        Me.pan_Titelzeile.Size = New System.Drawing.Size(867, 30)
        Me.pan_Titelzeile.TabIndex = 257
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
        Me.lbl_Beteiligte.Text = "Weitere Beteiligte"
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
        't_CAL_ID
        '
        Me.t_CAL_ID.BackColor = System.Drawing.Color.PowderBlue
        Me.t_CAL_ID.Location = New System.Drawing.Point(776, 1)
        Me.t_CAL_ID.Name = "t_CAL_ID"
        Me.t_CAL_ID.Size = New System.Drawing.Size(56, 20)
        Me.t_CAL_ID.TabIndex = 216
        Me.t_CAL_ID.Text = "0"
        Me.t_CAL_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.t_CAL_ID.Visible = False
        '
        'pan_Buttons
        '
        Me.pan_Buttons.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan_Buttons.BackColor = System.Drawing.Color.Transparent
        Me.pan_Buttons.ForeColor = System.Drawing.Color.Gray
        Me.pan_Buttons.Location = New System.Drawing.Point(42, 31)
        Me.pan_Buttons.Name = "pan_Buttons"
        Me.pan_Buttons.Size = New System.Drawing.Size(800, 34)
        Me.pan_Buttons.TabIndex = 254
        '
        'lbl_Hilfe
        '
        Me.lbl_Hilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_Hilfe.AutoSize = True
        Me.lbl_Hilfe.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Hilfe.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Hilfe.ForeColor = System.Drawing.Color.MediumBlue
        Me.lbl_Hilfe.Location = New System.Drawing.Point(3, 708)
        Me.lbl_Hilfe.Name = "lbl_Hilfe"
        Me.lbl_Hilfe.Size = New System.Drawing.Size(38, 18)
        Me.lbl_Hilfe.TabIndex = 258
        Me.lbl_Hilfe.Text = "Hilfe"
        '
        'pan_Scrollpanel
        '
        Me.pan_Scrollpanel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan_Scrollpanel.AutoScroll = True
        Me.pan_Scrollpanel.BackColor = System.Drawing.Color.Transparent
        Me.pan_Scrollpanel.Location = New System.Drawing.Point(0, 95)
        Me.pan_Scrollpanel.Name = "pan_Scrollpanel"
        Me.pan_Scrollpanel.Size = New System.Drawing.Size(884, 599)
        Me.pan_Scrollpanel.TabIndex = 253
        '
        'lbl_Charaktername
        '
        Me.lbl_Charaktername.BackColor = System.Drawing.Color.DarkGray
        Me.lbl_Charaktername.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Charaktername.ForeColor = System.Drawing.Color.Black
        Me.lbl_Charaktername.Location = New System.Drawing.Point(293, 1)
        Me.lbl_Charaktername.Name = "lbl_Charaktername"
        Me.lbl_Charaktername.Size = New System.Drawing.Size(310, 28)
        Me.lbl_Charaktername.TabIndex = 0
        Me.lbl_Charaktername.Text = "Name des Charakters"
        Me.lbl_Charaktername.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_OK
        '
        Me.btn_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_OK.BackColor = System.Drawing.Color.Transparent
        Me.btn_OK.BackgroundImage = CType(resources.GetObject("btn_OK.BackgroundImage"), System.Drawing.Image)
        Me.btn_OK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_OK.FlatAppearance.BorderSize = 0
        Me.btn_OK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_OK.Location = New System.Drawing.Point(754, 701)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(118, 32)
        Me.btn_OK.TabIndex = 259
        Me.btn_OK.TabStop = False
        Me.btn_OK.Tag = "0"
        Me.btn_OK.Text = "OK"
        Me.btn_OK.UseVisualStyleBackColor = False
        '
        'pic_Jahresübersicht
        '
        Me.pic_Jahresübersicht.BackColor = System.Drawing.Color.Transparent
        Me.pic_Jahresübersicht.Image = My.Resources.Resources.Zum_Kalender__22
        Me.pic_Jahresübersicht.Location = New System.Drawing.Point(6, 5)
        Me.pic_Jahresübersicht.Name = "pic_Jahresübersicht"
        Me.pic_Jahresübersicht.Size = New System.Drawing.Size(22, 22)
        Me.pic_Jahresübersicht.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Jahresübersicht.TabIndex = 261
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
        Me.pan_Kurzfassung.Location = New System.Drawing.Point(394, 700)
        Me.pan_Kurzfassung.Name = "pan_Kurzfassung"
        Me.pan_Kurzfassung.Size = New System.Drawing.Size(282, 130)
        Me.pan_Kurzfassung.TabIndex = 262
        Me.pan_Kurzfassung.Visible = False
        '
        'cms_Dummy
        '
        Me.cms_Dummy.Name = "cms_Dummy"
        Me.cms_Dummy.Size = New System.Drawing.Size(61, 4)
        '
        'pic_ScrollRight
        '
        Me.pic_ScrollRight.BackColor = System.Drawing.Color.Transparent
        Me.pic_ScrollRight.Location = New System.Drawing.Point(844, 31)
        Me.pic_ScrollRight.Name = "pic_ScrollRight"
        Me.pic_ScrollRight.Size = New System.Drawing.Size(39, 34)
        Me.pic_ScrollRight.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pic_ScrollRight.TabIndex = 263
        Me.pic_ScrollRight.TabStop = False
        '
        'pic_ScrollLeft
        '
        Me.pic_ScrollLeft.BackColor = System.Drawing.Color.Transparent
        Me.pic_ScrollLeft.Location = New System.Drawing.Point(0, 31)
        Me.pic_ScrollLeft.Name = "pic_ScrollLeft"
        Me.pic_ScrollLeft.Size = New System.Drawing.Size(39, 34)
        Me.pic_ScrollLeft.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pic_ScrollLeft.TabIndex = 264
        Me.pic_ScrollLeft.TabStop = False
        '
        'pic_Zeitstrahl
        '
        Me.pic_Zeitstrahl.BackColor = System.Drawing.Color.Transparent
        Me.pic_Zeitstrahl.Image = My.Resources.Resources.ZeitstrahlManDir2
        Me.pic_Zeitstrahl.Location = New System.Drawing.Point(38, 5)
        Me.pic_Zeitstrahl.Name = "pic_Zeitstrahl"
        Me.pic_Zeitstrahl.Size = New System.Drawing.Size(22, 22)
        Me.pic_Zeitstrahl.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Zeitstrahl.TabIndex = 261
        Me.pic_Zeitstrahl.TabStop = False
        '
        'Form_Handlungsstrang
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(884, 741)
        Me.Controls.Add(Me.pic_ScrollRight)
        Me.Controls.Add(Me.pic_ScrollLeft)
        Me.Controls.Add(Me.pan_Kurzfassung)
        Me.Controls.Add(Me.lbl_Charaktername)
        Me.Controls.Add(Me.btn_OK)
        Me.Controls.Add(Me.pan_Titelzeile)
        Me.Controls.Add(Me.pan_Buttons)
        Me.Controls.Add(Me.pic_Zeitstrahl)
        Me.Controls.Add(Me.pic_Jahresübersicht)
        Me.Controls.Add(Me.lbl_Hilfe)
        Me.Controls.Add(Me.pan_Scrollpanel)
        Me.KeyPreview = True
        Me.MaximumSize = New System.Drawing.Size(900, 2000)
        Me.MinimumSize = New System.Drawing.Size(900, 500)
        Me.Name = "Form_Handlungsstrang"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Handlungsstrang"
        Me.pan_Titelzeile.ResumeLayout(False)
        Me.pan_Titelzeile.PerformLayout()
        CType(Me.pic_Jahresübersicht, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_Kurzfassung.ResumeLayout(False)
        CType(Me.pic_ScrollRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_ScrollLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Zeitstrahl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_OK As Button
    Friend WithEvents pan_Titelzeile As Panel
    Friend WithEvents lbl_Datum As Label
    Friend WithEvents lbl_Ereignis As Label
    Friend WithEvents lbl_Ort As Label
    Friend WithEvents lbl_Beteiligte As Label
    Friend WithEvents lbl_Kapitel As Label
    Friend WithEvents t_CAL_ID As TextBox
    Friend WithEvents pan_Buttons As Panel
    Friend WithEvents pic_Jahresübersicht As PictureBox
    Friend WithEvents lbl_Hilfe As Label
    Friend WithEvents pan_Scrollpanel As Panel
    Friend WithEvents lbl_Charaktername As Label
    Friend WithEvents tt_Handlungsstrang As ToolTip
    Friend WithEvents t_KapKurzRich As RichTextBox
    Friend WithEvents pan_Kurzfassung As Panel
    Friend WithEvents cms_Dummy As ContextMenuStrip
    Friend WithEvents pic_ScrollRight As PictureBox
    Friend WithEvents pic_ScrollLeft As PictureBox
    Friend WithEvents pic_Zeitstrahl As PictureBox
End Class
