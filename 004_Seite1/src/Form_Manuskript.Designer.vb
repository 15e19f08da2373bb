Partial Class Form_Manuskript
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Manuskript))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.rib_Personen = New System.Windows.Forms.Control()
        Me.rib_Orte = New System.Windows.Forms.Control()
        Me.rib_Objekte = New System.Windows.Forms.Control()
        Me.ToolBar = New System.Windows.Forms.ToolStrip()
        Me.tsbtn_Save = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbtn_Drucken = New System.Windows.Forms.ToolStripButton()
        Me.tsbtn_PrinterSetup = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbtn_Kopieren = New System.Windows.Forms.ToolStripButton()
        Me.tsbtn_Einfügen = New System.Windows.Forms.ToolStripButton()
        Me.tsbtn_Cut = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbtn_Undo = New System.Windows.Forms.ToolStripButton()
        Me.tsbtn_Redo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbtn_Align_Left = New System.Windows.Forms.ToolStripButton()
        Me.tsbtn_Align_Center = New System.Windows.Forms.ToolStripButton()
        Me.tsbtn_Align_Right = New System.Windows.Forms.ToolStripButton()
        Me.tsbtn_Align_Block = New System.Windows.Forms.ToolStripButton()
        Me.tsbtn_AbsatzeinzugPlus = New System.Windows.Forms.ToolStripButton()
        Me.tsbtn_AbsatzeinzugMinus = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbtn_Plus_Linespacing = New System.Windows.Forms.ToolStripButton()
        Me.tsbtn_Minus_Linespacing = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbtn_Fett = New System.Windows.Forms.ToolStripButton()
        Me.tsbtn_Kursiv = New System.Windows.Forms.ToolStripButton()
        Me.tsbtn_Underline = New System.Windows.Forms.ToolStripButton()
        Me.tsbtn_StrikeOut = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbtn_Zeichenfarbe = New System.Windows.Forms.ToolStripSplitButton()
        Me.tsbtn_ZeichenfarbeBlack = New System.Windows.Forms.ToolStripButton()
        Me.tsbtn_Hintergrundfarbe = New System.Windows.Forms.ToolStripSplitButton()
        Me.tsbtn_MarkAll = New System.Windows.Forms.ToolStripButton()
        Me.tsbtn_Clear_Markierungen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbtn_NewPage = New System.Windows.Forms.ToolStripButton()
        Me.tsbtn_Fussnote = New System.Windows.Forms.ToolStripButton()
        Me.tsbtn_Suchen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbtn_MarkNotizen = New System.Windows.Forms.ToolStripButton()
        Me.tsbtn_ControlChars = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbtn_Delete_Karteimarkierungen = New System.Windows.Forms.ToolStripButton()
        Me.tsbtn_Hide_Textmarkierungen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbtn_SpellCheckOn = New System.Windows.Forms.ToolStripButton()
        Me.tsbtn_SpellCheckOff = New System.Windows.Forms.ToolStripButton()
        Me.tsbtn_Rechtschreiboptionen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbtn_Wortwiederholung = New System.Windows.Forms.ToolStripButton()
        Me.tsbtn_WWEinstellungen = New System.Windows.Forms.ToolStripButton()
        Me.tsbtn_Füllwörter = New System.Windows.Forms.ToolStripButton()
        Me.tscb_Font = New System.Windows.Forms.ToolStripComboBox()
        Me.tscb_FontSize = New System.Windows.Forms.ToolStripComboBox()
        Me.pan_Listen = New System.Windows.Forms.Panel()
        Me.btn_Update_Listen = New System.Windows.Forms.Button()
        Me.pic_ListPanExpand = New System.Windows.Forms.PictureBox()
        Me.pan_ManObjekte = New System.Windows.Forms.Panel()
        Me.lbl_WoDinge = New System.Windows.Forms.Label()
        Me.dgv_Objekte = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pic_Expand_Objekte = New System.Windows.Forms.PictureBox()
        Me.pic_Collaps_Objekte = New System.Windows.Forms.PictureBox()
        Me.lbl_AddObjekt = New System.Windows.Forms.Label()
        Me.pic_Objekte = New System.Windows.Forms.PictureBox()
        Me.pan_ManOrte = New System.Windows.Forms.Panel()
        Me.lbl_WoOrte = New System.Windows.Forms.Label()
        Me.pic_Collaps_Orte = New System.Windows.Forms.PictureBox()
        Me.pic_Expand_Orte = New System.Windows.Forms.PictureBox()
        Me.lbl_AddOrt = New System.Windows.Forms.Label()
        Me.dgv_Orte = New System.Windows.Forms.DataGridView()
        Me.T11_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pic_Orte = New System.Windows.Forms.PictureBox()
        Me.pan_ManCharaktere = New System.Windows.Forms.Panel()
        Me.lbl_WoCharaktere = New System.Windows.Forms.Label()
        Me.pic_Personen = New System.Windows.Forms.PictureBox()
        Me.pic_Expand_Charaktere = New System.Windows.Forms.PictureBox()
        Me.pic_Collaps_Charaktere = New System.Windows.Forms.PictureBox()
        Me.lbl_AddPerson = New System.Windows.Forms.Label()
        Me.dgv_Charaktere = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cm_Editor = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmItem_Paste = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmItem_CloseKapitel = New NorvoZo.Drawing.MenuItem()
        Me.cmItem_Save_Kapitel = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbtn_SaveAsNewVersion = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbtn_KapitelInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.Tab_Kapitel = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.tt_Manuskript = New System.Windows.Forms.ToolTip(Me.components)
        Me.pan_Notizen = New System.Windows.Forms.Panel()
        Me.cm_NotizenPanel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsm_NeueNotiz = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsm_NotizEinfügen = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsm_Delete_All = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbl_KapitelNotizen = New System.Windows.Forms.Label()
        Me.cm_Notiztext = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsm_Löschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsm_Kopieren = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsm_AlleKapitel = New System.Windows.Forms.ToolStripMenuItem()
        Me.cm_NotizPanel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsm_Prio_Sehrhoch = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsm_Prio_Hoch = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsm_Prio_Mittel = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsm_Prio_Niedrig = New System.Windows.Forms.ToolStripMenuItem()
        Me.cm_Datenbank = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmItem_SearchAndOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmItem_NeuePerson = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmItem_NeuerOrt = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmItem_NeuesObjekt = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmItem_NeuesEreignis = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmItem_NeueTextnotiz = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmItem_Ausschneiden = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmItem_Kopieren = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmItem_Paste2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmItem_SuchenErsetzen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmItem_Thesaurus = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.pan_Funktionen = New System.Windows.Forms.Panel()
        Me.bty_Hilfe = New System.Windows.Forms.Button()
        Me.bty_Projektmanager = New System.Windows.Forms.Button()
        Me.bty_Schreibtisch = New System.Windows.Forms.Button()
        Me.bty_Kapitelmanager = New System.Windows.Forms.Button()
        Me.bty_Kalender = New System.Windows.Forms.Button()
        Me.bty_Geomarker = New System.Windows.Forms.Button()
        Me.bty_Pinnwand = New System.Windows.Forms.Button()
        Me.bty_PlotDesigner = New System.Windows.Forms.Button()
        Me.bty_Wiki = New System.Windows.Forms.Button()
        Me.bty_Zeitstrahl = New System.Windows.Forms.Button()
        Me.bty_Mindmap = New System.Windows.Forms.Button()
        Me.FontSelector = New System.Windows.Forms.FontDialog()
        Me.pic_ListPanCollaps = New System.Windows.Forms.PictureBox()
        Me.pic_NotizPanCollaps = New System.Windows.Forms.PictureBox()
        Me.pic_NotizPanExpand = New System.Windows.Forms.PictureBox()
        Me.cmItem_SearchAndReplace = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolBar.SuspendLayout()
        Me.pan_Listen.SuspendLayout()
        CType(Me.pic_ListPanExpand, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_ManObjekte.SuspendLayout()
        CType(Me.dgv_Objekte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Expand_Objekte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Collaps_Objekte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Objekte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_ManOrte.SuspendLayout()
        CType(Me.pic_Collaps_Orte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Expand_Orte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_Orte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Orte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_ManCharaktere.SuspendLayout()
        CType(Me.pic_Personen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Expand_Charaktere, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Collaps_Charaktere, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_Charaktere, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cm_Editor.SuspendLayout()
        Me.Tab_Kapitel.SuspendLayout()
        Me.pan_Notizen.SuspendLayout()
        Me.cm_NotizenPanel.SuspendLayout()
        Me.cm_Notiztext.SuspendLayout()
        Me.cm_NotizPanel.SuspendLayout()
        Me.cm_Datenbank.SuspendLayout()
        Me.pan_Funktionen.SuspendLayout()
        CType(Me.pic_ListPanCollaps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_NotizPanCollaps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_NotizPanExpand, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rib_Personen
        '
        Me.rib_Personen.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rib_Personen.Location = New System.Drawing.Point(0, 0)
        Me.rib_Personen.Name = "rib_Personen"
        Me.rib_Personen.Size = New System.Drawing.Size(0, 0)
        Me.rib_Personen.TabIndex = 0
        Me.rib_Personen.Text = "Personen"
        '
        'rib_Orte
        '
        Me.rib_Orte.Location = New System.Drawing.Point(0, 0)
        Me.rib_Orte.Name = "rib_Orte"
        Me.rib_Orte.Size = New System.Drawing.Size(0, 0)
        Me.rib_Orte.TabIndex = 0
        Me.rib_Orte.Text = "Orte"
        '
        'rib_Objekte
        '
        Me.rib_Objekte.Location = New System.Drawing.Point(0, 0)
        Me.rib_Objekte.Name = "rib_Objekte"
        Me.rib_Objekte.Size = New System.Drawing.Size(0, 0)
        Me.rib_Objekte.TabIndex = 0
        Me.rib_Objekte.Text = "Objekte"
        '
        'ToolBar
        '
        Me.ToolBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolBar.AutoSize = False
        Me.ToolBar.BackColor = System.Drawing.Color.Gainsboro
        Me.ToolBar.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolBar.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolBar.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtn_Save, Me.ToolStripSeparator10, Me.tsbtn_Drucken, Me.tsbtn_PrinterSetup, Me.ToolStripSeparator2, Me.tsbtn_Kopieren, Me.tsbtn_Einfügen, Me.tsbtn_Cut, Me.ToolStripSeparator1, Me.tsbtn_Undo, Me.tsbtn_Redo, Me.ToolStripSeparator4, Me.tsbtn_Align_Left, Me.tsbtn_Align_Center, Me.tsbtn_Align_Right, Me.tsbtn_Align_Block, Me.tsbtn_AbsatzeinzugPlus, Me.tsbtn_AbsatzeinzugMinus, Me.ToolStripSeparator5, Me.tsbtn_Plus_Linespacing, Me.tsbtn_Minus_Linespacing, Me.ToolStripSeparator14, Me.tsbtn_Fett, Me.tsbtn_Kursiv, Me.tsbtn_Underline, Me.tsbtn_StrikeOut, Me.ToolStripSeparator6, Me.tsbtn_Zeichenfarbe, Me.tsbtn_ZeichenfarbeBlack, Me.tsbtn_Hintergrundfarbe, Me.tsbtn_MarkAll, Me.tsbtn_Clear_Markierungen, Me.ToolStripSeparator13, Me.tsbtn_NewPage, Me.tsbtn_Fussnote, Me.tsbtn_Suchen, Me.ToolStripSeparator3, Me.tsbtn_MarkNotizen, Me.tsbtn_ControlChars, Me.ToolStripSeparator12, Me.tsbtn_Delete_Karteimarkierungen, Me.tsbtn_Hide_Textmarkierungen, Me.ToolStripSeparator17, Me.tsbtn_SpellCheckOn, Me.tsbtn_SpellCheckOff, Me.tsbtn_Rechtschreiboptionen, Me.ToolStripSeparator18, Me.tsbtn_Wortwiederholung, Me.tsbtn_WWEinstellungen, Me.tsbtn_Füllwörter, Me.tscb_Font, Me.tscb_FontSize})
        Me.ToolBar.Location = New System.Drawing.Point(0, 33)
        Me.ToolBar.Name = "ToolBar"
        Me.ToolBar.Size = New System.Drawing.Size(1437, 32)
        Me.ToolBar.TabIndex = 14
        '
        'tsbtn_Save
        '
        Me.tsbtn_Save.AutoSize = False
        Me.tsbtn_Save.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtn_Save.Enabled = False
        Me.tsbtn_Save.Image = CType(resources.GetObject("tsbtn_Save.Image"), System.Drawing.Image)
        Me.tsbtn_Save.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_Save.Name = "tsbtn_Save"
        Me.tsbtn_Save.Padding = New System.Windows.Forms.Padding(2)
        Me.tsbtn_Save.Size = New System.Drawing.Size(30, 26)
        Me.tsbtn_Save.Text = "Manuskript speichern"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 32)
        '
        'tsbtn_Drucken
        '
        Me.tsbtn_Drucken.AutoSize = False
        Me.tsbtn_Drucken.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtn_Drucken.Image = CType(resources.GetObject("tsbtn_Drucken.Image"), System.Drawing.Image)
        Me.tsbtn_Drucken.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbtn_Drucken.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_Drucken.Name = "tsbtn_Drucken"
        Me.tsbtn_Drucken.Padding = New System.Windows.Forms.Padding(2)
        Me.tsbtn_Drucken.Size = New System.Drawing.Size(30, 26)
        Me.tsbtn_Drucken.Text = "Drucken"
        '
        'tsbtn_PrinterSetup
        '
        Me.tsbtn_PrinterSetup.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtn_PrinterSetup.Image = CType(resources.GetObject("tsbtn_PrinterSetup.Image"), System.Drawing.Image)
        Me.tsbtn_PrinterSetup.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbtn_PrinterSetup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_PrinterSetup.Name = "tsbtn_PrinterSetup"
        Me.tsbtn_PrinterSetup.Size = New System.Drawing.Size(28, 29)
        Me.tsbtn_PrinterSetup.ToolTipText = "Drucker einrichten"
        Me.tsbtn_PrinterSetup.Visible = False
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 32)
        '
        'tsbtn_Kopieren
        '
        Me.tsbtn_Kopieren.AutoSize = False
        Me.tsbtn_Kopieren.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtn_Kopieren.Image = CType(resources.GetObject("tsbtn_Kopieren.Image"), System.Drawing.Image)
        Me.tsbtn_Kopieren.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_Kopieren.Name = "tsbtn_Kopieren"
        Me.tsbtn_Kopieren.Size = New System.Drawing.Size(30, 26)
        Me.tsbtn_Kopieren.Text = "ToolStripButton1"
        Me.tsbtn_Kopieren.ToolTipText = "Kopieren"
        '
        'tsbtn_Einfügen
        '
        Me.tsbtn_Einfügen.AutoSize = False
        Me.tsbtn_Einfügen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtn_Einfügen.Image = CType(resources.GetObject("tsbtn_Einfügen.Image"), System.Drawing.Image)
        Me.tsbtn_Einfügen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_Einfügen.Name = "tsbtn_Einfügen"
        Me.tsbtn_Einfügen.Size = New System.Drawing.Size(30, 26)
        Me.tsbtn_Einfügen.Text = "ToolStripButton1"
        Me.tsbtn_Einfügen.ToolTipText = "Einfügen"
        '
        'tsbtn_Cut
        '
        Me.tsbtn_Cut.AutoSize = False
        Me.tsbtn_Cut.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtn_Cut.Image = CType(resources.GetObject("tsbtn_Cut.Image"), System.Drawing.Image)
        Me.tsbtn_Cut.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbtn_Cut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_Cut.Name = "tsbtn_Cut"
        Me.tsbtn_Cut.Size = New System.Drawing.Size(30, 26)
        Me.tsbtn_Cut.Text = "ToolStripButton1"
        Me.tsbtn_Cut.ToolTipText = "Ausschneiden"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 32)
        '
        'tsbtn_Undo
        '
        Me.tsbtn_Undo.AutoSize = False
        Me.tsbtn_Undo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtn_Undo.Image = CType(resources.GetObject("tsbtn_Undo.Image"), System.Drawing.Image)
        Me.tsbtn_Undo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbtn_Undo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_Undo.Name = "tsbtn_Undo"
        Me.tsbtn_Undo.Size = New System.Drawing.Size(30, 26)
        Me.tsbtn_Undo.Text = "ToolStripButton7"
        Me.tsbtn_Undo.ToolTipText = "Rückgängig machen"
        '
        'tsbtn_Redo
        '
        Me.tsbtn_Redo.AutoSize = False
        Me.tsbtn_Redo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtn_Redo.Image = CType(resources.GetObject("tsbtn_Redo.Image"), System.Drawing.Image)
        Me.tsbtn_Redo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbtn_Redo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_Redo.Name = "tsbtn_Redo"
        Me.tsbtn_Redo.Size = New System.Drawing.Size(30, 26)
        Me.tsbtn_Redo.ToolTipText = "Wiederherstellen"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 32)
        '
        'tsbtn_Align_Left
        '
        Me.tsbtn_Align_Left.AutoSize = False
        Me.tsbtn_Align_Left.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtn_Align_Left.Image = CType(resources.GetObject("tsbtn_Align_Left.Image"), System.Drawing.Image)
        Me.tsbtn_Align_Left.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbtn_Align_Left.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_Align_Left.Name = "tsbtn_Align_Left"
        Me.tsbtn_Align_Left.Size = New System.Drawing.Size(30, 26)
        Me.tsbtn_Align_Left.Text = "Linksbündig"
        Me.tsbtn_Align_Left.ToolTipText = "Linksbündig"
        '
        'tsbtn_Align_Center
        '
        Me.tsbtn_Align_Center.AutoSize = False
        Me.tsbtn_Align_Center.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtn_Align_Center.Image = CType(resources.GetObject("tsbtn_Align_Center.Image"), System.Drawing.Image)
        Me.tsbtn_Align_Center.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbtn_Align_Center.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_Align_Center.Name = "tsbtn_Align_Center"
        Me.tsbtn_Align_Center.Size = New System.Drawing.Size(30, 26)
        Me.tsbtn_Align_Center.Text = "ToolStripButton1"
        Me.tsbtn_Align_Center.ToolTipText = "Mittig"
        '
        'tsbtn_Align_Right
        '
        Me.tsbtn_Align_Right.AutoSize = False
        Me.tsbtn_Align_Right.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtn_Align_Right.Image = CType(resources.GetObject("tsbtn_Align_Right.Image"), System.Drawing.Image)
        Me.tsbtn_Align_Right.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbtn_Align_Right.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_Align_Right.Name = "tsbtn_Align_Right"
        Me.tsbtn_Align_Right.Size = New System.Drawing.Size(30, 26)
        Me.tsbtn_Align_Right.Text = "ToolStripButton1"
        Me.tsbtn_Align_Right.ToolTipText = "Rechtsbündig"
        '
        'tsbtn_Align_Block
        '
        Me.tsbtn_Align_Block.AutoSize = False
        Me.tsbtn_Align_Block.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtn_Align_Block.Image = CType(resources.GetObject("tsbtn_Align_Block.Image"), System.Drawing.Image)
        Me.tsbtn_Align_Block.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbtn_Align_Block.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_Align_Block.Name = "tsbtn_Align_Block"
        Me.tsbtn_Align_Block.Size = New System.Drawing.Size(30, 26)
        Me.tsbtn_Align_Block.Text = "ToolStripButton1"
        Me.tsbtn_Align_Block.ToolTipText = "Blocksatz"
        '
        'tsbtn_AbsatzeinzugPlus
        '
        Me.tsbtn_AbsatzeinzugPlus.AutoSize = False
        Me.tsbtn_AbsatzeinzugPlus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtn_AbsatzeinzugPlus.Image = CType(resources.GetObject("tsbtn_AbsatzeinzugPlus.Image"), System.Drawing.Image)
        Me.tsbtn_AbsatzeinzugPlus.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbtn_AbsatzeinzugPlus.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_AbsatzeinzugPlus.Name = "tsbtn_AbsatzeinzugPlus"
        Me.tsbtn_AbsatzeinzugPlus.Size = New System.Drawing.Size(30, 26)
        Me.tsbtn_AbsatzeinzugPlus.Text = "ToolStripButton1"
        Me.tsbtn_AbsatzeinzugPlus.ToolTipText = "Absatzeinzug größer"
        '
        'tsbtn_AbsatzeinzugMinus
        '
        Me.tsbtn_AbsatzeinzugMinus.AutoSize = False
        Me.tsbtn_AbsatzeinzugMinus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtn_AbsatzeinzugMinus.Image = CType(resources.GetObject("tsbtn_AbsatzeinzugMinus.Image"), System.Drawing.Image)
        Me.tsbtn_AbsatzeinzugMinus.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbtn_AbsatzeinzugMinus.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_AbsatzeinzugMinus.Name = "tsbtn_AbsatzeinzugMinus"
        Me.tsbtn_AbsatzeinzugMinus.Size = New System.Drawing.Size(30, 26)
        Me.tsbtn_AbsatzeinzugMinus.Text = "ToolStripButton1"
        Me.tsbtn_AbsatzeinzugMinus.ToolTipText = "Absatzeinzug kleiner"
        Me.tsbtn_AbsatzeinzugMinus.Visible = False
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.AutoSize = False
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 30)
        '
        'tsbtn_Plus_Linespacing
        '
        Me.tsbtn_Plus_Linespacing.AutoSize = False
        Me.tsbtn_Plus_Linespacing.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtn_Plus_Linespacing.Image = CType(resources.GetObject("tsbtn_Plus_Linespacing.Image"), System.Drawing.Image)
        Me.tsbtn_Plus_Linespacing.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbtn_Plus_Linespacing.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_Plus_Linespacing.Name = "tsbtn_Plus_Linespacing"
        Me.tsbtn_Plus_Linespacing.Size = New System.Drawing.Size(30, 26)
        Me.tsbtn_Plus_Linespacing.Text = "ToolStripButton1"
        Me.tsbtn_Plus_Linespacing.ToolTipText = "Zeilenabstand vergrößern"
        Me.tsbtn_Plus_Linespacing.Visible = False
        '
        'tsbtn_Minus_Linespacing
        '
        Me.tsbtn_Minus_Linespacing.AutoSize = False
        Me.tsbtn_Minus_Linespacing.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtn_Minus_Linespacing.Image = CType(resources.GetObject("tsbtn_Minus_Linespacing.Image"), System.Drawing.Image)
        Me.tsbtn_Minus_Linespacing.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbtn_Minus_Linespacing.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_Minus_Linespacing.Name = "tsbtn_Minus_Linespacing"
        Me.tsbtn_Minus_Linespacing.Size = New System.Drawing.Size(30, 26)
        Me.tsbtn_Minus_Linespacing.Text = "Zeilenabstand kleiner"
        Me.tsbtn_Minus_Linespacing.ToolTipText = "Zeilenabstand verkleinern"
        Me.tsbtn_Minus_Linespacing.Visible = False
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 32)
        Me.ToolStripSeparator14.Visible = False
        '
        'tsbtn_Fett
        '
        Me.tsbtn_Fett.AutoSize = False
        Me.tsbtn_Fett.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtn_Fett.Image = CType(resources.GetObject("tsbtn_Fett.Image"), System.Drawing.Image)
        Me.tsbtn_Fett.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_Fett.Name = "tsbtn_Fett"
        Me.tsbtn_Fett.Size = New System.Drawing.Size(30, 26)
        Me.tsbtn_Fett.Text = "Fett"
        '
        'tsbtn_Kursiv
        '
        Me.tsbtn_Kursiv.AutoSize = False
        Me.tsbtn_Kursiv.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtn_Kursiv.Image = CType(resources.GetObject("tsbtn_Kursiv.Image"), System.Drawing.Image)
        Me.tsbtn_Kursiv.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_Kursiv.Name = "tsbtn_Kursiv"
        Me.tsbtn_Kursiv.Size = New System.Drawing.Size(30, 26)
        Me.tsbtn_Kursiv.Text = "Kursiv"
        '
        'tsbtn_Underline
        '
        Me.tsbtn_Underline.AutoSize = False
        Me.tsbtn_Underline.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtn_Underline.Image = CType(resources.GetObject("tsbtn_Underline.Image"), System.Drawing.Image)
        Me.tsbtn_Underline.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_Underline.Name = "tsbtn_Underline"
        Me.tsbtn_Underline.Size = New System.Drawing.Size(30, 26)
        Me.tsbtn_Underline.Text = "Unterstrichen"
        '
        'tsbtn_StrikeOut
        '
        Me.tsbtn_StrikeOut.AutoSize = False
        Me.tsbtn_StrikeOut.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtn_StrikeOut.Image = CType(resources.GetObject("tsbtn_StrikeOut.Image"), System.Drawing.Image)
        Me.tsbtn_StrikeOut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_StrikeOut.Name = "tsbtn_StrikeOut"
        Me.tsbtn_StrikeOut.Size = New System.Drawing.Size(30, 26)
        Me.tsbtn_StrikeOut.Text = "Durchgestrichen"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.AutoSize = False
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 30)
        '
        'tsbtn_Zeichenfarbe
        '
        Me.tsbtn_Zeichenfarbe.AutoSize = False
        Me.tsbtn_Zeichenfarbe.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtn_Zeichenfarbe.Image = CType(resources.GetObject("tsbtn_Zeichenfarbe.Image"), System.Drawing.Image)
        Me.tsbtn_Zeichenfarbe.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_Zeichenfarbe.Name = "tsbtn_Zeichenfarbe"
        Me.tsbtn_Zeichenfarbe.Size = New System.Drawing.Size(40, 26)
        Me.tsbtn_Zeichenfarbe.Text = "Schriftfarbe auswählen"
        '
        'tsbtn_ZeichenfarbeBlack
        '
        Me.tsbtn_ZeichenfarbeBlack.AutoSize = False
        Me.tsbtn_ZeichenfarbeBlack.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtn_ZeichenfarbeBlack.Image = CType(resources.GetObject("tsbtn_ZeichenfarbeBlack.Image"), System.Drawing.Image)
        Me.tsbtn_ZeichenfarbeBlack.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbtn_ZeichenfarbeBlack.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_ZeichenfarbeBlack.Name = "tsbtn_ZeichenfarbeBlack"
        Me.tsbtn_ZeichenfarbeBlack.Size = New System.Drawing.Size(30, 26)
        Me.tsbtn_ZeichenfarbeBlack.ToolTipText = "Textfarbe schwarz"
        '
        'tsbtn_Hintergrundfarbe
        '
        Me.tsbtn_Hintergrundfarbe.AutoSize = False
        Me.tsbtn_Hintergrundfarbe.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtn_Hintergrundfarbe.Image = CType(resources.GetObject("tsbtn_Hintergrundfarbe.Image"), System.Drawing.Image)
        Me.tsbtn_Hintergrundfarbe.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_Hintergrundfarbe.Name = "tsbtn_Hintergrundfarbe"
        Me.tsbtn_Hintergrundfarbe.Size = New System.Drawing.Size(40, 26)
        Me.tsbtn_Hintergrundfarbe.Text = "Texthintergrundfarbe auswählen"
        '
        'tsbtn_MarkAll
        '
        Me.tsbtn_MarkAll.AutoSize = False
        Me.tsbtn_MarkAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtn_MarkAll.Font = New System.Drawing.Font("Calibri", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbtn_MarkAll.Image = CType(resources.GetObject("tsbtn_MarkAll.Image"), System.Drawing.Image)
        Me.tsbtn_MarkAll.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.tsbtn_MarkAll.Name = "tsbtn_MarkAll"
        Me.tsbtn_MarkAll.Padding = New System.Windows.Forms.Padding(2)
        Me.tsbtn_MarkAll.Size = New System.Drawing.Size(30, 26)
        Me.tsbtn_MarkAll.ToolTipText = "Alles markieren"
        '
        'tsbtn_Clear_Markierungen
        '
        Me.tsbtn_Clear_Markierungen.AutoSize = False
        Me.tsbtn_Clear_Markierungen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtn_Clear_Markierungen.Image = CType(resources.GetObject("tsbtn_Clear_Markierungen.Image"), System.Drawing.Image)
        Me.tsbtn_Clear_Markierungen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_Clear_Markierungen.Name = "tsbtn_Clear_Markierungen"
        Me.tsbtn_Clear_Markierungen.Size = New System.Drawing.Size(30, 26)
        Me.tsbtn_Clear_Markierungen.ToolTipText = "Alle Markierungen im Text löschen"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.AutoSize = False
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 30)
        '
        'tsbtn_NewPage
        '
        Me.tsbtn_NewPage.AutoSize = False
        Me.tsbtn_NewPage.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtn_NewPage.Image = CType(resources.GetObject("tsbtn_NewPage.Image"), System.Drawing.Image)
        Me.tsbtn_NewPage.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbtn_NewPage.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_NewPage.Name = "tsbtn_NewPage"
        Me.tsbtn_NewPage.Size = New System.Drawing.Size(30, 26)
        Me.tsbtn_NewPage.ToolTipText = "Seitenumbruch einfügen"
        '
        'tsbtn_Fussnote
        '
        Me.tsbtn_Fussnote.AutoSize = False
        Me.tsbtn_Fussnote.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtn_Fussnote.Image = CType(resources.GetObject("tsbtn_Fussnote.Image"), System.Drawing.Image)
        Me.tsbtn_Fussnote.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_Fussnote.Name = "tsbtn_Fussnote"
        Me.tsbtn_Fussnote.Size = New System.Drawing.Size(30, 26)
        Me.tsbtn_Fussnote.ToolTipText = "Fußnote einfügen"
        Me.tsbtn_Fussnote.Visible = False
        '
        'tsbtn_Suchen
        '
        Me.tsbtn_Suchen.AutoSize = False
        Me.tsbtn_Suchen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtn_Suchen.Image = CType(resources.GetObject("tsbtn_Suchen.Image"), System.Drawing.Image)
        Me.tsbtn_Suchen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_Suchen.Name = "tsbtn_Suchen"
        Me.tsbtn_Suchen.Padding = New System.Windows.Forms.Padding(2)
        Me.tsbtn_Suchen.Size = New System.Drawing.Size(30, 26)
        Me.tsbtn_Suchen.ToolTipText = "Suchen und Ersetzen"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.AutoSize = False
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 30)
        '
        'tsbtn_MarkNotizen
        '
        Me.tsbtn_MarkNotizen.AccessibleDescription = "Markierung von Textnotizen ein-/ausblenden"
        Me.tsbtn_MarkNotizen.AutoSize = False
        Me.tsbtn_MarkNotizen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtn_MarkNotizen.Image = CType(resources.GetObject("tsbtn_MarkNotizen.Image"), System.Drawing.Image)
        Me.tsbtn_MarkNotizen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_MarkNotizen.Name = "tsbtn_MarkNotizen"
        Me.tsbtn_MarkNotizen.Size = New System.Drawing.Size(30, 26)
        Me.tsbtn_MarkNotizen.Tag = "0"
        Me.tsbtn_MarkNotizen.ToolTipText = "Markierung von Textnotizen ein-/ausblenden"
        Me.tsbtn_MarkNotizen.Visible = False
        '
        'tsbtn_ControlChars
        '
        Me.tsbtn_ControlChars.AutoSize = False
        Me.tsbtn_ControlChars.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtn_ControlChars.Image = CType(resources.GetObject("tsbtn_ControlChars.Image"), System.Drawing.Image)
        Me.tsbtn_ControlChars.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_ControlChars.Name = "tsbtn_ControlChars"
        Me.tsbtn_ControlChars.Size = New System.Drawing.Size(30, 26)
        Me.tsbtn_ControlChars.ToolTipText = "Steuerzeichen anzeigen/ausblenden"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.AutoSize = False
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 30)
        Me.ToolStripSeparator12.Visible = False
        '
        'tsbtn_Delete_Karteimarkierungen
        '
        Me.tsbtn_Delete_Karteimarkierungen.AutoSize = False
        Me.tsbtn_Delete_Karteimarkierungen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtn_Delete_Karteimarkierungen.Image = CType(resources.GetObject("tsbtn_Delete_Karteimarkierungen.Image"), System.Drawing.Image)
        Me.tsbtn_Delete_Karteimarkierungen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_Delete_Karteimarkierungen.Name = "tsbtn_Delete_Karteimarkierungen"
        Me.tsbtn_Delete_Karteimarkierungen.Size = New System.Drawing.Size(30, 26)
        Me.tsbtn_Delete_Karteimarkierungen.ToolTipText = "Markierungen von Kartei-Objekten wieder entfernen"
        Me.tsbtn_Delete_Karteimarkierungen.Visible = False
        '
        'tsbtn_Hide_Textmarkierungen
        '
        Me.tsbtn_Hide_Textmarkierungen.AutoSize = False
        Me.tsbtn_Hide_Textmarkierungen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtn_Hide_Textmarkierungen.Image = CType(resources.GetObject("tsbtn_Hide_Textmarkierungen.Image"), System.Drawing.Image)
        Me.tsbtn_Hide_Textmarkierungen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_Hide_Textmarkierungen.Name = "tsbtn_Hide_Textmarkierungen"
        Me.tsbtn_Hide_Textmarkierungen.Size = New System.Drawing.Size(30, 26)
        Me.tsbtn_Hide_Textmarkierungen.Text = "Alle Textmarkierungen entfernen"
        Me.tsbtn_Hide_Textmarkierungen.Visible = False
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(6, 32)
        '
        'tsbtn_SpellCheckOn
        '
        Me.tsbtn_SpellCheckOn.AutoSize = False
        Me.tsbtn_SpellCheckOn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtn_SpellCheckOn.Image = CType(resources.GetObject("tsbtn_SpellCheckOn.Image"), System.Drawing.Image)
        Me.tsbtn_SpellCheckOn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_SpellCheckOn.Name = "tsbtn_SpellCheckOn"
        Me.tsbtn_SpellCheckOn.Size = New System.Drawing.Size(30, 26)
        Me.tsbtn_SpellCheckOn.Tag = ""
        Me.tsbtn_SpellCheckOn.ToolTipText = "Rechtschreibprüfung einschalten"
        '
        'tsbtn_SpellCheckOff
        '
        Me.tsbtn_SpellCheckOff.AutoSize = False
        Me.tsbtn_SpellCheckOff.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtn_SpellCheckOff.Image = CType(resources.GetObject("tsbtn_SpellCheckOff.Image"), System.Drawing.Image)
        Me.tsbtn_SpellCheckOff.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_SpellCheckOff.Name = "tsbtn_SpellCheckOff"
        Me.tsbtn_SpellCheckOff.Size = New System.Drawing.Size(30, 26)
        Me.tsbtn_SpellCheckOff.Tag = ""
        Me.tsbtn_SpellCheckOff.ToolTipText = "Rechtschreibprüfung ausschalten"
        Me.tsbtn_SpellCheckOff.Visible = False
        '
        'tsbtn_Rechtschreiboptionen
        '
        Me.tsbtn_Rechtschreiboptionen.AutoSize = False
        Me.tsbtn_Rechtschreiboptionen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtn_Rechtschreiboptionen.Image = CType(resources.GetObject("tsbtn_Rechtschreiboptionen.Image"), System.Drawing.Image)
        Me.tsbtn_Rechtschreiboptionen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_Rechtschreiboptionen.Name = "tsbtn_Rechtschreiboptionen"
        Me.tsbtn_Rechtschreiboptionen.Size = New System.Drawing.Size(30, 26)
        Me.tsbtn_Rechtschreiboptionen.Text = "Rechtschreibprüfung-Einstellungen"
        Me.tsbtn_Rechtschreiboptionen.Visible = False
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(6, 32)
        '
        'tsbtn_Wortwiederholung
        '
        Me.tsbtn_Wortwiederholung.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtn_Wortwiederholung.Image = CType(resources.GetObject("tsbtn_Wortwiederholung.Image"), System.Drawing.Image)
        Me.tsbtn_Wortwiederholung.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbtn_Wortwiederholung.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.tsbtn_Wortwiederholung.Name = "tsbtn_Wortwiederholung"
        Me.tsbtn_Wortwiederholung.Size = New System.Drawing.Size(28, 29)
        Me.tsbtn_Wortwiederholung.Text = "Wortwiederholungen"
        '
        'tsbtn_WWEinstellungen
        '
        Me.tsbtn_WWEinstellungen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtn_WWEinstellungen.Image = CType(resources.GetObject("tsbtn_WWEinstellungen.Image"), System.Drawing.Image)
        Me.tsbtn_WWEinstellungen.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbtn_WWEinstellungen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtn_WWEinstellungen.Name = "tsbtn_WWEinstellungen"
        Me.tsbtn_WWEinstellungen.Size = New System.Drawing.Size(28, 29)
        Me.tsbtn_WWEinstellungen.Text = "Wortwiederholungen-Einstellungen"
        '
        'tsbtn_Füllwörter
        '
        Me.tsbtn_Füllwörter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtn_Füllwörter.Image = CType(resources.GetObject("tsbtn_Füllwörter.Image"), System.Drawing.Image)
        Me.tsbtn_Füllwörter.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.tsbtn_Füllwörter.Name = "tsbtn_Füllwörter"
        Me.tsbtn_Füllwörter.Size = New System.Drawing.Size(28, 29)
        Me.tsbtn_Füllwörter.Text = "Füllwörter"
        '
        'tscb_Font
        '
        Me.tscb_Font.AutoSize = False
        Me.tscb_Font.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tscb_Font.DropDownWidth = 200
        Me.tscb_Font.Name = "tscb_Font"
        Me.tscb_Font.Size = New System.Drawing.Size(200, 32)
        Me.tscb_Font.ToolTipText = "Schriftart"
        '
        'tscb_FontSize
        '
        Me.tscb_FontSize.AutoSize = False
        Me.tscb_FontSize.DropDownHeight = 160
        Me.tscb_FontSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tscb_FontSize.IntegralHeight = False
        Me.tscb_FontSize.Items.AddRange(New Object() {"10", "11", "12", "14", "16", "20", "24", "30", "36", "40"})
        Me.tscb_FontSize.Name = "tscb_FontSize"
        Me.tscb_FontSize.Size = New System.Drawing.Size(40, 23)
        Me.tscb_FontSize.ToolTipText = "Schriftgröße"
        '
        'pan_Listen
        '
        Me.pan_Listen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pan_Listen.BackColor = System.Drawing.Color.White
        Me.pan_Listen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_Listen.Controls.Add(Me.btn_Update_Listen)
        Me.pan_Listen.Controls.Add(Me.pic_ListPanExpand)
        Me.pan_Listen.Controls.Add(Me.pan_ManObjekte)
        Me.pan_Listen.Controls.Add(Me.pan_ManOrte)
        Me.pan_Listen.Controls.Add(Me.pan_ManCharaktere)
        Me.pan_Listen.Location = New System.Drawing.Point(0, 70)
        Me.pan_Listen.Name = "pan_Listen"
        Me.pan_Listen.Size = New System.Drawing.Size(160, 967)
        Me.pan_Listen.TabIndex = 18
        Me.pan_Listen.Tag = "1"
        '
        'btn_Update_Listen
        '
        Me.btn_Update_Listen.BackColor = System.Drawing.Color.Transparent
        Me.btn_Update_Listen.BackgroundImage = CType(resources.GetObject("btn_Update_Listen.BackgroundImage"), System.Drawing.Image)
        Me.btn_Update_Listen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Update_Listen.FlatAppearance.BorderSize = 0
        Me.btn_Update_Listen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btn_Update_Listen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Update_Listen.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Update_Listen.Location = New System.Drawing.Point(6, 2)
        Me.btn_Update_Listen.Name = "btn_Update_Listen"
        Me.btn_Update_Listen.Size = New System.Drawing.Size(148, 33)
        Me.btn_Update_Listen.TabIndex = 1018
        Me.btn_Update_Listen.Text = "     Aktualisieren"
        Me.tt_Manuskript.SetToolTip(Me.btn_Update_Listen, "Aktualisiert alle Karteiobjektlisten")
        Me.btn_Update_Listen.UseVisualStyleBackColor = False
        '
        'pic_ListPanExpand
        '
        Me.pic_ListPanExpand.BackColor = System.Drawing.Color.Transparent
        Me.pic_ListPanExpand.Image = CType(resources.GetObject("pic_ListPanExpand.Image"), System.Drawing.Image)
        Me.pic_ListPanExpand.Location = New System.Drawing.Point(0, 313)
        Me.pic_ListPanExpand.Name = "pic_ListPanExpand"
        Me.pic_ListPanExpand.Padding = New System.Windows.Forms.Padding(2)
        Me.pic_ListPanExpand.Size = New System.Drawing.Size(10, 120)
        Me.pic_ListPanExpand.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_ListPanExpand.TabIndex = 10
        Me.pic_ListPanExpand.TabStop = False
        Me.pic_ListPanExpand.Tag = "0"
        Me.pic_ListPanExpand.Visible = False
        '
        'pan_ManObjekte
        '
        Me.pan_ManObjekte.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pan_ManObjekte.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pan_ManObjekte.Controls.Add(Me.lbl_WoDinge)
        Me.pan_ManObjekte.Controls.Add(Me.dgv_Objekte)
        Me.pan_ManObjekte.Controls.Add(Me.pic_Expand_Objekte)
        Me.pan_ManObjekte.Controls.Add(Me.pic_Collaps_Objekte)
        Me.pan_ManObjekte.Controls.Add(Me.lbl_AddObjekt)
        Me.pan_ManObjekte.Controls.Add(Me.pic_Objekte)
        Me.pan_ManObjekte.Location = New System.Drawing.Point(6, 699)
        Me.pan_ManObjekte.MinimumSize = New System.Drawing.Size(148, 150)
        Me.pan_ManObjekte.Name = "pan_ManObjekte"
        Me.pan_ManObjekte.Size = New System.Drawing.Size(148, 244)
        Me.pan_ManObjekte.TabIndex = 0
        Me.pan_ManObjekte.Tag = "1"
        '
        'lbl_WoDinge
        '
        Me.lbl_WoDinge.AutoSize = True
        Me.lbl_WoDinge.BackColor = System.Drawing.Color.Transparent
        Me.lbl_WoDinge.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_WoDinge.ForeColor = System.Drawing.Color.MediumBlue
        Me.lbl_WoDinge.Location = New System.Drawing.Point(17, 69)
        Me.lbl_WoDinge.Name = "lbl_WoDinge"
        Me.lbl_WoDinge.Size = New System.Drawing.Size(224, 29)
        Me.lbl_WoDinge.TabIndex = 14
        Me.lbl_WoDinge.Text = "Wo sind die Dinge? "
        '
        'dgv_Objekte
        '
        Me.dgv_Objekte.AllowUserToAddRows = False
        Me.dgv_Objekte.AllowUserToDeleteRows = False
        Me.dgv_Objekte.AllowUserToResizeColumns = False
        Me.dgv_Objekte.AllowUserToResizeRows = False
        Me.dgv_Objekte.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv_Objekte.BackgroundColor = System.Drawing.Color.Cornsilk
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_Objekte.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgv_Objekte.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Objekte.ColumnHeadersVisible = False
        Me.dgv_Objekte.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2})
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.PaleGreen
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_Objekte.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgv_Objekte.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgv_Objekte.Location = New System.Drawing.Point(3, 40)
        Me.dgv_Objekte.Name = "dgv_Objekte"
        Me.dgv_Objekte.ReadOnly = True
        Me.dgv_Objekte.RowHeadersVisible = False
        Me.dgv_Objekte.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgv_Objekte.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv_Objekte.Size = New System.Drawing.Size(140, 201)
        Me.dgv_Objekte.TabIndex = 9
        Me.tt_Manuskript.SetToolTip(Me.dgv_Objekte, "LMT=Bearbeiten, TMT=Markieren im Text")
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
        'pic_Expand_Objekte
        '
        Me.pic_Expand_Objekte.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pic_Expand_Objekte.BackColor = System.Drawing.Color.Transparent
        Me.pic_Expand_Objekte.Image = CType(resources.GetObject("pic_Expand_Objekte.Image"), System.Drawing.Image)
        Me.pic_Expand_Objekte.Location = New System.Drawing.Point(98, 10)
        Me.pic_Expand_Objekte.Name = "pic_Expand_Objekte"
        Me.pic_Expand_Objekte.Size = New System.Drawing.Size(20, 20)
        Me.pic_Expand_Objekte.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Expand_Objekte.TabIndex = 8
        Me.pic_Expand_Objekte.TabStop = False
        Me.pic_Expand_Objekte.Tag = "0"
        Me.tt_Manuskript.SetToolTip(Me.pic_Expand_Objekte, "Liste expandieren")
        Me.pic_Expand_Objekte.Visible = False
        '
        'pic_Collaps_Objekte
        '
        Me.pic_Collaps_Objekte.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pic_Collaps_Objekte.Image = CType(resources.GetObject("pic_Collaps_Objekte.Image"), System.Drawing.Image)
        Me.pic_Collaps_Objekte.Location = New System.Drawing.Point(122, 10)
        Me.pic_Collaps_Objekte.Name = "pic_Collaps_Objekte"
        Me.pic_Collaps_Objekte.Size = New System.Drawing.Size(20, 20)
        Me.pic_Collaps_Objekte.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Collaps_Objekte.TabIndex = 8
        Me.pic_Collaps_Objekte.TabStop = False
        Me.pic_Collaps_Objekte.Tag = "0"
        Me.tt_Manuskript.SetToolTip(Me.pic_Collaps_Objekte, "Liste minimieren")
        '
        'lbl_AddObjekt
        '
        Me.lbl_AddObjekt.AutoSize = True
        Me.lbl_AddObjekt.BackColor = System.Drawing.Color.Transparent
        Me.lbl_AddObjekt.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_AddObjekt.Location = New System.Drawing.Point(60, 3)
        Me.lbl_AddObjekt.Name = "lbl_AddObjekt"
        Me.lbl_AddObjekt.Size = New System.Drawing.Size(59, 63)
        Me.lbl_AddObjekt.TabIndex = 9
        Me.lbl_AddObjekt.Text = "+"
        Me.tt_Manuskript.SetToolTip(Me.lbl_AddObjekt, "Neues Ding anlegen")
        '
        'pic_Objekte
        '
        Me.pic_Objekte.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pic_Objekte.Image = CType(resources.GetObject("pic_Objekte.Image"), System.Drawing.Image)
        Me.pic_Objekte.Location = New System.Drawing.Point(7, 3)
        Me.pic_Objekte.Name = "pic_Objekte"
        Me.pic_Objekte.Size = New System.Drawing.Size(29, 33)
        Me.pic_Objekte.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Objekte.TabIndex = 8
        Me.pic_Objekte.TabStop = False
        Me.tt_Manuskript.SetToolTip(Me.pic_Objekte, "Dinge")
        '
        'pan_ManOrte
        '
        Me.pan_ManOrte.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pan_ManOrte.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pan_ManOrte.Controls.Add(Me.lbl_WoOrte)
        Me.pan_ManOrte.Controls.Add(Me.pic_Collaps_Orte)
        Me.pan_ManOrte.Controls.Add(Me.pic_Expand_Orte)
        Me.pan_ManOrte.Controls.Add(Me.lbl_AddOrt)
        Me.pan_ManOrte.Controls.Add(Me.dgv_Orte)
        Me.pan_ManOrte.Controls.Add(Me.pic_Orte)
        Me.pan_ManOrte.Location = New System.Drawing.Point(6, 443)
        Me.pan_ManOrte.MinimumSize = New System.Drawing.Size(148, 150)
        Me.pan_ManOrte.Name = "pan_ManOrte"
        Me.pan_ManOrte.Size = New System.Drawing.Size(148, 250)
        Me.pan_ManOrte.TabIndex = 0
        Me.pan_ManOrte.Tag = "1"
        '
        'lbl_WoOrte
        '
        Me.lbl_WoOrte.AutoSize = True
        Me.lbl_WoOrte.BackColor = System.Drawing.Color.Transparent
        Me.lbl_WoOrte.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_WoOrte.ForeColor = System.Drawing.Color.MediumBlue
        Me.lbl_WoOrte.Location = New System.Drawing.Point(22, 64)
        Me.lbl_WoOrte.Name = "lbl_WoOrte"
        Me.lbl_WoOrte.Size = New System.Drawing.Size(211, 29)
        Me.lbl_WoOrte.TabIndex = 13
        Me.lbl_WoOrte.Text = "Wo sind die Orte? "
        '
        'pic_Collaps_Orte
        '
        Me.pic_Collaps_Orte.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pic_Collaps_Orte.Image = CType(resources.GetObject("pic_Collaps_Orte.Image"), System.Drawing.Image)
        Me.pic_Collaps_Orte.Location = New System.Drawing.Point(122, 10)
        Me.pic_Collaps_Orte.Name = "pic_Collaps_Orte"
        Me.pic_Collaps_Orte.Size = New System.Drawing.Size(20, 20)
        Me.pic_Collaps_Orte.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Collaps_Orte.TabIndex = 10
        Me.pic_Collaps_Orte.TabStop = False
        Me.pic_Collaps_Orte.Tag = "0"
        Me.tt_Manuskript.SetToolTip(Me.pic_Collaps_Orte, "Liste minimieren")
        '
        'pic_Expand_Orte
        '
        Me.pic_Expand_Orte.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pic_Expand_Orte.BackColor = System.Drawing.Color.Transparent
        Me.pic_Expand_Orte.Image = CType(resources.GetObject("pic_Expand_Orte.Image"), System.Drawing.Image)
        Me.pic_Expand_Orte.Location = New System.Drawing.Point(98, 10)
        Me.pic_Expand_Orte.Name = "pic_Expand_Orte"
        Me.pic_Expand_Orte.Size = New System.Drawing.Size(20, 20)
        Me.pic_Expand_Orte.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Expand_Orte.TabIndex = 8
        Me.pic_Expand_Orte.TabStop = False
        Me.pic_Expand_Orte.Tag = "0"
        Me.tt_Manuskript.SetToolTip(Me.pic_Expand_Orte, "Liste expandieren")
        Me.pic_Expand_Orte.Visible = False
        '
        'lbl_AddOrt
        '
        Me.lbl_AddOrt.AutoSize = True
        Me.lbl_AddOrt.BackColor = System.Drawing.Color.Transparent
        Me.lbl_AddOrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_AddOrt.Location = New System.Drawing.Point(60, 3)
        Me.lbl_AddOrt.Name = "lbl_AddOrt"
        Me.lbl_AddOrt.Size = New System.Drawing.Size(59, 63)
        Me.lbl_AddOrt.TabIndex = 9
        Me.lbl_AddOrt.Text = "+"
        Me.tt_Manuskript.SetToolTip(Me.lbl_AddOrt, "Neuen Ort anlegen")
        '
        'dgv_Orte
        '
        Me.dgv_Orte.AllowUserToAddRows = False
        Me.dgv_Orte.AllowUserToDeleteRows = False
        Me.dgv_Orte.AllowUserToResizeColumns = False
        Me.dgv_Orte.AllowUserToResizeRows = False
        Me.dgv_Orte.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv_Orte.BackgroundColor = System.Drawing.Color.Cornsilk
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_Orte.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgv_Orte.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Orte.ColumnHeadersVisible = False
        Me.dgv_Orte.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.T11_ID, Me.Column3})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.PaleGreen
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_Orte.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgv_Orte.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgv_Orte.Location = New System.Drawing.Point(3, 40)
        Me.dgv_Orte.Name = "dgv_Orte"
        Me.dgv_Orte.ReadOnly = True
        Me.dgv_Orte.RowHeadersVisible = False
        Me.dgv_Orte.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgv_Orte.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv_Orte.Size = New System.Drawing.Size(141, 207)
        Me.dgv_Orte.TabIndex = 9
        Me.tt_Manuskript.SetToolTip(Me.dgv_Orte, "LMT=Bearbeiten, TMT=Markieren im Text")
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
        'pic_Orte
        '
        Me.pic_Orte.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pic_Orte.Image = CType(resources.GetObject("pic_Orte.Image"), System.Drawing.Image)
        Me.pic_Orte.Location = New System.Drawing.Point(7, 3)
        Me.pic_Orte.Name = "pic_Orte"
        Me.pic_Orte.Size = New System.Drawing.Size(29, 32)
        Me.pic_Orte.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Orte.TabIndex = 8
        Me.pic_Orte.TabStop = False
        Me.tt_Manuskript.SetToolTip(Me.pic_Orte, "Orte")
        '
        'pan_ManCharaktere
        '
        Me.pan_ManCharaktere.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pan_ManCharaktere.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pan_ManCharaktere.Controls.Add(Me.lbl_WoCharaktere)
        Me.pan_ManCharaktere.Controls.Add(Me.pic_Personen)
        Me.pan_ManCharaktere.Controls.Add(Me.pic_Expand_Charaktere)
        Me.pan_ManCharaktere.Controls.Add(Me.pic_Collaps_Charaktere)
        Me.pan_ManCharaktere.Controls.Add(Me.lbl_AddPerson)
        Me.pan_ManCharaktere.Controls.Add(Me.dgv_Charaktere)
        Me.pan_ManCharaktere.Location = New System.Drawing.Point(6, 37)
        Me.pan_ManCharaktere.MinimumSize = New System.Drawing.Size(148, 150)
        Me.pan_ManCharaktere.Name = "pan_ManCharaktere"
        Me.pan_ManCharaktere.Size = New System.Drawing.Size(148, 400)
        Me.pan_ManCharaktere.TabIndex = 0
        Me.pan_ManCharaktere.Tag = "1"
        '
        'lbl_WoCharaktere
        '
        Me.lbl_WoCharaktere.AutoSize = True
        Me.lbl_WoCharaktere.BackColor = System.Drawing.Color.Transparent
        Me.lbl_WoCharaktere.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_WoCharaktere.ForeColor = System.Drawing.Color.MediumBlue
        Me.lbl_WoCharaktere.Location = New System.Drawing.Point(5, 63)
        Me.lbl_WoCharaktere.Name = "lbl_WoCharaktere"
        Me.lbl_WoCharaktere.Size = New System.Drawing.Size(281, 29)
        Me.lbl_WoCharaktere.TabIndex = 12
        Me.lbl_WoCharaktere.Text = "Wo sind die Charaktere? "
        '
        'pic_Personen
        '
        Me.pic_Personen.BackColor = System.Drawing.Color.Transparent
        Me.pic_Personen.Image = CType(resources.GetObject("pic_Personen.Image"), System.Drawing.Image)
        Me.pic_Personen.Location = New System.Drawing.Point(7, 3)
        Me.pic_Personen.Name = "pic_Personen"
        Me.pic_Personen.Size = New System.Drawing.Size(32, 32)
        Me.pic_Personen.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Personen.TabIndex = 10
        Me.pic_Personen.TabStop = False
        Me.tt_Manuskript.SetToolTip(Me.pic_Personen, "Charaktere")
        '
        'pic_Expand_Charaktere
        '
        Me.pic_Expand_Charaktere.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pic_Expand_Charaktere.BackColor = System.Drawing.Color.Transparent
        Me.pic_Expand_Charaktere.Image = CType(resources.GetObject("pic_Expand_Charaktere.Image"), System.Drawing.Image)
        Me.pic_Expand_Charaktere.Location = New System.Drawing.Point(98, 10)
        Me.pic_Expand_Charaktere.Name = "pic_Expand_Charaktere"
        Me.pic_Expand_Charaktere.Size = New System.Drawing.Size(20, 20)
        Me.pic_Expand_Charaktere.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Expand_Charaktere.TabIndex = 8
        Me.pic_Expand_Charaktere.TabStop = False
        Me.pic_Expand_Charaktere.Tag = "0"
        Me.tt_Manuskript.SetToolTip(Me.pic_Expand_Charaktere, "Liste expandieren")
        Me.pic_Expand_Charaktere.Visible = False
        '
        'pic_Collaps_Charaktere
        '
        Me.pic_Collaps_Charaktere.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pic_Collaps_Charaktere.BackColor = System.Drawing.Color.Transparent
        Me.pic_Collaps_Charaktere.Image = CType(resources.GetObject("pic_Collaps_Charaktere.Image"), System.Drawing.Image)
        Me.pic_Collaps_Charaktere.Location = New System.Drawing.Point(122, 10)
        Me.pic_Collaps_Charaktere.Name = "pic_Collaps_Charaktere"
        Me.pic_Collaps_Charaktere.Size = New System.Drawing.Size(20, 20)
        Me.pic_Collaps_Charaktere.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Collaps_Charaktere.TabIndex = 8
        Me.pic_Collaps_Charaktere.TabStop = False
        Me.pic_Collaps_Charaktere.Tag = "0"
        Me.tt_Manuskript.SetToolTip(Me.pic_Collaps_Charaktere, "Liste minimieren")
        '
        'lbl_AddPerson
        '
        Me.lbl_AddPerson.AutoSize = True
        Me.lbl_AddPerson.BackColor = System.Drawing.Color.Transparent
        Me.lbl_AddPerson.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_AddPerson.Location = New System.Drawing.Point(60, 3)
        Me.lbl_AddPerson.Name = "lbl_AddPerson"
        Me.lbl_AddPerson.Size = New System.Drawing.Size(59, 63)
        Me.lbl_AddPerson.TabIndex = 9
        Me.lbl_AddPerson.Text = "+"
        Me.tt_Manuskript.SetToolTip(Me.lbl_AddPerson, "Neuen Charakter anlegen")
        '
        'dgv_Charaktere
        '
        Me.dgv_Charaktere.AllowUserToAddRows = False
        Me.dgv_Charaktere.AllowUserToDeleteRows = False
        Me.dgv_Charaktere.AllowUserToResizeColumns = False
        Me.dgv_Charaktere.AllowUserToResizeRows = False
        Me.dgv_Charaktere.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv_Charaktere.BackgroundColor = System.Drawing.Color.Cornsilk
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_Charaktere.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.dgv_Charaktere.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Charaktere.ColumnHeadersVisible = False
        Me.dgv_Charaktere.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2})
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.PaleGreen
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_Charaktere.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgv_Charaktere.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgv_Charaktere.Location = New System.Drawing.Point(3, 40)
        Me.dgv_Charaktere.Name = "dgv_Charaktere"
        Me.dgv_Charaktere.ReadOnly = True
        Me.dgv_Charaktere.RowHeadersVisible = False
        Me.dgv_Charaktere.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgv_Charaktere.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv_Charaktere.Size = New System.Drawing.Size(142, 356)
        Me.dgv_Charaktere.TabIndex = 9
        Me.tt_Manuskript.SetToolTip(Me.dgv_Charaktere, "LMT=Bearbeiten, TMT=Markieren im Text")
        '
        'Column1
        '
        Me.Column1.HeaderText = "T10_ID"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Visible = False
        '
        'Column2
        '
        Me.Column2.HeaderText = "Name"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 208
        '
        'cm_Editor
        '
        Me.cm_Editor.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.cm_Editor.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmItem_Paste, Me.ToolStripSeparator9, Me.cmItem_CloseKapitel, Me.cmItem_Save_Kapitel, Me.tsbtn_SaveAsNewVersion, Me.tsbtn_KapitelInfo})
        Me.cm_Editor.Name = "cm_Editor"
        Me.cm_Editor.Size = New System.Drawing.Size(471, 200)
        '
        'cmItem_Paste
        '
        Me.cmItem_Paste.Name = "cmItem_Paste"
        Me.cmItem_Paste.Size = New System.Drawing.Size(470, 38)
        Me.cmItem_Paste.Text = "Text einfügen"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(467, 6)
        '
        'cmItem_CloseKapitel
        '
        Me.cmItem_CloseKapitel.Image = CType(resources.GetObject("cmItem_CloseKapitel.Image"), System.Drawing.Image)
        Me.cmItem_CloseKapitel.Name = "cmItem_CloseKapitel"
        Me.cmItem_CloseKapitel.Size = New System.Drawing.Size(470, 38)
        Me.cmItem_CloseKapitel.Text = "Kapitel schließen"
        '
        'cmItem_Save_Kapitel
        '
        Me.cmItem_Save_Kapitel.Image = CType(resources.GetObject("cmItem_Save_Kapitel.Image"), System.Drawing.Image)
        Me.cmItem_Save_Kapitel.Name = "cmItem_Save_Kapitel"
        Me.cmItem_Save_Kapitel.Size = New System.Drawing.Size(470, 38)
        Me.cmItem_Save_Kapitel.Text = "Kapitel speichern"
        '
        'tsbtn_SaveAsNewVersion
        '
        Me.tsbtn_SaveAsNewVersion.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsbtn_SaveAsNewVersion.Image = CType(resources.GetObject("tsbtn_SaveAsNewVersion.Image"), System.Drawing.Image)
        Me.tsbtn_SaveAsNewVersion.Name = "tsbtn_SaveAsNewVersion"
        Me.tsbtn_SaveAsNewVersion.Size = New System.Drawing.Size(470, 38)
        Me.tsbtn_SaveAsNewVersion.Text = "Kapitel als neue Version speichern"
        '
        'tsbtn_KapitelInfo
        '
        Me.tsbtn_KapitelInfo.Image = CType(resources.GetObject("tsbtn_KapitelInfo.Image"), System.Drawing.Image)
        Me.tsbtn_KapitelInfo.Name = "tsbtn_KapitelInfo"
        Me.tsbtn_KapitelInfo.Size = New System.Drawing.Size(470, 38)
        Me.tsbtn_KapitelInfo.Text = "Kapitel-Info öffnen"
        '
        'Tab_Kapitel
        '
        Me.Tab_Kapitel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tab_Kapitel.Controls.Add(Me.TabPage1)
        Me.Tab_Kapitel.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.Tab_Kapitel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tab_Kapitel.HotTrack = True
        Me.Tab_Kapitel.ItemSize = New System.Drawing.Size(60, 28)
        Me.Tab_Kapitel.Location = New System.Drawing.Point(180, 70)
        Me.Tab_Kapitel.Multiline = True
        Me.Tab_Kapitel.Name = "Tab_Kapitel"
        Me.Tab_Kapitel.SelectedIndex = 0
        Me.Tab_Kapitel.Size = New System.Drawing.Size(895, 967)
        Me.Tab_Kapitel.TabIndex = 21
        Me.Tab_Kapitel.Tag = "0"
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Gainsboro
        Me.TabPage1.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.ForeColor = System.Drawing.Color.Blue
        Me.TabPage1.Location = New System.Drawing.Point(4, 32)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(887, 931)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Tag = ""
        Me.TabPage1.Text = "---"
        '
        'pan_Notizen
        '
        Me.pan_Notizen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan_Notizen.BackColor = System.Drawing.Color.Gainsboro
        Me.pan_Notizen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pan_Notizen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_Notizen.ContextMenuStrip = Me.cm_NotizenPanel
        Me.pan_Notizen.Controls.Add(Me.lbl_KapitelNotizen)
        Me.pan_Notizen.Location = New System.Drawing.Point(1107, 70)
        Me.pan_Notizen.MaximumSize = New System.Drawing.Size(330, 2160)
        Me.pan_Notizen.Name = "pan_Notizen"
        Me.pan_Notizen.Size = New System.Drawing.Size(330, 968)
        Me.pan_Notizen.TabIndex = 22
        Me.pan_Notizen.Tag = "1"
        '
        'cm_NotizenPanel
        '
        Me.cm_NotizenPanel.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.cm_NotizenPanel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsm_NeueNotiz, Me.tsm_NotizEinfügen, Me.tsm_Delete_All})
        Me.cm_NotizenPanel.Name = "cm_NotizenPanel"
        Me.cm_NotizenPanel.Size = New System.Drawing.Size(363, 118)
        '
        'tsm_NeueNotiz
        '
        Me.tsm_NeueNotiz.Image = CType(resources.GetObject("tsm_NeueNotiz.Image"), System.Drawing.Image)
        Me.tsm_NeueNotiz.Name = "tsm_NeueNotiz"
        Me.tsm_NeueNotiz.Size = New System.Drawing.Size(362, 38)
        Me.tsm_NeueNotiz.Text = "Neue Notiz"
        '
        'tsm_NotizEinfügen
        '
        Me.tsm_NotizEinfügen.Enabled = False
        Me.tsm_NotizEinfügen.Image = CType(resources.GetObject("tsm_NotizEinfügen.Image"), System.Drawing.Image)
        Me.tsm_NotizEinfügen.Name = "tsm_NotizEinfügen"
        Me.tsm_NotizEinfügen.Size = New System.Drawing.Size(362, 38)
        Me.tsm_NotizEinfügen.Text = "Kopierte Notiz einfügen"
        '
        'tsm_Delete_All
        '
        Me.tsm_Delete_All.BackColor = System.Drawing.Color.HotPink
        Me.tsm_Delete_All.Name = "tsm_Delete_All"
        Me.tsm_Delete_All.Size = New System.Drawing.Size(362, 38)
        Me.tsm_Delete_All.Text = "ALLE Notizen löschen"
        '
        'lbl_KapitelNotizen
        '
        Me.lbl_KapitelNotizen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_KapitelNotizen.AutoSize = True
        Me.lbl_KapitelNotizen.BackColor = System.Drawing.Color.Gainsboro
        Me.lbl_KapitelNotizen.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_KapitelNotizen.ForeColor = System.Drawing.Color.MediumBlue
        Me.lbl_KapitelNotizen.Location = New System.Drawing.Point(3, 6)
        Me.lbl_KapitelNotizen.Name = "lbl_KapitelNotizen"
        Me.lbl_KapitelNotizen.Size = New System.Drawing.Size(415, 29)
        Me.lbl_KapitelNotizen.TabIndex = 13
        Me.lbl_KapitelNotizen.Text = "Kapitel-Notizen, wie funktioniert das ?"
        '
        'cm_Notiztext
        '
        Me.cm_Notiztext.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.cm_Notiztext.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator7, Me.tsm_Löschen, Me.tsm_Kopieren, Me.tsm_AlleKapitel})
        Me.cm_Notiztext.Name = "cm_Notizen"
        Me.cm_Notiztext.Size = New System.Drawing.Size(325, 124)
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(321, 6)
        '
        'tsm_Löschen
        '
        Me.tsm_Löschen.BackColor = System.Drawing.Color.White
        Me.tsm_Löschen.Image = CType(resources.GetObject("tsm_Löschen.Image"), System.Drawing.Image)
        Me.tsm_Löschen.Name = "tsm_Löschen"
        Me.tsm_Löschen.Size = New System.Drawing.Size(324, 38)
        Me.tsm_Löschen.Text = "Notiz löschen"
        '
        'tsm_Kopieren
        '
        Me.tsm_Kopieren.Image = CType(resources.GetObject("tsm_Kopieren.Image"), System.Drawing.Image)
        Me.tsm_Kopieren.Name = "tsm_Kopieren"
        Me.tsm_Kopieren.Size = New System.Drawing.Size(324, 38)
        Me.tsm_Kopieren.Text = "Notiz kopieren"
        '
        'tsm_AlleKapitel
        '
        Me.tsm_AlleKapitel.Image = CType(resources.GetObject("tsm_AlleKapitel.Image"), System.Drawing.Image)
        Me.tsm_AlleKapitel.Name = "tsm_AlleKapitel"
        Me.tsm_AlleKapitel.Size = New System.Drawing.Size(324, 38)
        Me.tsm_AlleKapitel.Text = "Notiz für alle Kapitel"
        '
        'cm_NotizPanel
        '
        Me.cm_NotizPanel.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.cm_NotizPanel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator16, Me.ToolStripMenuItem1, Me.tsm_Prio_Sehrhoch, Me.tsm_Prio_Hoch, Me.tsm_Prio_Mittel, Me.tsm_Prio_Niedrig})
        Me.cm_NotizPanel.Name = "cm_Notizen"
        Me.cm_NotizPanel.Size = New System.Drawing.Size(165, 200)
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(161, 6)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Image = CType(resources.GetObject("ToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(164, 38)
        Me.ToolStripMenuItem1.Text = "Farbe"
        '
        'tsm_Prio_Sehrhoch
        '
        Me.tsm_Prio_Sehrhoch.BackColor = System.Drawing.Color.Thistle
        Me.tsm_Prio_Sehrhoch.Name = "tsm_Prio_Sehrhoch"
        Me.tsm_Prio_Sehrhoch.Size = New System.Drawing.Size(164, 38)
        '
        'tsm_Prio_Hoch
        '
        Me.tsm_Prio_Hoch.BackColor = System.Drawing.Color.LightPink
        Me.tsm_Prio_Hoch.Name = "tsm_Prio_Hoch"
        Me.tsm_Prio_Hoch.Size = New System.Drawing.Size(164, 38)
        '
        'tsm_Prio_Mittel
        '
        Me.tsm_Prio_Mittel.BackColor = System.Drawing.Color.NavajoWhite
        Me.tsm_Prio_Mittel.Name = "tsm_Prio_Mittel"
        Me.tsm_Prio_Mittel.Size = New System.Drawing.Size(164, 38)
        '
        'tsm_Prio_Niedrig
        '
        Me.tsm_Prio_Niedrig.BackColor = System.Drawing.Color.Ivory
        Me.tsm_Prio_Niedrig.Name = "tsm_Prio_Niedrig"
        Me.tsm_Prio_Niedrig.Size = New System.Drawing.Size(164, 38)
        '
        'cm_Datenbank
        '
        Me.cm_Datenbank.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.cm_Datenbank.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmItem_SearchAndOpen, Me.ToolStripSeparator19, Me.cmItem_NeuePerson, Me.cmItem_NeuerOrt, Me.cmItem_NeuesObjekt, Me.cmItem_NeuesEreignis, Me.cmItem_NeueTextnotiz, Me.ToolStripSeparator20, Me.cmItem_Ausschneiden, Me.cmItem_Kopieren, Me.cmItem_Paste2, Me.ToolStripSeparator21, Me.cmItem_SuchenErsetzen, Me.ToolStripSeparator8, Me.cmItem_Thesaurus})
        Me.cm_Datenbank.Name = "cm_Editor"
        Me.cm_Datenbank.Size = New System.Drawing.Size(331, 446)
        '
        'cmItem_SearchAndOpen
        '
        Me.cmItem_SearchAndOpen.Image = CType(resources.GetObject("cmItem_SearchAndOpen.Image"), System.Drawing.Image)
        Me.cmItem_SearchAndOpen.Name = "cmItem_SearchAndOpen"
        Me.cmItem_SearchAndOpen.Size = New System.Drawing.Size(330, 38)
        Me.cmItem_SearchAndOpen.Text = "Suchen und öffnen"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(327, 6)
        Me.ToolStripSeparator19.Visible = False
        '
        'cmItem_NeuePerson
        '
        Me.cmItem_NeuePerson.Image = CType(resources.GetObject("cmItem_NeuePerson.Image"), System.Drawing.Image)
        Me.cmItem_NeuePerson.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmItem_NeuePerson.Name = "cmItem_NeuePerson"
        Me.cmItem_NeuePerson.Size = New System.Drawing.Size(330, 38)
        Me.cmItem_NeuePerson.Text = "Neuer Charakter"
        '
        'cmItem_NeuerOrt
        '
        Me.cmItem_NeuerOrt.Image = CType(resources.GetObject("cmItem_NeuerOrt.Image"), System.Drawing.Image)
        Me.cmItem_NeuerOrt.Name = "cmItem_NeuerOrt"
        Me.cmItem_NeuerOrt.Size = New System.Drawing.Size(330, 38)
        Me.cmItem_NeuerOrt.Text = "Neuer Ort"
        '
        'cmItem_NeuesObjekt
        '
        Me.cmItem_NeuesObjekt.Image = CType(resources.GetObject("cmItem_NeuesObjekt.Image"), System.Drawing.Image)
        Me.cmItem_NeuesObjekt.Name = "cmItem_NeuesObjekt"
        Me.cmItem_NeuesObjekt.Size = New System.Drawing.Size(330, 38)
        Me.cmItem_NeuesObjekt.Text = "Neues Ding"
        '
        'cmItem_NeuesEreignis
        '
        Me.cmItem_NeuesEreignis.Image = CType(resources.GetObject("cmItem_NeuesEreignis.Image"), System.Drawing.Image)
        Me.cmItem_NeuesEreignis.Name = "cmItem_NeuesEreignis"
        Me.cmItem_NeuesEreignis.Size = New System.Drawing.Size(330, 38)
        Me.cmItem_NeuesEreignis.Text = "Neues Ereignis"
        '
        'cmItem_NeueTextnotiz
        '
        Me.cmItem_NeueTextnotiz.Image = CType(resources.GetObject("cmItem_NeueTextnotiz.Image"), System.Drawing.Image)
        Me.cmItem_NeueTextnotiz.Name = "cmItem_NeueTextnotiz"
        Me.cmItem_NeueTextnotiz.Size = New System.Drawing.Size(330, 38)
        Me.cmItem_NeueTextnotiz.Text = "Neue Textnotiz"
        Me.cmItem_NeueTextnotiz.Visible = False
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(327, 6)
        '
        'cmItem_Ausschneiden
        '
        Me.cmItem_Ausschneiden.Image = CType(resources.GetObject("cmItem_Ausschneiden.Image"), System.Drawing.Image)
        Me.cmItem_Ausschneiden.Name = "cmItem_Ausschneiden"
        Me.cmItem_Ausschneiden.Size = New System.Drawing.Size(330, 38)
        Me.cmItem_Ausschneiden.Text = "Ausschneiden"
        '
        'cmItem_Kopieren
        '
        Me.cmItem_Kopieren.Image = CType(resources.GetObject("cmItem_Kopieren.Image"), System.Drawing.Image)
        Me.cmItem_Kopieren.Name = "cmItem_Kopieren"
        Me.cmItem_Kopieren.Size = New System.Drawing.Size(330, 38)
        Me.cmItem_Kopieren.Text = "Kopieren"
        '
        'cmItem_Paste2
        '
        Me.cmItem_Paste2.Name = "cmItem_Paste2"
        Me.cmItem_Paste2.Size = New System.Drawing.Size(330, 38)
        Me.cmItem_Paste2.Text = "Text einfügen"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(327, 6)
        '
        'cmItem_SuchenErsetzen
        '
        Me.cmItem_SuchenErsetzen.Image = CType(resources.GetObject("cmItem_SuchenErsetzen.Image"), System.Drawing.Image)
        Me.cmItem_SuchenErsetzen.Name = "cmItem_SuchenErsetzen"
        Me.cmItem_SuchenErsetzen.Size = New System.Drawing.Size(330, 38)
        Me.cmItem_SuchenErsetzen.Text = "Suchen und Ersetzen"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(327, 6)
        '
        'cmItem_Thesaurus
        '
        Me.cmItem_Thesaurus.Name = "cmItem_Thesaurus"
        Me.cmItem_Thesaurus.Size = New System.Drawing.Size(330, 38)
        Me.cmItem_Thesaurus.Text = "Thesaurus"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(160, 6)
        '
        'pan_Funktionen
        '
        Me.pan_Funktionen.BackColor = System.Drawing.Color.White
        Me.pan_Funktionen.Controls.Add(Me.bty_Hilfe)
        Me.pan_Funktionen.Controls.Add(Me.bty_Projektmanager)
        Me.pan_Funktionen.Controls.Add(Me.bty_Schreibtisch)
        Me.pan_Funktionen.Controls.Add(Me.bty_Kapitelmanager)
        Me.pan_Funktionen.Controls.Add(Me.bty_Kalender)
        Me.pan_Funktionen.Controls.Add(Me.bty_Geomarker)
        Me.pan_Funktionen.Controls.Add(Me.bty_Pinnwand)
        Me.pan_Funktionen.Controls.Add(Me.bty_PlotDesigner)
        Me.pan_Funktionen.Controls.Add(Me.bty_Wiki)
        Me.pan_Funktionen.Controls.Add(Me.bty_Zeitstrahl)
        Me.pan_Funktionen.Controls.Add(Me.bty_Mindmap)
        Me.pan_Funktionen.Location = New System.Drawing.Point(0, 1)
        Me.pan_Funktionen.Name = "pan_Funktionen"
        Me.pan_Funktionen.Size = New System.Drawing.Size(1437, 31)
        Me.pan_Funktionen.TabIndex = 23
        '
        'bty_Hilfe
        '
        Me.bty_Hilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bty_Hilfe.BackColor = System.Drawing.SystemColors.Control
        Me.bty_Hilfe.BackgroundImage = CType(resources.GetObject("bty_Hilfe.BackgroundImage"), System.Drawing.Image)
        Me.bty_Hilfe.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.bty_Hilfe.FlatAppearance.BorderSize = 0
        Me.bty_Hilfe.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gainsboro
        Me.bty_Hilfe.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bty_Hilfe.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bty_Hilfe.ForeColor = System.Drawing.Color.Black
        Me.bty_Hilfe.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.bty_Hilfe.Location = New System.Drawing.Point(1321, 0)
        Me.bty_Hilfe.Name = "bty_Hilfe"
        Me.bty_Hilfe.Size = New System.Drawing.Size(113, 30)
        Me.bty_Hilfe.TabIndex = 1
        Me.bty_Hilfe.Text = "Hilfe"
        Me.bty_Hilfe.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.bty_Hilfe.UseVisualStyleBackColor = False
        '
        'bty_Projektmanager
        '
        Me.bty_Projektmanager.BackColor = System.Drawing.SystemColors.Control
        Me.bty_Projektmanager.BackgroundImage = CType(resources.GetObject("bty_Projektmanager.BackgroundImage"), System.Drawing.Image)
        Me.bty_Projektmanager.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.bty_Projektmanager.FlatAppearance.BorderSize = 0
        Me.bty_Projektmanager.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gainsboro
        Me.bty_Projektmanager.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bty_Projektmanager.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bty_Projektmanager.ForeColor = System.Drawing.Color.Black
        Me.bty_Projektmanager.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.bty_Projektmanager.Location = New System.Drawing.Point(140, 0)
        Me.bty_Projektmanager.Name = "bty_Projektmanager"
        Me.bty_Projektmanager.Size = New System.Drawing.Size(137, 30)
        Me.bty_Projektmanager.TabIndex = 1
        Me.bty_Projektmanager.Text = "      Skriptmanager"
        Me.bty_Projektmanager.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bty_Projektmanager.UseVisualStyleBackColor = False
        '
        'bty_Schreibtisch
        '
        Me.bty_Schreibtisch.BackColor = System.Drawing.SystemColors.Control
        Me.bty_Schreibtisch.BackgroundImage = CType(resources.GetObject("bty_Schreibtisch.BackgroundImage"), System.Drawing.Image)
        Me.bty_Schreibtisch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.bty_Schreibtisch.FlatAppearance.BorderSize = 0
        Me.bty_Schreibtisch.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gainsboro
        Me.bty_Schreibtisch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bty_Schreibtisch.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bty_Schreibtisch.ForeColor = System.Drawing.Color.Black
        Me.bty_Schreibtisch.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.bty_Schreibtisch.Location = New System.Drawing.Point(0, 0)
        Me.bty_Schreibtisch.Name = "bty_Schreibtisch"
        Me.bty_Schreibtisch.Size = New System.Drawing.Size(137, 30)
        Me.bty_Schreibtisch.TabIndex = 1
        Me.bty_Schreibtisch.Text = "     Dashboard"
        Me.bty_Schreibtisch.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bty_Schreibtisch.UseVisualStyleBackColor = False
        '
        'bty_Kapitelmanager
        '
        Me.bty_Kapitelmanager.BackColor = System.Drawing.SystemColors.Control
        Me.bty_Kapitelmanager.BackgroundImage = CType(resources.GetObject("bty_Kapitelmanager.BackgroundImage"), System.Drawing.Image)
        Me.bty_Kapitelmanager.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.bty_Kapitelmanager.FlatAppearance.BorderSize = 0
        Me.bty_Kapitelmanager.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gainsboro
        Me.bty_Kapitelmanager.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bty_Kapitelmanager.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bty_Kapitelmanager.ForeColor = System.Drawing.Color.Black
        Me.bty_Kapitelmanager.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.bty_Kapitelmanager.Location = New System.Drawing.Point(280, 0)
        Me.bty_Kapitelmanager.Name = "bty_Kapitelmanager"
        Me.bty_Kapitelmanager.Size = New System.Drawing.Size(137, 30)
        Me.bty_Kapitelmanager.TabIndex = 1
        Me.bty_Kapitelmanager.Text = "     Kapitelmanager"
        Me.bty_Kapitelmanager.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bty_Kapitelmanager.UseVisualStyleBackColor = False
        '
        'bty_Kalender
        '
        Me.bty_Kalender.BackColor = System.Drawing.SystemColors.Control
        Me.bty_Kalender.BackgroundImage = CType(resources.GetObject("bty_Kalender.BackgroundImage"), System.Drawing.Image)
        Me.bty_Kalender.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.bty_Kalender.FlatAppearance.BorderSize = 0
        Me.bty_Kalender.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gainsboro
        Me.bty_Kalender.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bty_Kalender.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bty_Kalender.ForeColor = System.Drawing.Color.Black
        Me.bty_Kalender.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.bty_Kalender.Location = New System.Drawing.Point(560, 0)
        Me.bty_Kalender.Name = "bty_Kalender"
        Me.bty_Kalender.Size = New System.Drawing.Size(137, 30)
        Me.bty_Kalender.TabIndex = 1
        Me.bty_Kalender.Text = "        Kalender"
        Me.bty_Kalender.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bty_Kalender.UseVisualStyleBackColor = False
        '
        'bty_Geomarker
        '
        Me.bty_Geomarker.BackColor = System.Drawing.SystemColors.Control
        Me.bty_Geomarker.BackgroundImage = My.Resources.Resources.Button_Karte_28
        Me.bty_Geomarker.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.bty_Geomarker.FlatAppearance.BorderSize = 0
        Me.bty_Geomarker.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gainsboro
        Me.bty_Geomarker.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bty_Geomarker.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bty_Geomarker.ForeColor = System.Drawing.Color.Black
        Me.bty_Geomarker.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bty_Geomarker.Location = New System.Drawing.Point(832, 0)
        Me.bty_Geomarker.Name = "bty_Geomarker"
        Me.bty_Geomarker.Size = New System.Drawing.Size(110, 30)
        Me.bty_Geomarker.TabIndex = 1
        Me.bty_Geomarker.Text = "        Geomarker"
        Me.bty_Geomarker.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bty_Geomarker.UseVisualStyleBackColor = False
        '
        'bty_Pinnwand
        '
        Me.bty_Pinnwand.BackColor = System.Drawing.SystemColors.Control
        Me.bty_Pinnwand.BackgroundImage = CType(resources.GetObject("bty_Pinnwand.BackgroundImage"), System.Drawing.Image)
        Me.bty_Pinnwand.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bty_Pinnwand.Enabled = False
        Me.bty_Pinnwand.FlatAppearance.BorderSize = 0
        Me.bty_Pinnwand.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gainsboro
        Me.bty_Pinnwand.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bty_Pinnwand.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bty_Pinnwand.ForeColor = System.Drawing.Color.Black
        Me.bty_Pinnwand.Location = New System.Drawing.Point(946, 0)
        Me.bty_Pinnwand.Name = "bty_Pinnwand"
        Me.bty_Pinnwand.Size = New System.Drawing.Size(118, 30)
        Me.bty_Pinnwand.TabIndex = 1
        Me.bty_Pinnwand.Text = "Pinnwand"
        Me.bty_Pinnwand.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bty_Pinnwand.UseVisualStyleBackColor = False
        Me.bty_Pinnwand.Visible = False
        '
        'bty_PlotDesigner
        '
        Me.bty_PlotDesigner.BackColor = System.Drawing.SystemColors.Control
        Me.bty_PlotDesigner.BackgroundImage = CType(resources.GetObject("bty_PlotDesigner.BackgroundImage"), System.Drawing.Image)
        Me.bty_PlotDesigner.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.bty_PlotDesigner.FlatAppearance.BorderSize = 0
        Me.bty_PlotDesigner.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gainsboro
        Me.bty_PlotDesigner.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bty_PlotDesigner.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bty_PlotDesigner.ForeColor = System.Drawing.Color.Black
        Me.bty_PlotDesigner.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.bty_PlotDesigner.Location = New System.Drawing.Point(420, 0)
        Me.bty_PlotDesigner.Name = "bty_PlotDesigner"
        Me.bty_PlotDesigner.Size = New System.Drawing.Size(137, 30)
        Me.bty_PlotDesigner.TabIndex = 1
        Me.bty_PlotDesigner.Text = " Plot-Designer"
        Me.bty_PlotDesigner.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bty_PlotDesigner.UseVisualStyleBackColor = False
        '
        'bty_Wiki
        '
        Me.bty_Wiki.BackColor = System.Drawing.SystemColors.Control
        Me.bty_Wiki.BackgroundImage = CType(resources.GetObject("bty_Wiki.BackgroundImage"), System.Drawing.Image)
        Me.bty_Wiki.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bty_Wiki.Enabled = False
        Me.bty_Wiki.FlatAppearance.BorderSize = 0
        Me.bty_Wiki.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gainsboro
        Me.bty_Wiki.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bty_Wiki.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bty_Wiki.ForeColor = System.Drawing.Color.Black
        Me.bty_Wiki.Location = New System.Drawing.Point(1068, 0)
        Me.bty_Wiki.Name = "bty_Wiki"
        Me.bty_Wiki.Size = New System.Drawing.Size(118, 30)
        Me.bty_Wiki.TabIndex = 1
        Me.bty_Wiki.Text = "Wiki"
        Me.bty_Wiki.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bty_Wiki.UseVisualStyleBackColor = False
        Me.bty_Wiki.Visible = False
        '
        'bty_Zeitstrahl
        '
        Me.bty_Zeitstrahl.BackColor = System.Drawing.SystemColors.Control
        Me.bty_Zeitstrahl.BackgroundImage = CType(resources.GetObject("bty_Zeitstrahl.BackgroundImage"), System.Drawing.Image)
        Me.bty_Zeitstrahl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.bty_Zeitstrahl.FlatAppearance.BorderSize = 0
        Me.bty_Zeitstrahl.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gainsboro
        Me.bty_Zeitstrahl.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bty_Zeitstrahl.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bty_Zeitstrahl.ForeColor = System.Drawing.Color.Black
        Me.bty_Zeitstrahl.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.bty_Zeitstrahl.Location = New System.Drawing.Point(700, 0)
        Me.bty_Zeitstrahl.Name = "bty_Zeitstrahl"
        Me.bty_Zeitstrahl.Size = New System.Drawing.Size(130, 30)
        Me.bty_Zeitstrahl.TabIndex = 1
        Me.bty_Zeitstrahl.Text = "   Zeitstrahl"
        Me.bty_Zeitstrahl.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bty_Zeitstrahl.UseVisualStyleBackColor = False
        '
        'bty_Mindmap
        '
        Me.bty_Mindmap.BackColor = System.Drawing.SystemColors.Control
        Me.bty_Mindmap.BackgroundImage = CType(resources.GetObject("bty_Mindmap.BackgroundImage"), System.Drawing.Image)
        Me.bty_Mindmap.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bty_Mindmap.Enabled = False
        Me.bty_Mindmap.FlatAppearance.BorderSize = 0
        Me.bty_Mindmap.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gainsboro
        Me.bty_Mindmap.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bty_Mindmap.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bty_Mindmap.ForeColor = System.Drawing.Color.Black
        Me.bty_Mindmap.Location = New System.Drawing.Point(1188, 0)
        Me.bty_Mindmap.Name = "bty_Mindmap"
        Me.bty_Mindmap.Size = New System.Drawing.Size(118, 30)
        Me.bty_Mindmap.TabIndex = 1
        Me.bty_Mindmap.Text = "Mindmap"
        Me.bty_Mindmap.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bty_Mindmap.UseVisualStyleBackColor = False
        Me.bty_Mindmap.Visible = False
        '
        'pic_ListPanCollaps
        '
        Me.pic_ListPanCollaps.BackColor = System.Drawing.Color.Transparent
        Me.pic_ListPanCollaps.Image = CType(resources.GetObject("pic_ListPanCollaps.Image"), System.Drawing.Image)
        Me.pic_ListPanCollaps.Location = New System.Drawing.Point(161, 419)
        Me.pic_ListPanCollaps.Name = "pic_ListPanCollaps"
        Me.pic_ListPanCollaps.Padding = New System.Windows.Forms.Padding(2)
        Me.pic_ListPanCollaps.Size = New System.Drawing.Size(10, 120)
        Me.pic_ListPanCollaps.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_ListPanCollaps.TabIndex = 10
        Me.pic_ListPanCollaps.TabStop = False
        Me.pic_ListPanCollaps.Tag = "0"
        '
        'pic_NotizPanCollaps
        '
        Me.pic_NotizPanCollaps.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pic_NotizPanCollaps.BackColor = System.Drawing.Color.Transparent
        Me.pic_NotizPanCollaps.Image = CType(resources.GetObject("pic_NotizPanCollaps.Image"), System.Drawing.Image)
        Me.pic_NotizPanCollaps.Location = New System.Drawing.Point(1091, 429)
        Me.pic_NotizPanCollaps.Name = "pic_NotizPanCollaps"
        Me.pic_NotizPanCollaps.Padding = New System.Windows.Forms.Padding(2)
        Me.pic_NotizPanCollaps.Size = New System.Drawing.Size(10, 120)
        Me.pic_NotizPanCollaps.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_NotizPanCollaps.TabIndex = 10
        Me.pic_NotizPanCollaps.TabStop = False
        Me.pic_NotizPanCollaps.Tag = "0"
        '
        'pic_NotizPanExpand
        '
        Me.pic_NotizPanExpand.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pic_NotizPanExpand.BackColor = System.Drawing.Color.Transparent
        Me.pic_NotizPanExpand.Image = CType(resources.GetObject("pic_NotizPanExpand.Image"), System.Drawing.Image)
        Me.pic_NotizPanExpand.Location = New System.Drawing.Point(1571, 433)
        Me.pic_NotizPanExpand.Name = "pic_NotizPanExpand"
        Me.pic_NotizPanExpand.Padding = New System.Windows.Forms.Padding(2)
        Me.pic_NotizPanExpand.Size = New System.Drawing.Size(10, 120)
        Me.pic_NotizPanExpand.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_NotizPanExpand.TabIndex = 10
        Me.pic_NotizPanExpand.TabStop = False
        Me.pic_NotizPanExpand.Tag = "0"
        Me.pic_NotizPanExpand.Visible = False
        '
        'cmItem_SearchAndReplace
        '
        Me.cmItem_SearchAndReplace.Image = CType(resources.GetObject("cmItem_SearchAndReplace.Image"), System.Drawing.Image)
        Me.cmItem_SearchAndReplace.Name = "cmItem_SearchAndReplace"
        Me.cmItem_SearchAndReplace.Size = New System.Drawing.Size(183, 22)
        Me.cmItem_SearchAndReplace.Text = "Suchen und Ersetzen"
        '
        'Form_Manuskript
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1449, 1049)
        Me.Controls.Add(Me.pan_Funktionen)
        Me.Controls.Add(Me.pan_Notizen)
        Me.Controls.Add(Me.Tab_Kapitel)
        Me.Controls.Add(Me.pan_Listen)
        Me.Controls.Add(Me.ToolBar)
        Me.Controls.Add(Me.pic_ListPanCollaps)
        Me.Controls.Add(Me.pic_NotizPanCollaps)
        Me.Controls.Add(Me.pic_NotizPanExpand)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(1465, 375)
        Me.Name = "Form_Manuskript"
        Me.ShowIcon = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Manuskript Direktor"
        Me.ToolBar.ResumeLayout(False)
        Me.ToolBar.PerformLayout()
        Me.pan_Listen.ResumeLayout(False)
        CType(Me.pic_ListPanExpand, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_ManObjekte.ResumeLayout(False)
        Me.pan_ManObjekte.PerformLayout()
        CType(Me.dgv_Objekte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Expand_Objekte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Collaps_Objekte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Objekte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_ManOrte.ResumeLayout(False)
        Me.pan_ManOrte.PerformLayout()
        CType(Me.pic_Collaps_Orte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Expand_Orte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_Orte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Orte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_ManCharaktere.ResumeLayout(False)
        Me.pan_ManCharaktere.PerformLayout()
        CType(Me.pic_Personen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Expand_Charaktere, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Collaps_Charaktere, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_Charaktere, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cm_Editor.ResumeLayout(False)
        Me.Tab_Kapitel.ResumeLayout(False)
        Me.pan_Notizen.ResumeLayout(False)
        Me.pan_Notizen.PerformLayout()
        Me.cm_NotizenPanel.ResumeLayout(False)
        Me.cm_Notiztext.ResumeLayout(False)
        Me.cm_NotizPanel.ResumeLayout(False)
        Me.cm_Datenbank.ResumeLayout(False)
        Me.pan_Funktionen.ResumeLayout(False)
        CType(Me.pic_ListPanCollaps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_NotizPanCollaps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_NotizPanExpand, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
