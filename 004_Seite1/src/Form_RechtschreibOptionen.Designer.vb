<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form_RechtschreibOptionen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_RechtschreibOptionen))
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Tab_Rechtschreibung = New System.Windows.Forms.TabControl()
        Me.Tab_Optionen = New System.Windows.Forms.TabPage()
        Me.cb_CaseOptionen = New System.Windows.Forms.ComboBox()
        Me.ch_CaseSensitivity = New System.Windows.Forms.CheckBox()
        Me.ch_WortWiederholung = New System.Windows.Forms.CheckBox()
        Me.ch_Email = New System.Windows.Forms.CheckBox()
        Me.ch_Internet = New System.Windows.Forms.CheckBox()
        Me.Tab_Wörterbücher = New System.Windows.Forms.TabPage()
        Me.btn_Create_Benutzerwörterbuch = New System.Windows.Forms.Button()
        Me.dgv_Wörterbücher = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ColFertig = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tab_Silbentrennung = New System.Windows.Forms.TabPage()
        Me.frm_Kombiworte = New System.Windows.Forms.GroupBox()
        Me.nud_SilbenNach = New System.Windows.Forms.NumericUpDown()
        Me.nud_SilbenVor = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.nud_ZeichenWortanfang = New System.Windows.Forms.NumericUpDown()
        Me.nud_ZeichenWortende = New System.Windows.Forms.NumericUpDown()
        Me.ch_TrennenGrossbuchstaben = New System.Windows.Forms.CheckBox()
        Me.cb_Sprache = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_ZeichenWortende = New System.Windows.Forms.Label()
        Me.lbl_Name = New System.Windows.Forms.Label()
        Me.Tab_Thesaurus = New System.Windows.Forms.TabPage()
        Me.dgv_Thesaurus = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.btn_Save_Optionen = New System.Windows.Forms.Button()
        Me.lbl_Hilfe = New System.Windows.Forms.Label()
        Me.Tab_Rechtschreibung.SuspendLayout()
        Me.Tab_Optionen.SuspendLayout()
        Me.Tab_Wörterbücher.SuspendLayout()
        CType(Me.dgv_Wörterbücher, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Silbentrennung.SuspendLayout()
        Me.frm_Kombiworte.SuspendLayout()
        CType(Me.nud_SilbenNach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_SilbenVor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_ZeichenWortanfang, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_ZeichenWortende, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Thesaurus.SuspendLayout()
        CType(Me.dgv_Thesaurus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Tab_Rechtschreibung
        '
        Me.Tab_Rechtschreibung.Controls.Add(Me.Tab_Optionen)
        Me.Tab_Rechtschreibung.Controls.Add(Me.Tab_Wörterbücher)
        Me.Tab_Rechtschreibung.Controls.Add(Me.Tab_Silbentrennung)
        Me.Tab_Rechtschreibung.Controls.Add(Me.Tab_Thesaurus)
        Me.Tab_Rechtschreibung.Location = New System.Drawing.Point(7, 9)
        Me.Tab_Rechtschreibung.Name = "Tab_Rechtschreibung"
        Me.Tab_Rechtschreibung.SelectedIndex = 0
        Me.Tab_Rechtschreibung.Size = New System.Drawing.Size(638, 332)
        Me.Tab_Rechtschreibung.TabIndex = 0
        '
        'Tab_Optionen
        '
        Me.Tab_Optionen.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Tab_Optionen.Controls.Add(Me.cb_CaseOptionen)
        Me.Tab_Optionen.Controls.Add(Me.ch_CaseSensitivity)
        Me.Tab_Optionen.Controls.Add(Me.ch_WortWiederholung)
        Me.Tab_Optionen.Controls.Add(Me.ch_Email)
        Me.Tab_Optionen.Controls.Add(Me.ch_Internet)
        Me.Tab_Optionen.Location = New System.Drawing.Point(4, 27)
        Me.Tab_Optionen.Name = "Tab_Optionen"
        Me.Tab_Optionen.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Optionen.Size = New System.Drawing.Size(630, 301)
        Me.Tab_Optionen.TabIndex = 0
        Me.Tab_Optionen.Text = "Rechtschreibungs-Optionen"
        '
        'cb_CaseOptionen
        '
        Me.cb_CaseOptionen.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cb_CaseOptionen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_CaseOptionen.FormattingEnabled = True
        Me.cb_CaseOptionen.Items.AddRange(New Object() {"Alle", "Nur am Wortanfang", "Nur wenn der Wortanfang groß"})
        Me.cb_CaseOptionen.Location = New System.Drawing.Point(262, 98)
        Me.cb_CaseOptionen.Name = "cb_CaseOptionen"
        Me.cb_CaseOptionen.Size = New System.Drawing.Size(211, 26)
        Me.cb_CaseOptionen.TabIndex = 1018
        Me.cb_CaseOptionen.Tag = "0"
        '
        'ch_CaseSensitivity
        '
        Me.ch_CaseSensitivity.AutoSize = True
        Me.ch_CaseSensitivity.BackColor = System.Drawing.Color.Transparent
        Me.ch_CaseSensitivity.Location = New System.Drawing.Point(20, 100)
        Me.ch_CaseSensitivity.Name = "ch_CaseSensitivity"
        Me.ch_CaseSensitivity.Size = New System.Drawing.Size(236, 22)
        Me.ch_CaseSensitivity.TabIndex = 1007
        Me.ch_CaseSensitivity.Text = "Groß-/Kleinschreibung ignorieren"
        Me.ch_CaseSensitivity.UseVisualStyleBackColor = False
        '
        'ch_WortWiederholung
        '
        Me.ch_WortWiederholung.AutoSize = True
        Me.ch_WortWiederholung.BackColor = System.Drawing.Color.Transparent
        Me.ch_WortWiederholung.Location = New System.Drawing.Point(20, 70)
        Me.ch_WortWiederholung.Name = "ch_WortWiederholung"
        Me.ch_WortWiederholung.Size = New System.Drawing.Size(242, 22)
        Me.ch_WortWiederholung.TabIndex = 1007
        Me.ch_WortWiederholung.Text = "Wiederholte Wörter kennzeichnen"
        Me.ch_WortWiederholung.UseVisualStyleBackColor = False
        '
        'ch_Email
        '
        Me.ch_Email.AutoSize = True
        Me.ch_Email.BackColor = System.Drawing.Color.Transparent
        Me.ch_Email.Location = New System.Drawing.Point(20, 40)
        Me.ch_Email.Name = "ch_Email"
        Me.ch_Email.Size = New System.Drawing.Size(197, 22)
        Me.ch_Email.TabIndex = 1007
        Me.ch_Email.Text = "E-Mail-Adressen ignorieren"
        Me.ch_Email.UseVisualStyleBackColor = False
        '
        'ch_Internet
        '
        Me.ch_Internet.AutoSize = True
        Me.ch_Internet.BackColor = System.Drawing.Color.Transparent
        Me.ch_Internet.Location = New System.Drawing.Point(20, 10)
        Me.ch_Internet.Name = "ch_Internet"
        Me.ch_Internet.Size = New System.Drawing.Size(209, 22)
        Me.ch_Internet.TabIndex = 1007
        Me.ch_Internet.Text = "Internet-Adressen ignorieren"
        Me.ch_Internet.UseVisualStyleBackColor = False
        '
        'Tab_Wörterbücher
        '
        Me.Tab_Wörterbücher.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Tab_Wörterbücher.Controls.Add(Me.btn_Create_Benutzerwörterbuch)
        Me.Tab_Wörterbücher.Controls.Add(Me.dgv_Wörterbücher)
        Me.Tab_Wörterbücher.Location = New System.Drawing.Point(4, 27)
        Me.Tab_Wörterbücher.Name = "Tab_Wörterbücher"
        Me.Tab_Wörterbücher.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Wörterbücher.Size = New System.Drawing.Size(630, 301)
        Me.Tab_Wörterbücher.TabIndex = 1
        Me.Tab_Wörterbücher.Text = "Rechtschreibungs-Wörterbücher"
        '
        'btn_Create_Benutzerwörterbuch
        '
        Me.btn_Create_Benutzerwörterbuch.BackColor = System.Drawing.Color.Transparent
        Me.btn_Create_Benutzerwörterbuch.BackgroundImage = CType(resources.GetObject("btn_Create_Benutzerwörterbuch.BackgroundImage"), System.Drawing.Image)
        Me.btn_Create_Benutzerwörterbuch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Create_Benutzerwörterbuch.Enabled = False
        Me.btn_Create_Benutzerwörterbuch.FlatAppearance.BorderSize = 0
        Me.btn_Create_Benutzerwörterbuch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Create_Benutzerwörterbuch.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Create_Benutzerwörterbuch.Location = New System.Drawing.Point(7, 262)
        Me.btn_Create_Benutzerwörterbuch.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Create_Benutzerwörterbuch.Name = "btn_Create_Benutzerwörterbuch"
        Me.btn_Create_Benutzerwörterbuch.Size = New System.Drawing.Size(195, 32)
        Me.btn_Create_Benutzerwörterbuch.TabIndex = 1021
        Me.btn_Create_Benutzerwörterbuch.Text = "     Benutzerwörterbücher"
        Me.btn_Create_Benutzerwörterbuch.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btn_Create_Benutzerwörterbuch.UseVisualStyleBackColor = False
        '
        'dgv_Wörterbücher
        '
        Me.dgv_Wörterbücher.AllowUserToAddRows = False
        Me.dgv_Wörterbücher.AllowUserToDeleteRows = False
        Me.dgv_Wörterbücher.AllowUserToResizeRows = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.OldLace
        Me.dgv_Wörterbücher.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.dgv_Wörterbücher.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.Gold
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_Wörterbücher.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgv_Wörterbücher.ColumnHeadersHeight = 25
        Me.dgv_Wörterbücher.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgv_Wörterbücher.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.ColFertig, Me.Column3})
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_Wörterbücher.DefaultCellStyle = DataGridViewCellStyle6
        Me.dgv_Wörterbücher.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgv_Wörterbücher.EnableHeadersVisualStyles = False
        Me.dgv_Wörterbücher.Location = New System.Drawing.Point(10, 10)
        Me.dgv_Wörterbücher.Name = "dgv_Wörterbücher"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.Gold
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_Wörterbücher.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgv_Wörterbücher.RowHeadersVisible = False
        Me.dgv_Wörterbücher.RowHeadersWidth = 30
        Me.dgv_Wörterbücher.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgv_Wörterbücher.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv_Wörterbücher.Size = New System.Drawing.Size(604, 245)
        Me.dgv_Wörterbücher.TabIndex = 1020
        '
        'Column1
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle12
        Me.Column1.HeaderText = "Wörterbuch"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 150
        '
        'Column2
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.NullValue = False
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle13
        Me.Column2.HeaderText = "Rechtschreibkorrektur"
        Me.Column2.Name = "Column2"
        Me.Column2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column2.Width = 150
        '
        'ColFertig
        '
        Me.ColFertig.HeaderText = "Vorschläge"
        Me.ColFertig.Name = "ColFertig"
        Me.ColFertig.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColFertig.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColFertig.Width = 150
        '
        'Column3
        '
        Me.Column3.HeaderText = "Sprache"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 150
        '
        'Tab_Silbentrennung
        '
        Me.Tab_Silbentrennung.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Tab_Silbentrennung.Controls.Add(Me.frm_Kombiworte)
        Me.Tab_Silbentrennung.Controls.Add(Me.nud_ZeichenWortanfang)
        Me.Tab_Silbentrennung.Controls.Add(Me.nud_ZeichenWortende)
        Me.Tab_Silbentrennung.Controls.Add(Me.ch_TrennenGrossbuchstaben)
        Me.Tab_Silbentrennung.Controls.Add(Me.cb_Sprache)
        Me.Tab_Silbentrennung.Controls.Add(Me.Label1)
        Me.Tab_Silbentrennung.Controls.Add(Me.lbl_ZeichenWortende)
        Me.Tab_Silbentrennung.Controls.Add(Me.lbl_Name)
        Me.Tab_Silbentrennung.Location = New System.Drawing.Point(4, 27)
        Me.Tab_Silbentrennung.Name = "Tab_Silbentrennung"
        Me.Tab_Silbentrennung.Size = New System.Drawing.Size(630, 301)
        Me.Tab_Silbentrennung.TabIndex = 2
        Me.Tab_Silbentrennung.Text = "Silbentrennung"
        '
        'frm_Kombiworte
        '
        Me.frm_Kombiworte.Controls.Add(Me.nud_SilbenNach)
        Me.frm_Kombiworte.Controls.Add(Me.nud_SilbenVor)
        Me.frm_Kombiworte.Controls.Add(Me.Label2)
        Me.frm_Kombiworte.Controls.Add(Me.CheckBox1)
        Me.frm_Kombiworte.Controls.Add(Me.Label3)
        Me.frm_Kombiworte.Location = New System.Drawing.Point(11, 143)
        Me.frm_Kombiworte.Name = "frm_Kombiworte"
        Me.frm_Kombiworte.Size = New System.Drawing.Size(403, 130)
        Me.frm_Kombiworte.TabIndex = 1022
        Me.frm_Kombiworte.TabStop = False
        Me.frm_Kombiworte.Text = " Zusammengesetzte Wörter "
        '
        'nud_SilbenNach
        '
        Me.nud_SilbenNach.BackColor = System.Drawing.Color.WhiteSmoke
        Me.nud_SilbenNach.Location = New System.Drawing.Point(305, 90)
        Me.nud_SilbenNach.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.nud_SilbenNach.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nud_SilbenNach.Name = "nud_SilbenNach"
        Me.nud_SilbenNach.Size = New System.Drawing.Size(53, 26)
        Me.nud_SilbenNach.TabIndex = 1024
        Me.nud_SilbenNach.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_SilbenNach.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'nud_SilbenVor
        '
        Me.nud_SilbenVor.BackColor = System.Drawing.Color.WhiteSmoke
        Me.nud_SilbenVor.Location = New System.Drawing.Point(305, 60)
        Me.nud_SilbenVor.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_SilbenVor.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nud_SilbenVor.Name = "nud_SilbenVor"
        Me.nud_SilbenVor.Size = New System.Drawing.Size(53, 26)
        Me.nud_SilbenVor.TabIndex = 1025
        Me.nud_SilbenVor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_SilbenVor.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(13, 90)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(289, 26)
        Me.Label2.TabIndex = 1022
        Me.Label2.Text = "Mindestanzahl Silben nach Wort-Trennstelle"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Location = New System.Drawing.Point(16, 30)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(308, 22)
        Me.CheckBox1.TabIndex = 1020
        Me.CheckBox1.Text = "Silbentrennung nur an den Wort-Trennstellen"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(13, 60)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(304, 26)
        Me.Label3.TabIndex = 1023
        Me.Label3.Text = "Mindestanzahl Silben vor Wort-Trennstelle"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nud_ZeichenWortanfang
        '
        Me.nud_ZeichenWortanfang.BackColor = System.Drawing.Color.WhiteSmoke
        Me.nud_ZeichenWortanfang.Location = New System.Drawing.Point(275, 100)
        Me.nud_ZeichenWortanfang.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.nud_ZeichenWortanfang.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nud_ZeichenWortanfang.Name = "nud_ZeichenWortanfang"
        Me.nud_ZeichenWortanfang.Size = New System.Drawing.Size(53, 26)
        Me.nud_ZeichenWortanfang.TabIndex = 1021
        Me.nud_ZeichenWortanfang.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_ZeichenWortanfang.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'nud_ZeichenWortende
        '
        Me.nud_ZeichenWortende.BackColor = System.Drawing.Color.WhiteSmoke
        Me.nud_ZeichenWortende.Location = New System.Drawing.Point(275, 70)
        Me.nud_ZeichenWortende.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nud_ZeichenWortende.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.nud_ZeichenWortende.Name = "nud_ZeichenWortende"
        Me.nud_ZeichenWortende.Size = New System.Drawing.Size(53, 26)
        Me.nud_ZeichenWortende.TabIndex = 1021
        Me.nud_ZeichenWortende.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nud_ZeichenWortende.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'ch_TrennenGrossbuchstaben
        '
        Me.ch_TrennenGrossbuchstaben.AutoSize = True
        Me.ch_TrennenGrossbuchstaben.BackColor = System.Drawing.Color.Transparent
        Me.ch_TrennenGrossbuchstaben.Location = New System.Drawing.Point(13, 40)
        Me.ch_TrennenGrossbuchstaben.Name = "ch_TrennenGrossbuchstaben"
        Me.ch_TrennenGrossbuchstaben.Size = New System.Drawing.Size(340, 22)
        Me.ch_TrennenGrossbuchstaben.TabIndex = 1020
        Me.ch_TrennenGrossbuchstaben.Text = "Silbentrennung bei Wörtern in GROSSBUCHSTABEN"
        Me.ch_TrennenGrossbuchstaben.UseVisualStyleBackColor = False
        '
        'cb_Sprache
        '
        Me.cb_Sprache.BackColor = System.Drawing.Color.WhiteSmoke
        Me.cb_Sprache.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_Sprache.FormattingEnabled = True
        Me.cb_Sprache.Items.AddRange(New Object() {"deutsch", "englisch"})
        Me.cb_Sprache.Location = New System.Drawing.Point(89, 10)
        Me.cb_Sprache.Name = "cb_Sprache"
        Me.cb_Sprache.Size = New System.Drawing.Size(162, 26)
        Me.cb_Sprache.TabIndex = 1019
        Me.cb_Sprache.Tag = "0"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(10, 100)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(258, 26)
        Me.Label1.TabIndex = 165
        Me.Label1.Text = "Mindestanzahl Zeichen am Wortanfang"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_ZeichenWortende
        '
        Me.lbl_ZeichenWortende.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ZeichenWortende.Location = New System.Drawing.Point(10, 70)
        Me.lbl_ZeichenWortende.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_ZeichenWortende.Name = "lbl_ZeichenWortende"
        Me.lbl_ZeichenWortende.Size = New System.Drawing.Size(258, 26)
        Me.lbl_ZeichenWortende.TabIndex = 165
        Me.lbl_ZeichenWortende.Text = "Mindestanzahl Zeichen am Wortende"
        Me.lbl_ZeichenWortende.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Name
        '
        Me.lbl_Name.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Name.Location = New System.Drawing.Point(10, 10)
        Me.lbl_Name.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Name.Name = "lbl_Name"
        Me.lbl_Name.Size = New System.Drawing.Size(72, 26)
        Me.lbl_Name.TabIndex = 165
        Me.lbl_Name.Text = "Sprache"
        Me.lbl_Name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Tab_Thesaurus
        '
        Me.Tab_Thesaurus.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Tab_Thesaurus.Controls.Add(Me.dgv_Thesaurus)
        Me.Tab_Thesaurus.Location = New System.Drawing.Point(4, 27)
        Me.Tab_Thesaurus.Name = "Tab_Thesaurus"
        Me.Tab_Thesaurus.Size = New System.Drawing.Size(630, 301)
        Me.Tab_Thesaurus.TabIndex = 3
        Me.Tab_Thesaurus.Text = "Thesaurus"
        '
        'dgv_Thesaurus
        '
        Me.dgv_Thesaurus.AllowUserToAddRows = False
        Me.dgv_Thesaurus.AllowUserToDeleteRows = False
        Me.dgv_Thesaurus.AllowUserToResizeRows = False
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.OldLace
        Me.dgv_Thesaurus.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle14
        Me.dgv_Thesaurus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dgv_Thesaurus.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.Gold
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_Thesaurus.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.dgv_Thesaurus.ColumnHeadersHeight = 25
        Me.dgv_Thesaurus.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgv_Thesaurus.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewCheckBoxColumn1, Me.DataGridViewTextBoxColumn2})
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_Thesaurus.DefaultCellStyle = DataGridViewCellStyle16
        Me.dgv_Thesaurus.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgv_Thesaurus.EnableHeadersVisualStyles = False
        Me.dgv_Thesaurus.Location = New System.Drawing.Point(10, 10)
        Me.dgv_Thesaurus.Name = "dgv_Thesaurus"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.Gold
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_Thesaurus.RowHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.dgv_Thesaurus.RowHeadersVisible = False
        Me.dgv_Thesaurus.RowHeadersWidth = 30
        Me.dgv_Thesaurus.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgv_Thesaurus.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv_Thesaurus.Size = New System.Drawing.Size(605, 277)
        Me.dgv_Thesaurus.TabIndex = 1021
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewTextBoxColumn1.HeaderText = "Thesaurus-Datei"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 150
        '
        'DataGridViewCheckBoxColumn1
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.NullValue = False
        Me.DataGridViewCheckBoxColumn1.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewCheckBoxColumn1.HeaderText = "Synonym-Vorschläge"
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewCheckBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewCheckBoxColumn1.Width = 150
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Sprache"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 300
        '
        'btn_Cancel
        '
        Me.btn_Cancel.BackColor = System.Drawing.Color.Transparent
        Me.btn_Cancel.BackgroundImage = CType(resources.GetObject("btn_Cancel.BackgroundImage"), System.Drawing.Image)
        Me.btn_Cancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Cancel.FlatAppearance.BorderSize = 0
        Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Cancel.Location = New System.Drawing.Point(309, 351)
        Me.btn_Cancel.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(158, 33)
        Me.btn_Cancel.TabIndex = 38
        Me.btn_Cancel.Text = "     Abbrechen"
        Me.btn_Cancel.UseVisualStyleBackColor = False
        '
        'btn_Save_Optionen
        '
        Me.btn_Save_Optionen.BackColor = System.Drawing.Color.Transparent
        Me.btn_Save_Optionen.BackgroundImage = CType(resources.GetObject("btn_Save_Optionen.BackgroundImage"), System.Drawing.Image)
        Me.btn_Save_Optionen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Save_Optionen.FlatAppearance.BorderSize = 0
        Me.btn_Save_Optionen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Save_Optionen.Location = New System.Drawing.Point(487, 351)
        Me.btn_Save_Optionen.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Save_Optionen.Name = "btn_Save_Optionen"
        Me.btn_Save_Optionen.Size = New System.Drawing.Size(158, 33)
        Me.btn_Save_Optionen.TabIndex = 39
        Me.btn_Save_Optionen.Tag = "0"
        Me.btn_Save_Optionen.Text = "     OK"
        Me.btn_Save_Optionen.UseVisualStyleBackColor = False
        '
        'lbl_Hilfe
        '
        Me.lbl_Hilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_Hilfe.AutoSize = True
        Me.lbl_Hilfe.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Hilfe.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Hilfe.ForeColor = System.Drawing.Color.MediumBlue
        Me.lbl_Hilfe.Location = New System.Drawing.Point(4, 369)
        Me.lbl_Hilfe.Name = "lbl_Hilfe"
        Me.lbl_Hilfe.Size = New System.Drawing.Size(30, 14)
        Me.lbl_Hilfe.TabIndex = 1019
        Me.lbl_Hilfe.Text = "Hilfe"
        '
        'Form_RechtschreibOptionen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(655, 394)
        Me.Controls.Add(Me.lbl_Hilfe)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_Save_Optionen)
        Me.Controls.Add(Me.Tab_Rechtschreibung)
        Me.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_RechtschreibOptionen"
        Me.ShowIcon = False
        Me.Text = "Rechtschreibungs- und Silbentrennungs-Optionen"
        Me.Tab_Rechtschreibung.ResumeLayout(False)
        Me.Tab_Optionen.ResumeLayout(False)
        Me.Tab_Optionen.PerformLayout()
        Me.Tab_Wörterbücher.ResumeLayout(False)
        CType(Me.dgv_Wörterbücher, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Silbentrennung.ResumeLayout(False)
        Me.Tab_Silbentrennung.PerformLayout()
        Me.frm_Kombiworte.ResumeLayout(False)
        Me.frm_Kombiworte.PerformLayout()
        CType(Me.nud_SilbenNach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_SilbenVor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_ZeichenWortanfang, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_ZeichenWortende, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Thesaurus.ResumeLayout(False)
        CType(Me.dgv_Thesaurus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Tab_Rechtschreibung As System.Windows.Forms.TabControl
    Friend WithEvents Tab_Optionen As System.Windows.Forms.TabPage
    Friend WithEvents Tab_Wörterbücher As System.Windows.Forms.TabPage
    Friend WithEvents Tab_Silbentrennung As System.Windows.Forms.TabPage
    Friend WithEvents Tab_Thesaurus As System.Windows.Forms.TabPage
    Friend WithEvents ch_CaseSensitivity As System.Windows.Forms.CheckBox
    Friend WithEvents ch_WortWiederholung As System.Windows.Forms.CheckBox
    Friend WithEvents ch_Email As System.Windows.Forms.CheckBox
    Friend WithEvents ch_Internet As System.Windows.Forms.CheckBox
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents btn_Save_Optionen As System.Windows.Forms.Button
    Friend WithEvents cb_CaseOptionen As ComboBox
    Friend WithEvents dgv_Wörterbücher As DataGridView
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewCheckBoxColumn
    Friend WithEvents ColFertig As DataGridViewCheckBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents btn_Create_Benutzerwörterbuch As Button
    Friend WithEvents dgv_Thesaurus As DataGridView
    Friend WithEvents ch_TrennenGrossbuchstaben As CheckBox
    Friend WithEvents cb_Sprache As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents lbl_ZeichenWortende As Label
    Friend WithEvents lbl_Name As Label
    Friend WithEvents frm_Kombiworte As GroupBox
    Friend WithEvents nud_SilbenNach As NumericUpDown
    Friend WithEvents nud_SilbenVor As NumericUpDown
    Friend WithEvents Label2 As Label
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents Label3 As Label
    Friend WithEvents nud_ZeichenWortanfang As NumericUpDown
    Friend WithEvents nud_ZeichenWortende As NumericUpDown
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn1 As DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents lbl_Hilfe As Label
End Class
