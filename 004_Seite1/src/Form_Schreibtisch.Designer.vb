Partial Class Form_Schreibtisch
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich. Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Schreibtisch))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.pan_Orte = New System.Windows.Forms.Panel()
        Me.dgv_Orte = New System.Windows.Forms.DataGridView()
        Me.T11_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.t_Search_Orte = New System.Windows.Forms.TextBox()
        Me.pan_Trenner2_Orte = New System.Windows.Forms.Panel()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.pan_Trenner1_Orte = New System.Windows.Forms.Panel()
        Me.btn_Create_Ort = New System.Windows.Forms.Button()
        Me.btn_SortAlpha_Ort = New System.Windows.Forms.Button()
        Me.btn_SortNumber_Orte = New System.Windows.Forms.Button()
        Me.pic_Search_Ort = New System.Windows.Forms.PictureBox()
        Me.t_Search_Objekte = New System.Windows.Forms.TextBox()
        Me.pan_Trenner2_Objekte = New System.Windows.Forms.Panel()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.pan_Trenner1_Objekte = New System.Windows.Forms.Panel()
        Me.btn_Create_Objekt = New System.Windows.Forms.Button()
        Me.btn_SortAlpha_Objekte = New System.Windows.Forms.Button()
        Me.btn_SortNumber_Objekte = New System.Windows.Forms.Button()
        Me.pan_Objekte = New System.Windows.Forms.Panel()
        Me.dgv_Objekte = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pic_Search_Objekte = New System.Windows.Forms.PictureBox()
        Me.dgv_Charaktere = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.t_Search_Charakter = New System.Windows.Forms.TextBox()
        Me.pan_Trenner2_Charaktere = New System.Windows.Forms.Panel()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.pan_Trenner1_Charaktere = New System.Windows.Forms.Panel()
        Me.btn_Create_Charakter = New System.Windows.Forms.Button()
        Me.btn_SortAlpha_Charaktere = New System.Windows.Forms.Button()
        Me.btn_SortNumber_Charaktere = New System.Windows.Forms.Button()
        Me.pan_Charaktere = New System.Windows.Forms.Panel()
        Me.pic_Search_Charakter = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tb_Sidebars = New System.Windows.Forms.TrackBar()
        Me.pan_DBPic = New System.Windows.Forms.Panel()
        Me.pic_Einstellungen = New System.Windows.Forms.PictureBox()
        Me.cm_Notizen = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsm_Ausblenden = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsm_Delete_All = New System.Windows.Forms.ToolStripMenuItem()
        Me.t_PRJ_ID = New System.Windows.Forms.TextBox()
        Me.cm_Notiz = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsm_Löschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ts_MainMenu = New System.Windows.Forms.ToolStrip()
        Me.tsbtn_Open_LastProject = New System.Windows.Forms.ToolStripButton()
        Me.tsbtn_Projekte = New System.Windows.Forms.ToolStripDropDownButton()
        Me.menubtn_Open_Project = New NorvoZo.Drawing.MenuItem()
        Me.menubtn_Create_Project = New NorvoZo.Drawing.MenuItem()
        Me.menubtn_Copy_Project = New NorvoZo.Drawing.MenuItem()
        Me.menubtn_Close_Projekt = New NorvoZo.Drawing.MenuItem()
        Me.menubtn_Delete_Project = New System.Windows.Forms.ToolStripMenuItem()
        Me.menubtn_Backup_Project = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbtn_Notizen = New System.Windows.Forms.ToolStripDropDownButton()
        Me.NeueNotizToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotizenEinausblendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlleNotizenLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbtn_Kalender = New System.Windows.Forms.ToolStripButton()
        Me.tsbtn_Zeitstrahl = New System.Windows.Forms.ToolStripButton()
        Me.tsbtn_Mindmap = New System.Windows.Forms.ToolStripButton()
        Me.tsbtn_Pinnwand = New System.Windows.Forms.ToolStripButton()
        Me.tsbtn_Sammelbox = New System.Windows.Forms.ToolStripButton()
        Me.tsbtn_Storyboard = New System.Windows.Forms.ToolStripButton()
        Me.tsbtn_Systemeinstellungen = New System.Windows.Forms.ToolStripButton()
        Me.tsbtn_Maintenance = New System.Windows.Forms.ToolStripButton()
        Me.tsbtn_Hilfe = New System.Windows.Forms.ToolStripButton()
        Me.tsbtn_Problem = New System.Windows.Forms.ToolStripButton()
        Me.pan_Welt = New System.Windows.Forms.Panel()
        Me.dgv_Welt = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.t_Search_Welt = New System.Windows.Forms.TextBox()
        Me.pan_Trenner2_Welt = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.pan_Trenner1_Welt = New System.Windows.Forms.Panel()
        Me.btn_Create_Welt = New System.Windows.Forms.Button()
        Me.btn_SortAlpha_Welt = New System.Windows.Forms.Button()
        Me.btn_SortNumber_Welt = New System.Windows.Forms.Button()
        Me.pic_Search_Welt = New System.Windows.Forms.PictureBox()
        Me.pan_Wiki = New System.Windows.Forms.Panel()
        Me.dgv_Wiki = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.t_Search_Wiki = New System.Windows.Forms.TextBox()
        Me.pan_Trenner2_Wiki = New System.Windows.Forms.Panel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.pan_Trenner1_Wiki = New System.Windows.Forms.Panel()
        Me.btn_Create_Wiki = New System.Windows.Forms.Button()
        Me.btn_SortAlpha_Wiki = New System.Windows.Forms.Button()
        Me.btn_SortNumber_Wiki = New System.Windows.Forms.Button()
        Me.pic_Search_Wiki = New System.Windows.Forms.PictureBox()
        Me.pan_Recherche = New System.Windows.Forms.Panel()
        Me.dgv_Recherche = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.t_Search_Recherche = New System.Windows.Forms.TextBox()
        Me.pan_Trenner2_Recherche = New System.Windows.Forms.Panel()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.pan_Trenner1_Recherche = New System.Windows.Forms.Panel()
        Me.btn_Create_Recherche = New System.Windows.Forms.Button()
        Me.btn_SortAlpha_Recherche = New System.Windows.Forms.Button()
        Me.btn_SortNumber_Recherche = New System.Windows.Forms.Button()
        Me.pic_Search_Recherche = New System.Windows.Forms.PictureBox()
        Me.cm_NotizPanel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsm_Prio_Sehrhoch = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsm_Prio_Hoch = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsm_Prio_Mittel = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsm_Prio_Niedrig = New System.Windows.Forms.ToolStripMenuItem()
        Me.TxSpellCheck = New NorvoZo.Proofing.TXSpellChecker()
        Me.pan_Fortschritt = New System.Windows.Forms.Panel()
        Me.lbl_Tage = New System.Windows.Forms.Label()
        Me.lbl_Wörter = New System.Windows.Forms.Label()
        Me.lbl_Erreicht = New System.Windows.Forms.Label()
        Me.lbl_ZielWörter = New System.Windows.Forms.Label()
        Me.lbl_HeuteErreicht = New System.Windows.Forms.Label()
        Me.pan_HeuteZiel = New System.Windows.Forms.Panel()
        Me.lbl_Zielbeschreibung = New System.Windows.Forms.Label()
        Me.lbl_Startdatum = New System.Windows.Forms.Label()
        Me.lbl_ZielHeute = New System.Windows.Forms.Label()
        Me.t_CAL_ID = New System.Windows.Forms.TextBox()
        Me.lbl_SchnellStart = New System.Windows.Forms.Label()
        Me.cm_NotizenPanel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsm_NeueNotiz = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotizenEinausblendenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbl_Projekttitel = New System.Windows.Forms.Label()
        Me.pan_DashboardRechts = New System.Windows.Forms.Panel()
        Me.btx_Manuskript = New System.Windows.Forms.Button()
        Me.pic_Manuskript = New System.Windows.Forms.PictureBox()
        Me.frm_Toolbox = New System.Windows.Forms.GroupBox()
        Me.lbl_Toolbox = New System.Windows.Forms.Label()
        Me.pic_Hilfe = New System.Windows.Forms.PictureBox()
        Me.pic_Kalender = New System.Windows.Forms.PictureBox()
        Me.pic_Zeitstrahl = New System.Windows.Forms.PictureBox()
        Me.lbl_Hilfe = New System.Windows.Forms.Label()
        Me.pic_Schreibziel = New System.Windows.Forms.PictureBox()
        Me.pic_Plans = New System.Windows.Forms.PictureBox()
        Me.pic_Plotmaker = New System.Windows.Forms.PictureBox()
        Me.lbl_Plotmaker = New System.Windows.Forms.Label()
        Me.lbl_Zeitstrahl = New System.Windows.Forms.Label()
        Me.lbl_Schreibziel = New System.Windows.Forms.Label()
        Me.lbl_Kalender = New System.Windows.Forms.Label()
        Me.lbl_Plans = New System.Windows.Forms.Label()
        Me.lbl_Admin = New System.Windows.Forms.Label()
        Me.lbl_Problem = New System.Windows.Forms.Label()
        Me.lbl_Sicherung = New System.Windows.Forms.Label()
        Me.pan_DashboardLinks = New System.Windows.Forms.Panel()
        Me.frm_Programm = New System.Windows.Forms.GroupBox()
        Me.pic_Report_Problem = New System.Windows.Forms.PictureBox()
        Me.lbl_Programm = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pic_Lizenz = New System.Windows.Forms.PictureBox()
        Me.lbl_Lizenz = New System.Windows.Forms.Label()
        Me.frm_Projekte = New System.Windows.Forms.GroupBox()
        Me.pic_Sicherung = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pic_New_Projekt = New System.Windows.Forms.PictureBox()
        Me.lbl_ProjektNeu = New System.Windows.Forms.Label()
        Me.pic_Copy_Projekt = New System.Windows.Forms.PictureBox()
        Me.lbl_Projekt_Schliessen = New System.Windows.Forms.Label()
        Me.pic_Open_Projekt = New System.Windows.Forms.PictureBox()
        Me.pic_Close_Projekt = New System.Windows.Forms.PictureBox()
        Me.lbl_ProjektÖffnen = New System.Windows.Forms.Label()
        Me.lbl_Projekte = New System.Windows.Forms.Label()
        Me.pan_Einstellungen = New System.Windows.Forms.Panel()
        Me.btn_Anwenden = New System.Windows.Forms.Button()
        Me.pan_DBCol6 = New System.Windows.Forms.Panel()
        Me.pan_DBCol5 = New System.Windows.Forms.Panel()
        Me.pan_DBCol4 = New System.Windows.Forms.Panel()
        Me.pan_DBCol3 = New System.Windows.Forms.Panel()
        Me.pan_DBCol2 = New System.Windows.Forms.Panel()
        Me.pan_DBCol1 = New System.Windows.Forms.Panel()
        Me.dlg_GetBGPicture = New System.Windows.Forms.OpenFileDialog()
        Me.btx_Recherche = New System.Windows.Forms.Button()
        Me.bxx_Welt = New System.Windows.Forms.Button()
        Me.btx_Objekte = New System.Windows.Forms.Button()
        Me.btx_Orte = New System.Windows.Forms.Button()
        Me.btx_Charaktere = New System.Windows.Forms.Button()
        Me.pan_Schreibziel = New System.Windows.Forms.Panel()
        Me.rb_7Tage = New System.Windows.Forms.RadioButton()
        Me.rb_30Tage = New System.Windows.Forms.RadioButton()
        Me.dt_Start = New System.Windows.Forms.DateTimePicker()
        Me.nud_Monat = New System.Windows.Forms.NumericUpDown()
        Me.nud_Woche = New System.Windows.Forms.NumericUpDown()
        Me.btn_ToggleDisplay = New System.Windows.Forms.Button()
        Me.btn_OK = New System.Windows.Forms.Button()
        Me.lbl_StartdatumHeute = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.pic_Gratulation = New System.Windows.Forms.PictureBox()
        Me.pic_Logo = New System.Windows.Forms.PictureBox()
        Me.pic_Recherche = New System.Windows.Forms.PictureBox()
        Me.pic_Welt = New System.Windows.Forms.PictureBox()
        Me.pic_Dinge = New System.Windows.Forms.PictureBox()
        Me.pic_Orte = New System.Windows.Forms.PictureBox()
        Me.pic_Charaktere = New System.Windows.Forms.PictureBox()
        Me.BGTimer = New System.Windows.Forms.Timer(Me.components)
        Me.pan_Orte.SuspendLayout()
        CType(Me.dgv_Orte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_Trenner2_Orte.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Search_Ort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_Trenner2_Objekte.SuspendLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_Objekte.SuspendLayout()
        CType(Me.dgv_Objekte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Search_Objekte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_Charaktere, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_Trenner2_Charaktere.SuspendLayout()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_Charaktere.SuspendLayout()
        CType(Me.pic_Search_Charakter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tb_Sidebars, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Einstellungen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cm_Notizen.SuspendLayout()
        Me.cm_Notiz.SuspendLayout()
        Me.ts_MainMenu.SuspendLayout()
        Me.pan_Welt.SuspendLayout()
        CType(Me.dgv_Welt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_Trenner2_Welt.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Search_Welt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_Wiki.SuspendLayout()
        CType(Me.dgv_Wiki, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_Trenner2_Wiki.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Search_Wiki, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_Recherche.SuspendLayout()
        CType(Me.dgv_Recherche, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_Trenner2_Recherche.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Search_Recherche, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cm_NotizPanel.SuspendLayout()
        Me.pan_Fortschritt.SuspendLayout()
        Me.cm_NotizenPanel.SuspendLayout()
        Me.pan_DashboardRechts.SuspendLayout()
        CType(Me.pic_Manuskript, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frm_Toolbox.SuspendLayout()
        CType(Me.pic_Hilfe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Kalender, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Zeitstrahl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Schreibziel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Plans, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Plotmaker, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_DashboardLinks.SuspendLayout()
        Me.frm_Programm.SuspendLayout()
        CType(Me.pic_Report_Problem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Lizenz, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frm_Projekte.SuspendLayout()
        CType(Me.pic_Sicherung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_New_Projekt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Copy_Projekt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Open_Projekt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Close_Projekt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_Einstellungen.SuspendLayout()
        Me.pan_Schreibziel.SuspendLayout()
        CType(Me.nud_Monat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_Woche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Gratulation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Recherche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Welt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Dinge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Orte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Charaktere, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pan_Orte
        '
        Me.pan_Orte.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pan_Orte.Controls.Add(Me.dgv_Orte)
        Me.pan_Orte.Controls.Add(Me.t_Search_Orte)
        Me.pan_Orte.Controls.Add(Me.pan_Trenner2_Orte)
        Me.pan_Orte.Controls.Add(Me.pan_Trenner1_Orte)
        Me.pan_Orte.Controls.Add(Me.btn_Create_Ort)
        Me.pan_Orte.Controls.Add(Me.btn_SortAlpha_Ort)
        Me.pan_Orte.Controls.Add(Me.btn_SortNumber_Orte)
        Me.pan_Orte.Controls.Add(Me.pic_Search_Ort)
        Me.pan_Orte.Location = New System.Drawing.Point(373, 379)
        Me.pan_Orte.MaximumSize = New System.Drawing.Size(190, 500)
        Me.pan_Orte.MinimumSize = New System.Drawing.Size(171, 185)
        Me.pan_Orte.Name = "pan_Orte"
        Me.pan_Orte.Size = New System.Drawing.Size(171, 300)
        Me.pan_Orte.TabIndex = 5
        Me.pan_Orte.Visible = False
        '
        'dgv_Orte
        '
        Me.dgv_Orte.AllowUserToAddRows = False
        Me.dgv_Orte.AllowUserToDeleteRows = False
        Me.dgv_Orte.AllowUserToResizeColumns = False
        Me.dgv_Orte.AllowUserToResizeRows = False
        Me.dgv_Orte.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.dgv_Orte.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgv_Orte.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Orte.ColumnHeadersVisible = False
        Me.dgv_Orte.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.T11_ID, Me.Column3})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.PaleGreen
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_Orte.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgv_Orte.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgv_Orte.Location = New System.Drawing.Point(3, 91)
        Me.dgv_Orte.Name = "dgv_Orte"
        Me.dgv_Orte.ReadOnly = True
        Me.dgv_Orte.RowHeadersVisible = False
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgv_Orte.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dgv_Orte.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgv_Orte.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv_Orte.Size = New System.Drawing.Size(165, 200)
        Me.dgv_Orte.TabIndex = 9
        Me.dgv_Orte.TabStop = False
        Me.ToolTip1.SetToolTip(Me.dgv_Orte, "Die Liste aller Orte in diesem Projekt")
        '
        'T11_ID
        '
        Me.T11_ID.HeaderText = "T11_ID"
        Me.T11_ID.Name = "T11_ID"
        Me.T11_ID.ReadOnly = True
        Me.T11_ID.Visible = False
        Me.T11_ID.Width = 30
        '
        'Column3
        '
        Me.Column3.HeaderText = "Bezeichnung"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 208
        '
        't_Search_Orte
        '
        Me.t_Search_Orte.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_Search_Orte.Location = New System.Drawing.Point(8, 51)
        Me.t_Search_Orte.Name = "t_Search_Orte"
        Me.t_Search_Orte.Size = New System.Drawing.Size(120, 23)
        Me.t_Search_Orte.TabIndex = 5
        Me.t_Search_Orte.TabStop = False
        '
        'pan_Trenner2_Orte
        '
        Me.pan_Trenner2_Orte.BackColor = System.Drawing.Color.DarkGray
        Me.pan_Trenner2_Orte.Controls.Add(Me.PictureBox9)
        Me.pan_Trenner2_Orte.Location = New System.Drawing.Point(5, 80)
        Me.pan_Trenner2_Orte.Name = "pan_Trenner2_Orte"
        Me.pan_Trenner2_Orte.Size = New System.Drawing.Size(162, 4)
        Me.pan_Trenner2_Orte.TabIndex = 4
        '
        'PictureBox9
        '
        Me.PictureBox9.BackColor = System.Drawing.Color.LightGray
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(130, -28)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(29, 22)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox9.TabIndex = 8
        Me.PictureBox9.TabStop = False
        '
        'pan_Trenner1_Orte
        '
        Me.pan_Trenner1_Orte.BackColor = System.Drawing.Color.DarkGray
        Me.pan_Trenner1_Orte.Location = New System.Drawing.Point(5, 42)
        Me.pan_Trenner1_Orte.Name = "pan_Trenner1_Orte"
        Me.pan_Trenner1_Orte.Size = New System.Drawing.Size(162, 4)
        Me.pan_Trenner1_Orte.TabIndex = 4
        '
        'btn_Create_Ort
        '
        Me.btn_Create_Ort.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_Create_Ort.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Create_Ort.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Create_Ort.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Create_Ort.Location = New System.Drawing.Point(135, 8)
        Me.btn_Create_Ort.Name = "btn_Create_Ort"
        Me.btn_Create_Ort.Size = New System.Drawing.Size(33, 30)
        Me.btn_Create_Ort.TabIndex = 3
        Me.btn_Create_Ort.TabStop = False
        Me.btn_Create_Ort.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btn_Create_Ort, "Neue Karteikarte ""Ort"" erzeugen")
        Me.btn_Create_Ort.UseVisualStyleBackColor = False
        '
        'btn_SortAlpha_Ort
        '
        Me.btn_SortAlpha_Ort.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_SortAlpha_Ort.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_SortAlpha_Ort.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SortAlpha_Ort.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_SortAlpha_Ort.Location = New System.Drawing.Point(69, 8)
        Me.btn_SortAlpha_Ort.Name = "btn_SortAlpha_Ort"
        Me.btn_SortAlpha_Ort.Size = New System.Drawing.Size(60, 30)
        Me.btn_SortAlpha_Ort.TabIndex = 3
        Me.btn_SortAlpha_Ort.TabStop = False
        Me.btn_SortAlpha_Ort.Text = "Z-A"
        Me.ToolTip1.SetToolTip(Me.btn_SortAlpha_Ort, "Alphabetische Sortierung umkehren")
        Me.btn_SortAlpha_Ort.UseVisualStyleBackColor = False
        '
        'btn_SortNumber_Orte
        '
        Me.btn_SortNumber_Orte.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_SortNumber_Orte.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_SortNumber_Orte.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SortNumber_Orte.ForeColor = System.Drawing.Color.Black
        Me.btn_SortNumber_Orte.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_SortNumber_Orte.Location = New System.Drawing.Point(3, 8)
        Me.btn_SortNumber_Orte.Name = "btn_SortNumber_Orte"
        Me.btn_SortNumber_Orte.Size = New System.Drawing.Size(60, 30)
        Me.btn_SortNumber_Orte.TabIndex = 3
        Me.btn_SortNumber_Orte.TabStop = False
        Me.btn_SortNumber_Orte.Text = "123"
        Me.btn_SortNumber_Orte.UseVisualStyleBackColor = False
        '
        'pic_Search_Ort
        '
        Me.pic_Search_Ort.BackColor = System.Drawing.Color.Transparent
        Me.pic_Search_Ort.Image = CType(resources.GetObject("pic_Search_Ort.Image"), System.Drawing.Image)
        Me.pic_Search_Ort.Location = New System.Drawing.Point(135, 51)
        Me.pic_Search_Ort.Name = "pic_Search_Ort"
        Me.pic_Search_Ort.Size = New System.Drawing.Size(29, 25)
        Me.pic_Search_Ort.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Search_Ort.TabIndex = 8
        Me.pic_Search_Ort.TabStop = False
        '
        't_Search_Objekte
        '
        Me.t_Search_Objekte.BackColor = System.Drawing.Color.White
        Me.t_Search_Objekte.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_Search_Objekte.Location = New System.Drawing.Point(8, 51)
        Me.t_Search_Objekte.Name = "t_Search_Objekte"
        Me.t_Search_Objekte.Size = New System.Drawing.Size(120, 23)
        Me.t_Search_Objekte.TabIndex = 5
        Me.t_Search_Objekte.TabStop = False
        '
        'pan_Trenner2_Objekte
        '
        Me.pan_Trenner2_Objekte.BackColor = System.Drawing.Color.DarkGray
        Me.pan_Trenner2_Objekte.Controls.Add(Me.PictureBox10)
        Me.pan_Trenner2_Objekte.Location = New System.Drawing.Point(5, 80)
        Me.pan_Trenner2_Objekte.Name = "pan_Trenner2_Objekte"
        Me.pan_Trenner2_Objekte.Size = New System.Drawing.Size(162, 4)
        Me.pan_Trenner2_Objekte.TabIndex = 4
        '
        'PictureBox10
        '
        Me.PictureBox10.BackColor = System.Drawing.Color.LightGray
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(130, -28)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(29, 22)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox10.TabIndex = 8
        Me.PictureBox10.TabStop = False
        '
        'pan_Trenner1_Objekte
        '
        Me.pan_Trenner1_Objekte.BackColor = System.Drawing.Color.DarkGray
        Me.pan_Trenner1_Objekte.Location = New System.Drawing.Point(5, 42)
        Me.pan_Trenner1_Objekte.Name = "pan_Trenner1_Objekte"
        Me.pan_Trenner1_Objekte.Size = New System.Drawing.Size(162, 4)
        Me.pan_Trenner1_Objekte.TabIndex = 4
        '
        'btn_Create_Objekt
        '
        Me.btn_Create_Objekt.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_Create_Objekt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Create_Objekt.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Create_Objekt.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Create_Objekt.Location = New System.Drawing.Point(135, 8)
        Me.btn_Create_Objekt.Name = "btn_Create_Objekt"
        Me.btn_Create_Objekt.Size = New System.Drawing.Size(33, 30)
        Me.btn_Create_Objekt.TabIndex = 3
        Me.btn_Create_Objekt.TabStop = False
        Me.btn_Create_Objekt.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btn_Create_Objekt, "Neue Karteikarte ""Objekt"" erzeugen")
        Me.btn_Create_Objekt.UseVisualStyleBackColor = False
        '
        'btn_SortAlpha_Objekte
        '
        Me.btn_SortAlpha_Objekte.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_SortAlpha_Objekte.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_SortAlpha_Objekte.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SortAlpha_Objekte.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_SortAlpha_Objekte.Location = New System.Drawing.Point(69, 8)
        Me.btn_SortAlpha_Objekte.Name = "btn_SortAlpha_Objekte"
        Me.btn_SortAlpha_Objekte.Size = New System.Drawing.Size(60, 30)
        Me.btn_SortAlpha_Objekte.TabIndex = 3
        Me.btn_SortAlpha_Objekte.TabStop = False
        Me.btn_SortAlpha_Objekte.Text = "Z-A"
        Me.ToolTip1.SetToolTip(Me.btn_SortAlpha_Objekte, "Alphabetische Sortierung umkehren")
        Me.btn_SortAlpha_Objekte.UseVisualStyleBackColor = False
        '
        'btn_SortNumber_Objekte
        '
        Me.btn_SortNumber_Objekte.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_SortNumber_Objekte.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_SortNumber_Objekte.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SortNumber_Objekte.ForeColor = System.Drawing.Color.Black
        Me.btn_SortNumber_Objekte.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_SortNumber_Objekte.Location = New System.Drawing.Point(3, 8)
        Me.btn_SortNumber_Objekte.Name = "btn_SortNumber_Objekte"
        Me.btn_SortNumber_Objekte.Size = New System.Drawing.Size(60, 30)
        Me.btn_SortNumber_Objekte.TabIndex = 3
        Me.btn_SortNumber_Objekte.TabStop = False
        Me.btn_SortNumber_Objekte.Text = "123"
        Me.btn_SortNumber_Objekte.UseVisualStyleBackColor = False
        '
        'pan_Objekte
        '
        Me.pan_Objekte.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pan_Objekte.Controls.Add(Me.dgv_Objekte)
        Me.pan_Objekte.Controls.Add(Me.t_Search_Objekte)
        Me.pan_Objekte.Controls.Add(Me.pan_Trenner2_Objekte)
        Me.pan_Objekte.Controls.Add(Me.pan_Trenner1_Objekte)
        Me.pan_Objekte.Controls.Add(Me.btn_Create_Objekt)
        Me.pan_Objekte.Controls.Add(Me.btn_SortAlpha_Objekte)
        Me.pan_Objekte.Controls.Add(Me.btn_SortNumber_Objekte)
        Me.pan_Objekte.Controls.Add(Me.pic_Search_Objekte)
        Me.pan_Objekte.Location = New System.Drawing.Point(550, 379)
        Me.pan_Objekte.MaximumSize = New System.Drawing.Size(190, 500)
        Me.pan_Objekte.MinimumSize = New System.Drawing.Size(171, 185)
        Me.pan_Objekte.Name = "pan_Objekte"
        Me.pan_Objekte.Size = New System.Drawing.Size(171, 300)
        Me.pan_Objekte.TabIndex = 9
        Me.pan_Objekte.Visible = False
        '
        'dgv_Objekte
        '
        Me.dgv_Objekte.AllowUserToAddRows = False
        Me.dgv_Objekte.AllowUserToDeleteRows = False
        Me.dgv_Objekte.AllowUserToResizeColumns = False
        Me.dgv_Objekte.AllowUserToResizeRows = False
        Me.dgv_Objekte.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgv_Objekte.BackgroundColor = System.Drawing.Color.Cornsilk
        Me.dgv_Objekte.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Objekte.ColumnHeadersVisible = False
        Me.dgv_Objekte.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.PaleGreen
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_Objekte.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgv_Objekte.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgv_Objekte.Location = New System.Drawing.Point(3, 91)
        Me.dgv_Objekte.Name = "dgv_Objekte"
        Me.dgv_Objekte.ReadOnly = True
        Me.dgv_Objekte.RowHeadersVisible = False
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgv_Objekte.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgv_Objekte.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgv_Objekte.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv_Objekte.Size = New System.Drawing.Size(165, 200)
        Me.dgv_Objekte.TabIndex = 9
        Me.dgv_Objekte.TabStop = False
        Me.ToolTip1.SetToolTip(Me.dgv_Objekte, "Die Liste aller Obejkte in diesem Projekt")
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "T12_ID"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        Me.DataGridViewTextBoxColumn1.Width = 30
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Bezeichnung"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 208
        '
        'pic_Search_Objekte
        '
        Me.pic_Search_Objekte.BackColor = System.Drawing.Color.Transparent
        Me.pic_Search_Objekte.Image = CType(resources.GetObject("pic_Search_Objekte.Image"), System.Drawing.Image)
        Me.pic_Search_Objekte.Location = New System.Drawing.Point(135, 51)
        Me.pic_Search_Objekte.Name = "pic_Search_Objekte"
        Me.pic_Search_Objekte.Size = New System.Drawing.Size(29, 25)
        Me.pic_Search_Objekte.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Search_Objekte.TabIndex = 8
        Me.pic_Search_Objekte.TabStop = False
        '
        'dgv_Charaktere
        '
        Me.dgv_Charaktere.AllowUserToAddRows = False
        Me.dgv_Charaktere.AllowUserToDeleteRows = False
        Me.dgv_Charaktere.AllowUserToResizeColumns = False
        Me.dgv_Charaktere.AllowUserToResizeRows = False
        Me.dgv_Charaktere.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.dgv_Charaktere.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgv_Charaktere.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Charaktere.ColumnHeadersVisible = False
        Me.dgv_Charaktere.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.PaleGreen
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_Charaktere.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgv_Charaktere.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgv_Charaktere.EnableHeadersVisualStyles = False
        Me.dgv_Charaktere.Location = New System.Drawing.Point(3, 90)
        Me.dgv_Charaktere.Name = "dgv_Charaktere"
        Me.dgv_Charaktere.ReadOnly = True
        Me.dgv_Charaktere.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgv_Charaktere.RowHeadersVisible = False
        Me.dgv_Charaktere.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgv_Charaktere.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.dgv_Charaktere.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgv_Charaktere.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv_Charaktere.Size = New System.Drawing.Size(165, 200)
        Me.dgv_Charaktere.TabIndex = 9
        Me.dgv_Charaktere.TabStop = False
        Me.ToolTip1.SetToolTip(Me.dgv_Charaktere, "Die Liste aller Charaktere in diesem Projekt")
        '
        'Column1
        '
        Me.Column1.HeaderText = "T10_ID"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Visible = False
        '
        'Column2
        '
        Me.Column2.HeaderText = "Name"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 159
        '
        't_Search_Charakter
        '
        Me.t_Search_Charakter.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_Search_Charakter.Location = New System.Drawing.Point(5, 50)
        Me.t_Search_Charakter.Name = "t_Search_Charakter"
        Me.t_Search_Charakter.Size = New System.Drawing.Size(124, 26)
        Me.t_Search_Charakter.TabIndex = 5
        Me.t_Search_Charakter.TabStop = False
        Me.ToolTip1.SetToolTip(Me.t_Search_Charakter, "Suchbegriff für Charakter, Rolle oder Alias")
        '
        'pan_Trenner2_Charaktere
        '
        Me.pan_Trenner2_Charaktere.BackColor = System.Drawing.Color.DarkGray
        Me.pan_Trenner2_Charaktere.Controls.Add(Me.PictureBox12)
        Me.pan_Trenner2_Charaktere.Location = New System.Drawing.Point(9, 80)
        Me.pan_Trenner2_Charaktere.Name = "pan_Trenner2_Charaktere"
        Me.pan_Trenner2_Charaktere.Size = New System.Drawing.Size(162, 4)
        Me.pan_Trenner2_Charaktere.TabIndex = 4
        '
        'PictureBox12
        '
        Me.PictureBox12.BackColor = System.Drawing.Color.LightGray
        Me.PictureBox12.Image = CType(resources.GetObject("PictureBox12.Image"), System.Drawing.Image)
        Me.PictureBox12.Location = New System.Drawing.Point(130, -28)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(29, 22)
        Me.PictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox12.TabIndex = 8
        Me.PictureBox12.TabStop = False
        '
        'pan_Trenner1_Charaktere
        '
        Me.pan_Trenner1_Charaktere.BackColor = System.Drawing.Color.DarkGray
        Me.pan_Trenner1_Charaktere.Location = New System.Drawing.Point(9, 42)
        Me.pan_Trenner1_Charaktere.Name = "pan_Trenner1_Charaktere"
        Me.pan_Trenner1_Charaktere.Size = New System.Drawing.Size(162, 4)
        Me.pan_Trenner1_Charaktere.TabIndex = 4
        '
        'btn_Create_Charakter
        '
        Me.btn_Create_Charakter.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_Create_Charakter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Create_Charakter.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Create_Charakter.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Create_Charakter.Location = New System.Drawing.Point(137, 8)
        Me.btn_Create_Charakter.Name = "btn_Create_Charakter"
        Me.btn_Create_Charakter.Size = New System.Drawing.Size(30, 30)
        Me.btn_Create_Charakter.TabIndex = 3
        Me.btn_Create_Charakter.TabStop = False
        Me.btn_Create_Charakter.Text = "+"
        Me.ToolTip1.SetToolTip(Me.btn_Create_Charakter, "Neue Karteikarte ""Charakter"" erzeugen")
        Me.btn_Create_Charakter.UseVisualStyleBackColor = False
        '
        'btn_SortAlpha_Charaktere
        '
        Me.btn_SortAlpha_Charaktere.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_SortAlpha_Charaktere.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_SortAlpha_Charaktere.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SortAlpha_Charaktere.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_SortAlpha_Charaktere.Location = New System.Drawing.Point(69, 8)
        Me.btn_SortAlpha_Charaktere.Name = "btn_SortAlpha_Charaktere"
        Me.btn_SortAlpha_Charaktere.Size = New System.Drawing.Size(60, 30)
        Me.btn_SortAlpha_Charaktere.TabIndex = 3
        Me.btn_SortAlpha_Charaktere.TabStop = False
        Me.btn_SortAlpha_Charaktere.Text = "Z-A"
        Me.ToolTip1.SetToolTip(Me.btn_SortAlpha_Charaktere, "Alphabetische Sortierung umkehren")
        Me.btn_SortAlpha_Charaktere.UseVisualStyleBackColor = False
        '
        'btn_SortNumber_Charaktere
        '
        Me.btn_SortNumber_Charaktere.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_SortNumber_Charaktere.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_SortNumber_Charaktere.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SortNumber_Charaktere.ForeColor = System.Drawing.Color.Black
        Me.btn_SortNumber_Charaktere.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_SortNumber_Charaktere.Location = New System.Drawing.Point(3, 8)
        Me.btn_SortNumber_Charaktere.Name = "btn_SortNumber_Charaktere"
        Me.btn_SortNumber_Charaktere.Size = New System.Drawing.Size(60, 30)
        Me.btn_SortNumber_Charaktere.TabIndex = 3
        Me.btn_SortNumber_Charaktere.TabStop = False
        Me.btn_SortNumber_Charaktere.Text = "123"
        Me.ToolTip1.SetToolTip(Me.btn_SortNumber_Charaktere, "Charaktere nach Auftreten im Manuskript auflisten")
        Me.btn_SortNumber_Charaktere.UseVisualStyleBackColor = False
        '
        'pan_Charaktere
        '
        Me.pan_Charaktere.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pan_Charaktere.Controls.Add(Me.pic_Search_Charakter)
        Me.pan_Charaktere.Controls.Add(Me.dgv_Charaktere)
        Me.pan_Charaktere.Controls.Add(Me.t_Search_Charakter)
        Me.pan_Charaktere.Controls.Add(Me.pan_Trenner2_Charaktere)
        Me.pan_Charaktere.Controls.Add(Me.pan_Trenner1_Charaktere)
        Me.pan_Charaktere.Controls.Add(Me.btn_Create_Charakter)
        Me.pan_Charaktere.Controls.Add(Me.btn_SortAlpha_Charaktere)
        Me.pan_Charaktere.Controls.Add(Me.btn_SortNumber_Charaktere)
        Me.pan_Charaktere.Location = New System.Drawing.Point(196, 379)
        Me.pan_Charaktere.MaximumSize = New System.Drawing.Size(190, 500)
        Me.pan_Charaktere.MinimumSize = New System.Drawing.Size(171, 190)
        Me.pan_Charaktere.Name = "pan_Charaktere"
        Me.pan_Charaktere.Size = New System.Drawing.Size(171, 300)
        Me.pan_Charaktere.TabIndex = 10
        Me.pan_Charaktere.Visible = False
        '
        'pic_Search_Charakter
        '
        Me.pic_Search_Charakter.BackColor = System.Drawing.Color.Transparent
        Me.pic_Search_Charakter.Image = CType(resources.GetObject("pic_Search_Charakter.Image"), System.Drawing.Image)
        Me.pic_Search_Charakter.Location = New System.Drawing.Point(137, 51)
        Me.pic_Search_Charakter.Name = "pic_Search_Charakter"
        Me.pic_Search_Charakter.Size = New System.Drawing.Size(29, 25)
        Me.pic_Search_Charakter.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Search_Charakter.TabIndex = 10
        Me.pic_Search_Charakter.TabStop = False
        '
        'tb_Sidebars
        '
        Me.tb_Sidebars.AutoSize = False
        Me.tb_Sidebars.BackColor = System.Drawing.Color.LightGray
        Me.tb_Sidebars.LargeChange = 48
        Me.tb_Sidebars.Location = New System.Drawing.Point(10, 68)
        Me.tb_Sidebars.Maximum = 202
        Me.tb_Sidebars.Minimum = 10
        Me.tb_Sidebars.Name = "tb_Sidebars"
        Me.tb_Sidebars.Size = New System.Drawing.Size(135, 27)
        Me.tb_Sidebars.SmallChange = 12
        Me.tb_Sidebars.TabIndex = 2
        Me.tb_Sidebars.TickFrequency = 25
        Me.ToolTip1.SetToolTip(Me.tb_Sidebars, "Transparenz der Sidebars ändern")
        Me.tb_Sidebars.Value = 10
        Me.tb_Sidebars.Visible = False
        '
        'pan_DBPic
        '
        Me.pan_DBPic.BackgroundImage = My.Resources.Resources.Bild_einfg
        Me.pan_DBPic.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pan_DBPic.Location = New System.Drawing.Point(221, 24)
        Me.pan_DBPic.Name = "pan_DBPic"
        Me.pan_DBPic.Size = New System.Drawing.Size(43, 30)
        Me.pan_DBPic.TabIndex = 0
        Me.pan_DBPic.Tag = "8"
        Me.ToolTip1.SetToolTip(Me.pan_DBPic, "Das Bild sollte etwa ein Seitenverhältnis von 1:1,75 haben")
        '
        'pic_Einstellungen
        '
        Me.pic_Einstellungen.Image = My.Resources.Resources.Dashboard_Hintergrd_64
        Me.pic_Einstellungen.Location = New System.Drawing.Point(28, 112)
        Me.pic_Einstellungen.Name = "pic_Einstellungen"
        Me.pic_Einstellungen.Size = New System.Drawing.Size(64, 64)
        Me.pic_Einstellungen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Einstellungen.TabIndex = 2
        Me.pic_Einstellungen.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pic_Einstellungen, "Farbeinstellungen für Dashboard")
        '
        'cm_Notizen
        '
        Me.cm_Notizen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsm_Ausblenden, Me.tsm_Delete_All})
        Me.cm_Notizen.Name = "cm_Notizen"
        Me.cm_Notizen.Size = New System.Drawing.Size(206, 48)
        '
        'tsm_Ausblenden
        '
        Me.tsm_Ausblenden.Name = "tsm_Ausblenden"
        Me.tsm_Ausblenden.Size = New System.Drawing.Size(205, 22)
        Me.tsm_Ausblenden.Text = "Notizen ein-/ausblenden"
        '
        'tsm_Delete_All
        '
        Me.tsm_Delete_All.BackColor = System.Drawing.Color.HotPink
        Me.tsm_Delete_All.Name = "tsm_Delete_All"
        Me.tsm_Delete_All.Size = New System.Drawing.Size(205, 22)
        Me.tsm_Delete_All.Text = "ALLE Notizen löschen"
        '
        't_PRJ_ID
        '
        Me.t_PRJ_ID.BackColor = System.Drawing.Color.PowderBlue
        Me.t_PRJ_ID.Enabled = False
        Me.t_PRJ_ID.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_PRJ_ID.Location = New System.Drawing.Point(328, 8)
        Me.t_PRJ_ID.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.t_PRJ_ID.MaxLength = 6
        Me.t_PRJ_ID.Name = "t_PRJ_ID"
        Me.t_PRJ_ID.Size = New System.Drawing.Size(72, 27)
        Me.t_PRJ_ID.TabIndex = 115
        Me.t_PRJ_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cm_Notiz
        '
        Me.cm_Notiz.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsm_Löschen})
        Me.cm_Notiz.Name = "cm_Notizen"
        Me.cm_Notiz.Size = New System.Drawing.Size(147, 26)
        '
        'tsm_Löschen
        '
        Me.tsm_Löschen.BackColor = System.Drawing.Color.HotPink
        Me.tsm_Löschen.Name = "tsm_Löschen"
        Me.tsm_Löschen.Size = New System.Drawing.Size(146, 22)
        Me.tsm_Löschen.Text = "Notiz löschen"
        '
        'ts_MainMenu
        '
        Me.ts_MainMenu.AutoSize = False
        Me.ts_MainMenu.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ts_MainMenu.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ts_MainMenu.GripMargin = New System.Windows.Forms.Padding(0)
        Me.ts_MainMenu.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ts_MainMenu.ImageScalingSize = New System.Drawing.Size(30, 30)
        Me.ts_MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtn_Open_LastProject, Me.tsbtn_Projekte, Me.tsbtn_Notizen, Me.tsbtn_Kalender, Me.tsbtn_Zeitstrahl, Me.tsbtn_Mindmap, Me.tsbtn_Pinnwand, Me.tsbtn_Sammelbox, Me.tsbtn_Storyboard, Me.tsbtn_Systemeinstellungen, Me.tsbtn_Maintenance, Me.tsbtn_Hilfe, Me.tsbtn_Problem})
        Me.ts_MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.ts_MainMenu.Name = "ts_MainMenu"
        Me.ts_MainMenu.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ts_MainMenu.Size = New System.Drawing.Size(1434, 40)
        Me.ts_MainMenu.TabIndex = 116
        Me.ts_MainMenu.Text = "Hauptmnenü"
        Me.ts_MainMenu.Visible = False
        '
        'tsbtn_Open_LastProject
        '
        Me.tsbtn_Open_LastProject.AutoSize = False
        Me.tsbtn_Open_LastProject.BackColor = System.Drawing.Color.Transparent
        Me.tsbtn_Open_LastProject.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbtn_Open_LastProject.ForeColor = System.Drawing.Color.Black
        Me.tsbtn_Open_LastProject.Image = CType(resources.GetObject("tsbtn_Open_LastProject.Image"), System.Drawing.Image)
        Me.tsbtn_Open_LastProject.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_Open_LastProject.Name = "tsbtn_Open_LastProject"
        Me.tsbtn_Open_LastProject.Size = New System.Drawing.Size(200, 34)
        Me.tsbtn_Open_LastProject.Tag = "0"
        Me.tsbtn_Open_LastProject.Text = "Letztes Projekt öffnen"
        '
        'tsbtn_Projekte
        '
        Me.tsbtn_Projekte.AutoSize = False
        Me.tsbtn_Projekte.BackColor = System.Drawing.Color.Transparent
        Me.tsbtn_Projekte.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menubtn_Open_Project, Me.menubtn_Create_Project, Me.menubtn_Copy_Project, Me.menubtn_Close_Projekt, Me.menubtn_Delete_Project, Me.menubtn_Backup_Project})
        Me.tsbtn_Projekte.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbtn_Projekte.Image = CType(resources.GetObject("tsbtn_Projekte.Image"), System.Drawing.Image)
        Me.tsbtn_Projekte.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbtn_Projekte.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_Projekte.Name = "tsbtn_Projekte"
        Me.tsbtn_Projekte.Size = New System.Drawing.Size(120, 34)
        Me.tsbtn_Projekte.Text = "Projekte"
        '
        'menubtn_Open_Project
        '
        Me.menubtn_Open_Project.Name = "menubtn_Open_Project"
        Me.menubtn_Open_Project.Size = New System.Drawing.Size(186, 24)
        Me.menubtn_Open_Project.Text = "Projekt auswählen"
        '
        'menubtn_Create_Project
        '
        Me.menubtn_Create_Project.Name = "menubtn_Create_Project"
        Me.menubtn_Create_Project.Size = New System.Drawing.Size(186, 24)
        Me.menubtn_Create_Project.Text = "Neues Projekt"
        '
        'menubtn_Copy_Project
        '
        Me.menubtn_Copy_Project.Enabled = False
        Me.menubtn_Copy_Project.Name = "menubtn_Copy_Project"
        Me.menubtn_Copy_Project.Size = New System.Drawing.Size(186, 24)
        Me.menubtn_Copy_Project.Text = "Projekt kopieren"
        '
        'menubtn_Close_Projekt
        '
        Me.menubtn_Close_Projekt.Enabled = False
        Me.menubtn_Close_Projekt.Name = "menubtn_Close_Projekt"
        Me.menubtn_Close_Projekt.Size = New System.Drawing.Size(186, 24)
        Me.menubtn_Close_Projekt.Text = "Projekt schließen"
        '
        'menubtn_Delete_Project
        '
        Me.menubtn_Delete_Project.Name = "menubtn_Delete_Project"
        Me.menubtn_Delete_Project.Size = New System.Drawing.Size(186, 24)
        Me.menubtn_Delete_Project.Text = "Projekt löschen"
        Me.menubtn_Delete_Project.Visible = False
        '
        'menubtn_Backup_Project
        '
        Me.menubtn_Backup_Project.Name = "menubtn_Backup_Project"
        Me.menubtn_Backup_Project.Size = New System.Drawing.Size(186, 24)
        Me.menubtn_Backup_Project.Text = "Datensicherung"
        Me.menubtn_Backup_Project.Visible = False
        '
        'tsbtn_Notizen
        '
        Me.tsbtn_Notizen.AutoSize = False
        Me.tsbtn_Notizen.BackColor = System.Drawing.Color.Transparent
        Me.tsbtn_Notizen.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NeueNotizToolStripMenuItem, Me.NotizenEinausblendenToolStripMenuItem, Me.AlleNotizenLöschenToolStripMenuItem})
        Me.tsbtn_Notizen.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbtn_Notizen.Image = CType(resources.GetObject("tsbtn_Notizen.Image"), System.Drawing.Image)
        Me.tsbtn_Notizen.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbtn_Notizen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_Notizen.Name = "tsbtn_Notizen"
        Me.tsbtn_Notizen.Size = New System.Drawing.Size(120, 34)
        Me.tsbtn_Notizen.Text = "Notizen"
        '
        'NeueNotizToolStripMenuItem
        '
        Me.NeueNotizToolStripMenuItem.Name = "NeueNotizToolStripMenuItem"
        Me.NeueNotizToolStripMenuItem.Size = New System.Drawing.Size(223, 24)
        Me.NeueNotizToolStripMenuItem.Text = "Neue Notiz"
        '
        'NotizenEinausblendenToolStripMenuItem
        '
        Me.NotizenEinausblendenToolStripMenuItem.Name = "NotizenEinausblendenToolStripMenuItem"
        Me.NotizenEinausblendenToolStripMenuItem.Size = New System.Drawing.Size(223, 24)
        Me.NotizenEinausblendenToolStripMenuItem.Text = "Notizen ein-/ausblenden"
        '
        'AlleNotizenLöschenToolStripMenuItem
        '
        Me.AlleNotizenLöschenToolStripMenuItem.Name = "AlleNotizenLöschenToolStripMenuItem"
        Me.AlleNotizenLöschenToolStripMenuItem.Size = New System.Drawing.Size(223, 24)
        Me.AlleNotizenLöschenToolStripMenuItem.Text = "Alle Notizen löschen"
        '
        'tsbtn_Kalender
        '
        Me.tsbtn_Kalender.AutoSize = False
        Me.tsbtn_Kalender.BackColor = System.Drawing.Color.Transparent
        Me.tsbtn_Kalender.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbtn_Kalender.Image = CType(resources.GetObject("tsbtn_Kalender.Image"), System.Drawing.Image)
        Me.tsbtn_Kalender.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbtn_Kalender.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_Kalender.Name = "tsbtn_Kalender"
        Me.tsbtn_Kalender.Size = New System.Drawing.Size(120, 34)
        Me.tsbtn_Kalender.Text = "Kalender"
        '
        'tsbtn_Zeitstrahl
        '
        Me.tsbtn_Zeitstrahl.AutoSize = False
        Me.tsbtn_Zeitstrahl.BackColor = System.Drawing.Color.Transparent
        Me.tsbtn_Zeitstrahl.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbtn_Zeitstrahl.Image = CType(resources.GetObject("tsbtn_Zeitstrahl.Image"), System.Drawing.Image)
        Me.tsbtn_Zeitstrahl.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_Zeitstrahl.Name = "tsbtn_Zeitstrahl"
        Me.tsbtn_Zeitstrahl.Size = New System.Drawing.Size(120, 34)
        Me.tsbtn_Zeitstrahl.Text = "Zeitstrahl"
        '
        'tsbtn_Mindmap
        '
        Me.tsbtn_Mindmap.AutoSize = False
        Me.tsbtn_Mindmap.BackColor = System.Drawing.Color.Transparent
        Me.tsbtn_Mindmap.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbtn_Mindmap.Image = CType(resources.GetObject("tsbtn_Mindmap.Image"), System.Drawing.Image)
        Me.tsbtn_Mindmap.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_Mindmap.Name = "tsbtn_Mindmap"
        Me.tsbtn_Mindmap.Size = New System.Drawing.Size(120, 34)
        Me.tsbtn_Mindmap.Text = "Mindmap"
        '
        'tsbtn_Pinnwand
        '
        Me.tsbtn_Pinnwand.AutoSize = False
        Me.tsbtn_Pinnwand.BackColor = System.Drawing.Color.Transparent
        Me.tsbtn_Pinnwand.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbtn_Pinnwand.Image = CType(resources.GetObject("tsbtn_Pinnwand.Image"), System.Drawing.Image)
        Me.tsbtn_Pinnwand.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_Pinnwand.Name = "tsbtn_Pinnwand"
        Me.tsbtn_Pinnwand.Size = New System.Drawing.Size(120, 34)
        Me.tsbtn_Pinnwand.Text = "Pinnwand"
        '
        'tsbtn_Sammelbox
        '
        Me.tsbtn_Sammelbox.AutoSize = False
        Me.tsbtn_Sammelbox.BackColor = System.Drawing.Color.Transparent
        Me.tsbtn_Sammelbox.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbtn_Sammelbox.Image = CType(resources.GetObject("tsbtn_Sammelbox.Image"), System.Drawing.Image)
        Me.tsbtn_Sammelbox.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_Sammelbox.Name = "tsbtn_Sammelbox"
        Me.tsbtn_Sammelbox.Size = New System.Drawing.Size(120, 34)
        Me.tsbtn_Sammelbox.Text = "Sammelbox"
        '
        'tsbtn_Storyboard
        '
        Me.tsbtn_Storyboard.AutoSize = False
        Me.tsbtn_Storyboard.BackColor = System.Drawing.Color.Transparent
        Me.tsbtn_Storyboard.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbtn_Storyboard.Image = CType(resources.GetObject("tsbtn_Storyboard.Image"), System.Drawing.Image)
        Me.tsbtn_Storyboard.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_Storyboard.Name = "tsbtn_Storyboard"
        Me.tsbtn_Storyboard.Size = New System.Drawing.Size(120, 34)
        Me.tsbtn_Storyboard.Text = "Storyboard"
        '
        'tsbtn_Systemeinstellungen
        '
        Me.tsbtn_Systemeinstellungen.AutoSize = False
        Me.tsbtn_Systemeinstellungen.BackColor = System.Drawing.Color.Transparent
        Me.tsbtn_Systemeinstellungen.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbtn_Systemeinstellungen.Image = CType(resources.GetObject("tsbtn_Systemeinstellungen.Image"), System.Drawing.Image)
        Me.tsbtn_Systemeinstellungen.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbtn_Systemeinstellungen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_Systemeinstellungen.Name = "tsbtn_Systemeinstellungen"
        Me.tsbtn_Systemeinstellungen.Size = New System.Drawing.Size(100, 34)
        Me.tsbtn_Systemeinstellungen.Text = "Lizenz"
        '
        'tsbtn_Maintenance
        '
        Me.tsbtn_Maintenance.AutoSize = False
        Me.tsbtn_Maintenance.BackColor = System.Drawing.Color.Transparent
        Me.tsbtn_Maintenance.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbtn_Maintenance.Image = CType(resources.GetObject("tsbtn_Maintenance.Image"), System.Drawing.Image)
        Me.tsbtn_Maintenance.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbtn_Maintenance.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_Maintenance.Name = "tsbtn_Maintenance"
        Me.tsbtn_Maintenance.Size = New System.Drawing.Size(100, 34)
        Me.tsbtn_Maintenance.Text = "Admin"
        Me.tsbtn_Maintenance.Visible = False
        '
        'tsbtn_Hilfe
        '
        Me.tsbtn_Hilfe.AutoSize = False
        Me.tsbtn_Hilfe.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbtn_Hilfe.Image = CType(resources.GetObject("tsbtn_Hilfe.Image"), System.Drawing.Image)
        Me.tsbtn_Hilfe.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_Hilfe.Name = "tsbtn_Hilfe"
        Me.tsbtn_Hilfe.Size = New System.Drawing.Size(100, 37)
        Me.tsbtn_Hilfe.Text = "Hilfe"
        Me.tsbtn_Hilfe.ToolTipText = "Hilfe-Inhaltsverzeichnis öffnen"
        '
        'tsbtn_Problem
        '
        Me.tsbtn_Problem.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbtn_Problem.Image = CType(resources.GetObject("tsbtn_Problem.Image"), System.Drawing.Image)
        Me.tsbtn_Problem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_Problem.Name = "tsbtn_Problem"
        Me.tsbtn_Problem.Size = New System.Drawing.Size(143, 34)
        Me.tsbtn_Problem.Text = "Problem melden"
        Me.tsbtn_Problem.ToolTipText = "Probleme oder Fehler an das Entwicklerteam schicken"
        '
        'pan_Welt
        '
        Me.pan_Welt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pan_Welt.Controls.Add(Me.dgv_Welt)
        Me.pan_Welt.Controls.Add(Me.t_Search_Welt)
        Me.pan_Welt.Controls.Add(Me.pan_Trenner2_Welt)
        Me.pan_Welt.Controls.Add(Me.pan_Trenner1_Welt)
        Me.pan_Welt.Controls.Add(Me.btn_Create_Welt)
        Me.pan_Welt.Controls.Add(Me.btn_SortAlpha_Welt)
        Me.pan_Welt.Controls.Add(Me.btn_SortNumber_Welt)
        Me.pan_Welt.Controls.Add(Me.pic_Search_Welt)
        Me.pan_Welt.Location = New System.Drawing.Point(904, 379)
        Me.pan_Welt.MaximumSize = New System.Drawing.Size(190, 500)
        Me.pan_Welt.MinimumSize = New System.Drawing.Size(171, 185)
        Me.pan_Welt.Name = "pan_Welt"
        Me.pan_Welt.Size = New System.Drawing.Size(171, 300)
        Me.pan_Welt.TabIndex = 9
        Me.pan_Welt.Visible = False
        '
        'dgv_Welt
        '
        Me.dgv_Welt.AllowUserToAddRows = False
        Me.dgv_Welt.AllowUserToDeleteRows = False
        Me.dgv_Welt.AllowUserToResizeColumns = False
        Me.dgv_Welt.AllowUserToResizeRows = False
        Me.dgv_Welt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgv_Welt.BackgroundColor = System.Drawing.Color.Cornsilk
        Me.dgv_Welt.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Welt.ColumnHeadersVisible = False
        Me.dgv_Welt.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4})
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.PaleGreen
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_Welt.DefaultCellStyle = DataGridViewCellStyle7
        Me.dgv_Welt.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgv_Welt.Location = New System.Drawing.Point(3, 93)
        Me.dgv_Welt.Name = "dgv_Welt"
        Me.dgv_Welt.ReadOnly = True
        Me.dgv_Welt.RowHeadersVisible = False
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgv_Welt.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.dgv_Welt.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgv_Welt.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv_Welt.Size = New System.Drawing.Size(165, 200)
        Me.dgv_Welt.TabIndex = 9
        Me.dgv_Welt.TabStop = False
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "T12_ID"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Visible = False
        Me.DataGridViewTextBoxColumn3.Width = 30
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Bezeichnung"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 208
        '
        't_Search_Welt
        '
        Me.t_Search_Welt.BackColor = System.Drawing.Color.White
        Me.t_Search_Welt.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_Search_Welt.Location = New System.Drawing.Point(8, 51)
        Me.t_Search_Welt.Name = "t_Search_Welt"
        Me.t_Search_Welt.Size = New System.Drawing.Size(120, 23)
        Me.t_Search_Welt.TabIndex = 5
        Me.t_Search_Welt.TabStop = False
        '
        'pan_Trenner2_Welt
        '
        Me.pan_Trenner2_Welt.BackColor = System.Drawing.Color.DarkGray
        Me.pan_Trenner2_Welt.Controls.Add(Me.PictureBox1)
        Me.pan_Trenner2_Welt.Location = New System.Drawing.Point(5, 80)
        Me.pan_Trenner2_Welt.Name = "pan_Trenner2_Welt"
        Me.pan_Trenner2_Welt.Size = New System.Drawing.Size(162, 4)
        Me.pan_Trenner2_Welt.TabIndex = 4
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.LightGray
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(130, -28)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(29, 22)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 8
        Me.PictureBox1.TabStop = False
        '
        'pan_Trenner1_Welt
        '
        Me.pan_Trenner1_Welt.BackColor = System.Drawing.Color.DarkGray
        Me.pan_Trenner1_Welt.Location = New System.Drawing.Point(5, 42)
        Me.pan_Trenner1_Welt.Name = "pan_Trenner1_Welt"
        Me.pan_Trenner1_Welt.Size = New System.Drawing.Size(162, 4)
        Me.pan_Trenner1_Welt.TabIndex = 4
        '
        'btn_Create_Welt
        '
        Me.btn_Create_Welt.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_Create_Welt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Create_Welt.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Create_Welt.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Create_Welt.Location = New System.Drawing.Point(135, 8)
        Me.btn_Create_Welt.Name = "btn_Create_Welt"
        Me.btn_Create_Welt.Size = New System.Drawing.Size(33, 30)
        Me.btn_Create_Welt.TabIndex = 3
        Me.btn_Create_Welt.TabStop = False
        Me.btn_Create_Welt.Text = "+"
        Me.btn_Create_Welt.UseVisualStyleBackColor = False
        '
        'btn_SortAlpha_Welt
        '
        Me.btn_SortAlpha_Welt.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_SortAlpha_Welt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_SortAlpha_Welt.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SortAlpha_Welt.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_SortAlpha_Welt.Location = New System.Drawing.Point(69, 8)
        Me.btn_SortAlpha_Welt.Name = "btn_SortAlpha_Welt"
        Me.btn_SortAlpha_Welt.Size = New System.Drawing.Size(60, 30)
        Me.btn_SortAlpha_Welt.TabIndex = 3
        Me.btn_SortAlpha_Welt.TabStop = False
        Me.btn_SortAlpha_Welt.Text = "Z-A"
        Me.btn_SortAlpha_Welt.UseVisualStyleBackColor = False
        '
        'btn_SortNumber_Welt
        '
        Me.btn_SortNumber_Welt.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_SortNumber_Welt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_SortNumber_Welt.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SortNumber_Welt.ForeColor = System.Drawing.Color.Black
        Me.btn_SortNumber_Welt.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_SortNumber_Welt.Location = New System.Drawing.Point(3, 8)
        Me.btn_SortNumber_Welt.Name = "btn_SortNumber_Welt"
        Me.btn_SortNumber_Welt.Size = New System.Drawing.Size(60, 30)
        Me.btn_SortNumber_Welt.TabIndex = 3
        Me.btn_SortNumber_Welt.TabStop = False
        Me.btn_SortNumber_Welt.Text = "123"
        Me.btn_SortNumber_Welt.UseVisualStyleBackColor = False
        Me.btn_SortNumber_Welt.Visible = False
        '
        'pic_Search_Welt
        '
        Me.pic_Search_Welt.BackColor = System.Drawing.Color.Transparent
        Me.pic_Search_Welt.Image = CType(resources.GetObject("pic_Search_Welt.Image"), System.Drawing.Image)
        Me.pic_Search_Welt.Location = New System.Drawing.Point(135, 51)
        Me.pic_Search_Welt.Name = "pic_Search_Welt"
        Me.pic_Search_Welt.Size = New System.Drawing.Size(29, 25)
        Me.pic_Search_Welt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Search_Welt.TabIndex = 8
        Me.pic_Search_Welt.TabStop = False
        '
        'pan_Wiki
        '
        Me.pan_Wiki.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pan_Wiki.Controls.Add(Me.dgv_Wiki)
        Me.pan_Wiki.Controls.Add(Me.t_Search_Wiki)
        Me.pan_Wiki.Controls.Add(Me.pan_Trenner2_Wiki)
        Me.pan_Wiki.Controls.Add(Me.pan_Trenner1_Wiki)
        Me.pan_Wiki.Controls.Add(Me.btn_Create_Wiki)
        Me.pan_Wiki.Controls.Add(Me.btn_SortAlpha_Wiki)
        Me.pan_Wiki.Controls.Add(Me.btn_SortNumber_Wiki)
        Me.pan_Wiki.Controls.Add(Me.pic_Search_Wiki)
        Me.pan_Wiki.Location = New System.Drawing.Point(1081, 379)
        Me.pan_Wiki.MaximumSize = New System.Drawing.Size(190, 500)
        Me.pan_Wiki.MinimumSize = New System.Drawing.Size(171, 185)
        Me.pan_Wiki.Name = "pan_Wiki"
        Me.pan_Wiki.Size = New System.Drawing.Size(171, 300)
        Me.pan_Wiki.TabIndex = 9
        Me.pan_Wiki.Visible = False
        '
        'dgv_Wiki
        '
        Me.dgv_Wiki.AllowUserToAddRows = False
        Me.dgv_Wiki.AllowUserToDeleteRows = False
        Me.dgv_Wiki.AllowUserToResizeColumns = False
        Me.dgv_Wiki.AllowUserToResizeRows = False
        Me.dgv_Wiki.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgv_Wiki.BackgroundColor = System.Drawing.Color.Cornsilk
        Me.dgv_Wiki.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Wiki.ColumnHeadersVisible = False
        Me.dgv_Wiki.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6})
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.PaleGreen
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_Wiki.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgv_Wiki.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgv_Wiki.Location = New System.Drawing.Point(3, 91)
        Me.dgv_Wiki.Name = "dgv_Wiki"
        Me.dgv_Wiki.ReadOnly = True
        Me.dgv_Wiki.RowHeadersVisible = False
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgv_Wiki.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.dgv_Wiki.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgv_Wiki.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv_Wiki.Size = New System.Drawing.Size(165, 200)
        Me.dgv_Wiki.TabIndex = 9
        Me.dgv_Wiki.TabStop = False
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "T12_ID"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Visible = False
        Me.DataGridViewTextBoxColumn5.Width = 30
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Bezeichnung"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Width = 208
        '
        't_Search_Wiki
        '
        Me.t_Search_Wiki.BackColor = System.Drawing.Color.White
        Me.t_Search_Wiki.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_Search_Wiki.Location = New System.Drawing.Point(8, 51)
        Me.t_Search_Wiki.Name = "t_Search_Wiki"
        Me.t_Search_Wiki.Size = New System.Drawing.Size(120, 23)
        Me.t_Search_Wiki.TabIndex = 5
        Me.t_Search_Wiki.TabStop = False
        '
        'pan_Trenner2_Wiki
        '
        Me.pan_Trenner2_Wiki.BackColor = System.Drawing.Color.DarkGray
        Me.pan_Trenner2_Wiki.Controls.Add(Me.PictureBox2)
        Me.pan_Trenner2_Wiki.Location = New System.Drawing.Point(5, 80)
        Me.pan_Trenner2_Wiki.Name = "pan_Trenner2_Wiki"
        Me.pan_Trenner2_Wiki.Size = New System.Drawing.Size(162, 4)
        Me.pan_Trenner2_Wiki.TabIndex = 4
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.LightGray
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(130, -28)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(29, 22)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 8
        Me.PictureBox2.TabStop = False
        '
        'pan_Trenner1_Wiki
        '
        Me.pan_Trenner1_Wiki.BackColor = System.Drawing.Color.DarkGray
        Me.pan_Trenner1_Wiki.Location = New System.Drawing.Point(5, 42)
        Me.pan_Trenner1_Wiki.Name = "pan_Trenner1_Wiki"
        Me.pan_Trenner1_Wiki.Size = New System.Drawing.Size(162, 4)
        Me.pan_Trenner1_Wiki.TabIndex = 4
        '
        'btn_Create_Wiki
        '
        Me.btn_Create_Wiki.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_Create_Wiki.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Create_Wiki.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Create_Wiki.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Create_Wiki.Location = New System.Drawing.Point(135, 8)
        Me.btn_Create_Wiki.Name = "btn_Create_Wiki"
        Me.btn_Create_Wiki.Size = New System.Drawing.Size(33, 30)
        Me.btn_Create_Wiki.TabIndex = 3
        Me.btn_Create_Wiki.TabStop = False
        Me.btn_Create_Wiki.Text = "+"
        Me.btn_Create_Wiki.UseVisualStyleBackColor = False
        '
        'btn_SortAlpha_Wiki
        '
        Me.btn_SortAlpha_Wiki.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_SortAlpha_Wiki.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_SortAlpha_Wiki.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SortAlpha_Wiki.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_SortAlpha_Wiki.Location = New System.Drawing.Point(69, 8)
        Me.btn_SortAlpha_Wiki.Name = "btn_SortAlpha_Wiki"
        Me.btn_SortAlpha_Wiki.Size = New System.Drawing.Size(60, 30)
        Me.btn_SortAlpha_Wiki.TabIndex = 3
        Me.btn_SortAlpha_Wiki.TabStop = False
        Me.btn_SortAlpha_Wiki.Text = "Z-A"
        Me.btn_SortAlpha_Wiki.UseVisualStyleBackColor = False
        '
        'btn_SortNumber_Wiki
        '
        Me.btn_SortNumber_Wiki.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_SortNumber_Wiki.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_SortNumber_Wiki.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SortNumber_Wiki.ForeColor = System.Drawing.Color.Black
        Me.btn_SortNumber_Wiki.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_SortNumber_Wiki.Location = New System.Drawing.Point(3, 8)
        Me.btn_SortNumber_Wiki.Name = "btn_SortNumber_Wiki"
        Me.btn_SortNumber_Wiki.Size = New System.Drawing.Size(60, 30)
        Me.btn_SortNumber_Wiki.TabIndex = 3
        Me.btn_SortNumber_Wiki.TabStop = False
        Me.btn_SortNumber_Wiki.Text = "123"
        Me.btn_SortNumber_Wiki.UseVisualStyleBackColor = False
        Me.btn_SortNumber_Wiki.Visible = False
        '
        'pic_Search_Wiki
        '
        Me.pic_Search_Wiki.BackColor = System.Drawing.Color.Transparent
        Me.pic_Search_Wiki.Image = CType(resources.GetObject("pic_Search_Wiki.Image"), System.Drawing.Image)
        Me.pic_Search_Wiki.Location = New System.Drawing.Point(135, 51)
        Me.pic_Search_Wiki.Name = "pic_Search_Wiki"
        Me.pic_Search_Wiki.Size = New System.Drawing.Size(29, 25)
        Me.pic_Search_Wiki.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Search_Wiki.TabIndex = 8
        Me.pic_Search_Wiki.TabStop = False
        '
        'pan_Recherche
        '
        Me.pan_Recherche.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pan_Recherche.Controls.Add(Me.dgv_Recherche)
        Me.pan_Recherche.Controls.Add(Me.t_Search_Recherche)
        Me.pan_Recherche.Controls.Add(Me.pan_Trenner2_Recherche)
        Me.pan_Recherche.Controls.Add(Me.pan_Trenner1_Recherche)
        Me.pan_Recherche.Controls.Add(Me.btn_Create_Recherche)
        Me.pan_Recherche.Controls.Add(Me.btn_SortAlpha_Recherche)
        Me.pan_Recherche.Controls.Add(Me.btn_SortNumber_Recherche)
        Me.pan_Recherche.Controls.Add(Me.pic_Search_Recherche)
        Me.pan_Recherche.Location = New System.Drawing.Point(727, 379)
        Me.pan_Recherche.MaximumSize = New System.Drawing.Size(190, 500)
        Me.pan_Recherche.MinimumSize = New System.Drawing.Size(171, 185)
        Me.pan_Recherche.Name = "pan_Recherche"
        Me.pan_Recherche.Size = New System.Drawing.Size(171, 300)
        Me.pan_Recherche.TabIndex = 9
        Me.pan_Recherche.Visible = False
        '
        'dgv_Recherche
        '
        Me.dgv_Recherche.AllowUserToAddRows = False
        Me.dgv_Recherche.AllowUserToDeleteRows = False
        Me.dgv_Recherche.AllowUserToResizeColumns = False
        Me.dgv_Recherche.AllowUserToResizeRows = False
        Me.dgv_Recherche.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgv_Recherche.BackgroundColor = System.Drawing.Color.Cornsilk
        Me.dgv_Recherche.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Recherche.ColumnHeadersVisible = False
        Me.dgv_Recherche.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn10})
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.PaleGreen
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_Recherche.DefaultCellStyle = DataGridViewCellStyle11
        Me.dgv_Recherche.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgv_Recherche.Location = New System.Drawing.Point(3, 91)
        Me.dgv_Recherche.Name = "dgv_Recherche"
        Me.dgv_Recherche.ReadOnly = True
        Me.dgv_Recherche.RowHeadersVisible = False
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgv_Recherche.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.dgv_Recherche.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgv_Recherche.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv_Recherche.Size = New System.Drawing.Size(165, 200)
        Me.dgv_Recherche.TabIndex = 9
        Me.dgv_Recherche.TabStop = False
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "T12_ID"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.Visible = False
        Me.DataGridViewTextBoxColumn7.Width = 30
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "Bezeichnung"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.Width = 208
        '
        't_Search_Recherche
        '
        Me.t_Search_Recherche.BackColor = System.Drawing.Color.White
        Me.t_Search_Recherche.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_Search_Recherche.Location = New System.Drawing.Point(8, 51)
        Me.t_Search_Recherche.Name = "t_Search_Recherche"
        Me.t_Search_Recherche.Size = New System.Drawing.Size(120, 23)
        Me.t_Search_Recherche.TabIndex = 5
        Me.t_Search_Recherche.TabStop = False
        '
        'pan_Trenner2_Recherche
        '
        Me.pan_Trenner2_Recherche.BackColor = System.Drawing.Color.DarkGray
        Me.pan_Trenner2_Recherche.Controls.Add(Me.PictureBox4)
        Me.pan_Trenner2_Recherche.Location = New System.Drawing.Point(5, 80)
        Me.pan_Trenner2_Recherche.Name = "pan_Trenner2_Recherche"
        Me.pan_Trenner2_Recherche.Size = New System.Drawing.Size(162, 4)
        Me.pan_Trenner2_Recherche.TabIndex = 4
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.LightGray
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(130, -28)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(29, 22)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox4.TabIndex = 8
        Me.PictureBox4.TabStop = False
        '
        'pan_Trenner1_Recherche
        '
        Me.pan_Trenner1_Recherche.BackColor = System.Drawing.Color.DarkGray
        Me.pan_Trenner1_Recherche.Location = New System.Drawing.Point(5, 42)
        Me.pan_Trenner1_Recherche.Name = "pan_Trenner1_Recherche"
        Me.pan_Trenner1_Recherche.Size = New System.Drawing.Size(162, 4)
        Me.pan_Trenner1_Recherche.TabIndex = 4
        '
        'btn_Create_Recherche
        '
        Me.btn_Create_Recherche.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_Create_Recherche.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Create_Recherche.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Create_Recherche.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Create_Recherche.Location = New System.Drawing.Point(135, 8)
        Me.btn_Create_Recherche.Name = "btn_Create_Recherche"
        Me.btn_Create_Recherche.Size = New System.Drawing.Size(33, 30)
        Me.btn_Create_Recherche.TabIndex = 3
        Me.btn_Create_Recherche.TabStop = False
        Me.btn_Create_Recherche.Text = "+"
        Me.btn_Create_Recherche.UseVisualStyleBackColor = False
        '
        'btn_SortAlpha_Recherche
        '
        Me.btn_SortAlpha_Recherche.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_SortAlpha_Recherche.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_SortAlpha_Recherche.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SortAlpha_Recherche.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_SortAlpha_Recherche.Location = New System.Drawing.Point(69, 8)
        Me.btn_SortAlpha_Recherche.Name = "btn_SortAlpha_Recherche"
        Me.btn_SortAlpha_Recherche.Size = New System.Drawing.Size(60, 30)
        Me.btn_SortAlpha_Recherche.TabIndex = 3
        Me.btn_SortAlpha_Recherche.TabStop = False
        Me.btn_SortAlpha_Recherche.Text = "Z-A"
        Me.btn_SortAlpha_Recherche.UseVisualStyleBackColor = False
        '
        'btn_SortNumber_Recherche
        '
        Me.btn_SortNumber_Recherche.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_SortNumber_Recherche.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_SortNumber_Recherche.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SortNumber_Recherche.ForeColor = System.Drawing.Color.Black
        Me.btn_SortNumber_Recherche.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_SortNumber_Recherche.Location = New System.Drawing.Point(3, 8)
        Me.btn_SortNumber_Recherche.Name = "btn_SortNumber_Recherche"
        Me.btn_SortNumber_Recherche.Size = New System.Drawing.Size(60, 30)
        Me.btn_SortNumber_Recherche.TabIndex = 3
        Me.btn_SortNumber_Recherche.TabStop = False
        Me.btn_SortNumber_Recherche.Text = "123"
        Me.btn_SortNumber_Recherche.UseVisualStyleBackColor = False
        Me.btn_SortNumber_Recherche.Visible = False
        '
        'pic_Search_Recherche
        '
        Me.pic_Search_Recherche.BackColor = System.Drawing.Color.Transparent
        Me.pic_Search_Recherche.Image = CType(resources.GetObject("pic_Search_Recherche.Image"), System.Drawing.Image)
        Me.pic_Search_Recherche.Location = New System.Drawing.Point(135, 51)
        Me.pic_Search_Recherche.Name = "pic_Search_Recherche"
        Me.pic_Search_Recherche.Size = New System.Drawing.Size(29, 25)
        Me.pic_Search_Recherche.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Search_Recherche.TabIndex = 8
        Me.pic_Search_Recherche.TabStop = False
        '
        'cm_NotizPanel
        '
        Me.cm_NotizPanel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator16, Me.ToolStripMenuItem1, Me.tsm_Prio_Sehrhoch, Me.tsm_Prio_Hoch, Me.tsm_Prio_Mittel, Me.tsm_Prio_Niedrig})
        Me.cm_NotizPanel.Name = "cm_Notizen"
        Me.cm_NotizPanel.Size = New System.Drawing.Size(104, 120)
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(100, 6)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Image = CType(resources.GetObject("ToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripMenuItem1.Text = "Farbe"
        '
        'tsm_Prio_Sehrhoch
        '
        Me.tsm_Prio_Sehrhoch.BackColor = System.Drawing.Color.Thistle
        Me.tsm_Prio_Sehrhoch.Name = "tsm_Prio_Sehrhoch"
        Me.tsm_Prio_Sehrhoch.Size = New System.Drawing.Size(103, 22)
        '
        'tsm_Prio_Hoch
        '
        Me.tsm_Prio_Hoch.BackColor = System.Drawing.Color.LightPink
        Me.tsm_Prio_Hoch.Name = "tsm_Prio_Hoch"
        Me.tsm_Prio_Hoch.Size = New System.Drawing.Size(103, 22)
        '
        'tsm_Prio_Mittel
        '
        Me.tsm_Prio_Mittel.BackColor = System.Drawing.Color.NavajoWhite
        Me.tsm_Prio_Mittel.Name = "tsm_Prio_Mittel"
        Me.tsm_Prio_Mittel.Size = New System.Drawing.Size(103, 22)
        '
        'tsm_Prio_Niedrig
        '
        Me.tsm_Prio_Niedrig.BackColor = System.Drawing.Color.Ivory
        Me.tsm_Prio_Niedrig.Name = "tsm_Prio_Niedrig"
        Me.tsm_Prio_Niedrig.Size = New System.Drawing.Size(103, 22)
        '
        'TxSpellCheck
        '
        Me.TxSpellCheck.DetectableLanguageScopes = New System.Globalization.CultureInfo() {New System.Globalization.CultureInfo("ar"), New System.Globalization.CultureInfo("de"), New System.Globalization.CultureInfo("en"), New System.Globalization.CultureInfo("es"), New System.Globalization.CultureInfo("fr"), New System.Globalization.CultureInfo("pt"), New System.Globalization.CultureInfo("ru")}
        '
        'pan_Fortschritt
        '
        Me.pan_Fortschritt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pan_Fortschritt.BackColor = System.Drawing.Color.Silver
        Me.pan_Fortschritt.Controls.Add(Me.lbl_Tage)
        Me.pan_Fortschritt.Controls.Add(Me.lbl_Wörter)
        Me.pan_Fortschritt.Controls.Add(Me.lbl_Erreicht)
        Me.pan_Fortschritt.Controls.Add(Me.lbl_ZielWörter)
        Me.pan_Fortschritt.Controls.Add(Me.lbl_HeuteErreicht)
        Me.pan_Fortschritt.Controls.Add(Me.pan_HeuteZiel)
        Me.pan_Fortschritt.Controls.Add(Me.lbl_Zielbeschreibung)
        Me.pan_Fortschritt.Controls.Add(Me.lbl_Startdatum)
        Me.pan_Fortschritt.Controls.Add(Me.lbl_ZielHeute)
        Me.pan_Fortschritt.Location = New System.Drawing.Point(489, 688)
        Me.pan_Fortschritt.Name = "pan_Fortschritt"
        Me.pan_Fortschritt.Size = New System.Drawing.Size(490, 98)
        Me.pan_Fortschritt.TabIndex = 117
        Me.pan_Fortschritt.Visible = False
        '
        'lbl_Tage
        '
        Me.lbl_Tage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_Tage.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Tage.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Tage.ForeColor = System.Drawing.Color.White
        Me.lbl_Tage.Location = New System.Drawing.Point(11, 55)
        Me.lbl_Tage.Name = "lbl_Tage"
        Me.lbl_Tage.Size = New System.Drawing.Size(44, 14)
        Me.lbl_Tage.TabIndex = 2
        Me.lbl_Tage.Text = "Tage"
        Me.lbl_Tage.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_Wörter
        '
        Me.lbl_Wörter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_Wörter.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Wörter.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Wörter.ForeColor = System.Drawing.Color.White
        Me.lbl_Wörter.Location = New System.Drawing.Point(11, 34)
        Me.lbl_Wörter.Name = "lbl_Wörter"
        Me.lbl_Wörter.Size = New System.Drawing.Size(44, 12)
        Me.lbl_Wörter.TabIndex = 2
        Me.lbl_Wörter.Text = "Wörter"
        Me.lbl_Wörter.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_Erreicht
        '
        Me.lbl_Erreicht.BackColor = System.Drawing.Color.Gray
        Me.lbl_Erreicht.ForeColor = System.Drawing.Color.White
        Me.lbl_Erreicht.Location = New System.Drawing.Point(330, 10)
        Me.lbl_Erreicht.Name = "lbl_Erreicht"
        Me.lbl_Erreicht.Size = New System.Drawing.Size(150, 18)
        Me.lbl_Erreicht.TabIndex = 2
        Me.lbl_Erreicht.Text = "500 Wörter"
        Me.lbl_Erreicht.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl_ZielWörter
        '
        Me.lbl_ZielWörter.BackColor = System.Drawing.Color.Gray
        Me.lbl_ZielWörter.ForeColor = System.Drawing.Color.White
        Me.lbl_ZielWörter.Location = New System.Drawing.Point(101, 10)
        Me.lbl_ZielWörter.Name = "lbl_ZielWörter"
        Me.lbl_ZielWörter.Size = New System.Drawing.Size(229, 18)
        Me.lbl_ZielWörter.TabIndex = 2
        Me.lbl_ZielWörter.Text = "500 Wörter"
        '
        'lbl_HeuteErreicht
        '
        Me.lbl_HeuteErreicht.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_HeuteErreicht.BackColor = System.Drawing.Color.Transparent
        Me.lbl_HeuteErreicht.ForeColor = System.Drawing.Color.White
        Me.lbl_HeuteErreicht.Location = New System.Drawing.Point(270, 74)
        Me.lbl_HeuteErreicht.Name = "lbl_HeuteErreicht"
        Me.lbl_HeuteErreicht.Size = New System.Drawing.Size(106, 18)
        Me.lbl_HeuteErreicht.TabIndex = 2
        Me.lbl_HeuteErreicht.Text = "500 Wörter"
        '
        'pan_HeuteZiel
        '
        Me.pan_HeuteZiel.BackColor = System.Drawing.Color.YellowGreen
        Me.pan_HeuteZiel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_HeuteZiel.Location = New System.Drawing.Point(398, 103)
        Me.pan_HeuteZiel.Name = "pan_HeuteZiel"
        Me.pan_HeuteZiel.Size = New System.Drawing.Size(21, 14)
        Me.pan_HeuteZiel.TabIndex = 2
        Me.pan_HeuteZiel.Visible = False
        '
        'lbl_Zielbeschreibung
        '
        Me.lbl_Zielbeschreibung.BackColor = System.Drawing.Color.Gray
        Me.lbl_Zielbeschreibung.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Zielbeschreibung.ForeColor = System.Drawing.Color.White
        Me.lbl_Zielbeschreibung.Location = New System.Drawing.Point(10, 10)
        Me.lbl_Zielbeschreibung.Name = "lbl_Zielbeschreibung"
        Me.lbl_Zielbeschreibung.Size = New System.Drawing.Size(95, 18)
        Me.lbl_Zielbeschreibung.TabIndex = 1
        Me.lbl_Zielbeschreibung.Text = " 30-Tage-Ziel:"
        '
        'lbl_Startdatum
        '
        Me.lbl_Startdatum.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_Startdatum.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Startdatum.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Startdatum.ForeColor = System.Drawing.Color.White
        Me.lbl_Startdatum.Location = New System.Drawing.Point(11, 74)
        Me.lbl_Startdatum.Name = "lbl_Startdatum"
        Me.lbl_Startdatum.Size = New System.Drawing.Size(119, 18)
        Me.lbl_Startdatum.TabIndex = 1
        Me.lbl_Startdatum.Text = "Start: 07.09.2022"
        '
        'lbl_ZielHeute
        '
        Me.lbl_ZielHeute.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_ZielHeute.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ZielHeute.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ZielHeute.ForeColor = System.Drawing.Color.White
        Me.lbl_ZielHeute.Location = New System.Drawing.Point(133, 74)
        Me.lbl_ZielHeute.Name = "lbl_ZielHeute"
        Me.lbl_ZielHeute.Size = New System.Drawing.Size(139, 18)
        Me.lbl_ZielHeute.TabIndex = 1
        Me.lbl_ZielHeute.Text = " Heute geschrieben:"
        '
        't_CAL_ID
        '
        Me.t_CAL_ID.BackColor = System.Drawing.Color.PowderBlue
        Me.t_CAL_ID.Enabled = False
        Me.t_CAL_ID.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_CAL_ID.Location = New System.Drawing.Point(419, 8)
        Me.t_CAL_ID.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.t_CAL_ID.MaxLength = 6
        Me.t_CAL_ID.Name = "t_CAL_ID"
        Me.t_CAL_ID.Size = New System.Drawing.Size(72, 27)
        Me.t_CAL_ID.TabIndex = 120
        Me.t_CAL_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_SchnellStart
        '
        Me.lbl_SchnellStart.AutoSize = True
        Me.lbl_SchnellStart.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SchnellStart.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SchnellStart.ForeColor = System.Drawing.Color.MediumBlue
        Me.lbl_SchnellStart.Location = New System.Drawing.Point(168, 10)
        Me.lbl_SchnellStart.Name = "lbl_SchnellStart"
        Me.lbl_SchnellStart.Size = New System.Drawing.Size(126, 14)
        Me.lbl_SchnellStart.TabIndex = 159
        Me.lbl_SchnellStart.Text = "Schnellstart-Anleitung"
        Me.lbl_SchnellStart.Visible = False
        '
        'cm_NotizenPanel
        '
        Me.cm_NotizenPanel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsm_NeueNotiz, Me.NotizenEinausblendenToolStripMenuItem1, Me.ToolStripMenuItem2})
        Me.cm_NotizenPanel.Name = "cm_NotizenPanel"
        Me.cm_NotizenPanel.Size = New System.Drawing.Size(206, 70)
        '
        'tsm_NeueNotiz
        '
        Me.tsm_NeueNotiz.Image = CType(resources.GetObject("tsm_NeueNotiz.Image"), System.Drawing.Image)
        Me.tsm_NeueNotiz.Name = "tsm_NeueNotiz"
        Me.tsm_NeueNotiz.Size = New System.Drawing.Size(205, 22)
        Me.tsm_NeueNotiz.Text = "Neue Notiz"
        '
        'NotizenEinausblendenToolStripMenuItem1
        '
        Me.NotizenEinausblendenToolStripMenuItem1.Name = "NotizenEinausblendenToolStripMenuItem1"
        Me.NotizenEinausblendenToolStripMenuItem1.Size = New System.Drawing.Size(205, 22)
        Me.NotizenEinausblendenToolStripMenuItem1.Text = "Notizen ein-/ausblenden"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.BackColor = System.Drawing.Color.HotPink
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(205, 22)
        Me.ToolStripMenuItem2.Text = "ALLE Notizen löschen"
        '
        'lbl_Projekttitel
        '
        Me.lbl_Projekttitel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Projekttitel.BackColor = System.Drawing.Color.DimGray
        Me.lbl_Projekttitel.Font = New System.Drawing.Font("Calibri", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Projekttitel.ForeColor = System.Drawing.Color.White
        Me.lbl_Projekttitel.Location = New System.Drawing.Point(171, 41)
        Me.lbl_Projekttitel.Name = "lbl_Projekttitel"
        Me.lbl_Projekttitel.Size = New System.Drawing.Size(1080, 43)
        Me.lbl_Projekttitel.TabIndex = 160
        Me.lbl_Projekttitel.Text = "Projekt-Titel"
        Me.lbl_Projekttitel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pan_DashboardRechts
        '
        Me.pan_DashboardRechts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan_DashboardRechts.BackColor = System.Drawing.Color.Transparent
        Me.pan_DashboardRechts.Controls.Add(Me.btx_Manuskript)
        Me.pan_DashboardRechts.Controls.Add(Me.pic_Manuskript)
        Me.pan_DashboardRechts.Controls.Add(Me.frm_Toolbox)
        Me.pan_DashboardRechts.Controls.Add(Me.lbl_Admin)
        Me.pan_DashboardRechts.Location = New System.Drawing.Point(1304, 0)
        Me.pan_DashboardRechts.Name = "pan_DashboardRechts"
        Me.pan_DashboardRechts.Size = New System.Drawing.Size(130, 800)
        Me.pan_DashboardRechts.TabIndex = 161
        '
        'btx_Manuskript
        '
        Me.btx_Manuskript.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btx_Manuskript.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btx_Manuskript.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btx_Manuskript.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LemonChiffon
        Me.btx_Manuskript.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btx_Manuskript.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btx_Manuskript.ForeColor = System.Drawing.Color.Black
        Me.btx_Manuskript.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btx_Manuskript.Location = New System.Drawing.Point(5, 88)
        Me.btx_Manuskript.Name = "btx_Manuskript"
        Me.btx_Manuskript.Size = New System.Drawing.Size(120, 30)
        Me.btx_Manuskript.TabIndex = 3
        Me.btx_Manuskript.TabStop = False
        Me.btx_Manuskript.Text = "Manuskript"
        Me.btx_Manuskript.UseVisualStyleBackColor = True
        Me.btx_Manuskript.Visible = False
        '
        'pic_Manuskript
        '
        Me.pic_Manuskript.BackColor = System.Drawing.Color.Transparent
        Me.pic_Manuskript.Image = CType(resources.GetObject("pic_Manuskript.Image"), System.Drawing.Image)
        Me.pic_Manuskript.Location = New System.Drawing.Point(33, 25)
        Me.pic_Manuskript.Name = "pic_Manuskript"
        Me.pic_Manuskript.Size = New System.Drawing.Size(64, 64)
        Me.pic_Manuskript.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Manuskript.TabIndex = 8
        Me.pic_Manuskript.TabStop = False
        Me.pic_Manuskript.Visible = False
        '
        'frm_Toolbox
        '
        Me.frm_Toolbox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frm_Toolbox.Controls.Add(Me.lbl_Toolbox)
        Me.frm_Toolbox.Controls.Add(Me.pic_Hilfe)
        Me.frm_Toolbox.Controls.Add(Me.pic_Kalender)
        Me.frm_Toolbox.Controls.Add(Me.pic_Zeitstrahl)
        Me.frm_Toolbox.Controls.Add(Me.lbl_Hilfe)
        Me.frm_Toolbox.Controls.Add(Me.pic_Schreibziel)
        Me.frm_Toolbox.Controls.Add(Me.pic_Plans)
        Me.frm_Toolbox.Controls.Add(Me.pic_Plotmaker)
        Me.frm_Toolbox.Controls.Add(Me.lbl_Plotmaker)
        Me.frm_Toolbox.Controls.Add(Me.lbl_Zeitstrahl)
        Me.frm_Toolbox.Controls.Add(Me.lbl_Schreibziel)
        Me.frm_Toolbox.Controls.Add(Me.lbl_Kalender)
        Me.frm_Toolbox.Controls.Add(Me.lbl_Plans)
        Me.frm_Toolbox.ForeColor = System.Drawing.Color.White
        Me.frm_Toolbox.Location = New System.Drawing.Point(5, 130)
        Me.frm_Toolbox.Name = "frm_Toolbox"
        Me.frm_Toolbox.Size = New System.Drawing.Size(120, 666)
        Me.frm_Toolbox.TabIndex = 0
        Me.frm_Toolbox.TabStop = False
        '
        'lbl_Toolbox
        '
        Me.lbl_Toolbox.AutoSize = True
        Me.lbl_Toolbox.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_Toolbox.ForeColor = System.Drawing.Color.Black
        Me.lbl_Toolbox.Location = New System.Drawing.Point(32, 1)
        Me.lbl_Toolbox.Name = "lbl_Toolbox"
        Me.lbl_Toolbox.Size = New System.Drawing.Size(60, 18)
        Me.lbl_Toolbox.TabIndex = 1
        Me.lbl_Toolbox.Text = " Toolbox"
        Me.lbl_Toolbox.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pic_Hilfe
        '
        Me.pic_Hilfe.Image = CType(resources.GetObject("pic_Hilfe.Image"), System.Drawing.Image)
        Me.pic_Hilfe.Location = New System.Drawing.Point(28, 572)
        Me.pic_Hilfe.Name = "pic_Hilfe"
        Me.pic_Hilfe.Size = New System.Drawing.Size(64, 64)
        Me.pic_Hilfe.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Hilfe.TabIndex = 2
        Me.pic_Hilfe.TabStop = False
        '
        'pic_Kalender
        '
        Me.pic_Kalender.Image = CType(resources.GetObject("pic_Kalender.Image"), System.Drawing.Image)
        Me.pic_Kalender.Location = New System.Drawing.Point(28, 25)
        Me.pic_Kalender.Name = "pic_Kalender"
        Me.pic_Kalender.Size = New System.Drawing.Size(64, 64)
        Me.pic_Kalender.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Kalender.TabIndex = 7
        Me.pic_Kalender.TabStop = False
        '
        'pic_Zeitstrahl
        '
        Me.pic_Zeitstrahl.AccessibleDescription = "OK, alles öl"
        Me.pic_Zeitstrahl.Image = CType(resources.GetObject("pic_Zeitstrahl.Image"), System.Drawing.Image)
        Me.pic_Zeitstrahl.Location = New System.Drawing.Point(28, 120)
        Me.pic_Zeitstrahl.Name = "pic_Zeitstrahl"
        Me.pic_Zeitstrahl.Size = New System.Drawing.Size(64, 64)
        Me.pic_Zeitstrahl.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Zeitstrahl.TabIndex = 6
        Me.pic_Zeitstrahl.TabStop = False
        '
        'lbl_Hilfe
        '
        Me.lbl_Hilfe.AutoSize = True
        Me.lbl_Hilfe.ForeColor = System.Drawing.Color.White
        Me.lbl_Hilfe.Location = New System.Drawing.Point(43, 637)
        Me.lbl_Hilfe.Name = "lbl_Hilfe"
        Me.lbl_Hilfe.Size = New System.Drawing.Size(38, 18)
        Me.lbl_Hilfe.TabIndex = 1
        Me.lbl_Hilfe.Text = "Hilfe"
        '
        'pic_Schreibziel
        '
        Me.pic_Schreibziel.Image = My.Resources.Resources.Sanduhr
        Me.pic_Schreibziel.Location = New System.Drawing.Point(28, 483)
        Me.pic_Schreibziel.Name = "pic_Schreibziel"
        Me.pic_Schreibziel.Size = New System.Drawing.Size(64, 64)
        Me.pic_Schreibziel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Schreibziel.TabIndex = 6
        Me.pic_Schreibziel.TabStop = False
        '
        'pic_Plans
        '
        Me.pic_Plans.Image = My.Resources.Resources.Dashboard_Map_Marker
        Me.pic_Plans.Location = New System.Drawing.Point(28, 310)
        Me.pic_Plans.Name = "pic_Plans"
        Me.pic_Plans.Size = New System.Drawing.Size(64, 64)
        Me.pic_Plans.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Plans.TabIndex = 6
        Me.pic_Plans.TabStop = False
        '
        'pic_Plotmaker
        '
        Me.pic_Plotmaker.Image = CType(resources.GetObject("pic_Plotmaker.Image"), System.Drawing.Image)
        Me.pic_Plotmaker.Location = New System.Drawing.Point(28, 215)
        Me.pic_Plotmaker.Name = "pic_Plotmaker"
        Me.pic_Plotmaker.Size = New System.Drawing.Size(64, 64)
        Me.pic_Plotmaker.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Plotmaker.TabIndex = 8
        Me.pic_Plotmaker.TabStop = False
        '
        'lbl_Plotmaker
        '
        Me.lbl_Plotmaker.AutoSize = True
        Me.lbl_Plotmaker.ForeColor = System.Drawing.Color.White
        Me.lbl_Plotmaker.Location = New System.Drawing.Point(14, 279)
        Me.lbl_Plotmaker.Name = "lbl_Plotmaker"
        Me.lbl_Plotmaker.Size = New System.Drawing.Size(93, 18)
        Me.lbl_Plotmaker.TabIndex = 3
        Me.lbl_Plotmaker.Text = "Plot-Designer"
        '
        'lbl_Zeitstrahl
        '
        Me.lbl_Zeitstrahl.AutoSize = True
        Me.lbl_Zeitstrahl.ForeColor = System.Drawing.Color.White
        Me.lbl_Zeitstrahl.Location = New System.Drawing.Point(28, 184)
        Me.lbl_Zeitstrahl.Name = "lbl_Zeitstrahl"
        Me.lbl_Zeitstrahl.Size = New System.Drawing.Size(67, 18)
        Me.lbl_Zeitstrahl.TabIndex = 4
        Me.lbl_Zeitstrahl.Text = "Zeitstrahl"
        '
        'lbl_Schreibziel
        '
        Me.lbl_Schreibziel.AutoSize = True
        Me.lbl_Schreibziel.ForeColor = System.Drawing.Color.White
        Me.lbl_Schreibziel.Location = New System.Drawing.Point(22, 547)
        Me.lbl_Schreibziel.Name = "lbl_Schreibziel"
        Me.lbl_Schreibziel.Size = New System.Drawing.Size(76, 18)
        Me.lbl_Schreibziel.TabIndex = 4
        Me.lbl_Schreibziel.Text = "Schreibziel"
        '
        'lbl_Kalender
        '
        Me.lbl_Kalender.AutoSize = True
        Me.lbl_Kalender.ForeColor = System.Drawing.Color.White
        Me.lbl_Kalender.Location = New System.Drawing.Point(30, 89)
        Me.lbl_Kalender.Name = "lbl_Kalender"
        Me.lbl_Kalender.Size = New System.Drawing.Size(64, 18)
        Me.lbl_Kalender.TabIndex = 5
        Me.lbl_Kalender.Text = "Kalender"
        '
        'lbl_Plans
        '
        Me.lbl_Plans.AutoSize = True
        Me.lbl_Plans.ForeColor = System.Drawing.Color.White
        Me.lbl_Plans.Location = New System.Drawing.Point(23, 374)
        Me.lbl_Plans.Name = "lbl_Plans"
        Me.lbl_Plans.Size = New System.Drawing.Size(77, 18)
        Me.lbl_Plans.TabIndex = 4
        Me.lbl_Plans.Text = "Geomarker"
        '
        'lbl_Admin
        '
        Me.lbl_Admin.AutoSize = True
        Me.lbl_Admin.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Admin.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Admin.ForeColor = System.Drawing.Color.Gold
        Me.lbl_Admin.Location = New System.Drawing.Point(16, 2)
        Me.lbl_Admin.Name = "lbl_Admin"
        Me.lbl_Admin.Size = New System.Drawing.Size(102, 16)
        Me.lbl_Admin.TabIndex = 159
        Me.lbl_Admin.Text = "Admin-Bereich"
        Me.lbl_Admin.Visible = False
        '
        'lbl_Problem
        '
        Me.lbl_Problem.AutoSize = True
        Me.lbl_Problem.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Problem.ForeColor = System.Drawing.Color.White
        Me.lbl_Problem.Location = New System.Drawing.Point(26, 263)
        Me.lbl_Problem.Name = "lbl_Problem"
        Me.lbl_Problem.Size = New System.Drawing.Size(67, 18)
        Me.lbl_Problem.TabIndex = 1
        Me.lbl_Problem.Text = "Feedback"
        '
        'lbl_Sicherung
        '
        Me.lbl_Sicherung.AutoSize = True
        Me.lbl_Sicherung.ForeColor = System.Drawing.Color.White
        Me.lbl_Sicherung.Location = New System.Drawing.Point(8, 374)
        Me.lbl_Sicherung.Name = "lbl_Sicherung"
        Me.lbl_Sicherung.Size = New System.Drawing.Size(106, 18)
        Me.lbl_Sicherung.TabIndex = 5
        Me.lbl_Sicherung.Text = "Backup/Restore"
        '
        'pan_DashboardLinks
        '
        Me.pan_DashboardLinks.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pan_DashboardLinks.BackColor = System.Drawing.Color.Transparent
        Me.pan_DashboardLinks.Controls.Add(Me.frm_Programm)
        Me.pan_DashboardLinks.Controls.Add(Me.frm_Projekte)
        Me.pan_DashboardLinks.Location = New System.Drawing.Point(0, 0)
        Me.pan_DashboardLinks.Name = "pan_DashboardLinks"
        Me.pan_DashboardLinks.Size = New System.Drawing.Size(130, 800)
        Me.pan_DashboardLinks.TabIndex = 161
        '
        'frm_Programm
        '
        Me.frm_Programm.Controls.Add(Me.pic_Report_Problem)
        Me.frm_Programm.Controls.Add(Me.lbl_Problem)
        Me.frm_Programm.Controls.Add(Me.lbl_Programm)
        Me.frm_Programm.Controls.Add(Me.pic_Einstellungen)
        Me.frm_Programm.Controls.Add(Me.Label1)
        Me.frm_Programm.Controls.Add(Me.pic_Lizenz)
        Me.frm_Programm.Controls.Add(Me.lbl_Lizenz)
        Me.frm_Programm.ForeColor = System.Drawing.Color.White
        Me.frm_Programm.Location = New System.Drawing.Point(5, 503)
        Me.frm_Programm.Name = "frm_Programm"
        Me.frm_Programm.Size = New System.Drawing.Size(120, 293)
        Me.frm_Programm.TabIndex = 0
        Me.frm_Programm.TabStop = False
        '
        'pic_Report_Problem
        '
        Me.pic_Report_Problem.Image = CType(resources.GetObject("pic_Report_Problem.Image"), System.Drawing.Image)
        Me.pic_Report_Problem.Location = New System.Drawing.Point(27, 199)
        Me.pic_Report_Problem.Name = "pic_Report_Problem"
        Me.pic_Report_Problem.Size = New System.Drawing.Size(64, 64)
        Me.pic_Report_Problem.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Report_Problem.TabIndex = 2
        Me.pic_Report_Problem.TabStop = False
        '
        'lbl_Programm
        '
        Me.lbl_Programm.AutoSize = True
        Me.lbl_Programm.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_Programm.ForeColor = System.Drawing.Color.Black
        Me.lbl_Programm.Location = New System.Drawing.Point(23, 1)
        Me.lbl_Programm.Name = "lbl_Programm"
        Me.lbl_Programm.Size = New System.Drawing.Size(75, 18)
        Me.lbl_Programm.TabIndex = 1
        Me.lbl_Programm.Text = " Programm"
        Me.lbl_Programm.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(14, 176)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 18)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Einstellungen"
        '
        'pic_Lizenz
        '
        Me.pic_Lizenz.Image = CType(resources.GetObject("pic_Lizenz.Image"), System.Drawing.Image)
        Me.pic_Lizenz.InitialImage = Nothing
        Me.pic_Lizenz.Location = New System.Drawing.Point(28, 25)
        Me.pic_Lizenz.Name = "pic_Lizenz"
        Me.pic_Lizenz.Size = New System.Drawing.Size(64, 64)
        Me.pic_Lizenz.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Lizenz.TabIndex = 2
        Me.pic_Lizenz.TabStop = False
        '
        'lbl_Lizenz
        '
        Me.lbl_Lizenz.AutoSize = True
        Me.lbl_Lizenz.ForeColor = System.Drawing.Color.White
        Me.lbl_Lizenz.Location = New System.Drawing.Point(39, 89)
        Me.lbl_Lizenz.Name = "lbl_Lizenz"
        Me.lbl_Lizenz.Size = New System.Drawing.Size(46, 18)
        Me.lbl_Lizenz.TabIndex = 1
        Me.lbl_Lizenz.Text = "Lizenz"
        '
        'frm_Projekte
        '
        Me.frm_Projekte.BackColor = System.Drawing.Color.Transparent
        Me.frm_Projekte.Controls.Add(Me.pic_Sicherung)
        Me.frm_Projekte.Controls.Add(Me.lbl_Sicherung)
        Me.frm_Projekte.Controls.Add(Me.Label2)
        Me.frm_Projekte.Controls.Add(Me.pic_New_Projekt)
        Me.frm_Projekte.Controls.Add(Me.lbl_ProjektNeu)
        Me.frm_Projekte.Controls.Add(Me.pic_Copy_Projekt)
        Me.frm_Projekte.Controls.Add(Me.lbl_Projekt_Schliessen)
        Me.frm_Projekte.Controls.Add(Me.pic_Open_Projekt)
        Me.frm_Projekte.Controls.Add(Me.pic_Close_Projekt)
        Me.frm_Projekte.Controls.Add(Me.lbl_ProjektÖffnen)
        Me.frm_Projekte.Controls.Add(Me.lbl_Projekte)
        Me.frm_Projekte.ForeColor = System.Drawing.Color.White
        Me.frm_Projekte.Location = New System.Drawing.Point(5, 2)
        Me.frm_Projekte.Name = "frm_Projekte"
        Me.frm_Projekte.Size = New System.Drawing.Size(120, 492)
        Me.frm_Projekte.TabIndex = 0
        Me.frm_Projekte.TabStop = False
        '
        'pic_Sicherung
        '
        Me.pic_Sicherung.Image = My.Resources.Resources.Dashboard_Projekt_Sichrg1
        Me.pic_Sicherung.Location = New System.Drawing.Point(28, 310)
        Me.pic_Sicherung.Name = "pic_Sicherung"
        Me.pic_Sicherung.Size = New System.Drawing.Size(64, 64)
        Me.pic_Sicherung.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Sicherung.TabIndex = 7
        Me.pic_Sicherung.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(5, 184)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(111, 18)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Projekt kopieren"
        '
        'pic_New_Projekt
        '
        Me.pic_New_Projekt.Image = CType(resources.GetObject("pic_New_Projekt.Image"), System.Drawing.Image)
        Me.pic_New_Projekt.Location = New System.Drawing.Point(28, 25)
        Me.pic_New_Projekt.Name = "pic_New_Projekt"
        Me.pic_New_Projekt.Size = New System.Drawing.Size(64, 64)
        Me.pic_New_Projekt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_New_Projekt.TabIndex = 2
        Me.pic_New_Projekt.TabStop = False
        '
        'lbl_ProjektNeu
        '
        Me.lbl_ProjektNeu.AutoSize = True
        Me.lbl_ProjektNeu.ForeColor = System.Drawing.Color.White
        Me.lbl_ProjektNeu.Location = New System.Drawing.Point(15, 89)
        Me.lbl_ProjektNeu.Name = "lbl_ProjektNeu"
        Me.lbl_ProjektNeu.Size = New System.Drawing.Size(96, 18)
        Me.lbl_ProjektNeu.TabIndex = 1
        Me.lbl_ProjektNeu.Text = "Neues Projekt"
        '
        'pic_Copy_Projekt
        '
        Me.pic_Copy_Projekt.Image = CType(resources.GetObject("pic_Copy_Projekt.Image"), System.Drawing.Image)
        Me.pic_Copy_Projekt.Location = New System.Drawing.Point(28, 120)
        Me.pic_Copy_Projekt.Name = "pic_Copy_Projekt"
        Me.pic_Copy_Projekt.Size = New System.Drawing.Size(64, 64)
        Me.pic_Copy_Projekt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Copy_Projekt.TabIndex = 2
        Me.pic_Copy_Projekt.TabStop = False
        '
        'lbl_Projekt_Schliessen
        '
        Me.lbl_Projekt_Schliessen.AutoSize = True
        Me.lbl_Projekt_Schliessen.ForeColor = System.Drawing.Color.White
        Me.lbl_Projekt_Schliessen.Location = New System.Drawing.Point(2, 469)
        Me.lbl_Projekt_Schliessen.Name = "lbl_Projekt_Schliessen"
        Me.lbl_Projekt_Schliessen.Size = New System.Drawing.Size(116, 18)
        Me.lbl_Projekt_Schliessen.TabIndex = 1
        Me.lbl_Projekt_Schliessen.Text = "Projekt schließen"
        '
        'pic_Open_Projekt
        '
        Me.pic_Open_Projekt.Image = CType(resources.GetObject("pic_Open_Projekt.Image"), System.Drawing.Image)
        Me.pic_Open_Projekt.Location = New System.Drawing.Point(28, 215)
        Me.pic_Open_Projekt.Name = "pic_Open_Projekt"
        Me.pic_Open_Projekt.Size = New System.Drawing.Size(64, 64)
        Me.pic_Open_Projekt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Open_Projekt.TabIndex = 2
        Me.pic_Open_Projekt.TabStop = False
        '
        'pic_Close_Projekt
        '
        Me.pic_Close_Projekt.Image = CType(resources.GetObject("pic_Close_Projekt.Image"), System.Drawing.Image)
        Me.pic_Close_Projekt.Location = New System.Drawing.Point(28, 405)
        Me.pic_Close_Projekt.Name = "pic_Close_Projekt"
        Me.pic_Close_Projekt.Size = New System.Drawing.Size(64, 64)
        Me.pic_Close_Projekt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Close_Projekt.TabIndex = 2
        Me.pic_Close_Projekt.TabStop = False
        '
        'lbl_ProjektÖffnen
        '
        Me.lbl_ProjektÖffnen.AutoSize = True
        Me.lbl_ProjektÖffnen.ForeColor = System.Drawing.Color.White
        Me.lbl_ProjektÖffnen.Location = New System.Drawing.Point(9, 279)
        Me.lbl_ProjektÖffnen.Name = "lbl_ProjektÖffnen"
        Me.lbl_ProjektÖffnen.Size = New System.Drawing.Size(104, 18)
        Me.lbl_ProjektÖffnen.TabIndex = 1
        Me.lbl_ProjektÖffnen.Text = "Projektauswahl"
        '
        'lbl_Projekte
        '
        Me.lbl_Projekte.AutoSize = True
        Me.lbl_Projekte.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_Projekte.ForeColor = System.Drawing.Color.Black
        Me.lbl_Projekte.Location = New System.Drawing.Point(28, 1)
        Me.lbl_Projekte.Name = "lbl_Projekte"
        Me.lbl_Projekte.Size = New System.Drawing.Size(64, 18)
        Me.lbl_Projekte.TabIndex = 1
        Me.lbl_Projekte.Text = " Projekte"
        Me.lbl_Projekte.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pan_Einstellungen
        '
        Me.pan_Einstellungen.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pan_Einstellungen.Controls.Add(Me.btn_Anwenden)
        Me.pan_Einstellungen.Controls.Add(Me.pan_DBPic)
        Me.pan_Einstellungen.Controls.Add(Me.pan_DBCol6)
        Me.pan_Einstellungen.Controls.Add(Me.pan_DBCol5)
        Me.pan_Einstellungen.Controls.Add(Me.pan_DBCol4)
        Me.pan_Einstellungen.Controls.Add(Me.pan_DBCol3)
        Me.pan_Einstellungen.Controls.Add(Me.pan_DBCol2)
        Me.pan_Einstellungen.Controls.Add(Me.pan_DBCol1)
        Me.pan_Einstellungen.Controls.Add(Me.tb_Sidebars)
        Me.pan_Einstellungen.Location = New System.Drawing.Point(136, 601)
        Me.pan_Einstellungen.Name = "pan_Einstellungen"
        Me.pan_Einstellungen.Size = New System.Drawing.Size(274, 105)
        Me.pan_Einstellungen.TabIndex = 163
        Me.pan_Einstellungen.Visible = False
        '
        'btn_Anwenden
        '
        Me.btn_Anwenden.BackColor = System.Drawing.Color.Transparent
        Me.btn_Anwenden.BackgroundImage = CType(resources.GetObject("btn_Anwenden.BackgroundImage"), System.Drawing.Image)
        Me.btn_Anwenden.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Anwenden.FlatAppearance.BorderSize = 0
        Me.btn_Anwenden.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Anwenden.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Anwenden.Location = New System.Drawing.Point(150, 63)
        Me.btn_Anwenden.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_Anwenden.Name = "btn_Anwenden"
        Me.btn_Anwenden.Size = New System.Drawing.Size(114, 32)
        Me.btn_Anwenden.TabIndex = 1
        Me.btn_Anwenden.Text = "      Speichern"
        Me.btn_Anwenden.UseVisualStyleBackColor = False
        '
        'pan_DBCol6
        '
        Me.pan_DBCol6.Location = New System.Drawing.Point(185, 24)
        Me.pan_DBCol6.Name = "pan_DBCol6"
        Me.pan_DBCol6.Size = New System.Drawing.Size(30, 30)
        Me.pan_DBCol6.TabIndex = 0
        Me.pan_DBCol6.Tag = "6"
        '
        'pan_DBCol5
        '
        Me.pan_DBCol5.Location = New System.Drawing.Point(150, 24)
        Me.pan_DBCol5.Name = "pan_DBCol5"
        Me.pan_DBCol5.Size = New System.Drawing.Size(30, 30)
        Me.pan_DBCol5.TabIndex = 0
        Me.pan_DBCol5.Tag = "5"
        '
        'pan_DBCol4
        '
        Me.pan_DBCol4.Location = New System.Drawing.Point(115, 24)
        Me.pan_DBCol4.Name = "pan_DBCol4"
        Me.pan_DBCol4.Size = New System.Drawing.Size(30, 30)
        Me.pan_DBCol4.TabIndex = 0
        Me.pan_DBCol4.Tag = "4"
        '
        'pan_DBCol3
        '
        Me.pan_DBCol3.Location = New System.Drawing.Point(80, 24)
        Me.pan_DBCol3.Name = "pan_DBCol3"
        Me.pan_DBCol3.Size = New System.Drawing.Size(30, 30)
        Me.pan_DBCol3.TabIndex = 0
        Me.pan_DBCol3.Tag = "3"
        '
        'pan_DBCol2
        '
        Me.pan_DBCol2.Location = New System.Drawing.Point(45, 24)
        Me.pan_DBCol2.Name = "pan_DBCol2"
        Me.pan_DBCol2.Size = New System.Drawing.Size(30, 30)
        Me.pan_DBCol2.TabIndex = 0
        Me.pan_DBCol2.Tag = "2"
        '
        'pan_DBCol1
        '
        Me.pan_DBCol1.Location = New System.Drawing.Point(10, 24)
        Me.pan_DBCol1.Name = "pan_DBCol1"
        Me.pan_DBCol1.Size = New System.Drawing.Size(30, 30)
        Me.pan_DBCol1.TabIndex = 0
        Me.pan_DBCol1.Tag = "1"
        '
        'dlg_GetBGPicture
        '
        Me.dlg_GetBGPicture.FileName = "OpenFileDialog1"
        '
        'btx_Recherche
        '
        Me.btx_Recherche.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btx_Recherche.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btx_Recherche.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btx_Recherche.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LemonChiffon
        Me.btx_Recherche.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btx_Recherche.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btx_Recherche.ForeColor = System.Drawing.Color.Black
        Me.btx_Recherche.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btx_Recherche.Location = New System.Drawing.Point(737, 259)
        Me.btx_Recherche.Name = "btx_Recherche"
        Me.btx_Recherche.Size = New System.Drawing.Size(170, 28)
        Me.btx_Recherche.TabIndex = 3
        Me.btx_Recherche.TabStop = False
        Me.btx_Recherche.Text = "Recherche"
        Me.btx_Recherche.UseVisualStyleBackColor = True
        Me.btx_Recherche.Visible = False
        '
        'bxx_Welt
        '
        Me.bxx_Welt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.bxx_Welt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.bxx_Welt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bxx_Welt.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LemonChiffon
        Me.bxx_Welt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bxx_Welt.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bxx_Welt.ForeColor = System.Drawing.Color.Black
        Me.bxx_Welt.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bxx_Welt.Location = New System.Drawing.Point(914, 259)
        Me.bxx_Welt.Name = "bxx_Welt"
        Me.bxx_Welt.Size = New System.Drawing.Size(170, 28)
        Me.bxx_Welt.TabIndex = 3
        Me.bxx_Welt.TabStop = False
        Me.bxx_Welt.Text = "Welt "
        Me.bxx_Welt.UseVisualStyleBackColor = True
        Me.bxx_Welt.Visible = False
        '
        'btx_Objekte
        '
        Me.btx_Objekte.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btx_Objekte.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btx_Objekte.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btx_Objekte.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LemonChiffon
        Me.btx_Objekte.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btx_Objekte.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btx_Objekte.ForeColor = System.Drawing.Color.Black
        Me.btx_Objekte.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btx_Objekte.Location = New System.Drawing.Point(558, 259)
        Me.btx_Objekte.Name = "btx_Objekte"
        Me.btx_Objekte.Size = New System.Drawing.Size(170, 28)
        Me.btx_Objekte.TabIndex = 3
        Me.btx_Objekte.TabStop = False
        Me.btx_Objekte.Text = "Dinge"
        Me.btx_Objekte.UseVisualStyleBackColor = True
        Me.btx_Objekte.Visible = False
        '
        'btx_Orte
        '
        Me.btx_Orte.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btx_Orte.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btx_Orte.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btx_Orte.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LemonChiffon
        Me.btx_Orte.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btx_Orte.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btx_Orte.ForeColor = System.Drawing.Color.Black
        Me.btx_Orte.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btx_Orte.Location = New System.Drawing.Point(381, 259)
        Me.btx_Orte.Name = "btx_Orte"
        Me.btx_Orte.Size = New System.Drawing.Size(172, 28)
        Me.btx_Orte.TabIndex = 3
        Me.btx_Orte.TabStop = False
        Me.btx_Orte.Text = "Orte "
        Me.btx_Orte.UseVisualStyleBackColor = True
        Me.btx_Orte.Visible = False
        '
        'btx_Charaktere
        '
        Me.btx_Charaktere.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btx_Charaktere.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btx_Charaktere.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btx_Charaktere.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btx_Charaktere.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btx_Charaktere.ForeColor = System.Drawing.Color.Black
        Me.btx_Charaktere.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btx_Charaktere.Location = New System.Drawing.Point(205, 259)
        Me.btx_Charaktere.Name = "btx_Charaktere"
        Me.btx_Charaktere.Size = New System.Drawing.Size(170, 28)
        Me.btx_Charaktere.TabIndex = 3
        Me.btx_Charaktere.TabStop = False
        Me.btx_Charaktere.Text = "Charaktere"
        Me.btx_Charaktere.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btx_Charaktere.UseVisualStyleBackColor = True
        Me.btx_Charaktere.Visible = False
        '
        'pan_Schreibziel
        '
        Me.pan_Schreibziel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan_Schreibziel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pan_Schreibziel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_Schreibziel.Controls.Add(Me.rb_7Tage)
        Me.pan_Schreibziel.Controls.Add(Me.rb_30Tage)
        Me.pan_Schreibziel.Controls.Add(Me.dt_Start)
        Me.pan_Schreibziel.Controls.Add(Me.nud_Monat)
        Me.pan_Schreibziel.Controls.Add(Me.nud_Woche)
        Me.pan_Schreibziel.Controls.Add(Me.btn_ToggleDisplay)
        Me.pan_Schreibziel.Controls.Add(Me.btn_OK)
        Me.pan_Schreibziel.Controls.Add(Me.lbl_StartdatumHeute)
        Me.pan_Schreibziel.Controls.Add(Me.Label7)
        Me.pan_Schreibziel.Controls.Add(Me.Label6)
        Me.pan_Schreibziel.Location = New System.Drawing.Point(991, 579)
        Me.pan_Schreibziel.Name = "pan_Schreibziel"
        Me.pan_Schreibziel.Size = New System.Drawing.Size(301, 153)
        Me.pan_Schreibziel.TabIndex = 163
        Me.pan_Schreibziel.Visible = False
        '
        'rb_7Tage
        '
        Me.rb_7Tage.AutoSize = True
        Me.rb_7Tage.Checked = True
        Me.rb_7Tage.Location = New System.Drawing.Point(18, 47)
        Me.rb_7Tage.Name = "rb_7Tage"
        Me.rb_7Tage.Size = New System.Drawing.Size(92, 22)
        Me.rb_7Tage.TabIndex = 5
        Me.rb_7Tage.TabStop = True
        Me.rb_7Tage.Text = "7-Tage Ziel"
        Me.rb_7Tage.UseVisualStyleBackColor = True
        '
        'rb_30Tage
        '
        Me.rb_30Tage.AutoSize = True
        Me.rb_30Tage.Location = New System.Drawing.Point(18, 12)
        Me.rb_30Tage.Name = "rb_30Tage"
        Me.rb_30Tage.Size = New System.Drawing.Size(99, 22)
        Me.rb_30Tage.TabIndex = 5
        Me.rb_30Tage.Text = "30-Tage Ziel"
        Me.rb_30Tage.UseVisualStyleBackColor = True
        '
        'dt_Start
        '
        Me.dt_Start.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dt_Start.Location = New System.Drawing.Point(192, 76)
        Me.dt_Start.MinDate = New Date(2020, 1, 1, 0, 0, 0, 0)
        Me.dt_Start.Name = "dt_Start"
        Me.dt_Start.Size = New System.Drawing.Size(102, 26)
        Me.dt_Start.TabIndex = 3
        Me.dt_Start.Visible = False
        '
        'nud_Monat
        '
        Me.nud_Monat.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.nud_Monat.Location = New System.Drawing.Point(118, 10)
        Me.nud_Monat.Maximum = New Decimal(New Integer() {250000, 0, 0, 0})
        Me.nud_Monat.Name = "nud_Monat"
        Me.nud_Monat.ReadOnly = True
        Me.nud_Monat.Size = New System.Drawing.Size(74, 26)
        Me.nud_Monat.TabIndex = 2
        Me.nud_Monat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nud_Monat.Value = New Decimal(New Integer() {5000, 0, 0, 0})
        '
        'nud_Woche
        '
        Me.nud_Woche.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.nud_Woche.Location = New System.Drawing.Point(118, 45)
        Me.nud_Woche.Maximum = New Decimal(New Integer() {70000, 0, 0, 0})
        Me.nud_Woche.Name = "nud_Woche"
        Me.nud_Woche.ReadOnly = True
        Me.nud_Woche.Size = New System.Drawing.Size(74, 26)
        Me.nud_Woche.TabIndex = 2
        Me.nud_Woche.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nud_Woche.Value = New Decimal(New Integer() {500, 0, 0, 0})
        '
        'btn_ToggleDisplay
        '
        Me.btn_ToggleDisplay.BackColor = System.Drawing.Color.Transparent
        Me.btn_ToggleDisplay.BackgroundImage = My.Resources.Resources.Button_Blau
        Me.btn_ToggleDisplay.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_ToggleDisplay.FlatAppearance.BorderSize = 0
        Me.btn_ToggleDisplay.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_ToggleDisplay.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ToggleDisplay.Location = New System.Drawing.Point(10, 113)
        Me.btn_ToggleDisplay.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_ToggleDisplay.Name = "btn_ToggleDisplay"
        Me.btn_ToggleDisplay.Size = New System.Drawing.Size(163, 32)
        Me.btn_ToggleDisplay.TabIndex = 1
        Me.btn_ToggleDisplay.Tag = "1"
        Me.btn_ToggleDisplay.Text = "Anzeige ausblenden"
        Me.btn_ToggleDisplay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_ToggleDisplay.UseVisualStyleBackColor = False
        '
        'btn_OK
        '
        Me.btn_OK.BackColor = System.Drawing.Color.Transparent
        Me.btn_OK.BackgroundImage = CType(resources.GetObject("btn_OK.BackgroundImage"), System.Drawing.Image)
        Me.btn_OK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_OK.FlatAppearance.BorderSize = 0
        Me.btn_OK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_OK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_OK.Location = New System.Drawing.Point(192, 113)
        Me.btn_OK.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(102, 32)
        Me.btn_OK.TabIndex = 1
        Me.btn_OK.Text = "OK"
        Me.btn_OK.UseVisualStyleBackColor = False
        '
        'lbl_StartdatumHeute
        '
        Me.lbl_StartdatumHeute.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_StartdatumHeute.ForeColor = System.Drawing.Color.Black
        Me.lbl_StartdatumHeute.Location = New System.Drawing.Point(21, 84)
        Me.lbl_StartdatumHeute.Name = "lbl_StartdatumHeute"
        Me.lbl_StartdatumHeute.Size = New System.Drawing.Size(171, 18)
        Me.lbl_StartdatumHeute.TabIndex = 1
        Me.lbl_StartdatumHeute.Text = "Ab Datum"
        Me.lbl_StartdatumHeute.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(204, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(51, 18)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Wörter"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(204, 47)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(51, 18)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Wörter"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pic_Gratulation
        '
        Me.pic_Gratulation.BackColor = System.Drawing.Color.Transparent
        Me.pic_Gratulation.BackgroundImage = My.Resources.Resources.Ziel_Erreicht2
        Me.pic_Gratulation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pic_Gratulation.Location = New System.Drawing.Point(1038, 112)
        Me.pic_Gratulation.Name = "pic_Gratulation"
        Me.pic_Gratulation.Size = New System.Drawing.Size(265, 300)
        Me.pic_Gratulation.TabIndex = 164
        Me.pic_Gratulation.TabStop = False
        Me.pic_Gratulation.Visible = False
        '
        'pic_Logo
        '
        Me.pic_Logo.BackColor = System.Drawing.Color.Transparent
        Me.pic_Logo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pic_Logo.InitialImage = Nothing
        Me.pic_Logo.Location = New System.Drawing.Point(409, 241)
        Me.pic_Logo.Name = "pic_Logo"
        Me.pic_Logo.Size = New System.Drawing.Size(650, 315)
        Me.pic_Logo.TabIndex = 162
        Me.pic_Logo.TabStop = False
        '
        'pic_Recherche
        '
        Me.pic_Recherche.BackColor = System.Drawing.Color.Transparent
        Me.pic_Recherche.Image = CType(resources.GetObject("pic_Recherche.Image"), System.Drawing.Image)
        Me.pic_Recherche.Location = New System.Drawing.Point(774, 145)
        Me.pic_Recherche.Name = "pic_Recherche"
        Me.pic_Recherche.Size = New System.Drawing.Size(72, 72)
        Me.pic_Recherche.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Recherche.TabIndex = 8
        Me.pic_Recherche.TabStop = False
        Me.pic_Recherche.Visible = False
        '
        'pic_Welt
        '
        Me.pic_Welt.BackColor = System.Drawing.Color.Transparent
        Me.pic_Welt.Image = My.Resources.Resources.Kartei_Welt_ohne_Rand
        Me.pic_Welt.Location = New System.Drawing.Point(951, 145)
        Me.pic_Welt.Name = "pic_Welt"
        Me.pic_Welt.Size = New System.Drawing.Size(72, 72)
        Me.pic_Welt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Welt.TabIndex = 8
        Me.pic_Welt.TabStop = False
        Me.pic_Welt.Visible = False
        '
        'pic_Dinge
        '
        Me.pic_Dinge.BackColor = System.Drawing.Color.Transparent
        Me.pic_Dinge.Image = CType(resources.GetObject("pic_Dinge.Image"), System.Drawing.Image)
        Me.pic_Dinge.Location = New System.Drawing.Point(600, 145)
        Me.pic_Dinge.Name = "pic_Dinge"
        Me.pic_Dinge.Size = New System.Drawing.Size(72, 72)
        Me.pic_Dinge.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Dinge.TabIndex = 8
        Me.pic_Dinge.TabStop = False
        Me.pic_Dinge.Visible = False
        '
        'pic_Orte
        '
        Me.pic_Orte.BackColor = System.Drawing.Color.Transparent
        Me.pic_Orte.Image = CType(resources.GetObject("pic_Orte.Image"), System.Drawing.Image)
        Me.pic_Orte.Location = New System.Drawing.Point(422, 145)
        Me.pic_Orte.Name = "pic_Orte"
        Me.pic_Orte.Size = New System.Drawing.Size(72, 72)
        Me.pic_Orte.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Orte.TabIndex = 8
        Me.pic_Orte.TabStop = False
        Me.pic_Orte.Visible = False
        '
        'pic_Charaktere
        '
        Me.pic_Charaktere.BackColor = System.Drawing.Color.Transparent
        Me.pic_Charaktere.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pic_Charaktere.Image = CType(resources.GetObject("pic_Charaktere.Image"), System.Drawing.Image)
        Me.pic_Charaktere.Location = New System.Drawing.Point(250, 145)
        Me.pic_Charaktere.Name = "pic_Charaktere"
        Me.pic_Charaktere.Size = New System.Drawing.Size(72, 72)
        Me.pic_Charaktere.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Charaktere.TabIndex = 7
        Me.pic_Charaktere.TabStop = False
        Me.pic_Charaktere.Visible = False
        '
        'BGTimer
        '
        Me.BGTimer.Interval = 5
        '
        'Form_Schreibtisch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClientSize = New System.Drawing.Size(1434, 802)
        Me.ContextMenuStrip = Me.cm_NotizenPanel
        Me.Controls.Add(Me.pic_Gratulation)
        Me.Controls.Add(Me.pan_Schreibziel)
        Me.Controls.Add(Me.pan_Einstellungen)
        Me.Controls.Add(Me.pan_Fortschritt)
        Me.Controls.Add(Me.pan_Charaktere)
        Me.Controls.Add(Me.pan_Wiki)
        Me.Controls.Add(Me.pan_Recherche)
        Me.Controls.Add(Me.pan_Welt)
        Me.Controls.Add(Me.pan_Objekte)
        Me.Controls.Add(Me.pan_Orte)
        Me.Controls.Add(Me.pan_DashboardLinks)
        Me.Controls.Add(Me.pan_DashboardRechts)
        Me.Controls.Add(Me.lbl_Projekttitel)
        Me.Controls.Add(Me.lbl_SchnellStart)
        Me.Controls.Add(Me.t_CAL_ID)
        Me.Controls.Add(Me.btx_Recherche)
        Me.Controls.Add(Me.bxx_Welt)
        Me.Controls.Add(Me.btx_Objekte)
        Me.Controls.Add(Me.btx_Orte)
        Me.Controls.Add(Me.btx_Charaktere)
        Me.Controls.Add(Me.ts_MainMenu)
        Me.Controls.Add(Me.t_PRJ_ID)
        Me.Controls.Add(Me.pic_Recherche)
        Me.Controls.Add(Me.pic_Welt)
        Me.Controls.Add(Me.pic_Dinge)
        Me.Controls.Add(Me.pic_Orte)
        Me.Controls.Add(Me.pic_Charaktere)
        Me.Controls.Add(Me.pic_Logo)
        Me.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.MaximumSize = New System.Drawing.Size(3840, 2160)
        Me.MinimumSize = New System.Drawing.Size(1340, 730)
        Me.Name = "Form_Schreibtisch"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = " "
        Me.pan_Orte.ResumeLayout(False)
        Me.pan_Orte.PerformLayout()
        CType(Me.dgv_Orte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_Trenner2_Orte.ResumeLayout(False)
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Search_Ort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_Trenner2_Objekte.ResumeLayout(False)
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_Objekte.ResumeLayout(False)
        Me.pan_Objekte.PerformLayout()
        CType(Me.dgv_Objekte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Search_Objekte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_Charaktere, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_Trenner2_Charaktere.ResumeLayout(False)
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_Charaktere.ResumeLayout(False)
        Me.pan_Charaktere.PerformLayout()
        CType(Me.pic_Search_Charakter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tb_Sidebars, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Einstellungen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cm_Notizen.ResumeLayout(False)
        Me.cm_Notiz.ResumeLayout(False)
        Me.ts_MainMenu.ResumeLayout(False)
        Me.ts_MainMenu.PerformLayout()
        Me.pan_Welt.ResumeLayout(False)
        Me.pan_Welt.PerformLayout()
        CType(Me.dgv_Welt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_Trenner2_Welt.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Search_Welt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_Wiki.ResumeLayout(False)
        Me.pan_Wiki.PerformLayout()
        CType(Me.dgv_Wiki, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_Trenner2_Wiki.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Search_Wiki, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_Recherche.ResumeLayout(False)
        Me.pan_Recherche.PerformLayout()
        CType(Me.dgv_Recherche, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_Trenner2_Recherche.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Search_Recherche, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cm_NotizPanel.ResumeLayout(False)
        Me.pan_Fortschritt.ResumeLayout(False)
        Me.cm_NotizenPanel.ResumeLayout(False)
        Me.pan_DashboardRechts.ResumeLayout(False)
        Me.pan_DashboardRechts.PerformLayout()
        CType(Me.pic_Manuskript, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frm_Toolbox.ResumeLayout(False)
        Me.frm_Toolbox.PerformLayout()
        CType(Me.pic_Hilfe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Kalender, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Zeitstrahl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Schreibziel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Plans, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Plotmaker, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_DashboardLinks.ResumeLayout(False)
        Me.frm_Programm.ResumeLayout(False)
        Me.frm_Programm.PerformLayout()
        CType(Me.pic_Report_Problem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Lizenz, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frm_Projekte.ResumeLayout(False)
        Me.frm_Projekte.PerformLayout()
        CType(Me.pic_Sicherung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_New_Projekt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Copy_Projekt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Open_Projekt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Close_Projekt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_Einstellungen.ResumeLayout(False)
        Me.pan_Schreibziel.ResumeLayout(False)
        Me.pan_Schreibziel.PerformLayout()
        CType(Me.nud_Monat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_Woche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Gratulation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Recherche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Welt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Dinge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Orte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Charaktere, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
