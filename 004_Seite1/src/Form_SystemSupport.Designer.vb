<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_SystemSupport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_SystemSupport))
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
        Me.TAB_DBService = New System.Windows.Forms.TabControl()
        Me.Tab_DirectAccess = New System.Windows.Forms.TabPage()
        Me.frm_DBMaintenance = New System.Windows.Forms.GroupBox()
        Me.pxx_ShowMouseClick = New System.Windows.Forms.Panel()
        Me.RichTextBox2 = New System.Windows.Forms.RichTextBox()
        Me.btn_ReorderDatabase = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lbl_abelle = New System.Windows.Forms.Label()
        Me.btn_SaveDBSet = New System.Windows.Forms.Button()
        Me.btn_LoadDBSet = New System.Windows.Forms.Button()
        Me.t_DB_ID = New System.Windows.Forms.TextBox()
        Me.cb_Tabelle = New System.Windows.Forms.ComboBox()
        Me.Tab_ManualSelect = New System.Windows.Forms.TabPage()
        Me.cb_PredefSelects = New System.Windows.Forms.ComboBox()
        Me.ch_ShowIDs = New System.Windows.Forms.CheckBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.lbl_RecsFound = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.dgv_ManualSQL = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.XX = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_XX11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_XX12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_XX13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_XX15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_XX16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_XX17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_XX18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_XX19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_XX20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_XX21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_XX22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_XX23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_XX24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_XX25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_XX26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_XX27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_XX28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_XX29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_XX30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_XX31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_XX32 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_XX33 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_XX34 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_XX35 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_XX36 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_XX37 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_XX38 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.C_XX39 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_ManualSQL = New System.Windows.Forms.Button()
        Me.t_SQL_Check = New System.Windows.Forms.TextBox()
        Me.Tab_Helpsystem = New System.Windows.Forms.TabPage()
        Me.pb_CheckHilfe = New System.Windows.Forms.ProgressBar()
        Me.lbl_Seitentitel = New System.Windows.Forms.Label()
        Me.gbox_Format = New System.Windows.Forms.GroupBox()
        Me.btn_Underline = New System.Windows.Forms.Button()
        Me.btn_Italic = New System.Windows.Forms.Button()
        Me.btn_Bold = New System.Windows.Forms.Button()
        Me.btn_14Point = New System.Windows.Forms.Button()
        Me.btn_12Point = New System.Windows.Forms.Button()
        Me.btn_NrList = New System.Windows.Forms.Button()
        Me.btn_List = New System.Windows.Forms.Button()
        Me.btn_Normal = New System.Windows.Forms.Button()
        Me.gbox_Help = New System.Windows.Forms.GroupBox()
        Me.btn_Insert_Comment = New System.Windows.Forms.Button()
        Me.btn_Insert_Graphic = New System.Windows.Forms.Button()
        Me.btn_Insert_Link = New System.Windows.Forms.Button()
        Me.btn_Insert_Button = New System.Windows.Forms.Button()
        Me.btn_Save_Helppage = New System.Windows.Forms.Button()
        Me.t_Help_Text = New System.Windows.Forms.TextBox()
        Me.btn_CheckGraphics = New System.Windows.Forms.Button()
        Me.btn_Edit_HelpPage = New System.Windows.Forms.Button()
        Me.btn_New_HelpPage = New System.Windows.Forms.Button()
        Me.t_Help_Title = New System.Windows.Forms.TextBox()
        Me.t_Help_ID = New System.Windows.Forms.TextBox()
        Me.Tab_Helppages = New System.Windows.Forms.TabPage()
        Me.dgv_Hilfeseiten = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn63 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn74 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HelpText = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.parentID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.TAB_DBService.SuspendLayout()
        Me.Tab_DirectAccess.SuspendLayout()
        Me.frm_DBMaintenance.SuspendLayout()
        Me.Tab_ManualSelect.SuspendLayout()
        CType(Me.dgv_ManualSQL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Helpsystem.SuspendLayout()
        Me.gbox_Format.SuspendLayout()
        Me.gbox_Help.SuspendLayout()
        Me.Tab_Helppages.SuspendLayout()
        CType(Me.dgv_Hilfeseiten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TAB_DBService
        '
        Me.TAB_DBService.Controls.Add(Me.Tab_DirectAccess)
        Me.TAB_DBService.Controls.Add(Me.Tab_ManualSelect)
        Me.TAB_DBService.Controls.Add(Me.Tab_Helpsystem)
        Me.TAB_DBService.Controls.Add(Me.Tab_Helppages)
        Me.TAB_DBService.Location = New System.Drawing.Point(12, 12)
        Me.TAB_DBService.Name = "TAB_DBService"
        Me.TAB_DBService.SelectedIndex = 0
        Me.TAB_DBService.Size = New System.Drawing.Size(1533, 830)
        Me.TAB_DBService.TabIndex = 79
        '
        'Tab_DirectAccess
        '
        Me.Tab_DirectAccess.BackColor = System.Drawing.Color.Linen
        Me.Tab_DirectAccess.Controls.Add(Me.frm_DBMaintenance)
        Me.Tab_DirectAccess.Location = New System.Drawing.Point(4, 27)
        Me.Tab_DirectAccess.Name = "Tab_DirectAccess"
        Me.Tab_DirectAccess.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_DirectAccess.Size = New System.Drawing.Size(1525, 799)
        Me.Tab_DirectAccess.TabIndex = 0
        Me.Tab_DirectAccess.Text = "Direkter Tabellenzugriff"
        '
        'frm_DBMaintenance
        '
        Me.frm_DBMaintenance.BackColor = System.Drawing.Color.Linen
        Me.frm_DBMaintenance.Controls.Add(Me.pxx_ShowMouseClick)
        Me.frm_DBMaintenance.Controls.Add(Me.RichTextBox2)
        Me.frm_DBMaintenance.Controls.Add(Me.btn_ReorderDatabase)
        Me.frm_DBMaintenance.Controls.Add(Me.Label14)
        Me.frm_DBMaintenance.Controls.Add(Me.lbl_abelle)
        Me.frm_DBMaintenance.Controls.Add(Me.btn_SaveDBSet)
        Me.frm_DBMaintenance.Controls.Add(Me.btn_LoadDBSet)
        Me.frm_DBMaintenance.Controls.Add(Me.t_DB_ID)
        Me.frm_DBMaintenance.Controls.Add(Me.cb_Tabelle)
        Me.frm_DBMaintenance.Location = New System.Drawing.Point(8, 19)
        Me.frm_DBMaintenance.Name = "frm_DBMaintenance"
        Me.frm_DBMaintenance.Size = New System.Drawing.Size(1508, 774)
        Me.frm_DBMaintenance.TabIndex = 74
        Me.frm_DBMaintenance.TabStop = False
        '
        'pxx_ShowMouseClick
        '
        Me.pxx_ShowMouseClick.BackColor = System.Drawing.Color.LightGray
        Me.pxx_ShowMouseClick.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.pxx_ShowMouseClick.Location = New System.Drawing.Point(904, 37)
        Me.pxx_ShowMouseClick.Name = "pxx_ShowMouseClick"
        Me.pxx_ShowMouseClick.Size = New System.Drawing.Size(137, 34)
        Me.pxx_ShowMouseClick.TabIndex = 132
        '
        'RichTextBox2
        '
        Me.RichTextBox2.Location = New System.Drawing.Point(1060, 86)
        Me.RichTextBox2.Name = "RichTextBox2"
        Me.RichTextBox2.Size = New System.Drawing.Size(442, 505)
        Me.RichTextBox2.TabIndex = 78
        Me.RichTextBox2.Text = ""
        '
        'btn_ReorderDatabase
        '
        Me.btn_ReorderDatabase.BackColor = System.Drawing.Color.Transparent
        Me.btn_ReorderDatabase.BackgroundImage = CType(resources.GetObject("btn_ReorderDatabase.BackgroundImage"), System.Drawing.Image)
        Me.btn_ReorderDatabase.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_ReorderDatabase.FlatAppearance.BorderSize = 0
        Me.btn_ReorderDatabase.Location = New System.Drawing.Point(1158, 35)
        Me.btn_ReorderDatabase.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_ReorderDatabase.Name = "btn_ReorderDatabase"
        Me.btn_ReorderDatabase.Size = New System.Drawing.Size(325, 33)
        Me.btn_ReorderDatabase.TabIndex = 77
        Me.btn_ReorderDatabase.Text = "Datenbank komprimieren und reparieren"
        Me.btn_ReorderDatabase.UseVisualStyleBackColor = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(246, 21)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(95, 18)
        Me.Label14.TabIndex = 76
        Me.Label14.Text = "Datenbank_ID"
        '
        'lbl_abelle
        '
        Me.lbl_abelle.AutoSize = True
        Me.lbl_abelle.BackColor = System.Drawing.Color.Transparent
        Me.lbl_abelle.Location = New System.Drawing.Point(6, 21)
        Me.lbl_abelle.Name = "lbl_abelle"
        Me.lbl_abelle.Size = New System.Drawing.Size(112, 18)
        Me.lbl_abelle.TabIndex = 75
        Me.lbl_abelle.Text = "Tabellenauswahl"
        '
        'btn_SaveDBSet
        '
        Me.btn_SaveDBSet.BackColor = System.Drawing.Color.Transparent
        Me.btn_SaveDBSet.BackgroundImage = CType(resources.GetObject("btn_SaveDBSet.BackgroundImage"), System.Drawing.Image)
        Me.btn_SaveDBSet.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_SaveDBSet.FlatAppearance.BorderSize = 0
        Me.btn_SaveDBSet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_SaveDBSet.Location = New System.Drawing.Point(548, 35)
        Me.btn_SaveDBSet.Name = "btn_SaveDBSet"
        Me.btn_SaveDBSet.Size = New System.Drawing.Size(165, 33)
        Me.btn_SaveDBSet.TabIndex = 74
        Me.btn_SaveDBSet.Text = "Datensatz speichern"
        Me.btn_SaveDBSet.UseVisualStyleBackColor = False
        '
        'btn_LoadDBSet
        '
        Me.btn_LoadDBSet.BackColor = System.Drawing.Color.Cyan
        Me.btn_LoadDBSet.BackgroundImage = CType(resources.GetObject("btn_LoadDBSet.BackgroundImage"), System.Drawing.Image)
        Me.btn_LoadDBSet.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_LoadDBSet.FlatAppearance.BorderSize = 0
        Me.btn_LoadDBSet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_LoadDBSet.Location = New System.Drawing.Point(359, 35)
        Me.btn_LoadDBSet.Name = "btn_LoadDBSet"
        Me.btn_LoadDBSet.Size = New System.Drawing.Size(165, 33)
        Me.btn_LoadDBSet.TabIndex = 73
        Me.btn_LoadDBSet.Text = "Datensatz laden"
        Me.btn_LoadDBSet.UseVisualStyleBackColor = False
        '
        't_DB_ID
        '
        Me.t_DB_ID.Location = New System.Drawing.Point(249, 42)
        Me.t_DB_ID.MaxLength = 5
        Me.t_DB_ID.Name = "t_DB_ID"
        Me.t_DB_ID.Size = New System.Drawing.Size(86, 26)
        Me.t_DB_ID.TabIndex = 72
        Me.t_DB_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cb_Tabelle
        '
        Me.cb_Tabelle.DropDownHeight = 600
        Me.cb_Tabelle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_Tabelle.FormattingEnabled = True
        Me.cb_Tabelle.IntegralHeight = False
        Me.cb_Tabelle.Location = New System.Drawing.Point(6, 42)
        Me.cb_Tabelle.MaxDropDownItems = 30
        Me.cb_Tabelle.Name = "cb_Tabelle"
        Me.cb_Tabelle.Size = New System.Drawing.Size(221, 26)
        Me.cb_Tabelle.TabIndex = 71
        Me.cb_Tabelle.Tag = "0"
        '
        'Tab_ManualSelect
        '
        Me.Tab_ManualSelect.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Tab_ManualSelect.Controls.Add(Me.cb_PredefSelects)
        Me.Tab_ManualSelect.Controls.Add(Me.ch_ShowIDs)
        Me.Tab_ManualSelect.Controls.Add(Me.Label44)
        Me.Tab_ManualSelect.Controls.Add(Me.lbl_RecsFound)
        Me.Tab_ManualSelect.Controls.Add(Me.Label22)
        Me.Tab_ManualSelect.Controls.Add(Me.dgv_ManualSQL)
        Me.Tab_ManualSelect.Controls.Add(Me.btn_ManualSQL)
        Me.Tab_ManualSelect.Controls.Add(Me.t_SQL_Check)
        Me.Tab_ManualSelect.Location = New System.Drawing.Point(4, 27)
        Me.Tab_ManualSelect.Name = "Tab_ManualSelect"
        Me.Tab_ManualSelect.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_ManualSelect.Size = New System.Drawing.Size(1525, 799)
        Me.Tab_ManualSelect.TabIndex = 1
        Me.Tab_ManualSelect.Text = "SQL-Select"
        '
        'cb_PredefSelects
        '
        Me.cb_PredefSelects.FormattingEnabled = True
        Me.cb_PredefSelects.Location = New System.Drawing.Point(317, 110)
        Me.cb_PredefSelects.Name = "cb_PredefSelects"
        Me.cb_PredefSelects.Size = New System.Drawing.Size(934, 26)
        Me.cb_PredefSelects.TabIndex = 88
        Me.cb_PredefSelects.Tag = "0"
        '
        'ch_ShowIDs
        '
        Me.ch_ShowIDs.AutoSize = True
        Me.ch_ShowIDs.Checked = True
        Me.ch_ShowIDs.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ch_ShowIDs.Location = New System.Drawing.Point(194, 111)
        Me.ch_ShowIDs.Name = "ch_ShowIDs"
        Me.ch_ShowIDs.Size = New System.Drawing.Size(109, 22)
        Me.ch_ShowIDs.TabIndex = 87
        Me.ch_ShowIDs.Text = "ID´s anzeigen"
        Me.ch_ShowIDs.UseVisualStyleBackColor = True
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Location = New System.Drawing.Point(1379, 150)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(140, 18)
        Me.Label44.TabIndex = 86
        Me.Label44.Text = "Datensätze gefunden"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_RecsFound
        '
        Me.lbl_RecsFound.BackColor = System.Drawing.Color.Transparent
        Me.lbl_RecsFound.Location = New System.Drawing.Point(1314, 150)
        Me.lbl_RecsFound.Name = "lbl_RecsFound"
        Me.lbl_RecsFound.Size = New System.Drawing.Size(60, 18)
        Me.lbl_RecsFound.TabIndex = 85
        Me.lbl_RecsFound.Text = "XXX"
        Me.lbl_RecsFound.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(6, 150)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(163, 18)
        Me.Label22.TabIndex = 84
        Me.Label22.Text = "Resultat der SQL-Abfrage"
        '
        'dgv_ManualSQL
        '
        Me.dgv_ManualSQL.AllowUserToAddRows = False
        Me.dgv_ManualSQL.AllowUserToDeleteRows = False
        Me.dgv_ManualSQL.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.OldLace
        Me.dgv_ManualSQL.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv_ManualSQL.BackgroundColor = System.Drawing.Color.Linen
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Gold
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_ManualSQL.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgv_ManualSQL.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_ManualSQL.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn14, Me.Column9, Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn16, Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18, Me.DataGridViewTextBoxColumn19, Me.DataGridViewTextBoxColumn20, Me.DataGridViewTextBoxColumn21, Me.DataGridViewTextBoxColumn22, Me.DataGridViewTextBoxColumn23, Me.XX, Me.C_XX11, Me.C_XX12, Me.C_XX13, Me.C_XX15, Me.C_XX16, Me.C_XX17, Me.C_XX18, Me.C_XX19, Me.C_XX20, Me.C_XX21, Me.C_XX22, Me.C_XX23, Me.C_XX24, Me.C_XX25, Me.C_XX26, Me.C_XX27, Me.C_XX28, Me.C_XX29, Me.C_XX30, Me.C_XX31, Me.C_XX32, Me.C_XX33, Me.C_XX34, Me.C_XX35, Me.C_XX36, Me.C_XX37, Me.C_XX38, Me.C_XX39})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Gold
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_ManualSQL.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgv_ManualSQL.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgv_ManualSQL.EnableHeadersVisualStyles = False
        Me.dgv_ManualSQL.Location = New System.Drawing.Point(6, 171)
        Me.dgv_ManualSQL.MultiSelect = False
        Me.dgv_ManualSQL.Name = "dgv_ManualSQL"
        Me.dgv_ManualSQL.RowHeadersWidth = 30
        Me.dgv_ManualSQL.Size = New System.Drawing.Size(1513, 622)
        Me.dgv_ManualSQL.TabIndex = 83
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn14.MinimumWidth = 2
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn14.Width = 50
        '
        'Column9
        '
        Me.Column9.HeaderText = "Column9"
        Me.Column9.Name = "Column9"
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.HeaderText = "XX"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn15.Width = 50
        '
        'DataGridViewTextBoxColumn16
        '
        DataGridViewCellStyle4.NullValue = Nothing
        Me.DataGridViewTextBoxColumn16.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn16.HeaderText = "XX"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn16.Width = 50
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.HeaderText = "XX"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        Me.DataGridViewTextBoxColumn17.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn17.Width = 50
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.HeaderText = "XX"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        Me.DataGridViewTextBoxColumn18.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn18.Width = 50
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.HeaderText = "XX"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        Me.DataGridViewTextBoxColumn19.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn19.Width = 50
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.HeaderText = "XX"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        Me.DataGridViewTextBoxColumn20.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn20.Width = 50
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.HeaderText = "XX"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn21.Width = 50
        '
        'DataGridViewTextBoxColumn22
        '
        DataGridViewCellStyle5.NullValue = Nothing
        Me.DataGridViewTextBoxColumn22.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn22.HeaderText = "XX"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn22.Width = 50
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.HeaderText = "XX"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        Me.DataGridViewTextBoxColumn23.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn23.Width = 50
        '
        'XX
        '
        Me.XX.HeaderText = "Column1"
        Me.XX.Name = "XX"
        Me.XX.Width = 50
        '
        'C_XX11
        '
        Me.C_XX11.HeaderText = "Column1"
        Me.C_XX11.Name = "C_XX11"
        Me.C_XX11.Width = 50
        '
        'C_XX12
        '
        Me.C_XX12.HeaderText = "Column1"
        Me.C_XX12.Name = "C_XX12"
        Me.C_XX12.Width = 50
        '
        'C_XX13
        '
        Me.C_XX13.HeaderText = "Column1"
        Me.C_XX13.Name = "C_XX13"
        Me.C_XX13.Width = 50
        '
        'C_XX15
        '
        Me.C_XX15.HeaderText = "Column1"
        Me.C_XX15.Name = "C_XX15"
        Me.C_XX15.Width = 50
        '
        'C_XX16
        '
        Me.C_XX16.HeaderText = "Column1"
        Me.C_XX16.Name = "C_XX16"
        Me.C_XX16.Width = 50
        '
        'C_XX17
        '
        Me.C_XX17.HeaderText = "Column1"
        Me.C_XX17.Name = "C_XX17"
        Me.C_XX17.Width = 50
        '
        'C_XX18
        '
        Me.C_XX18.HeaderText = "Column1"
        Me.C_XX18.Name = "C_XX18"
        Me.C_XX18.Width = 50
        '
        'C_XX19
        '
        Me.C_XX19.HeaderText = "Column1"
        Me.C_XX19.Name = "C_XX19"
        Me.C_XX19.Width = 50
        '
        'C_XX20
        '
        Me.C_XX20.HeaderText = "Column1"
        Me.C_XX20.Name = "C_XX20"
        Me.C_XX20.Width = 50
        '
        'C_XX21
        '
        Me.C_XX21.HeaderText = "Column1"
        Me.C_XX21.Name = "C_XX21"
        Me.C_XX21.Width = 50
        '
        'C_XX22
        '
        Me.C_XX22.HeaderText = "Column1"
        Me.C_XX22.Name = "C_XX22"
        Me.C_XX22.Width = 50
        '
        'C_XX23
        '
        Me.C_XX23.HeaderText = "Column1"
        Me.C_XX23.Name = "C_XX23"
        Me.C_XX23.Width = 50
        '
        'C_XX24
        '
        Me.C_XX24.HeaderText = "Column1"
        Me.C_XX24.Name = "C_XX24"
        '
        'C_XX25
        '
        Me.C_XX25.HeaderText = "Column1"
        Me.C_XX25.Name = "C_XX25"
        '
        'C_XX26
        '
        Me.C_XX26.HeaderText = "Column1"
        Me.C_XX26.Name = "C_XX26"
        '
        'C_XX27
        '
        Me.C_XX27.HeaderText = "Column1"
        Me.C_XX27.Name = "C_XX27"
        '
        'C_XX28
        '
        Me.C_XX28.HeaderText = "Column1"
        Me.C_XX28.Name = "C_XX28"
        '
        'C_XX29
        '
        Me.C_XX29.HeaderText = "Column1"
        Me.C_XX29.Name = "C_XX29"
        '
        'C_XX30
        '
        Me.C_XX30.HeaderText = "Column1"
        Me.C_XX30.Name = "C_XX30"
        '
        'C_XX31
        '
        Me.C_XX31.HeaderText = "Column1"
        Me.C_XX31.Name = "C_XX31"
        '
        'C_XX32
        '
        Me.C_XX32.HeaderText = "Column1"
        Me.C_XX32.Name = "C_XX32"
        '
        'C_XX33
        '
        Me.C_XX33.HeaderText = "Column1"
        Me.C_XX33.Name = "C_XX33"
        '
        'C_XX34
        '
        Me.C_XX34.HeaderText = "Column1"
        Me.C_XX34.Name = "C_XX34"
        '
        'C_XX35
        '
        Me.C_XX35.HeaderText = "Column1"
        Me.C_XX35.Name = "C_XX35"
        '
        'C_XX36
        '
        Me.C_XX36.HeaderText = "Column1"
        Me.C_XX36.Name = "C_XX36"
        '
        'C_XX37
        '
        Me.C_XX37.HeaderText = "Column1"
        Me.C_XX37.Name = "C_XX37"
        '
        'C_XX38
        '
        Me.C_XX38.HeaderText = "Column1"
        Me.C_XX38.Name = "C_XX38"
        '
        'C_XX39
        '
        Me.C_XX39.HeaderText = "Column1"
        Me.C_XX39.Name = "C_XX39"
        '
        'btn_ManualSQL
        '
        Me.btn_ManualSQL.BackColor = System.Drawing.Color.Cyan
        Me.btn_ManualSQL.BackgroundImage = CType(resources.GetObject("btn_ManualSQL.BackgroundImage"), System.Drawing.Image)
        Me.btn_ManualSQL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_ManualSQL.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_ManualSQL.Location = New System.Drawing.Point(6, 102)
        Me.btn_ManualSQL.Name = "btn_ManualSQL"
        Me.btn_ManualSQL.Size = New System.Drawing.Size(149, 30)
        Me.btn_ManualSQL.TabIndex = 82
        Me.btn_ManualSQL.Text = "Select ausführen"
        Me.btn_ManualSQL.UseVisualStyleBackColor = False
        '
        't_SQL_Check
        '
        Me.t_SQL_Check.BackColor = System.Drawing.Color.Cornsilk
        Me.t_SQL_Check.Location = New System.Drawing.Point(6, 6)
        Me.t_SQL_Check.Multiline = True
        Me.t_SQL_Check.Name = "t_SQL_Check"
        Me.t_SQL_Check.Size = New System.Drawing.Size(1513, 90)
        Me.t_SQL_Check.TabIndex = 81
        Me.t_SQL_Check.Text = "Select * from T"
        '
        'Tab_Helpsystem
        '
        Me.Tab_Helpsystem.Controls.Add(Me.pb_CheckHilfe)
        Me.Tab_Helpsystem.Controls.Add(Me.lbl_Seitentitel)
        Me.Tab_Helpsystem.Controls.Add(Me.gbox_Format)
        Me.Tab_Helpsystem.Controls.Add(Me.gbox_Help)
        Me.Tab_Helpsystem.Controls.Add(Me.btn_Save_Helppage)
        Me.Tab_Helpsystem.Controls.Add(Me.t_Help_Text)
        Me.Tab_Helpsystem.Controls.Add(Me.btn_CheckGraphics)
        Me.Tab_Helpsystem.Controls.Add(Me.btn_Edit_HelpPage)
        Me.Tab_Helpsystem.Controls.Add(Me.btn_New_HelpPage)
        Me.Tab_Helpsystem.Controls.Add(Me.t_Help_Title)
        Me.Tab_Helpsystem.Controls.Add(Me.t_Help_ID)
        Me.Tab_Helpsystem.Location = New System.Drawing.Point(4, 27)
        Me.Tab_Helpsystem.Name = "Tab_Helpsystem"
        Me.Tab_Helpsystem.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Helpsystem.Size = New System.Drawing.Size(1525, 799)
        Me.Tab_Helpsystem.TabIndex = 2
        Me.Tab_Helpsystem.Text = "Hilfesystem bearbeiten"
        Me.Tab_Helpsystem.UseVisualStyleBackColor = True
        '
        'pb_CheckHilfe
        '
        Me.pb_CheckHilfe.Location = New System.Drawing.Point(1312, 51)
        Me.pb_CheckHilfe.Name = "pb_CheckHilfe"
        Me.pb_CheckHilfe.Size = New System.Drawing.Size(199, 23)
        Me.pb_CheckHilfe.TabIndex = 77
        '
        'lbl_Seitentitel
        '
        Me.lbl_Seitentitel.AutoSize = True
        Me.lbl_Seitentitel.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Seitentitel.Location = New System.Drawing.Point(14, 16)
        Me.lbl_Seitentitel.Name = "lbl_Seitentitel"
        Me.lbl_Seitentitel.Size = New System.Drawing.Size(73, 18)
        Me.lbl_Seitentitel.TabIndex = 76
        Me.lbl_Seitentitel.Text = "Seitentitel"
        '
        'gbox_Format
        '
        Me.gbox_Format.Controls.Add(Me.btn_Underline)
        Me.gbox_Format.Controls.Add(Me.btn_Italic)
        Me.gbox_Format.Controls.Add(Me.btn_Bold)
        Me.gbox_Format.Controls.Add(Me.btn_14Point)
        Me.gbox_Format.Controls.Add(Me.btn_12Point)
        Me.gbox_Format.Controls.Add(Me.btn_NrList)
        Me.gbox_Format.Controls.Add(Me.btn_List)
        Me.gbox_Format.Controls.Add(Me.btn_Normal)
        Me.gbox_Format.Location = New System.Drawing.Point(1034, 448)
        Me.gbox_Format.Name = "gbox_Format"
        Me.gbox_Format.Size = New System.Drawing.Size(270, 289)
        Me.gbox_Format.TabIndex = 7
        Me.gbox_Format.TabStop = False
        Me.gbox_Format.Text = " Formatierung des markierten Textes "
        '
        'btn_Underline
        '
        Me.btn_Underline.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_Underline.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Underline.Location = New System.Drawing.Point(145, 91)
        Me.btn_Underline.Name = "btn_Underline"
        Me.btn_Underline.Size = New System.Drawing.Size(108, 32)
        Me.btn_Underline.TabIndex = 8
        Me.btn_Underline.TabStop = False
        Me.btn_Underline.Text = "Unterstrichen"
        Me.btn_Underline.UseVisualStyleBackColor = False
        '
        'btn_Italic
        '
        Me.btn_Italic.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_Italic.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Italic.Location = New System.Drawing.Point(17, 91)
        Me.btn_Italic.Name = "btn_Italic"
        Me.btn_Italic.Size = New System.Drawing.Size(108, 32)
        Me.btn_Italic.TabIndex = 8
        Me.btn_Italic.TabStop = False
        Me.btn_Italic.Text = "Kursiv"
        Me.btn_Italic.UseVisualStyleBackColor = False
        '
        'btn_Bold
        '
        Me.btn_Bold.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_Bold.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Bold.Location = New System.Drawing.Point(145, 37)
        Me.btn_Bold.Name = "btn_Bold"
        Me.btn_Bold.Size = New System.Drawing.Size(108, 32)
        Me.btn_Bold.TabIndex = 7
        Me.btn_Bold.TabStop = False
        Me.btn_Bold.Text = "Fett"
        Me.btn_Bold.UseVisualStyleBackColor = False
        '
        'btn_14Point
        '
        Me.btn_14Point.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_14Point.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_14Point.Location = New System.Drawing.Point(145, 147)
        Me.btn_14Point.Name = "btn_14Point"
        Me.btn_14Point.Size = New System.Drawing.Size(108, 32)
        Me.btn_14Point.TabIndex = 7
        Me.btn_14Point.TabStop = False
        Me.btn_14Point.Text = "14 Punkt"
        Me.btn_14Point.UseVisualStyleBackColor = False
        '
        'btn_12Point
        '
        Me.btn_12Point.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_12Point.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_12Point.Location = New System.Drawing.Point(17, 147)
        Me.btn_12Point.Name = "btn_12Point"
        Me.btn_12Point.Size = New System.Drawing.Size(108, 32)
        Me.btn_12Point.TabIndex = 7
        Me.btn_12Point.TabStop = False
        Me.btn_12Point.Text = "12 Punkt"
        Me.btn_12Point.UseVisualStyleBackColor = False
        '
        'btn_NrList
        '
        Me.btn_NrList.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_NrList.Location = New System.Drawing.Point(145, 203)
        Me.btn_NrList.Name = "btn_NrList"
        Me.btn_NrList.Size = New System.Drawing.Size(119, 32)
        Me.btn_NrList.TabIndex = 7
        Me.btn_NrList.TabStop = False
        Me.btn_NrList.Text = "Nummerierung"
        Me.btn_NrList.UseVisualStyleBackColor = False
        '
        'btn_List
        '
        Me.btn_List.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_List.Location = New System.Drawing.Point(17, 203)
        Me.btn_List.Name = "btn_List"
        Me.btn_List.Size = New System.Drawing.Size(108, 32)
        Me.btn_List.TabIndex = 7
        Me.btn_List.TabStop = False
        Me.btn_List.Text = "Aufzählung"
        Me.btn_List.UseVisualStyleBackColor = False
        '
        'btn_Normal
        '
        Me.btn_Normal.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_Normal.Location = New System.Drawing.Point(17, 37)
        Me.btn_Normal.Name = "btn_Normal"
        Me.btn_Normal.Size = New System.Drawing.Size(108, 32)
        Me.btn_Normal.TabIndex = 7
        Me.btn_Normal.TabStop = False
        Me.btn_Normal.Text = "Normal"
        Me.btn_Normal.UseVisualStyleBackColor = False
        '
        'gbox_Help
        '
        Me.gbox_Help.Controls.Add(Me.btn_Insert_Comment)
        Me.gbox_Help.Controls.Add(Me.btn_Insert_Graphic)
        Me.gbox_Help.Controls.Add(Me.btn_Insert_Link)
        Me.gbox_Help.Controls.Add(Me.btn_Insert_Button)
        Me.gbox_Help.Location = New System.Drawing.Point(1034, 202)
        Me.gbox_Help.Name = "gbox_Help"
        Me.gbox_Help.Size = New System.Drawing.Size(270, 240)
        Me.gbox_Help.TabIndex = 7
        Me.gbox_Help.TabStop = False
        Me.gbox_Help.Text = " Optionen "
        '
        'btn_Insert_Comment
        '
        Me.btn_Insert_Comment.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_Insert_Comment.ForeColor = System.Drawing.Color.Blue
        Me.btn_Insert_Comment.Location = New System.Drawing.Point(17, 182)
        Me.btn_Insert_Comment.Name = "btn_Insert_Comment"
        Me.btn_Insert_Comment.Size = New System.Drawing.Size(236, 32)
        Me.btn_Insert_Comment.TabIndex = 8
        Me.btn_Insert_Comment.TabStop = False
        Me.btn_Insert_Comment.Text = "Kommentar einfügen"
        Me.btn_Insert_Comment.UseVisualStyleBackColor = False
        '
        'btn_Insert_Graphic
        '
        Me.btn_Insert_Graphic.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_Insert_Graphic.Location = New System.Drawing.Point(17, 134)
        Me.btn_Insert_Graphic.Name = "btn_Insert_Graphic"
        Me.btn_Insert_Graphic.Size = New System.Drawing.Size(236, 32)
        Me.btn_Insert_Graphic.TabIndex = 8
        Me.btn_Insert_Graphic.TabStop = False
        Me.btn_Insert_Graphic.Text = "Grafik einfügen"
        Me.btn_Insert_Graphic.UseVisualStyleBackColor = False
        '
        'btn_Insert_Link
        '
        Me.btn_Insert_Link.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_Insert_Link.Location = New System.Drawing.Point(17, 34)
        Me.btn_Insert_Link.Name = "btn_Insert_Link"
        Me.btn_Insert_Link.Size = New System.Drawing.Size(236, 32)
        Me.btn_Insert_Link.TabIndex = 7
        Me.btn_Insert_Link.TabStop = False
        Me.btn_Insert_Link.Text = "Link einfügen"
        Me.btn_Insert_Link.UseVisualStyleBackColor = False
        '
        'btn_Insert_Button
        '
        Me.btn_Insert_Button.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_Insert_Button.Location = New System.Drawing.Point(17, 84)
        Me.btn_Insert_Button.Name = "btn_Insert_Button"
        Me.btn_Insert_Button.Size = New System.Drawing.Size(236, 32)
        Me.btn_Insert_Button.TabIndex = 7
        Me.btn_Insert_Button.TabStop = False
        Me.btn_Insert_Button.Text = "Button einfügen"
        Me.btn_Insert_Button.UseVisualStyleBackColor = False
        '
        'btn_Save_Helppage
        '
        Me.btn_Save_Helppage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Save_Helppage.BackColor = System.Drawing.Color.Lime
        Me.btn_Save_Helppage.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btn_Save_Helppage.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DeepSkyBlue
        Me.btn_Save_Helppage.ForeColor = System.Drawing.Color.Navy
        Me.btn_Save_Helppage.Location = New System.Drawing.Point(1076, 104)
        Me.btn_Save_Helppage.Name = "btn_Save_Helppage"
        Me.btn_Save_Helppage.Size = New System.Drawing.Size(180, 32)
        Me.btn_Save_Helppage.TabIndex = 5
        Me.btn_Save_Helppage.TabStop = False
        Me.btn_Save_Helppage.Text = "Seite speichern"
        Me.btn_Save_Helppage.UseVisualStyleBackColor = False
        '
        't_Help_Text
        '
        Me.t_Help_Text.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Help_Text.Location = New System.Drawing.Point(17, 69)
        Me.t_Help_Text.Multiline = True
        Me.t_Help_Text.Name = "t_Help_Text"
        Me.t_Help_Text.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.t_Help_Text.Size = New System.Drawing.Size(1000, 724)
        Me.t_Help_Text.TabIndex = 4
        '
        'btn_CheckGraphics
        '
        Me.btn_CheckGraphics.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_CheckGraphics.Location = New System.Drawing.Point(1312, 13)
        Me.btn_CheckGraphics.Name = "btn_CheckGraphics"
        Me.btn_CheckGraphics.Size = New System.Drawing.Size(199, 32)
        Me.btn_CheckGraphics.TabIndex = 3
        Me.btn_CheckGraphics.TabStop = False
        Me.btn_CheckGraphics.Text = "Grafiken auf Existenz prüfen"
        Me.btn_CheckGraphics.UseVisualStyleBackColor = False
        '
        'btn_Edit_HelpPage
        '
        Me.btn_Edit_HelpPage.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_Edit_HelpPage.Location = New System.Drawing.Point(1076, 13)
        Me.btn_Edit_HelpPage.Name = "btn_Edit_HelpPage"
        Me.btn_Edit_HelpPage.Size = New System.Drawing.Size(179, 32)
        Me.btn_Edit_HelpPage.TabIndex = 3
        Me.btn_Edit_HelpPage.TabStop = False
        Me.btn_Edit_HelpPage.Text = "Hilfeseite bearbeiten"
        Me.btn_Edit_HelpPage.UseVisualStyleBackColor = False
        '
        'btn_New_HelpPage
        '
        Me.btn_New_HelpPage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_New_HelpPage.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btn_New_HelpPage.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btn_New_HelpPage.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DeepSkyBlue
        Me.btn_New_HelpPage.ForeColor = System.Drawing.Color.Navy
        Me.btn_New_HelpPage.Location = New System.Drawing.Point(1075, 56)
        Me.btn_New_HelpPage.Name = "btn_New_HelpPage"
        Me.btn_New_HelpPage.Size = New System.Drawing.Size(180, 32)
        Me.btn_New_HelpPage.TabIndex = 2
        Me.btn_New_HelpPage.TabStop = False
        Me.btn_New_HelpPage.Text = "Neue Hilfeseite"
        Me.btn_New_HelpPage.UseVisualStyleBackColor = False
        '
        't_Help_Title
        '
        Me.t_Help_Title.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Help_Title.Location = New System.Drawing.Point(17, 37)
        Me.t_Help_Title.MaxLength = 150
        Me.t_Help_Title.Name = "t_Help_Title"
        Me.t_Help_Title.Size = New System.Drawing.Size(894, 26)
        Me.t_Help_Title.TabIndex = 1
        Me.t_Help_Title.Text = "012345678901234567890123456789012345678901234567890123456789012345678901234567890" & _
    "123456789012345678901234567890123456789012345678901234567890123456789"
        '
        't_Help_ID
        '
        Me.t_Help_ID.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Help_ID.ForeColor = System.Drawing.Color.DarkBlue
        Me.t_Help_ID.Location = New System.Drawing.Point(917, 37)
        Me.t_Help_ID.MaxLength = 5
        Me.t_Help_ID.Name = "t_Help_ID"
        Me.t_Help_ID.Size = New System.Drawing.Size(100, 26)
        Me.t_Help_ID.TabIndex = 0
        Me.t_Help_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Tab_Helppages
        '
        Me.Tab_Helppages.Controls.Add(Me.dgv_Hilfeseiten)
        Me.Tab_Helppages.Location = New System.Drawing.Point(4, 27)
        Me.Tab_Helppages.Name = "Tab_Helppages"
        Me.Tab_Helppages.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_Helppages.Size = New System.Drawing.Size(1525, 799)
        Me.Tab_Helppages.TabIndex = 3
        Me.Tab_Helppages.Text = "Liste der Hilfeseiten"
        Me.Tab_Helppages.UseVisualStyleBackColor = True
        '
        'dgv_Hilfeseiten
        '
        Me.dgv_Hilfeseiten.AllowUserToAddRows = False
        Me.dgv_Hilfeseiten.AllowUserToDeleteRows = False
        Me.dgv_Hilfeseiten.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.OldLace
        Me.dgv_Hilfeseiten.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.dgv_Hilfeseiten.BackgroundColor = System.Drawing.Color.Linen
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.Gold
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_Hilfeseiten.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgv_Hilfeseiten.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Hilfeseiten.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn63, Me.DataGridViewTextBoxColumn74, Me.HelpText, Me.parentID})
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.Gold
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_Hilfeseiten.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgv_Hilfeseiten.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgv_Hilfeseiten.EnableHeadersVisualStyles = False
        Me.dgv_Hilfeseiten.Location = New System.Drawing.Point(6, 6)
        Me.dgv_Hilfeseiten.MultiSelect = False
        Me.dgv_Hilfeseiten.Name = "dgv_Hilfeseiten"
        Me.dgv_Hilfeseiten.RowHeadersWidth = 30
        Me.dgv_Hilfeseiten.Size = New System.Drawing.Size(1513, 787)
        Me.dgv_Hilfeseiten.TabIndex = 84
        '
        'DataGridViewTextBoxColumn63
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn63.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn63.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn63.MinimumWidth = 2
        Me.DataGridViewTextBoxColumn63.Name = "DataGridViewTextBoxColumn63"
        Me.DataGridViewTextBoxColumn63.ReadOnly = True
        Me.DataGridViewTextBoxColumn63.Width = 50
        '
        'DataGridViewTextBoxColumn74
        '
        Me.DataGridViewTextBoxColumn74.HeaderText = "Seitentitel"
        Me.DataGridViewTextBoxColumn74.Name = "DataGridViewTextBoxColumn74"
        Me.DataGridViewTextBoxColumn74.ReadOnly = True
        Me.DataGridViewTextBoxColumn74.Width = 300
        '
        'HelpText
        '
        Me.HelpText.HeaderText = "Text der Hilfeseite"
        Me.HelpText.Name = "HelpText"
        Me.HelpText.ReadOnly = True
        Me.HelpText.Width = 1000
        '
        'parentID
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.parentID.DefaultCellStyle = DataGridViewCellStyle10
        Me.parentID.HeaderText = "Parent-ID"
        Me.parentID.Name = "parentID"
        Me.parentID.ReadOnly = True
        Me.parentID.Width = 80
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "OpenFileDialog1"
        Me.OpenFileDialog.Title = "programmgesteuert"
        '
        'Form_SystemSupport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1555, 852)
        Me.Controls.Add(Me.TAB_DBService)
        Me.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1571, 891)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(1571, 891)
        Me.Name = "Form_SystemSupport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Datenbank-Maintenance und Hilfesystem-Bearbeitung"
        Me.TAB_DBService.ResumeLayout(False)
        Me.Tab_DirectAccess.ResumeLayout(False)
        Me.frm_DBMaintenance.ResumeLayout(False)
        Me.frm_DBMaintenance.PerformLayout()
        Me.Tab_ManualSelect.ResumeLayout(False)
        Me.Tab_ManualSelect.PerformLayout()
        CType(Me.dgv_ManualSQL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_Helpsystem.ResumeLayout(False)
        Me.Tab_Helpsystem.PerformLayout()
        Me.gbox_Format.ResumeLayout(False)
        Me.gbox_Help.ResumeLayout(False)
        Me.Tab_Helppages.ResumeLayout(False)
        CType(Me.dgv_Hilfeseiten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TAB_DBService As System.Windows.Forms.TabControl
    Friend WithEvents Tab_DirectAccess As System.Windows.Forms.TabPage
    Friend WithEvents frm_DBMaintenance As System.Windows.Forms.GroupBox
    Friend WithEvents pxx_ShowMouseClick As Panel
    Friend WithEvents RichTextBox2 As RichTextBox
    Friend WithEvents btn_ReorderDatabase As Button
    Friend WithEvents Label14 As Label
    Friend WithEvents lbl_abelle As Label
    Friend WithEvents btn_SaveDBSet As Button
    Friend WithEvents btn_LoadDBSet As Button
    Friend WithEvents t_DB_ID As TextBox
    Friend WithEvents cb_Tabelle As ComboBox
    Friend WithEvents Tab_ManualSelect As TabPage
    Friend WithEvents cb_PredefSelects As ComboBox
    Friend WithEvents ch_ShowIDs As CheckBox
    Friend WithEvents Label44 As Label
    Friend WithEvents lbl_RecsFound As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents dgv_ManualSQL As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn14 As DataGridViewTextBoxColumn
    Friend WithEvents Column9 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn22 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn23 As DataGridViewTextBoxColumn
    Friend WithEvents XX As DataGridViewTextBoxColumn
    Friend WithEvents C_XX11 As DataGridViewTextBoxColumn
    Friend WithEvents C_XX12 As DataGridViewTextBoxColumn
    Friend WithEvents C_XX13 As DataGridViewTextBoxColumn
    Friend WithEvents C_XX15 As DataGridViewTextBoxColumn
    Friend WithEvents C_XX16 As DataGridViewTextBoxColumn
    Friend WithEvents C_XX17 As DataGridViewTextBoxColumn
    Friend WithEvents C_XX18 As DataGridViewTextBoxColumn
    Friend WithEvents C_XX19 As DataGridViewTextBoxColumn
    Friend WithEvents C_XX20 As DataGridViewTextBoxColumn
    Friend WithEvents C_XX21 As DataGridViewTextBoxColumn
    Friend WithEvents C_XX22 As DataGridViewTextBoxColumn
    Friend WithEvents C_XX23 As DataGridViewTextBoxColumn
    Friend WithEvents C_XX24 As DataGridViewTextBoxColumn
    Friend WithEvents C_XX25 As DataGridViewTextBoxColumn
    Friend WithEvents C_XX26 As DataGridViewTextBoxColumn
    Friend WithEvents C_XX27 As DataGridViewTextBoxColumn
    Friend WithEvents C_XX28 As DataGridViewTextBoxColumn
    Friend WithEvents C_XX29 As DataGridViewTextBoxColumn
    Friend WithEvents C_XX30 As DataGridViewTextBoxColumn
    Friend WithEvents C_XX31 As DataGridViewTextBoxColumn
    Friend WithEvents C_XX32 As DataGridViewTextBoxColumn
    Friend WithEvents C_XX33 As DataGridViewTextBoxColumn
    Friend WithEvents C_XX34 As DataGridViewTextBoxColumn
    Friend WithEvents C_XX35 As DataGridViewTextBoxColumn
    Friend WithEvents C_XX36 As DataGridViewTextBoxColumn
    Friend WithEvents C_XX37 As DataGridViewTextBoxColumn
    Friend WithEvents C_XX38 As DataGridViewTextBoxColumn
    Friend WithEvents C_XX39 As DataGridViewTextBoxColumn
    Friend WithEvents btn_ManualSQL As Button
    Friend WithEvents t_SQL_Check As TextBox
    Friend WithEvents Tab_Helpsystem As TabPage
    Friend WithEvents lbl_Seitentitel As Label
    Friend WithEvents gbox_Format As GroupBox
    Friend WithEvents btn_Underline As Button
    Friend WithEvents btn_Italic As Button
    Friend WithEvents btn_Bold As Button
    Friend WithEvents btn_14Point As Button
    Friend WithEvents btn_12Point As Button
    Friend WithEvents btn_NrList As Button
    Friend WithEvents btn_List As Button
    Friend WithEvents btn_Normal As Button
    Friend WithEvents gbox_Help As GroupBox
    Friend WithEvents btn_Insert_Comment As Button
    Friend WithEvents btn_Insert_Graphic As Button
    Friend WithEvents btn_Insert_Link As Button
    Friend WithEvents btn_Insert_Button As Button
    Friend WithEvents btn_Save_Helppage As Button
    Friend WithEvents t_Help_Text As TextBox
    Friend WithEvents btn_Edit_HelpPage As Button
    Friend WithEvents btn_New_HelpPage As Button
    Friend WithEvents t_Help_Title As TextBox
    Friend WithEvents t_Help_ID As TextBox
    Friend WithEvents Tab_Helppages As TabPage
    Friend WithEvents dgv_Hilfeseiten As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn63 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn74 As DataGridViewTextBoxColumn
    Friend WithEvents HelpText As DataGridViewTextBoxColumn
    Friend WithEvents parentID As DataGridViewTextBoxColumn
    Friend WithEvents OpenFileDialog As OpenFileDialog
    Friend WithEvents btn_CheckGraphics As Button
    Friend WithEvents pb_CheckHilfe As ProgressBar
End Class
