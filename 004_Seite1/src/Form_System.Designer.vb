<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_System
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_System))
    Me.frm_EigeneDaten = New System.Windows.Forms.GroupBox()
    Me.t_ED_Email = New System.Windows.Forms.TextBox()
    Me.t_ED_Wohnort = New System.Windows.Forms.TextBox()
    Me.Label7 = New System.Windows.Forms.Label()
    Me.t_ED_PLZ = New System.Windows.Forms.TextBox()
    Me.Label47 = New System.Windows.Forms.Label()
    Me.t_ED_Strasse = New System.Windows.Forms.TextBox()
    Me.Label49 = New System.Windows.Forms.Label()
    Me.Label56 = New System.Windows.Forms.Label()
    Me.t_ED_Telefon = New System.Windows.Forms.TextBox()
    Me.Label59 = New System.Windows.Forms.Label()
    Me.t_ED_Besitzer = New System.Windows.Forms.TextBox()
    Me.Label60 = New System.Windows.Forms.Label()
    Me.btn_Save_System = New System.Windows.Forms.Button()
    Me.btn_Register = New System.Windows.Forms.Button()
    Me.pb_RetryCount = New System.Windows.Forms.ProgressBar()
    Me.Label70 = New System.Windows.Forms.Label()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.t_LicenseKey = New System.Windows.Forms.TextBox()
    Me.Label69 = New System.Windows.Forms.Label()
    Me.rtb_EULA = New System.Windows.Forms.RichTextBox()
    Me.lbl_Produktversion = New System.Windows.Forms.Label()
    Me.rb_Typ1 = New System.Windows.Forms.RadioButton()
    Me.rb_Typ2 = New System.Windows.Forms.RadioButton()
    Me.rb_Typ3 = New System.Windows.Forms.RadioButton()
    Me.btn_Create_LicenseKey = New System.Windows.Forms.Button()
    Me.ch_Lernmodus = New System.Windows.Forms.CheckBox()
    Me.rb_Typ0 = New System.Windows.Forms.RadioButton()
    Me.lb_LicFiledata = New System.Windows.Forms.ListBox()
    Me.btn_ShowGraphicsList = New System.Windows.Forms.Button()
    Me.frm_EigeneDaten.SuspendLayout()
    Me.SuspendLayout()
    '
    'frm_EigeneDaten
    '
    Me.frm_EigeneDaten.Controls.Add(Me.t_ED_Email)
    Me.frm_EigeneDaten.Controls.Add(Me.t_ED_Wohnort)
    Me.frm_EigeneDaten.Controls.Add(Me.Label7)
    Me.frm_EigeneDaten.Controls.Add(Me.t_ED_PLZ)
    Me.frm_EigeneDaten.Controls.Add(Me.Label47)
    Me.frm_EigeneDaten.Controls.Add(Me.t_ED_Strasse)
    Me.frm_EigeneDaten.Controls.Add(Me.Label49)
    Me.frm_EigeneDaten.Controls.Add(Me.Label56)
    Me.frm_EigeneDaten.Controls.Add(Me.t_ED_Telefon)
    Me.frm_EigeneDaten.Controls.Add(Me.Label59)
    Me.frm_EigeneDaten.Controls.Add(Me.t_ED_Besitzer)
    Me.frm_EigeneDaten.Controls.Add(Me.Label60)
    Me.frm_EigeneDaten.Location = New System.Drawing.Point(13, 13)
    Me.frm_EigeneDaten.Margin = New System.Windows.Forms.Padding(4)
    Me.frm_EigeneDaten.Name = "frm_EigeneDaten"
    Me.frm_EigeneDaten.Padding = New System.Windows.Forms.Padding(4)
    Me.frm_EigeneDaten.Size = New System.Drawing.Size(572, 244)
    Me.frm_EigeneDaten.TabIndex = 81
    Me.frm_EigeneDaten.TabStop = False
    Me.frm_EigeneDaten.Text = " Daten des Autors "
    '
    't_ED_Email
    '
    Me.t_ED_Email.BackColor = System.Drawing.Color.WhiteSmoke
    Me.t_ED_Email.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.t_ED_Email.Location = New System.Drawing.Point(230, 200)
    Me.t_ED_Email.Margin = New System.Windows.Forms.Padding(9, 6, 9, 6)
    Me.t_ED_Email.MaxLength = 50
    Me.t_ED_Email.Name = "t_ED_Email"
    Me.t_ED_Email.Size = New System.Drawing.Size(317, 26)
    Me.t_ED_Email.TabIndex = 107
    Me.t_ED_Email.Tag = "1"
    '
    't_ED_Wohnort
    '
    Me.t_ED_Wohnort.BackColor = System.Drawing.Color.WhiteSmoke
    Me.t_ED_Wohnort.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.t_ED_Wohnort.Location = New System.Drawing.Point(113, 150)
    Me.t_ED_Wohnort.Margin = New System.Windows.Forms.Padding(9, 6, 9, 6)
    Me.t_ED_Wohnort.MaxLength = 50
    Me.t_ED_Wohnort.Name = "t_ED_Wohnort"
    Me.t_ED_Wohnort.Size = New System.Drawing.Size(434, 26)
    Me.t_ED_Wohnort.TabIndex = 104
    Me.t_ED_Wohnort.Tag = "1"
    '
    'Label7
    '
    Me.Label7.AutoSize = True
    Me.Label7.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label7.ForeColor = System.Drawing.Color.Black
    Me.Label7.Location = New System.Drawing.Point(113, 133)
    Me.Label7.Margin = New System.Windows.Forms.Padding(9, 0, 9, 0)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(25, 15)
    Me.Label7.TabIndex = 115
    Me.Label7.Text = "Ort"
    '
    't_ED_PLZ
    '
    Me.t_ED_PLZ.BackColor = System.Drawing.Color.WhiteSmoke
    Me.t_ED_PLZ.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.t_ED_PLZ.Location = New System.Drawing.Point(15, 150)
    Me.t_ED_PLZ.Margin = New System.Windows.Forms.Padding(9, 6, 9, 6)
    Me.t_ED_PLZ.MaxLength = 10
    Me.t_ED_PLZ.Name = "t_ED_PLZ"
    Me.t_ED_PLZ.Size = New System.Drawing.Size(80, 26)
    Me.t_ED_PLZ.TabIndex = 103
    Me.t_ED_PLZ.Tag = "1"
    Me.t_ED_PLZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'Label47
    '
    Me.Label47.AutoSize = True
    Me.Label47.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label47.ForeColor = System.Drawing.Color.Black
    Me.Label47.Location = New System.Drawing.Point(15, 133)
    Me.Label47.Margin = New System.Windows.Forms.Padding(9, 0, 9, 0)
    Me.Label47.Name = "Label47"
    Me.Label47.Size = New System.Drawing.Size(72, 15)
    Me.Label47.TabIndex = 113
    Me.Label47.Text = "Postleitzahl"
    '
    't_ED_Strasse
    '
    Me.t_ED_Strasse.BackColor = System.Drawing.Color.WhiteSmoke
    Me.t_ED_Strasse.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.t_ED_Strasse.Location = New System.Drawing.Point(15, 100)
    Me.t_ED_Strasse.Margin = New System.Windows.Forms.Padding(9, 6, 9, 6)
    Me.t_ED_Strasse.MaxLength = 50
    Me.t_ED_Strasse.Name = "t_ED_Strasse"
    Me.t_ED_Strasse.Size = New System.Drawing.Size(532, 26)
    Me.t_ED_Strasse.TabIndex = 102
    Me.t_ED_Strasse.Tag = "1"
    '
    'Label49
    '
    Me.Label49.AutoSize = True
    Me.Label49.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label49.ForeColor = System.Drawing.Color.Black
    Me.Label49.Location = New System.Drawing.Point(15, 83)
    Me.Label49.Margin = New System.Windows.Forms.Padding(9, 0, 9, 0)
    Me.Label49.Name = "Label49"
    Me.Label49.Size = New System.Drawing.Size(100, 15)
    Me.Label49.TabIndex = 112
    Me.Label49.Text = "Strasse, Haus-Nr."
    '
    'Label56
    '
    Me.Label56.AutoSize = True
    Me.Label56.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label56.ForeColor = System.Drawing.Color.Black
    Me.Label56.Location = New System.Drawing.Point(230, 183)
    Me.Label56.Margin = New System.Windows.Forms.Padding(9, 0, 9, 0)
    Me.Label56.Name = "Label56"
    Me.Label56.Size = New System.Drawing.Size(90, 15)
    Me.Label56.TabIndex = 110
    Me.Label56.Text = "E-Mail-Adresse"
    '
    't_ED_Telefon
    '
    Me.t_ED_Telefon.BackColor = System.Drawing.Color.WhiteSmoke
    Me.t_ED_Telefon.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.t_ED_Telefon.ForeColor = System.Drawing.Color.Black
    Me.t_ED_Telefon.Location = New System.Drawing.Point(15, 200)
    Me.t_ED_Telefon.Margin = New System.Windows.Forms.Padding(9, 6, 9, 6)
    Me.t_ED_Telefon.MaxLength = 30
    Me.t_ED_Telefon.Name = "t_ED_Telefon"
    Me.t_ED_Telefon.Size = New System.Drawing.Size(197, 26)
    Me.t_ED_Telefon.TabIndex = 105
    Me.t_ED_Telefon.Tag = "1"
    '
    'Label59
    '
    Me.Label59.AutoSize = True
    Me.Label59.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label59.Location = New System.Drawing.Point(15, 183)
    Me.Label59.Margin = New System.Windows.Forms.Padding(9, 0, 9, 0)
    Me.Label59.Name = "Label59"
    Me.Label59.Size = New System.Drawing.Size(165, 15)
    Me.Label59.TabIndex = 107
    Me.Label59.Text = "Telefon (Festnetz oder Mobil)"
    '
    't_ED_Besitzer
    '
    Me.t_ED_Besitzer.BackColor = System.Drawing.Color.WhiteSmoke
    Me.t_ED_Besitzer.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.t_ED_Besitzer.Location = New System.Drawing.Point(15, 50)
    Me.t_ED_Besitzer.Margin = New System.Windows.Forms.Padding(9, 6, 9, 6)
    Me.t_ED_Besitzer.MaxLength = 50
    Me.t_ED_Besitzer.Name = "t_ED_Besitzer"
    Me.t_ED_Besitzer.Size = New System.Drawing.Size(532, 26)
    Me.t_ED_Besitzer.TabIndex = 101
    Me.t_ED_Besitzer.Tag = "1"
    '
    'Label60
    '
    Me.Label60.AutoSize = True
    Me.Label60.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label60.ForeColor = System.Drawing.Color.Black
    Me.Label60.Location = New System.Drawing.Point(15, 33)
    Me.Label60.Margin = New System.Windows.Forms.Padding(9, 0, 9, 0)
    Me.Label60.Name = "Label60"
    Me.Label60.Size = New System.Drawing.Size(92, 15)
    Me.Label60.TabIndex = 106
    Me.Label60.Text = "Name, Vorname"
    '
    'btn_Save_System
    '
    Me.btn_Save_System.BackColor = System.Drawing.Color.Transparent
    Me.btn_Save_System.BackgroundImage = CType(resources.GetObject("btn_Save_System.BackgroundImage"), System.Drawing.Image)
    Me.btn_Save_System.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
    Me.btn_Save_System.FlatAppearance.BorderSize = 0
    Me.btn_Save_System.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.btn_Save_System.Location = New System.Drawing.Point(339, 459)
    Me.btn_Save_System.Name = "btn_Save_System"
    Me.btn_Save_System.Size = New System.Drawing.Size(246, 33)
    Me.btn_Save_System.TabIndex = 82
    Me.btn_Save_System.Text = "     Systemeinstellungen speichern"
    Me.btn_Save_System.UseVisualStyleBackColor = False
    '
    'btn_Register
    '
    Me.btn_Register.BackColor = System.Drawing.Color.Transparent
    Me.btn_Register.BackgroundImage = CType(resources.GetObject("btn_Register.BackgroundImage"), System.Drawing.Image)
    Me.btn_Register.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
    Me.btn_Register.FlatAppearance.BorderSize = 0
    Me.btn_Register.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.btn_Register.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btn_Register.Location = New System.Drawing.Point(339, 358)
    Me.btn_Register.Name = "btn_Register"
    Me.btn_Register.Size = New System.Drawing.Size(246, 33)
    Me.btn_Register.TabIndex = 133
    Me.btn_Register.Text = "Lizenzschlüssel aktivieren"
    Me.btn_Register.UseVisualStyleBackColor = False
    '
    'pb_RetryCount
    '
    Me.pb_RetryCount.BackColor = System.Drawing.Color.Tomato
    Me.pb_RetryCount.ForeColor = System.Drawing.Color.Transparent
    Me.pb_RetryCount.Location = New System.Drawing.Point(15, 433)
    Me.pb_RetryCount.Maximum = 5
    Me.pb_RetryCount.Name = "pb_RetryCount"
    Me.pb_RetryCount.Size = New System.Drawing.Size(262, 19)
    Me.pb_RetryCount.Step = 1
    Me.pb_RetryCount.TabIndex = 135
    Me.pb_RetryCount.Visible = False
    '
    'Label70
    '
    Me.Label70.AutoSize = True
    Me.Label70.BackColor = System.Drawing.Color.Transparent
    Me.Label70.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label70.Location = New System.Drawing.Point(15, 412)
    Me.Label70.Name = "Label70"
    Me.Label70.Size = New System.Drawing.Size(191, 18)
    Me.Label70.TabIndex = 138
    Me.Label70.Text = "Starts ohne Lizenzbestätigung"
    Me.Label70.Visible = False
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.ForeColor = System.Drawing.Color.Black
    Me.Label2.Location = New System.Drawing.Point(17, 341)
    Me.Label2.Margin = New System.Windows.Forms.Padding(9, 0, 9, 0)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(91, 15)
    Me.Label2.TabIndex = 117
    Me.Label2.Text = "Lizenzschlüssel"
    '
    't_LicenseKey
    '
    Me.t_LicenseKey.BackColor = System.Drawing.Color.MistyRose
    Me.t_LicenseKey.Font = New System.Drawing.Font("Consolas", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.t_LicenseKey.Location = New System.Drawing.Point(15, 358)
    Me.t_LicenseKey.Margin = New System.Windows.Forms.Padding(9, 6, 9, 6)
    Me.t_LicenseKey.MaxLength = 23
    Me.t_LicenseKey.Name = "t_LicenseKey"
    Me.t_LicenseKey.Size = New System.Drawing.Size(262, 30)
    Me.t_LicenseKey.TabIndex = 108
    Me.t_LicenseKey.Tag = "1"
    Me.t_LicenseKey.Text = "AG3HF-PL7LM-1KORM-ABTC9"
    Me.t_LicenseKey.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'Label69
    '
    Me.Label69.AutoSize = True
    Me.Label69.BackColor = System.Drawing.Color.Transparent
    Me.Label69.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label69.Location = New System.Drawing.Point(603, 9)
    Me.Label69.Name = "Label69"
    Me.Label69.Size = New System.Drawing.Size(279, 18)
    Me.Label69.TabIndex = 140
    Me.Label69.Text = "Text der Lizenzvereinbarung zum Nachlesen"
    '
    'rtb_EULA
    '
    Me.rtb_EULA.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.rtb_EULA.Location = New System.Drawing.Point(599, 31)
    Me.rtb_EULA.Name = "rtb_EULA"
    Me.rtb_EULA.ReadOnly = True
    Me.rtb_EULA.Size = New System.Drawing.Size(513, 321)
    Me.rtb_EULA.TabIndex = 139
    Me.rtb_EULA.TabStop = False
    Me.rtb_EULA.Text = ""
    '
    'lbl_Produktversion
    '
    Me.lbl_Produktversion.AutoSize = True
    Me.lbl_Produktversion.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lbl_Produktversion.ForeColor = System.Drawing.Color.Black
    Me.lbl_Produktversion.Location = New System.Drawing.Point(292, 269)
    Me.lbl_Produktversion.Margin = New System.Windows.Forms.Padding(9, 0, 9, 0)
    Me.lbl_Produktversion.Name = "lbl_Produktversion"
    Me.lbl_Produktversion.Size = New System.Drawing.Size(105, 19)
    Me.lbl_Produktversion.TabIndex = 117
    Me.lbl_Produktversion.Text = "Produktversion"
    Me.lbl_Produktversion.Visible = False
    '
    'rb_Typ1
    '
    Me.rb_Typ1.AutoSize = True
    Me.rb_Typ1.Enabled = False
    Me.rb_Typ1.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.rb_Typ1.Location = New System.Drawing.Point(461, 306)
    Me.rb_Typ1.Name = "rb_Typ1"
    Me.rb_Typ1.Size = New System.Drawing.Size(132, 27)
    Me.rb_Typ1.TabIndex = 141
    Me.rb_Typ1.Text = "Lizenzversion"
    Me.rb_Typ1.TextAlign = System.Drawing.ContentAlignment.TopLeft
    Me.rb_Typ1.UseVisualStyleBackColor = True
    '
    'rb_Typ2
    '
    Me.rb_Typ2.AutoSize = True
    Me.rb_Typ2.Enabled = False
    Me.rb_Typ2.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.rb_Typ2.Location = New System.Drawing.Point(409, 264)
    Me.rb_Typ2.Name = "rb_Typ2"
    Me.rb_Typ2.Size = New System.Drawing.Size(67, 27)
    Me.rb_Typ2.TabIndex = 141
    Me.rb_Typ2.Text = "PLUS"
    Me.rb_Typ2.UseVisualStyleBackColor = True
    Me.rb_Typ2.Visible = False
    '
    'rb_Typ3
    '
    Me.rb_Typ3.AutoSize = True
    Me.rb_Typ3.Enabled = False
    Me.rb_Typ3.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.rb_Typ3.Location = New System.Drawing.Point(492, 264)
    Me.rb_Typ3.Name = "rb_Typ3"
    Me.rb_Typ3.Size = New System.Drawing.Size(79, 27)
    Me.rb_Typ3.TabIndex = 141
    Me.rb_Typ3.Text = "ALL-IN"
    Me.rb_Typ3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.rb_Typ3.UseVisualStyleBackColor = True
    Me.rb_Typ3.Visible = False
    '
    'btn_Create_LicenseKey
    '
    Me.btn_Create_LicenseKey.BackColor = System.Drawing.Color.Transparent
    Me.btn_Create_LicenseKey.BackgroundImage = CType(resources.GetObject("btn_Create_LicenseKey.BackgroundImage"), System.Drawing.Image)
    Me.btn_Create_LicenseKey.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
    Me.btn_Create_LicenseKey.FlatAppearance.BorderSize = 0
    Me.btn_Create_LicenseKey.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.btn_Create_LicenseKey.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btn_Create_LicenseKey.Location = New System.Drawing.Point(339, 408)
    Me.btn_Create_LicenseKey.Name = "btn_Create_LicenseKey"
    Me.btn_Create_LicenseKey.Size = New System.Drawing.Size(246, 33)
    Me.btn_Create_LicenseKey.TabIndex = 133
    Me.btn_Create_LicenseKey.Text = "Lizenzschlüssel erzeugen"
    Me.btn_Create_LicenseKey.UseVisualStyleBackColor = False
    Me.btn_Create_LicenseKey.Visible = False
    '
    'ch_Lernmodus
    '
    Me.ch_Lernmodus.AutoSize = True
    Me.ch_Lernmodus.BackColor = System.Drawing.Color.Transparent
    Me.ch_Lernmodus.Checked = True
    Me.ch_Lernmodus.CheckState = System.Windows.Forms.CheckState.Checked
    Me.ch_Lernmodus.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ch_Lernmodus.ForeColor = System.Drawing.Color.Blue
    Me.ch_Lernmodus.Location = New System.Drawing.Point(15, 468)
    Me.ch_Lernmodus.Name = "ch_Lernmodus"
    Me.ch_Lernmodus.Size = New System.Drawing.Size(180, 23)
    Me.ch_Lernmodus.TabIndex = 159
    Me.ch_Lernmodus.Text = "Tipp-Anzeige aktivieren"
    Me.ch_Lernmodus.UseVisualStyleBackColor = False
    Me.ch_Lernmodus.Visible = False
    '
    'rb_Typ0
    '
    Me.rb_Typ0.AutoSize = True
    Me.rb_Typ0.Checked = True
    Me.rb_Typ0.Enabled = False
    Me.rb_Typ0.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.rb_Typ0.Location = New System.Drawing.Point(339, 306)
    Me.rb_Typ0.Name = "rb_Typ0"
    Me.rb_Typ0.Size = New System.Drawing.Size(115, 27)
    Me.rb_Typ0.TabIndex = 141
    Me.rb_Typ0.TabStop = True
    Me.rb_Typ0.Text = "Testversion"
    Me.rb_Typ0.TextAlign = System.Drawing.ContentAlignment.TopLeft
    Me.rb_Typ0.UseVisualStyleBackColor = True
    '
    'lb_LicFiledata
    '
    Me.lb_LicFiledata.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.lb_LicFiledata.BackColor = System.Drawing.Color.FloralWhite
    Me.lb_LicFiledata.FormattingEnabled = True
    Me.lb_LicFiledata.IntegralHeight = False
    Me.lb_LicFiledata.ItemHeight = 18
    Me.lb_LicFiledata.Location = New System.Drawing.Point(599, 358)
    Me.lb_LicFiledata.Name = "lb_LicFiledata"
    Me.lb_LicFiledata.Size = New System.Drawing.Size(512, 133)
    Me.lb_LicFiledata.TabIndex = 160
    '
    'btn_ShowGraphicsList
    '
    Me.btn_ShowGraphicsList.BackColor = System.Drawing.Color.Transparent
    Me.btn_ShowGraphicsList.BackgroundImage = CType(resources.GetObject("btn_ShowGraphicsList.BackgroundImage"), System.Drawing.Image)
    Me.btn_ShowGraphicsList.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
    Me.btn_ShowGraphicsList.FlatAppearance.BorderSize = 0
    Me.btn_ShowGraphicsList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.btn_ShowGraphicsList.Location = New System.Drawing.Point(13, 264)
    Me.btn_ShowGraphicsList.Name = "btn_ShowGraphicsList"
    Me.btn_ShowGraphicsList.Size = New System.Drawing.Size(274, 33)
    Me.btn_ShowGraphicsList.TabIndex = 161
    Me.btn_ShowGraphicsList.Text = "      Liste der Grafiken vom Server anzeigen"
    Me.btn_ShowGraphicsList.UseVisualStyleBackColor = False
    '
    'Form_System
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.WhiteSmoke
    Me.ClientSize = New System.Drawing.Size(1124, 502)
    Me.Controls.Add(Me.btn_ShowGraphicsList)
    Me.Controls.Add(Me.lb_LicFiledata)
    Me.Controls.Add(Me.ch_Lernmodus)
    Me.Controls.Add(Me.rb_Typ3)
    Me.Controls.Add(Me.rb_Typ2)
    Me.Controls.Add(Me.rb_Typ0)
    Me.Controls.Add(Me.rb_Typ1)
    Me.Controls.Add(Me.Label69)
    Me.Controls.Add(Me.rtb_EULA)
    Me.Controls.Add(Me.pb_RetryCount)
    Me.Controls.Add(Me.Label70)
    Me.Controls.Add(Me.btn_Create_LicenseKey)
    Me.Controls.Add(Me.btn_Register)
    Me.Controls.Add(Me.t_LicenseKey)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.lbl_Produktversion)
    Me.Controls.Add(Me.btn_Save_System)
    Me.Controls.Add(Me.frm_EigeneDaten)
    Me.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.KeyPreview = True
    Me.Margin = New System.Windows.Forms.Padding(4)
    Me.MaximizeBox = False
    Me.MaximumSize = New System.Drawing.Size(1900, 1050)
    Me.MinimizeBox = False
    Me.MinimumSize = New System.Drawing.Size(1140, 540)
    Me.Name = "Form_System"
    Me.ShowIcon = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Bearbeitung der Systemdaten und Lizenzen"
    Me.TopMost = True
    Me.frm_EigeneDaten.ResumeLayout(False)
    Me.frm_EigeneDaten.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents frm_EigeneDaten As System.Windows.Forms.GroupBox
  Friend WithEvents t_ED_Email As System.Windows.Forms.TextBox
  Friend WithEvents t_ED_Wohnort As System.Windows.Forms.TextBox
  Friend WithEvents Label7 As System.Windows.Forms.Label
  Friend WithEvents t_ED_PLZ As System.Windows.Forms.TextBox
  Friend WithEvents Label47 As System.Windows.Forms.Label
  Friend WithEvents t_ED_Strasse As System.Windows.Forms.TextBox
  Friend WithEvents Label49 As System.Windows.Forms.Label
  Friend WithEvents Label56 As System.Windows.Forms.Label
  Friend WithEvents t_ED_Telefon As System.Windows.Forms.TextBox
  Friend WithEvents Label59 As System.Windows.Forms.Label
  Friend WithEvents t_ED_Besitzer As System.Windows.Forms.TextBox
  Friend WithEvents Label60 As System.Windows.Forms.Label
  Friend WithEvents btn_Save_System As System.Windows.Forms.Button
  Friend WithEvents btn_Register As System.Windows.Forms.Button
  Friend WithEvents pb_RetryCount As System.Windows.Forms.ProgressBar
  Friend WithEvents Label70 As System.Windows.Forms.Label
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents t_LicenseKey As System.Windows.Forms.TextBox
  Friend WithEvents Label69 As System.Windows.Forms.Label
  Friend WithEvents rtb_EULA As System.Windows.Forms.RichTextBox
  Friend WithEvents lbl_Produktversion As System.Windows.Forms.Label
  Friend WithEvents rb_Typ1 As System.Windows.Forms.RadioButton
  Friend WithEvents rb_Typ2 As System.Windows.Forms.RadioButton
  Friend WithEvents rb_Typ3 As System.Windows.Forms.RadioButton
  Friend WithEvents btn_Create_LicenseKey As System.Windows.Forms.Button
  Friend WithEvents ch_Lernmodus As System.Windows.Forms.CheckBox
  Friend WithEvents rb_Typ0 As System.Windows.Forms.RadioButton
  Friend WithEvents lb_LicFiledata As System.Windows.Forms.ListBox
  Friend WithEvents btn_ShowGraphicsList As Windows.Forms.Button
End Class
