<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Projekt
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
        Me.t_PRJ_ID = New System.Windows.Forms.TextBox()
        Me.t_Monatsziel = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.t_Wochenziel = New System.Windows.Forms.TextBox()
        Me.pan_Wochenziel = New System.Windows.Forms.Panel()
        Me.rb_Zeilen = New System.Windows.Forms.RadioButton()
        Me.rb_Worte = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dt_Start = New System.Windows.Forms.DateTimePicker()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rb_7Tage = New System.Windows.Forms.RadioButton()
        Me.rb_5Tage = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cb_Papierformate = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Projekt_FontDialog = New System.Windows.Forms.FontDialog()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.pan_Papierfarbe = New System.Windows.Forms.Panel()
        Me.pan_PColor3 = New System.Windows.Forms.Panel()
        Me.pan_PColor2 = New System.Windows.Forms.Panel()
        Me.pan_PColor1 = New System.Windows.Forms.Panel()
        Me.frm_Absatzformat = New System.Windows.Forms.GroupBox()
        Me.rb_ObenUnten = New System.Windows.Forms.RadioButton()
        Me.rb_Chevrons = New System.Windows.Forms.RadioButton()
        Me.rb_normal = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.nud_AbsatzAbstandNach = New System.Windows.Forms.NumericUpDown()
        Me.nud_AbsatzAbstandVor = New System.Windows.Forms.NumericUpDown()
        Me.nud_Zeilenabstand = New System.Windows.Forms.NumericUpDown()
        Me.nud_EinzugLinks = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lbl_Zeilenabstand = New System.Windows.Forms.Label()
        Me.lbl_FontProzent = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lbl_mm = New System.Windows.Forms.Label()
        Me.lbl_Einzug = New System.Windows.Forms.Label()
        Me.cb_BodyFont = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cb_BodySize = New System.Windows.Forms.ComboBox()
        Me.pan_Ziele = New System.Windows.Forms.Panel()
        Me.frm_Seitenränder = New System.Windows.Forms.GroupBox()
        Me.nud_unten = New System.Windows.Forms.NumericUpDown()
        Me.nud_oben = New System.Windows.Forms.NumericUpDown()
        Me.nud_rechts = New System.Windows.Forms.NumericUpDown()
        Me.nud_links = New System.Windows.Forms.NumericUpDown()
        Me.lbl_unten = New System.Windows.Forms.Label()
        Me.lbl_oben = New System.Windows.Forms.Label()
        Me.lbl_rechts = New System.Windows.Forms.Label()
        Me.lbl_links = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btn_Optionen = New System.Windows.Forms.Button()
        Me.btn_ExecuteChanges = New System.Windows.Forms.Button()
        Me.ch_Spiegeln = New System.Windows.Forms.CheckBox()
        Me.ch_Doppelseite = New System.Windows.Forms.CheckBox()
        Me.t_PaperColor = New System.Windows.Forms.TextBox()
        Me.t_PBreite = New System.Windows.Forms.TextBox()
        Me.t_PLaenge = New System.Windows.Forms.TextBox()
        Me.frm_Specials = New System.Windows.Forms.GroupBox()
        Me.ch_ShowKapTitel = New System.Windows.Forms.CheckBox()
        Me.t_ProtokollLöschung = New System.Windows.Forms.TextBox()
        Me.frm_Titelformatierung = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.pic_Italic = New System.Windows.Forms.PictureBox()
        Me.pic_Bold = New System.Windows.Forms.PictureBox()
        Me.pic_Align_Right = New System.Windows.Forms.PictureBox()
        Me.pic_Align_Center = New System.Windows.Forms.PictureBox()
        Me.pic_Align_Left = New System.Windows.Forms.PictureBox()
        Me.cb_TitleSize = New System.Windows.Forms.ComboBox()
        Me.cb_TitlelFont = New System.Windows.Forms.ComboBox()
        Me.lbl_SchriftgroesseTitel = New System.Windows.Forms.Label()
        Me.lbl_TitleFont = New System.Windows.Forms.Label()
        Me.btn_Select_Kapitel = New System.Windows.Forms.Button()
        Me.btn_OK_Projekt = New System.Windows.Forms.Button()
        Me.nud_Breite = New System.Windows.Forms.NumericUpDown()
        Me.nud_Höhe = New System.Windows.Forms.NumericUpDown()
        Me.lbl_Breite = New System.Windows.Forms.Label()
        Me.lbl_Höhe = New System.Windows.Forms.Label()
        Me.pan_UserdefiniedPapersize = New System.Windows.Forms.Panel()
        Me.pan_Wochenziel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pan_Papierfarbe.SuspendLayout()
        Me.frm_Absatzformat.SuspendLayout()
        CType(Me.nud_AbsatzAbstandNach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_AbsatzAbstandVor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_Zeilenabstand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_EinzugLinks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_Ziele.SuspendLayout()
        Me.frm_Seitenränder.SuspendLayout()
        CType(Me.nud_unten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_oben, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_rechts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_links, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frm_Specials.SuspendLayout()
        Me.frm_Titelformatierung.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.pic_Italic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Bold, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Align_Right, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Align_Center, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Align_Left, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_Breite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_Höhe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_UserdefiniedPapersize.SuspendLayout()
        Me.SuspendLayout()
        '
        't_PRJ_ID
        '
        Me.t_PRJ_ID.BackColor = System.Drawing.Color.PowderBlue
        Me.t_PRJ_ID.Enabled = False
        Me.t_PRJ_ID.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_PRJ_ID.Location = New System.Drawing.Point(617, 25)
        Me.t_PRJ_ID.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.t_PRJ_ID.MaxLength = 6
        Me.t_PRJ_ID.Name = "t_PRJ_ID"
        Me.t_PRJ_ID.Size = New System.Drawing.Size(62, 47)
        Me.t_PRJ_ID.TabIndex = 111
        Me.t_PRJ_ID.Tag = "0"
        Me.t_PRJ_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't_Monatsziel
        '
        Me.t_Monatsziel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Monatsziel.Location = New System.Drawing.Point(118, 73)
        Me.t_Monatsziel.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Monatsziel.MaxLength = 6
        Me.t_Monatsziel.Name = "t_Monatsziel"
        Me.t_Monatsziel.Size = New System.Drawing.Size(75, 44)
        Me.t_Monatsziel.TabIndex = 999
        Me.t_Monatsziel.TabStop = False
        Me.t_Monatsziel.Tag = "0"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(7, 73)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(107, 26)
        Me.Label5.TabIndex = 112
        Me.Label5.Text = "Monatsziel"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(3, 4)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(298, 26)
        Me.Label1.TabIndex = 112
        Me.Label1.Text = "Welches Wochenziel möchtest Du Dir setzen?"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        't_Wochenziel
        '
        Me.t_Wochenziel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Wochenziel.Location = New System.Drawing.Point(24, 33)
        Me.t_Wochenziel.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Wochenziel.MaxLength = 6
        Me.t_Wochenziel.Name = "t_Wochenziel"
        Me.t_Wochenziel.Size = New System.Drawing.Size(75, 44)
        Me.t_Wochenziel.TabIndex = 2
        Me.t_Wochenziel.Tag = "0"
        '
        'pan_Wochenziel
        '
        Me.pan_Wochenziel.BackColor = System.Drawing.Color.Transparent
        Me.pan_Wochenziel.Controls.Add(Me.rb_Zeilen)
        Me.pan_Wochenziel.Controls.Add(Me.rb_Worte)
        Me.pan_Wochenziel.Location = New System.Drawing.Point(118, 31)
        Me.pan_Wochenziel.Name = "pan_Wochenziel"
        Me.pan_Wochenziel.Size = New System.Drawing.Size(187, 28)
        Me.pan_Wochenziel.TabIndex = 114
        '
        'rb_Zeilen
        '
        Me.rb_Zeilen.AutoSize = True
        Me.rb_Zeilen.Location = New System.Drawing.Point(104, 4)
        Me.rb_Zeilen.Name = "rb_Zeilen"
        Me.rb_Zeilen.Size = New System.Drawing.Size(122, 41)
        Me.rb_Zeilen.TabIndex = 4
        Me.rb_Zeilen.Text = "Zeilen"
        Me.rb_Zeilen.UseVisualStyleBackColor = True
        '
        'rb_Worte
        '
        Me.rb_Worte.AutoSize = True
        Me.rb_Worte.Checked = True
        Me.rb_Worte.Location = New System.Drawing.Point(29, 4)
        Me.rb_Worte.Name = "rb_Worte"
        Me.rb_Worte.Size = New System.Drawing.Size(125, 41)
        Me.rb_Worte.TabIndex = 3
        Me.rb_Worte.TabStop = True
        Me.rb_Worte.Text = "Worte"
        Me.rb_Worte.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(3, 153)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(107, 26)
        Me.Label2.TabIndex = 112
        Me.Label2.Text = "Start am"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dt_Start
        '
        Me.dt_Start.Location = New System.Drawing.Point(118, 153)
        Me.dt_Start.Name = "dt_Start"
        Me.dt_Start.Size = New System.Drawing.Size(187, 44)
        Me.dt_Start.TabIndex = 7
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.rb_7Tage)
        Me.Panel1.Controls.Add(Me.rb_5Tage)
        Me.Panel1.Location = New System.Drawing.Point(118, 113)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(187, 28)
        Me.Panel1.TabIndex = 114
        '
        'rb_7Tage
        '
        Me.rb_7Tage.AutoSize = True
        Me.rb_7Tage.Location = New System.Drawing.Point(104, 4)
        Me.rb_7Tage.Name = "rb_7Tage"
        Me.rb_7Tage.Size = New System.Drawing.Size(126, 41)
        Me.rb_7Tage.TabIndex = 6
        Me.rb_7Tage.Text = "7 Tage"
        Me.rb_7Tage.UseVisualStyleBackColor = True
        '
        'rb_5Tage
        '
        Me.rb_5Tage.AutoSize = True
        Me.rb_5Tage.Checked = True
        Me.rb_5Tage.Location = New System.Drawing.Point(29, 4)
        Me.rb_5Tage.Name = "rb_5Tage"
        Me.rb_5Tage.Size = New System.Drawing.Size(126, 41)
        Me.rb_5Tage.TabIndex = 5
        Me.rb_5Tage.TabStop = True
        Me.rb_5Tage.Text = "5 Tage"
        Me.rb_5Tage.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(4, 117)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(129, 22)
        Me.Label3.TabIndex = 112
        Me.Label3.Text = "Arbeitstage/Woche"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cb_Papierformate
        '
        Me.cb_Papierformate.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cb_Papierformate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_Papierformate.FormattingEnabled = True
        Me.cb_Papierformate.Items.AddRange(New Object() {"DIN A4", "DIN A5", "Letter", "Legal"})
        Me.cb_Papierformate.Location = New System.Drawing.Point(15, 30)
        Me.cb_Papierformate.Name = "cb_Papierformate"
        Me.cb_Papierformate.Size = New System.Drawing.Size(313, 45)
        Me.cb_Papierformate.TabIndex = 1000
        Me.cb_Papierformate.Tag = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(15, 13)
        Me.Label4.Margin = New System.Windows.Forms.Padding(12, 0, 12, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(314, 32)
        Me.Label4.TabIndex = 109
        Me.Label4.Text = "Papierformat für das Projekt"
        '
        'Projekt_FontDialog
        '
        Me.Projekt_FontDialog.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(17, 91)
        Me.Label8.Margin = New System.Windows.Forms.Padding(12, 0, 12, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(136, 32)
        Me.Label8.TabIndex = 109
        Me.Label8.Text = "Papierfarbe"
        '
        'pan_Papierfarbe
        '
        Me.pan_Papierfarbe.BackColor = System.Drawing.Color.Gainsboro
        Me.pan_Papierfarbe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_Papierfarbe.Controls.Add(Me.pan_PColor3)
        Me.pan_Papierfarbe.Controls.Add(Me.pan_PColor2)
        Me.pan_Papierfarbe.Controls.Add(Me.pan_PColor1)
        Me.pan_Papierfarbe.Location = New System.Drawing.Point(15, 108)
        Me.pan_Papierfarbe.Name = "pan_Papierfarbe"
        Me.pan_Papierfarbe.Size = New System.Drawing.Size(313, 150)
        Me.pan_Papierfarbe.TabIndex = 1003
        '
        'pan_PColor3
        '
        Me.pan_PColor3.BackColor = System.Drawing.Color.Ivory
        Me.pan_PColor3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_PColor3.Location = New System.Drawing.Point(212, 14)
        Me.pan_PColor3.Name = "pan_PColor3"
        Me.pan_PColor3.Size = New System.Drawing.Size(82, 122)
        Me.pan_PColor3.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.pan_PColor3, "Ivory")
        '
        'pan_PColor2
        '
        Me.pan_PColor2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pan_PColor2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_PColor2.Location = New System.Drawing.Point(114, 14)
        Me.pan_PColor2.Name = "pan_PColor2"
        Me.pan_PColor2.Size = New System.Drawing.Size(82, 122)
        Me.pan_PColor2.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.pan_PColor2, "White Smoke")
        '
        'pan_PColor1
        '
        Me.pan_PColor1.BackColor = System.Drawing.Color.White
        Me.pan_PColor1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_PColor1.Location = New System.Drawing.Point(16, 14)
        Me.pan_PColor1.Name = "pan_PColor1"
        Me.pan_PColor1.Size = New System.Drawing.Size(82, 122)
        Me.pan_PColor1.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.pan_PColor1, "White")
        '
        'frm_Absatzformat
        '
        Me.frm_Absatzformat.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frm_Absatzformat.BackColor = System.Drawing.Color.Transparent
        Me.frm_Absatzformat.Controls.Add(Me.rb_ObenUnten)
        Me.frm_Absatzformat.Controls.Add(Me.rb_Chevrons)
        Me.frm_Absatzformat.Controls.Add(Me.rb_normal)
        Me.frm_Absatzformat.Controls.Add(Me.Label6)
        Me.frm_Absatzformat.Controls.Add(Me.nud_AbsatzAbstandNach)
        Me.frm_Absatzformat.Controls.Add(Me.nud_AbsatzAbstandVor)
        Me.frm_Absatzformat.Controls.Add(Me.nud_Zeilenabstand)
        Me.frm_Absatzformat.Controls.Add(Me.nud_EinzugLinks)
        Me.frm_Absatzformat.Controls.Add(Me.Label10)
        Me.frm_Absatzformat.Controls.Add(Me.Label9)
        Me.frm_Absatzformat.Controls.Add(Me.lbl_Zeilenabstand)
        Me.frm_Absatzformat.Controls.Add(Me.lbl_FontProzent)
        Me.frm_Absatzformat.Controls.Add(Me.Label13)
        Me.frm_Absatzformat.Controls.Add(Me.Label11)
        Me.frm_Absatzformat.Controls.Add(Me.lbl_mm)
        Me.frm_Absatzformat.Controls.Add(Me.lbl_Einzug)
        Me.frm_Absatzformat.Controls.Add(Me.cb_BodyFont)
        Me.frm_Absatzformat.Controls.Add(Me.Label12)
        Me.frm_Absatzformat.Controls.Add(Me.Label7)
        Me.frm_Absatzformat.Controls.Add(Me.cb_BodySize)
        Me.frm_Absatzformat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.frm_Absatzformat.ForeColor = System.Drawing.Color.Black
        Me.frm_Absatzformat.Location = New System.Drawing.Point(354, 212)
        Me.frm_Absatzformat.Name = "frm_Absatzformat"
        Me.frm_Absatzformat.Size = New System.Drawing.Size(317, 279)
        Me.frm_Absatzformat.TabIndex = 1002
        Me.frm_Absatzformat.TabStop = False
        Me.frm_Absatzformat.Text = " Formatierung Kapitel-Text "
        '
        'rb_ObenUnten
        '
        Me.rb_ObenUnten.AutoSize = True
        Me.rb_ObenUnten.BackColor = System.Drawing.Color.Transparent
        Me.rb_ObenUnten.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb_ObenUnten.Location = New System.Drawing.Point(185, 235)
        Me.rb_ObenUnten.Name = "rb_ObenUnten"
        Me.rb_ObenUnten.Size = New System.Drawing.Size(96, 50)
        Me.rb_ObenUnten.TabIndex = 1002
        Me.rb_ObenUnten.Text = "„" & Global.Microsoft.VisualBasic.ChrW(8202) & " """
        Me.rb_ObenUnten.UseVisualStyleBackColor = False
        '
        'rb_Chevrons
        '
        Me.rb_Chevrons.AutoSize = True
        Me.rb_Chevrons.BackColor = System.Drawing.Color.Transparent
        Me.rb_Chevrons.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb_Chevrons.Location = New System.Drawing.Point(100, 235)
        Me.rb_Chevrons.Name = "rb_Chevrons"
        Me.rb_Chevrons.Size = New System.Drawing.Size(116, 50)
        Me.rb_Chevrons.TabIndex = 1003
        Me.rb_Chevrons.Text = "»  « "
        Me.rb_Chevrons.UseVisualStyleBackColor = False
        '
        'rb_normal
        '
        Me.rb_normal.AutoSize = True
        Me.rb_normal.BackColor = System.Drawing.Color.Transparent
        Me.rb_normal.Checked = True
        Me.rb_normal.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb_normal.Location = New System.Drawing.Point(20, 238)
        Me.rb_normal.Name = "rb_normal"
        Me.rb_normal.Size = New System.Drawing.Size(99, 50)
        Me.rb_normal.TabIndex = 1001
        Me.rb_normal.TabStop = True
        Me.rb_normal.Text = """  """
        Me.rb_normal.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(15, 217)
        Me.Label6.Margin = New System.Windows.Forms.Padding(12, 0, 12, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(341, 32)
        Me.Label6.TabIndex = 1004
        Me.Label6.Text = "Anführungszeichen für Dialoge"
        '
        'nud_AbsatzAbstandNach
        '
        Me.nud_AbsatzAbstandNach.BackColor = System.Drawing.Color.WhiteSmoke
        Me.nud_AbsatzAbstandNach.Location = New System.Drawing.Point(159, 179)
        Me.nud_AbsatzAbstandNach.Name = "nud_AbsatzAbstandNach"
        Me.nud_AbsatzAbstandNach.Size = New System.Drawing.Size(53, 44)
        Me.nud_AbsatzAbstandNach.TabIndex = 113
        Me.nud_AbsatzAbstandNach.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_AbsatzAbstandNach.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'nud_AbsatzAbstandVor
        '
        Me.nud_AbsatzAbstandVor.BackColor = System.Drawing.Color.WhiteSmoke
        Me.nud_AbsatzAbstandVor.Location = New System.Drawing.Point(159, 147)
        Me.nud_AbsatzAbstandVor.Name = "nud_AbsatzAbstandVor"
        Me.nud_AbsatzAbstandVor.Size = New System.Drawing.Size(53, 44)
        Me.nud_AbsatzAbstandVor.TabIndex = 113
        Me.nud_AbsatzAbstandVor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_AbsatzAbstandVor.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'nud_Zeilenabstand
        '
        Me.nud_Zeilenabstand.BackColor = System.Drawing.Color.WhiteSmoke
        Me.nud_Zeilenabstand.Location = New System.Drawing.Point(118, 115)
        Me.nud_Zeilenabstand.Maximum = New Decimal(New Integer() {500, 0, 0, 0})
        Me.nud_Zeilenabstand.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nud_Zeilenabstand.Name = "nud_Zeilenabstand"
        Me.nud_Zeilenabstand.Size = New System.Drawing.Size(53, 44)
        Me.nud_Zeilenabstand.TabIndex = 113
        Me.nud_Zeilenabstand.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_Zeilenabstand.Value = New Decimal(New Integer() {150, 0, 0, 0})
        '
        'nud_EinzugLinks
        '
        Me.nud_EinzugLinks.BackColor = System.Drawing.Color.WhiteSmoke
        Me.nud_EinzugLinks.Location = New System.Drawing.Point(118, 83)
        Me.nud_EinzugLinks.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_EinzugLinks.Name = "nud_EinzugLinks"
        Me.nud_EinzugLinks.Size = New System.Drawing.Size(53, 44)
        Me.nud_EinzugLinks.TabIndex = 113
        Me.nud_EinzugLinks.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_EinzugLinks.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(15, 177)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(141, 26)
        Me.Label10.TabIndex = 112
        Me.Label10.Text = "Absatz Abstand-nach"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(15, 145)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(141, 26)
        Me.Label9.TabIndex = 112
        Me.Label9.Text = "Absatz Abstand-vor"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Zeilenabstand
        '
        Me.lbl_Zeilenabstand.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Zeilenabstand.Location = New System.Drawing.Point(15, 113)
        Me.lbl_Zeilenabstand.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Zeilenabstand.Name = "lbl_Zeilenabstand"
        Me.lbl_Zeilenabstand.Size = New System.Drawing.Size(103, 26)
        Me.lbl_Zeilenabstand.TabIndex = 112
        Me.lbl_Zeilenabstand.Text = "Zeilenabstand"
        Me.lbl_Zeilenabstand.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_FontProzent
        '
        Me.lbl_FontProzent.BackColor = System.Drawing.Color.Transparent
        Me.lbl_FontProzent.Location = New System.Drawing.Point(175, 115)
        Me.lbl_FontProzent.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_FontProzent.Name = "lbl_FontProzent"
        Me.lbl_FontProzent.Size = New System.Drawing.Size(112, 26)
        Me.lbl_FontProzent.TabIndex = 112
        Me.lbl_FontProzent.Text = "% der Fonthöhe"
        Me.lbl_FontProzent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(218, 177)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(37, 26)
        Me.Label13.TabIndex = 112
        Me.Label13.Text = "mm"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(218, 145)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(37, 26)
        Me.Label11.TabIndex = 112
        Me.Label11.Text = "mm"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_mm
        '
        Me.lbl_mm.BackColor = System.Drawing.Color.Transparent
        Me.lbl_mm.Location = New System.Drawing.Point(175, 83)
        Me.lbl_mm.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_mm.Name = "lbl_mm"
        Me.lbl_mm.Size = New System.Drawing.Size(37, 26)
        Me.lbl_mm.TabIndex = 112
        Me.lbl_mm.Text = "mm"
        Me.lbl_mm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Einzug
        '
        Me.lbl_Einzug.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Einzug.Location = New System.Drawing.Point(15, 81)
        Me.lbl_Einzug.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Einzug.Name = "lbl_Einzug"
        Me.lbl_Einzug.Size = New System.Drawing.Size(103, 26)
        Me.lbl_Einzug.TabIndex = 112
        Me.lbl_Einzug.Text = "Einzug 1. Zeile"
        Me.lbl_Einzug.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cb_BodyFont
        '
        Me.cb_BodyFont.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cb_BodyFont.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_BodyFont.FormattingEnabled = True
        Me.cb_BodyFont.Items.AddRange(New Object() {"Arial", "Courier New", "Franklin Gothic Medium", "Garamond", "Lucida Sans Unicode", "Microsoft Sans Serif", "Palatino Linotype", "SegoeUI", "Tahoma", "Times New Roman", "Verdana"})
        Me.cb_BodyFont.Location = New System.Drawing.Point(10, 47)
        Me.cb_BodyFont.Name = "cb_BodyFont"
        Me.cb_BodyFont.Size = New System.Drawing.Size(211, 45)
        Me.cb_BodyFont.TabIndex = 1000
        Me.cb_BodyFont.Tag = "0"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(235, 30)
        Me.Label12.Margin = New System.Windows.Forms.Padding(12, 0, 12, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(145, 32)
        Me.Label12.TabIndex = 109
        Me.Label12.Text = "Schriftgröße"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(10, 30)
        Me.Label7.Margin = New System.Windows.Forms.Padding(12, 0, 12, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(113, 32)
        Me.Label7.TabIndex = 109
        Me.Label7.Text = "Schriftart"
        '
        'cb_BodySize
        '
        Me.cb_BodySize.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_BodySize.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cb_BodySize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_BodySize.FormattingEnabled = True
        Me.cb_BodySize.Items.AddRange(New Object() {"8", "9", "10", "11", "12", "14"})
        Me.cb_BodySize.Location = New System.Drawing.Point(235, 47)
        Me.cb_BodySize.Name = "cb_BodySize"
        Me.cb_BodySize.Size = New System.Drawing.Size(71, 45)
        Me.cb_BodySize.TabIndex = 1000
        Me.cb_BodySize.Tag = "0"
        '
        'pan_Ziele
        '
        Me.pan_Ziele.BackColor = System.Drawing.Color.Transparent
        Me.pan_Ziele.Controls.Add(Me.dt_Start)
        Me.pan_Ziele.Controls.Add(Me.pan_Wochenziel)
        Me.pan_Ziele.Controls.Add(Me.t_Wochenziel)
        Me.pan_Ziele.Controls.Add(Me.t_Monatsziel)
        Me.pan_Ziele.Controls.Add(Me.Label1)
        Me.pan_Ziele.Controls.Add(Me.Label3)
        Me.pan_Ziele.Controls.Add(Me.Label2)
        Me.pan_Ziele.Controls.Add(Me.Panel1)
        Me.pan_Ziele.Controls.Add(Me.Label5)
        Me.pan_Ziele.Location = New System.Drawing.Point(14, 459)
        Me.pan_Ziele.Name = "pan_Ziele"
        Me.pan_Ziele.Size = New System.Drawing.Size(313, 205)
        Me.pan_Ziele.TabIndex = 1005
        '
        'frm_Seitenränder
        '
        Me.frm_Seitenränder.BackColor = System.Drawing.Color.Transparent
        Me.frm_Seitenränder.Controls.Add(Me.nud_unten)
        Me.frm_Seitenränder.Controls.Add(Me.nud_oben)
        Me.frm_Seitenränder.Controls.Add(Me.nud_rechts)
        Me.frm_Seitenränder.Controls.Add(Me.nud_links)
        Me.frm_Seitenränder.Controls.Add(Me.lbl_unten)
        Me.frm_Seitenränder.Controls.Add(Me.lbl_oben)
        Me.frm_Seitenränder.Controls.Add(Me.lbl_rechts)
        Me.frm_Seitenränder.Controls.Add(Me.lbl_links)
        Me.frm_Seitenränder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.frm_Seitenränder.ForeColor = System.Drawing.Color.Black
        Me.frm_Seitenränder.Location = New System.Drawing.Point(14, 298)
        Me.frm_Seitenränder.Name = "frm_Seitenränder"
        Me.frm_Seitenränder.Size = New System.Drawing.Size(164, 155)
        Me.frm_Seitenränder.TabIndex = 1002
        Me.frm_Seitenränder.TabStop = False
        Me.frm_Seitenränder.Text = " Seitenränder in mm "
        '
        'nud_unten
        '
        Me.nud_unten.Location = New System.Drawing.Point(80, 118)
        Me.nud_unten.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nud_unten.Name = "nud_unten"
        Me.nud_unten.Size = New System.Drawing.Size(65, 44)
        Me.nud_unten.TabIndex = 118
        Me.nud_unten.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_unten.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'nud_oben
        '
        Me.nud_oben.Location = New System.Drawing.Point(80, 88)
        Me.nud_oben.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nud_oben.Name = "nud_oben"
        Me.nud_oben.Size = New System.Drawing.Size(65, 44)
        Me.nud_oben.TabIndex = 119
        Me.nud_oben.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_oben.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'nud_rechts
        '
        Me.nud_rechts.Location = New System.Drawing.Point(80, 58)
        Me.nud_rechts.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nud_rechts.Name = "nud_rechts"
        Me.nud_rechts.Size = New System.Drawing.Size(65, 44)
        Me.nud_rechts.TabIndex = 120
        Me.nud_rechts.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_rechts.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'nud_links
        '
        Me.nud_links.Location = New System.Drawing.Point(80, 28)
        Me.nud_links.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nud_links.Name = "nud_links"
        Me.nud_links.Size = New System.Drawing.Size(65, 44)
        Me.nud_links.TabIndex = 121
        Me.nud_links.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_links.Value = New Decimal(New Integer() {25, 0, 0, 0})
        '
        'lbl_unten
        '
        Me.lbl_unten.BackColor = System.Drawing.Color.Transparent
        Me.lbl_unten.Location = New System.Drawing.Point(5, 116)
        Me.lbl_unten.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_unten.Name = "lbl_unten"
        Me.lbl_unten.Size = New System.Drawing.Size(68, 26)
        Me.lbl_unten.TabIndex = 114
        Me.lbl_unten.Text = "Unten"
        Me.lbl_unten.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_oben
        '
        Me.lbl_oben.BackColor = System.Drawing.Color.Transparent
        Me.lbl_oben.Location = New System.Drawing.Point(5, 87)
        Me.lbl_oben.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_oben.Name = "lbl_oben"
        Me.lbl_oben.Size = New System.Drawing.Size(68, 26)
        Me.lbl_oben.TabIndex = 115
        Me.lbl_oben.Text = "Oben"
        Me.lbl_oben.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_rechts
        '
        Me.lbl_rechts.BackColor = System.Drawing.Color.Transparent
        Me.lbl_rechts.Location = New System.Drawing.Point(5, 56)
        Me.lbl_rechts.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_rechts.Name = "lbl_rechts"
        Me.lbl_rechts.Size = New System.Drawing.Size(68, 26)
        Me.lbl_rechts.TabIndex = 116
        Me.lbl_rechts.Text = "Rechts"
        Me.lbl_rechts.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_links
        '
        Me.lbl_links.BackColor = System.Drawing.Color.Transparent
        Me.lbl_links.Location = New System.Drawing.Point(5, 26)
        Me.lbl_links.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_links.Name = "lbl_links"
        Me.lbl_links.Size = New System.Drawing.Size(68, 26)
        Me.lbl_links.TabIndex = 117
        Me.lbl_links.Text = "Links"
        Me.lbl_links.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btn_Optionen
        '
        Me.btn_Optionen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Optionen.BackColor = System.Drawing.Color.Transparent
        Me.btn_Optionen.BackgroundImage = My.Resources.Resources.Skript_Schalter_Rechtschreibung
        Me.btn_Optionen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Optionen.FlatAppearance.BorderSize = 0
        Me.btn_Optionen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Optionen.Location = New System.Drawing.Point(355, 544)
        Me.btn_Optionen.Name = "btn_Optionen"
        Me.btn_Optionen.Size = New System.Drawing.Size(318, 33)
        Me.btn_Optionen.TabIndex = 1018
        Me.btn_Optionen.Text = "Rechtschreibung und Silbentrennung"
        Me.ToolTip1.SetToolTip(Me.btn_Optionen, "Einstellungen zu Rechtschreibung, Silbentrennung und Thesaurus")
        Me.btn_Optionen.UseVisualStyleBackColor = False
        '
        'btn_ExecuteChanges
        '
        Me.btn_ExecuteChanges.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_ExecuteChanges.BackColor = System.Drawing.Color.Transparent
        Me.btn_ExecuteChanges.BackgroundImage = My.Resources.Resources.Skript_Schalter_Anwenden
        Me.btn_ExecuteChanges.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_ExecuteChanges.FlatAppearance.BorderSize = 0
        Me.btn_ExecuteChanges.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btn_ExecuteChanges.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_ExecuteChanges.Location = New System.Drawing.Point(355, 633)
        Me.btn_ExecuteChanges.Name = "btn_ExecuteChanges"
        Me.btn_ExecuteChanges.Size = New System.Drawing.Size(195, 33)
        Me.btn_ExecuteChanges.TabIndex = 1017
        Me.btn_ExecuteChanges.Text = "     Änderungen anwenden"
        Me.ToolTip1.SetToolTip(Me.btn_ExecuteChanges, "Speichert die Einstellungen und wendet sie auf das Manuskript an")
        Me.btn_ExecuteChanges.UseVisualStyleBackColor = False
        '
        'ch_Spiegeln
        '
        Me.ch_Spiegeln.AutoSize = True
        Me.ch_Spiegeln.BackColor = System.Drawing.Color.Transparent
        Me.ch_Spiegeln.Location = New System.Drawing.Point(12, 25)
        Me.ch_Spiegeln.Name = "ch_Spiegeln"
        Me.ch_Spiegeln.Size = New System.Drawing.Size(219, 41)
        Me.ch_Spiegeln.TabIndex = 1006
        Me.ch_Spiegeln.Text = "Re-Li-spiegeln"
        Me.ch_Spiegeln.UseVisualStyleBackColor = False
        '
        'ch_Doppelseite
        '
        Me.ch_Doppelseite.AutoSize = True
        Me.ch_Doppelseite.BackColor = System.Drawing.Color.Transparent
        Me.ch_Doppelseite.Location = New System.Drawing.Point(12, 55)
        Me.ch_Doppelseite.Name = "ch_Doppelseite"
        Me.ch_Doppelseite.Size = New System.Drawing.Size(196, 41)
        Me.ch_Doppelseite.TabIndex = 1006
        Me.ch_Doppelseite.Text = "Doppelseite"
        Me.ch_Doppelseite.UseVisualStyleBackColor = False
        '
        't_PaperColor
        '
        Me.t_PaperColor.BackColor = System.Drawing.Color.PowderBlue
        Me.t_PaperColor.Enabled = False
        Me.t_PaperColor.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_PaperColor.Location = New System.Drawing.Point(217, 267)
        Me.t_PaperColor.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.t_PaperColor.MaxLength = 6
        Me.t_PaperColor.Name = "t_PaperColor"
        Me.t_PaperColor.Size = New System.Drawing.Size(110, 47)
        Me.t_PaperColor.TabIndex = 1007
        Me.t_PaperColor.Tag = "0"
        Me.t_PaperColor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't_PBreite
        '
        Me.t_PBreite.BackColor = System.Drawing.Color.PowderBlue
        Me.t_PBreite.Enabled = False
        Me.t_PBreite.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_PBreite.Location = New System.Drawing.Point(195, 3)
        Me.t_PBreite.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.t_PBreite.MaxLength = 6
        Me.t_PBreite.Name = "t_PBreite"
        Me.t_PBreite.Size = New System.Drawing.Size(55, 47)
        Me.t_PBreite.TabIndex = 1008
        Me.t_PBreite.Tag = "0"
        Me.t_PBreite.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't_PLaenge
        '
        Me.t_PLaenge.BackColor = System.Drawing.Color.PowderBlue
        Me.t_PLaenge.Enabled = False
        Me.t_PLaenge.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_PLaenge.Location = New System.Drawing.Point(273, 3)
        Me.t_PLaenge.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.t_PLaenge.MaxLength = 6
        Me.t_PLaenge.Name = "t_PLaenge"
        Me.t_PLaenge.Size = New System.Drawing.Size(55, 47)
        Me.t_PLaenge.TabIndex = 1008
        Me.t_PLaenge.Tag = "0"
        Me.t_PLaenge.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'frm_Specials
        '
        Me.frm_Specials.Controls.Add(Me.ch_Spiegeln)
        Me.frm_Specials.Controls.Add(Me.ch_Doppelseite)
        Me.frm_Specials.Location = New System.Drawing.Point(187, 298)
        Me.frm_Specials.Name = "frm_Specials"
        Me.frm_Specials.Size = New System.Drawing.Size(139, 155)
        Me.frm_Specials.TabIndex = 1009
        Me.frm_Specials.TabStop = False
        Me.frm_Specials.Text = " Spezielles "
        Me.frm_Specials.Visible = False
        '
        'ch_ShowKapTitel
        '
        Me.ch_ShowKapTitel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ch_ShowKapTitel.AutoSize = True
        Me.ch_ShowKapTitel.BackColor = System.Drawing.Color.Transparent
        Me.ch_ShowKapTitel.Location = New System.Drawing.Point(112, 26)
        Me.ch_ShowKapTitel.Name = "ch_ShowKapTitel"
        Me.ch_ShowKapTitel.Size = New System.Drawing.Size(498, 41)
        Me.ch_ShowKapTitel.TabIndex = 1010
        Me.ch_ShowKapTitel.Text = "Kapitel-Titel im Manuskript anzeigen"
        Me.ch_ShowKapTitel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ch_ShowKapTitel.UseVisualStyleBackColor = False
        '
        't_ProtokollLöschung
        '
        Me.t_ProtokollLöschung.Location = New System.Drawing.Point(14, 1)
        Me.t_ProtokollLöschung.Multiline = True
        Me.t_ProtokollLöschung.Name = "t_ProtokollLöschung"
        Me.t_ProtokollLöschung.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.t_ProtokollLöschung.Size = New System.Drawing.Size(665, 18)
        Me.t_ProtokollLöschung.TabIndex = 1015
        Me.t_ProtokollLöschung.Visible = False
        '
        'frm_Titelformatierung
        '
        Me.frm_Titelformatierung.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frm_Titelformatierung.BackColor = System.Drawing.Color.Transparent
        Me.frm_Titelformatierung.Controls.Add(Me.Panel2)
        Me.frm_Titelformatierung.Controls.Add(Me.cb_TitleSize)
        Me.frm_Titelformatierung.Controls.Add(Me.cb_TitlelFont)
        Me.frm_Titelformatierung.Controls.Add(Me.lbl_SchriftgroesseTitel)
        Me.frm_Titelformatierung.Controls.Add(Me.lbl_TitleFont)
        Me.frm_Titelformatierung.Location = New System.Drawing.Point(355, 61)
        Me.frm_Titelformatierung.Name = "frm_Titelformatierung"
        Me.frm_Titelformatierung.Size = New System.Drawing.Size(316, 139)
        Me.frm_Titelformatierung.TabIndex = 1016
        Me.frm_Titelformatierung.TabStop = False
        Me.frm_Titelformatierung.Text = " Formatierung Kapitel-Titel "
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.pic_Italic)
        Me.Panel2.Controls.Add(Me.pic_Bold)
        Me.Panel2.Controls.Add(Me.pic_Align_Right)
        Me.Panel2.Controls.Add(Me.pic_Align_Center)
        Me.Panel2.Controls.Add(Me.pic_Align_Left)
        Me.Panel2.Location = New System.Drawing.Point(5, 87)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(305, 40)
        Me.Panel2.TabIndex = 1018
        '
        'pic_Italic
        '
        Me.pic_Italic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_Italic.ErrorImage = Nothing
        Me.pic_Italic.Image = My.Resources.Resources.Skript_Schalter_Kursiv
        Me.pic_Italic.InitialImage = Nothing
        Me.pic_Italic.Location = New System.Drawing.Point(203, 5)
        Me.pic_Italic.Name = "pic_Italic"
        Me.pic_Italic.Size = New System.Drawing.Size(32, 32)
        Me.pic_Italic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Italic.TabIndex = 0
        Me.pic_Italic.TabStop = False
        '
        'pic_Bold
        '
        Me.pic_Bold.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pic_Bold.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_Bold.Image = My.Resources.Resources.Skript_Schalter_Fett
        Me.pic_Bold.InitialImage = Nothing
        Me.pic_Bold.Location = New System.Drawing.Point(158, 5)
        Me.pic_Bold.Name = "pic_Bold"
        Me.pic_Bold.Size = New System.Drawing.Size(32, 32)
        Me.pic_Bold.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Bold.TabIndex = 0
        Me.pic_Bold.TabStop = False
        '
        'pic_Align_Right
        '
        Me.pic_Align_Right.BackColor = System.Drawing.Color.Transparent
        Me.pic_Align_Right.BackgroundImage = My.Resources.Resources.Skript_Schalter_Rechtsbündig
        Me.pic_Align_Right.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pic_Align_Right.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_Align_Right.ErrorImage = Nothing
        Me.pic_Align_Right.InitialImage = Nothing
        Me.pic_Align_Right.Location = New System.Drawing.Point(103, 4)
        Me.pic_Align_Right.Name = "pic_Align_Right"
        Me.pic_Align_Right.Size = New System.Drawing.Size(32, 32)
        Me.pic_Align_Right.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_Align_Right.TabIndex = 0
        Me.pic_Align_Right.TabStop = False
        '
        'pic_Align_Center
        '
        Me.pic_Align_Center.BackgroundImage = My.Resources.Resources.Skript_Schalter_Mittig
        Me.pic_Align_Center.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pic_Align_Center.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_Align_Center.ErrorImage = Nothing
        Me.pic_Align_Center.InitialImage = Nothing
        Me.pic_Align_Center.Location = New System.Drawing.Point(53, 4)
        Me.pic_Align_Center.Name = "pic_Align_Center"
        Me.pic_Align_Center.Size = New System.Drawing.Size(32, 32)
        Me.pic_Align_Center.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_Align_Center.TabIndex = 0
        Me.pic_Align_Center.TabStop = False
        '
        'pic_Align_Left
        '
        Me.pic_Align_Left.BackColor = System.Drawing.Color.Transparent
        Me.pic_Align_Left.BackgroundImage = My.Resources.Resources.Skript_Schalter_Linksbündig
        Me.pic_Align_Left.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pic_Align_Left.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_Align_Left.Location = New System.Drawing.Point(5, 4)
        Me.pic_Align_Left.Name = "pic_Align_Left"
        Me.pic_Align_Left.Size = New System.Drawing.Size(32, 32)
        Me.pic_Align_Left.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_Align_Left.TabIndex = 0
        Me.pic_Align_Left.TabStop = False
        '
        'cb_TitleSize
        '
        Me.cb_TitleSize.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_TitleSize.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cb_TitleSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_TitleSize.FormattingEnabled = True
        Me.cb_TitleSize.Items.AddRange(New Object() {"11", "12", "14", "16", "20", "24"})
        Me.cb_TitleSize.Location = New System.Drawing.Point(236, 47)
        Me.cb_TitleSize.Name = "cb_TitleSize"
        Me.cb_TitleSize.Size = New System.Drawing.Size(71, 45)
        Me.cb_TitleSize.TabIndex = 1016
        Me.cb_TitleSize.Tag = "0"
        '
        'cb_TitlelFont
        '
        Me.cb_TitlelFont.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cb_TitlelFont.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_TitlelFont.FormattingEnabled = True
        Me.cb_TitlelFont.Location = New System.Drawing.Point(10, 47)
        Me.cb_TitlelFont.Name = "cb_TitlelFont"
        Me.cb_TitlelFont.Size = New System.Drawing.Size(211, 45)
        Me.cb_TitlelFont.TabIndex = 1017
        Me.cb_TitlelFont.Tag = "0"
        '
        'lbl_SchriftgroesseTitel
        '
        Me.lbl_SchriftgroesseTitel.AutoSize = True
        Me.lbl_SchriftgroesseTitel.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SchriftgroesseTitel.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SchriftgroesseTitel.Location = New System.Drawing.Point(236, 30)
        Me.lbl_SchriftgroesseTitel.Margin = New System.Windows.Forms.Padding(12, 0, 12, 0)
        Me.lbl_SchriftgroesseTitel.Name = "lbl_SchriftgroesseTitel"
        Me.lbl_SchriftgroesseTitel.Size = New System.Drawing.Size(145, 32)
        Me.lbl_SchriftgroesseTitel.TabIndex = 1013
        Me.lbl_SchriftgroesseTitel.Text = "Schriftgröße"
        '
        'lbl_TitleFont
        '
        Me.lbl_TitleFont.AutoSize = True
        Me.lbl_TitleFont.BackColor = System.Drawing.Color.Transparent
        Me.lbl_TitleFont.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_TitleFont.Location = New System.Drawing.Point(10, 30)
        Me.lbl_TitleFont.Margin = New System.Windows.Forms.Padding(12, 0, 12, 0)
        Me.lbl_TitleFont.Name = "lbl_TitleFont"
        Me.lbl_TitleFont.Size = New System.Drawing.Size(113, 32)
        Me.lbl_TitleFont.TabIndex = 1015
        Me.lbl_TitleFont.Text = "Schriftart"
        '
        'btn_Select_Kapitel
        '
        Me.btn_Select_Kapitel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Select_Kapitel.BackColor = System.Drawing.Color.Transparent
        Me.btn_Select_Kapitel.BackgroundImage = My.Resources.Resources.Skript_Schalter_Rechtschreibung
        Me.btn_Select_Kapitel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Select_Kapitel.FlatAppearance.BorderSize = 0
        Me.btn_Select_Kapitel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Select_Kapitel.Location = New System.Drawing.Point(355, 589)
        Me.btn_Select_Kapitel.Name = "btn_Select_Kapitel"
        Me.btn_Select_Kapitel.Size = New System.Drawing.Size(318, 33)
        Me.btn_Select_Kapitel.TabIndex = 8
        Me.btn_Select_Kapitel.Text = "Kapitel zur Bearbeitung auswählen"
        Me.btn_Select_Kapitel.UseVisualStyleBackColor = False
        '
        'btn_OK_Projekt
        '
        Me.btn_OK_Projekt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_OK_Projekt.BackColor = System.Drawing.Color.Transparent
        Me.btn_OK_Projekt.BackgroundImage = My.Resources.Resources.Skript_Schalter_OK
        Me.btn_OK_Projekt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_OK_Projekt.FlatAppearance.BorderSize = 0
        Me.btn_OK_Projekt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_OK_Projekt.Location = New System.Drawing.Point(575, 633)
        Me.btn_OK_Projekt.Name = "btn_OK_Projekt"
        Me.btn_OK_Projekt.Size = New System.Drawing.Size(98, 33)
        Me.btn_OK_Projekt.TabIndex = 10
        Me.btn_OK_Projekt.Tag = "0"
        Me.btn_OK_Projekt.Text = "OK"
        Me.btn_OK_Projekt.UseVisualStyleBackColor = False
        '
        'nud_Breite
        '
        Me.nud_Breite.Location = New System.Drawing.Point(114, 5)
        Me.nud_Breite.Maximum = New Decimal(New Integer() {320, 0, 0, 0})
        Me.nud_Breite.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.nud_Breite.Name = "nud_Breite"
        Me.nud_Breite.Size = New System.Drawing.Size(65, 44)
        Me.nud_Breite.TabIndex = 1021
        Me.nud_Breite.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_Breite.Value = New Decimal(New Integer() {200, 0, 0, 0})
        '
        'nud_Höhe
        '
        Me.nud_Höhe.Location = New System.Drawing.Point(245, 5)
        Me.nud_Höhe.Maximum = New Decimal(New Integer() {320, 0, 0, 0})
        Me.nud_Höhe.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.nud_Höhe.Name = "nud_Höhe"
        Me.nud_Höhe.Size = New System.Drawing.Size(65, 44)
        Me.nud_Höhe.TabIndex = 1022
        Me.nud_Höhe.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_Höhe.Value = New Decimal(New Integer() {300, 0, 0, 0})
        '
        'lbl_Breite
        '
        Me.lbl_Breite.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Breite.Location = New System.Drawing.Point(40, 3)
        Me.lbl_Breite.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Breite.Name = "lbl_Breite"
        Me.lbl_Breite.Size = New System.Drawing.Size(68, 26)
        Me.lbl_Breite.TabIndex = 1019
        Me.lbl_Breite.Text = "Breite"
        Me.lbl_Breite.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Höhe
        '
        Me.lbl_Höhe.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Höhe.Location = New System.Drawing.Point(175, 3)
        Me.lbl_Höhe.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Höhe.Name = "lbl_Höhe"
        Me.lbl_Höhe.Size = New System.Drawing.Size(68, 26)
        Me.lbl_Höhe.TabIndex = 1020
        Me.lbl_Höhe.Text = "Höhe"
        Me.lbl_Höhe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pan_UserdefiniedPapersize
        '
        Me.pan_UserdefiniedPapersize.Controls.Add(Me.nud_Breite)
        Me.pan_UserdefiniedPapersize.Controls.Add(Me.lbl_Höhe)
        Me.pan_UserdefiniedPapersize.Controls.Add(Me.nud_Höhe)
        Me.pan_UserdefiniedPapersize.Controls.Add(Me.lbl_Breite)
        Me.pan_UserdefiniedPapersize.Location = New System.Drawing.Point(14, 59)
        Me.pan_UserdefiniedPapersize.Name = "pan_UserdefiniedPapersize"
        Me.pan_UserdefiniedPapersize.Size = New System.Drawing.Size(313, 34)
        Me.pan_UserdefiniedPapersize.TabIndex = 1023
        Me.pan_UserdefiniedPapersize.Visible = False
        '
        'Form_Projekt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(685, 676)
        Me.Controls.Add(Me.btn_Optionen)
        Me.Controls.Add(Me.btn_ExecuteChanges)
        Me.Controls.Add(Me.frm_Titelformatierung)
        Me.Controls.Add(Me.ch_ShowKapTitel)
        Me.Controls.Add(Me.frm_Specials)
        Me.Controls.Add(Me.frm_Seitenränder)
        Me.Controls.Add(Me.pan_Ziele)
        Me.Controls.Add(Me.pan_Papierfarbe)
        Me.Controls.Add(Me.frm_Absatzformat)
        Me.Controls.Add(Me.cb_Papierformate)
        Me.Controls.Add(Me.t_PRJ_ID)
        Me.Controls.Add(Me.btn_Select_Kapitel)
        Me.Controls.Add(Me.btn_OK_Projekt)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.t_PLaenge)
        Me.Controls.Add(Me.t_PBreite)
        Me.Controls.Add(Me.t_PaperColor)
        Me.Controls.Add(Me.t_ProtokollLöschung)
        Me.Controls.Add(Me.pan_UserdefiniedPapersize)
        Me.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Projekt"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Skriptmanager"
        Me.pan_Wochenziel.ResumeLayout(False)
        Me.pan_Wochenziel.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pan_Papierfarbe.ResumeLayout(False)
        Me.frm_Absatzformat.ResumeLayout(False)
        Me.frm_Absatzformat.PerformLayout()
        CType(Me.nud_AbsatzAbstandNach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_AbsatzAbstandVor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_Zeilenabstand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_EinzugLinks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_Ziele.ResumeLayout(False)
        Me.pan_Ziele.PerformLayout()
        Me.frm_Seitenränder.ResumeLayout(False)
        CType(Me.nud_unten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_oben, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_rechts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_links, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frm_Specials.ResumeLayout(False)
        Me.frm_Specials.PerformLayout()
        Me.frm_Titelformatierung.ResumeLayout(False)
        Me.frm_Titelformatierung.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.pic_Italic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Bold, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Align_Right, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Align_Center, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Align_Left, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_Breite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_Höhe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_UserdefiniedPapersize.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_OK_Projekt As Button
    Friend WithEvents t_PRJ_ID As TextBox
    Friend WithEvents t_Monatsziel As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents t_Wochenziel As TextBox
    Friend WithEvents pan_Wochenziel As Panel
    Friend WithEvents rb_Zeilen As RadioButton
    Friend WithEvents rb_Worte As RadioButton
    Friend WithEvents Label2 As Label
    Friend WithEvents dt_Start As DateTimePicker
    Friend WithEvents Panel1 As Panel
    Friend WithEvents rb_7Tage As RadioButton
    Friend WithEvents rb_5Tage As RadioButton
    Friend WithEvents Label3 As Label
    Friend WithEvents btn_Select_Kapitel As Button
    Friend WithEvents cb_Papierformate As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Projekt_FontDialog As FontDialog
    Friend WithEvents Label8 As Label
    Friend WithEvents pan_Papierfarbe As Panel
    Friend WithEvents pan_PColor3 As Panel
    Friend WithEvents pan_PColor2 As Panel
    Friend WithEvents pan_PColor1 As Panel
    Friend WithEvents frm_Absatzformat As GroupBox
    Friend WithEvents nud_EinzugLinks As NumericUpDown
    Friend WithEvents lbl_mm As Label
    Friend WithEvents lbl_Einzug As Label
    Friend WithEvents pan_Ziele As Panel
    Friend WithEvents Label7 As Label
    Friend WithEvents cb_BodyFont As ComboBox
    Friend WithEvents frm_Seitenränder As GroupBox
    Friend WithEvents nud_unten As NumericUpDown
    Friend WithEvents nud_oben As NumericUpDown
    Friend WithEvents nud_rechts As NumericUpDown
    Friend WithEvents nud_links As NumericUpDown
    Friend WithEvents lbl_unten As Label
    Friend WithEvents lbl_oben As Label
    Friend WithEvents lbl_rechts As Label
    Friend WithEvents lbl_links As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents ch_Spiegeln As CheckBox
    Friend WithEvents ch_Doppelseite As CheckBox
    Friend WithEvents t_PaperColor As TextBox
    Friend WithEvents t_PBreite As TextBox
    Friend WithEvents t_PLaenge As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents cb_BodySize As ComboBox
    Friend WithEvents frm_Specials As GroupBox
    Friend WithEvents ch_ShowKapTitel As CheckBox
    Friend WithEvents nud_Zeilenabstand As NumericUpDown
    Friend WithEvents lbl_Zeilenabstand As Label
    Friend WithEvents lbl_FontProzent As Label
    Friend WithEvents t_ProtokollLöschung As TextBox
    Friend WithEvents rb_ObenUnten As RadioButton
    Friend WithEvents rb_Chevrons As RadioButton
    Friend WithEvents rb_normal As RadioButton
    Friend WithEvents Label6 As Label
    Friend WithEvents frm_Titelformatierung As GroupBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents pic_Italic As PictureBox
    Friend WithEvents pic_Bold As PictureBox
    Friend WithEvents pic_Align_Right As PictureBox
    Friend WithEvents pic_Align_Center As PictureBox
    Friend WithEvents pic_Align_Left As PictureBox
    Friend WithEvents cb_TitleSize As ComboBox
    Friend WithEvents cb_TitlelFont As ComboBox
    Friend WithEvents lbl_SchriftgroesseTitel As Label
    Friend WithEvents lbl_TitleFont As Label
    Friend WithEvents btn_ExecuteChanges As Button
    Friend WithEvents nud_AbsatzAbstandNach As NumericUpDown
    Friend WithEvents nud_AbsatzAbstandVor As NumericUpDown
    Friend WithEvents Label10 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents btn_Optionen As Button
    Friend WithEvents nud_Breite As NumericUpDown
    Friend WithEvents nud_Höhe As NumericUpDown
    Friend WithEvents lbl_Breite As Label
    Friend WithEvents lbl_Höhe As Label
    Friend WithEvents pan_UserdefiniedPapersize As Panel
End Class
