<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Kapitelmanager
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Kapitelmanager))
        Me.t_PRJ_ID = New System.Windows.Forms.TextBox()
        Me.dgv_Kapitelliste = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColVersion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFertig = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ZeitVon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ZeitBis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.T01_Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btn_OK = New System.Windows.Forms.Button()
        Me.btn_Export = New System.Windows.Forms.Button()
        Me.pan_DownKapitel = New System.Windows.Forms.Panel()
        Me.pan_UpKapitel = New System.Windows.Forms.Panel()
        Me.btn_Open_Kapitel = New System.Windows.Forms.Button()
        Me.txc_TEWAS = New NorvoZo.TextControl()
        Me.lbl_Hilfe = New System.Windows.Forms.Label()
        Me.frm_Zählwerk = New System.Windows.Forms.GroupBox()
        Me.rb_NurFertige = New System.Windows.Forms.RadioButton()
        Me.rb_Alle = New System.Windows.Forms.RadioButton()
        Me.lbl_Ct_Seiten = New System.Windows.Forms.Label()
        Me.lbl_Zählwerktitel = New System.Windows.Forms.Label()
        Me.lbl_Ct_Zeichen = New System.Windows.Forms.Label()
        Me.lbl_Ct_Wörter = New System.Windows.Forms.Label()
        Me.lbl_Ct_Kapitel = New System.Windows.Forms.Label()
        Me.t_Projekttitel = New System.Windows.Forms.TextBox()
        Me.lbl_Projekt_Titel = New System.Windows.Forms.Label()
        Me.btn_Delete_Kapitel = New System.Windows.Forms.Button()
        Me.btn_New_Kapitel = New System.Windows.Forms.Button()
        CType(Me.dgv_Kapitelliste, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frm_Zählwerk.SuspendLayout()
        Me.SuspendLayout()
        '
        't_PRJ_ID
        '
        Me.t_PRJ_ID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.t_PRJ_ID.BackColor = System.Drawing.Color.PowderBlue
        Me.t_PRJ_ID.Enabled = False
        Me.t_PRJ_ID.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_PRJ_ID.Location = New System.Drawing.Point(832, 394)
        Me.t_PRJ_ID.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.t_PRJ_ID.MaxLength = 6
        Me.t_PRJ_ID.Name = "t_PRJ_ID"
        Me.t_PRJ_ID.Size = New System.Drawing.Size(72, 27)
        Me.t_PRJ_ID.TabIndex = 114
        Me.t_PRJ_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dgv_Kapitelliste
        '
        Me.dgv_Kapitelliste.AllowUserToAddRows = False
        Me.dgv_Kapitelliste.AllowUserToDeleteRows = False
        Me.dgv_Kapitelliste.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.OldLace
        Me.dgv_Kapitelliste.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv_Kapitelliste.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dgv_Kapitelliste.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Gold
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_Kapitelliste.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgv_Kapitelliste.ColumnHeadersHeight = 40
        Me.dgv_Kapitelliste.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgv_Kapitelliste.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2, Me.Column1, Me.Column2, Me.ColVersion, Me.Column4, Me.Column9, Me.Column10, Me.ColFertig, Me.Column8, Me.ZeitVon, Me.ZeitBis, Me.Column5, Me.Column6, Me.Column7, Me.T01_Bezeichnung, Me.Column3})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.PaleGreen
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_Kapitelliste.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgv_Kapitelliste.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgv_Kapitelliste.EnableHeadersVisualStyles = False
        Me.dgv_Kapitelliste.Location = New System.Drawing.Point(10, 58)
        Me.dgv_Kapitelliste.Name = "dgv_Kapitelliste"
        Me.dgv_Kapitelliste.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Gold
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_Kapitelliste.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgv_Kapitelliste.RowHeadersVisible = False
        Me.dgv_Kapitelliste.RowHeadersWidth = 30
        Me.dgv_Kapitelliste.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgv_Kapitelliste.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv_Kapitelliste.Size = New System.Drawing.Size(894, 330)
        Me.dgv_Kapitelliste.TabIndex = 149
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "T02_ID"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Visible = False
        Me.DataGridViewTextBoxColumn2.Width = 30
        '
        'Column1
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column1.HeaderText = "Kapitel      Nr."
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 60
        '
        'Column2
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle6
        Me.Column2.HeaderText = "Titel"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 375
        '
        'ColVersion
        '
        Me.ColVersion.HeaderText = "Version"
        Me.ColVersion.Name = "ColVersion"
        '
        'Column4
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle7
        Me.Column4.HeaderText = "  Seiten"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 70
        '
        'Column9
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column9.DefaultCellStyle = DataGridViewCellStyle8
        Me.Column9.HeaderText = "  Worte"
        Me.Column9.Name = "Column9"
        Me.Column9.Width = 70
        '
        'Column10
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column10.DefaultCellStyle = DataGridViewCellStyle9
        Me.Column10.HeaderText = "Zeichen"
        Me.Column10.Name = "Column10"
        Me.Column10.Width = 70
        '
        'ColFertig
        '
        Me.ColFertig.HeaderText = "  Fertig"
        Me.ColFertig.Name = "ColFertig"
        Me.ColFertig.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColFertig.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColFertig.Width = 60
        '
        'Column8
        '
        Me.Column8.HeaderText = " Export"
        Me.Column8.Name = "Column8"
        Me.Column8.Width = 60
        '
        'ZeitVon
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.Format = "d"
        Me.ZeitVon.DefaultCellStyle = DataGridViewCellStyle10
        Me.ZeitVon.HeaderText = "Zeitrahmen von"
        Me.ZeitVon.Name = "ZeitVon"
        Me.ZeitVon.Visible = False
        Me.ZeitVon.Width = 120
        '
        'ZeitBis
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.Format = "d"
        Me.ZeitBis.DefaultCellStyle = DataGridViewCellStyle11
        Me.ZeitBis.HeaderText = "... bis"
        Me.ZeitBis.Name = "ZeitBis"
        Me.ZeitBis.Visible = False
        Me.ZeitBis.Width = 80
        '
        'Column5
        '
        Me.Column5.HeaderText = "Im Editor    öffnen"
        Me.Column5.Name = "Column5"
        Me.Column5.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column5.ToolTipText = "Zeigt an, ob ein Kapitel bereits im Manuskript-Editor geladen ist"
        Me.Column5.Visible = False
        Me.Column5.Width = 70
        '
        'Column6
        '
        Me.Column6.HeaderText = "Unsichtbar"
        Me.Column6.Name = "Column6"
        Me.Column6.Visible = False
        Me.Column6.Width = 30
        '
        'Column7
        '
        Me.Column7.HeaderText = "ProjektRef"
        Me.Column7.Name = "Column7"
        Me.Column7.Visible = False
        '
        'T01_Bezeichnung
        '
        Me.T01_Bezeichnung.HeaderText = "T01_Bezeichnung"
        Me.T01_Bezeichnung.Name = "T01_Bezeichnung"
        Me.T01_Bezeichnung.Visible = False
        '
        'Column3
        '
        Me.Column3.HeaderText = "T01_ID"
        Me.Column3.Name = "Column3"
        Me.Column3.Visible = False
        '
        'ToolTip1
        '
        '
        'btn_OK
        '
        Me.btn_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_OK.BackColor = System.Drawing.Color.Transparent
        Me.btn_OK.BackgroundImage = CType(resources.GetObject("btn_OK.BackgroundImage"), System.Drawing.Image)
        Me.btn_OK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_OK.FlatAppearance.BorderSize = 0
        Me.btn_OK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_OK.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_OK.Location = New System.Drawing.Point(764, 477)
        Me.btn_OK.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(140, 33)
        Me.btn_OK.TabIndex = 1020
        Me.btn_OK.Text = "    OK"
        Me.ToolTip1.SetToolTip(Me.btn_OK, "Dialog schließen")
        Me.btn_OK.UseVisualStyleBackColor = False
        '
        'btn_Export
        '
        Me.btn_Export.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_Export.BackColor = System.Drawing.Color.Transparent
        Me.btn_Export.BackgroundImage = CType(resources.GetObject("btn_Export.BackgroundImage"), System.Drawing.Image)
        Me.btn_Export.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Export.FlatAppearance.BorderSize = 0
        Me.btn_Export.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Export.Location = New System.Drawing.Point(84, 477)
        Me.btn_Export.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_Export.Name = "btn_Export"
        Me.btn_Export.Size = New System.Drawing.Size(140, 33)
        Me.btn_Export.TabIndex = 154
        Me.btn_Export.Text = "    Exportieren"
        Me.ToolTip1.SetToolTip(Me.btn_Export, "Öffnet den Export-Dialog, sofern der Manuskript-Direktor nicht geöffnet ist")
        Me.btn_Export.UseVisualStyleBackColor = False
        '
        'pan_DownKapitel
        '
        Me.pan_DownKapitel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan_DownKapitel.BackColor = System.Drawing.Color.Transparent
        Me.pan_DownKapitel.BackgroundImage = CType(resources.GetObject("pan_DownKapitel.BackgroundImage"), System.Drawing.Image)
        Me.pan_DownKapitel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pan_DownKapitel.Location = New System.Drawing.Point(910, 101)
        Me.pan_DownKapitel.Name = "pan_DownKapitel"
        Me.pan_DownKapitel.Size = New System.Drawing.Size(32, 32)
        Me.pan_DownKapitel.TabIndex = 151
        Me.ToolTip1.SetToolTip(Me.pan_DownKapitel, "Setzt das markierte Kapitel um eins weiter nach hinten")
        '
        'pan_UpKapitel
        '
        Me.pan_UpKapitel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan_UpKapitel.BackColor = System.Drawing.Color.Transparent
        Me.pan_UpKapitel.BackgroundImage = CType(resources.GetObject("pan_UpKapitel.BackgroundImage"), System.Drawing.Image)
        Me.pan_UpKapitel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pan_UpKapitel.Location = New System.Drawing.Point(910, 58)
        Me.pan_UpKapitel.Name = "pan_UpKapitel"
        Me.pan_UpKapitel.Size = New System.Drawing.Size(32, 32)
        Me.pan_UpKapitel.TabIndex = 151
        Me.ToolTip1.SetToolTip(Me.pan_UpKapitel, "Setzt das markierte Kapitel um eins weiter nach vorn")
        '
        'btn_Open_Kapitel
        '
        Me.btn_Open_Kapitel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_Open_Kapitel.BackColor = System.Drawing.Color.Transparent
        Me.btn_Open_Kapitel.BackgroundImage = CType(resources.GetObject("btn_Open_Kapitel.BackgroundImage"), System.Drawing.Image)
        Me.btn_Open_Kapitel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Open_Kapitel.FlatAppearance.BorderSize = 0
        Me.btn_Open_Kapitel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Open_Kapitel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Open_Kapitel.Location = New System.Drawing.Point(594, 477)
        Me.btn_Open_Kapitel.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_Open_Kapitel.Name = "btn_Open_Kapitel"
        Me.btn_Open_Kapitel.Size = New System.Drawing.Size(140, 33)
        Me.btn_Open_Kapitel.TabIndex = 150
        Me.btn_Open_Kapitel.Text = "    Kapitel öffnen"
        Me.ToolTip1.SetToolTip(Me.btn_Open_Kapitel, "Jedes Kapitel wird in einem eigenen Register im Manuskript-Editor geöffnet")
        Me.btn_Open_Kapitel.UseVisualStyleBackColor = False
        '
        'txc_TEWAS
        '
        Me.txc_TEWAS.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.txc_TEWAS.Location = New System.Drawing.Point(1036, 185)
        Me.txc_TEWAS.Name = "txc_TEWAS"
        Me.txc_TEWAS.Size = New System.Drawing.Size(342, 215)
        Me.txc_TEWAS.TabIndex = 153
        Me.txc_TEWAS.Text = "TextControl1"
        Me.txc_TEWAS.UserNames = Nothing
        Me.txc_TEWAS.ViewMode = NorvoZo.ViewMode.NormalDisabledMargin
        Me.txc_TEWAS.ZoomFactor = 80
        '
        'lbl_Hilfe
        '
        Me.lbl_Hilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_Hilfe.AutoSize = True
        Me.lbl_Hilfe.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Hilfe.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Hilfe.ForeColor = System.Drawing.Color.MediumBlue
        Me.lbl_Hilfe.Location = New System.Drawing.Point(12, 486)
        Me.lbl_Hilfe.Name = "lbl_Hilfe"
        Me.lbl_Hilfe.Size = New System.Drawing.Size(33, 16)
        Me.lbl_Hilfe.TabIndex = 1019
        Me.lbl_Hilfe.Text = "Hilfe"
        '
        'frm_Zählwerk
        '
        Me.frm_Zählwerk.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frm_Zählwerk.BackColor = System.Drawing.Color.Transparent
        Me.frm_Zählwerk.Controls.Add(Me.rb_NurFertige)
        Me.frm_Zählwerk.Controls.Add(Me.rb_Alle)
        Me.frm_Zählwerk.Controls.Add(Me.lbl_Ct_Seiten)
        Me.frm_Zählwerk.Controls.Add(Me.lbl_Zählwerktitel)
        Me.frm_Zählwerk.Controls.Add(Me.lbl_Ct_Zeichen)
        Me.frm_Zählwerk.Controls.Add(Me.lbl_Ct_Wörter)
        Me.frm_Zählwerk.Controls.Add(Me.lbl_Ct_Kapitel)
        Me.frm_Zählwerk.Location = New System.Drawing.Point(210, 394)
        Me.frm_Zählwerk.Name = "frm_Zählwerk"
        Me.frm_Zählwerk.Size = New System.Drawing.Size(524, 69)
        Me.frm_Zählwerk.TabIndex = 0
        Me.frm_Zählwerk.TabStop = False
        '
        'rb_NurFertige
        '
        Me.rb_NurFertige.AutoSize = True
        Me.rb_NurFertige.BackColor = System.Drawing.Color.Transparent
        Me.rb_NurFertige.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb_NurFertige.Location = New System.Drawing.Point(386, 44)
        Me.rb_NurFertige.Name = "rb_NurFertige"
        Me.rb_NurFertige.Size = New System.Drawing.Size(124, 19)
        Me.rb_NurFertige.TabIndex = 1002
        Me.rb_NurFertige.Text = "Nur fertige Kapitel"
        Me.rb_NurFertige.UseVisualStyleBackColor = False
        '
        'rb_Alle
        '
        Me.rb_Alle.AutoSize = True
        Me.rb_Alle.BackColor = System.Drawing.Color.Transparent
        Me.rb_Alle.Checked = True
        Me.rb_Alle.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb_Alle.Location = New System.Drawing.Point(386, 23)
        Me.rb_Alle.Name = "rb_Alle"
        Me.rb_Alle.Size = New System.Drawing.Size(88, 19)
        Me.rb_Alle.TabIndex = 1002
        Me.rb_Alle.TabStop = True
        Me.rb_Alle.Text = "Alle Kapitel"
        Me.rb_Alle.UseVisualStyleBackColor = False
        '
        'lbl_Ct_Seiten
        '
        Me.lbl_Ct_Seiten.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Ct_Seiten.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Ct_Seiten.ForeColor = System.Drawing.Color.Blue
        Me.lbl_Ct_Seiten.Location = New System.Drawing.Point(99, 40)
        Me.lbl_Ct_Seiten.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Ct_Seiten.Name = "lbl_Ct_Seiten"
        Me.lbl_Ct_Seiten.Size = New System.Drawing.Size(54, 26)
        Me.lbl_Ct_Seiten.TabIndex = 114
        Me.lbl_Ct_Seiten.Text = "00"
        Me.lbl_Ct_Seiten.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Zählwerktitel
        '
        Me.lbl_Zählwerktitel.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Zählwerktitel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Zählwerktitel.Location = New System.Drawing.Point(5, 23)
        Me.lbl_Zählwerktitel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Zählwerktitel.Name = "lbl_Zählwerktitel"
        Me.lbl_Zählwerktitel.Size = New System.Drawing.Size(362, 20)
        Me.lbl_Zählwerktitel.TabIndex = 113
        Me.lbl_Zählwerktitel.Text = "   Kapitel               Seiten               Wörter                Zeichen"
        Me.lbl_Zählwerktitel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Ct_Zeichen
        '
        Me.lbl_Ct_Zeichen.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Ct_Zeichen.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Ct_Zeichen.ForeColor = System.Drawing.Color.Blue
        Me.lbl_Ct_Zeichen.Location = New System.Drawing.Point(271, 40)
        Me.lbl_Ct_Zeichen.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Ct_Zeichen.Name = "lbl_Ct_Zeichen"
        Me.lbl_Ct_Zeichen.Size = New System.Drawing.Size(75, 26)
        Me.lbl_Ct_Zeichen.TabIndex = 112
        Me.lbl_Ct_Zeichen.Text = "00"
        Me.lbl_Ct_Zeichen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Ct_Wörter
        '
        Me.lbl_Ct_Wörter.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Ct_Wörter.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Ct_Wörter.ForeColor = System.Drawing.Color.Blue
        Me.lbl_Ct_Wörter.Location = New System.Drawing.Point(180, 40)
        Me.lbl_Ct_Wörter.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Ct_Wörter.Name = "lbl_Ct_Wörter"
        Me.lbl_Ct_Wörter.Size = New System.Drawing.Size(65, 26)
        Me.lbl_Ct_Wörter.TabIndex = 112
        Me.lbl_Ct_Wörter.Text = "00"
        Me.lbl_Ct_Wörter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Ct_Kapitel
        '
        Me.lbl_Ct_Kapitel.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Ct_Kapitel.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Ct_Kapitel.ForeColor = System.Drawing.Color.Blue
        Me.lbl_Ct_Kapitel.Location = New System.Drawing.Point(15, 40)
        Me.lbl_Ct_Kapitel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Ct_Kapitel.Name = "lbl_Ct_Kapitel"
        Me.lbl_Ct_Kapitel.Size = New System.Drawing.Size(51, 26)
        Me.lbl_Ct_Kapitel.TabIndex = 112
        Me.lbl_Ct_Kapitel.Text = "00"
        Me.lbl_Ct_Kapitel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        't_Projekttitel
        '
        Me.t_Projekttitel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Projekttitel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_Projekttitel.ForeColor = System.Drawing.Color.Black
        Me.t_Projekttitel.Location = New System.Drawing.Point(10, 24)
        Me.t_Projekttitel.Margin = New System.Windows.Forms.Padding(12, 8, 12, 8)
        Me.t_Projekttitel.MaxLength = 250
        Me.t_Projekttitel.Name = "t_Projekttitel"
        Me.t_Projekttitel.Size = New System.Drawing.Size(894, 26)
        Me.t_Projekttitel.TabIndex = 1003
        Me.t_Projekttitel.Tag = "1"
        '
        'lbl_Projekt_Titel
        '
        Me.lbl_Projekt_Titel.AutoSize = True
        Me.lbl_Projekt_Titel.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Projekt_Titel.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Projekt_Titel.Location = New System.Drawing.Point(11, 7)
        Me.lbl_Projekt_Titel.Margin = New System.Windows.Forms.Padding(12, 0, 12, 0)
        Me.lbl_Projekt_Titel.Name = "lbl_Projekt_Titel"
        Me.lbl_Projekt_Titel.Size = New System.Drawing.Size(46, 15)
        Me.lbl_Projekt_Titel.TabIndex = 1004
        Me.lbl_Projekt_Titel.Text = "Projekt"
        '
        'btn_Delete_Kapitel
        '
        Me.btn_Delete_Kapitel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_Delete_Kapitel.BackColor = System.Drawing.Color.Transparent
        Me.btn_Delete_Kapitel.BackgroundImage = CType(resources.GetObject("btn_Delete_Kapitel.BackgroundImage"), System.Drawing.Image)
        Me.btn_Delete_Kapitel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Delete_Kapitel.FlatAppearance.BorderSize = 0
        Me.btn_Delete_Kapitel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Delete_Kapitel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Delete_Kapitel.Location = New System.Drawing.Point(254, 477)
        Me.btn_Delete_Kapitel.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_Delete_Kapitel.Name = "btn_Delete_Kapitel"
        Me.btn_Delete_Kapitel.Size = New System.Drawing.Size(140, 33)
        Me.btn_Delete_Kapitel.TabIndex = 150
        Me.btn_Delete_Kapitel.Text = "     Kapitel löschen"
        Me.btn_Delete_Kapitel.UseVisualStyleBackColor = False
        '
        'btn_New_Kapitel
        '
        Me.btn_New_Kapitel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_New_Kapitel.BackColor = System.Drawing.Color.Transparent
        Me.btn_New_Kapitel.BackgroundImage = CType(resources.GetObject("btn_New_Kapitel.BackgroundImage"), System.Drawing.Image)
        Me.btn_New_Kapitel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_New_Kapitel.FlatAppearance.BorderSize = 0
        Me.btn_New_Kapitel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_New_Kapitel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_New_Kapitel.Location = New System.Drawing.Point(424, 477)
        Me.btn_New_Kapitel.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_New_Kapitel.Name = "btn_New_Kapitel"
        Me.btn_New_Kapitel.Size = New System.Drawing.Size(140, 33)
        Me.btn_New_Kapitel.TabIndex = 150
        Me.btn_New_Kapitel.Text = "    Neues Kapitel"
        Me.btn_New_Kapitel.UseVisualStyleBackColor = False
        '
        'Form_Kapitelmanager
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(954, 517)
        Me.Controls.Add(Me.t_Projekttitel)
        Me.Controls.Add(Me.lbl_Projekt_Titel)
        Me.Controls.Add(Me.frm_Zählwerk)
        Me.Controls.Add(Me.btn_OK)
        Me.Controls.Add(Me.lbl_Hilfe)
        Me.Controls.Add(Me.btn_Export)
        Me.Controls.Add(Me.txc_TEWAS)
        Me.Controls.Add(Me.pan_DownKapitel)
        Me.Controls.Add(Me.pan_UpKapitel)
        Me.Controls.Add(Me.btn_Delete_Kapitel)
        Me.Controls.Add(Me.btn_Open_Kapitel)
        Me.Controls.Add(Me.btn_New_Kapitel)
        Me.Controls.Add(Me.dgv_Kapitelliste)
        Me.Controls.Add(Me.t_PRJ_ID)
        Me.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.MaximumSize = New System.Drawing.Size(970, 1000)
        Me.MinimumSize = New System.Drawing.Size(970, 350)
        Me.Name = "Form_Kapitelmanager"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Kapitel-Manager"
        CType(Me.dgv_Kapitelliste, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frm_Zählwerk.ResumeLayout(False)
        Me.frm_Zählwerk.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents t_PRJ_ID As TextBox
    Friend WithEvents dgv_Kapitelliste As DataGridView
    Friend WithEvents btn_New_Kapitel As Button
    Friend WithEvents btn_Open_Kapitel As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents btn_Delete_Kapitel As Button
    Friend WithEvents pan_UpKapitel As Panel
    Friend WithEvents pan_DownKapitel As Panel
    Friend WithEvents txc_TEWAS As NorvoZo.TextControl
    Friend WithEvents btn_Export As Button
    Friend WithEvents lbl_Hilfe As Label
    Friend WithEvents btn_OK As Button
    Friend WithEvents frm_Zählwerk As GroupBox
    Friend WithEvents lbl_Zählwerktitel As Label
    Friend WithEvents lbl_Ct_Zeichen As Label
    Friend WithEvents lbl_Ct_Wörter As Label
    Friend WithEvents lbl_Ct_Kapitel As Label
    Friend WithEvents lbl_Ct_Seiten As Label
    Friend WithEvents rb_NurFertige As RadioButton
    Friend WithEvents rb_Alle As RadioButton
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents ColVersion As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents Column9 As DataGridViewTextBoxColumn
    Friend WithEvents Column10 As DataGridViewTextBoxColumn
    Friend WithEvents ColFertig As DataGridViewCheckBoxColumn
    Friend WithEvents Column8 As DataGridViewCheckBoxColumn
    Friend WithEvents ZeitVon As DataGridViewTextBoxColumn
    Friend WithEvents ZeitBis As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewCheckBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents T01_Bezeichnung As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents t_Projekttitel As TextBox
    Friend WithEvents lbl_Projekt_Titel As Label
End Class
