<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Export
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Export))
        Me.RulerHoirizontal = New NorvoZo.RulerBar()
        Me.txc_Export = New NorvoZo.TextControl()
        Me.RulerVertikal = New NorvoZo.RulerBar()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ch_SeparateDateien = New System.Windows.Forms.CheckBox()
        Me.t_Exportdatei = New System.Windows.Forms.TextBox()
        Me.ch_SeitenränderSpiegeln = New System.Windows.Forms.CheckBox()
        Me.frm_ExportOptionen = New System.Windows.Forms.GroupBox()
        Me.ch_Kapitelnummern = New System.Windows.Forms.CheckBox()
        Me.ch_PageNoTitelei = New System.Windows.Forms.CheckBox()
        Me.ch_Autor = New System.Windows.Forms.CheckBox()
        Me.ch_Newpage = New System.Windows.Forms.CheckBox()
        Me.ch_KapitelTitel = New System.Windows.Forms.CheckBox()
        Me.lbl_PageNumbers = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.frm_ExportFormat = New System.Windows.Forms.GroupBox()
        Me.rb_PDF = New System.Windows.Forms.RadioButton()
        Me.rb_ebook = New System.Windows.Forms.RadioButton()
        Me.rb_HTML = New System.Windows.Forms.RadioButton()
        Me.rb_RichText = New System.Windows.Forms.RadioButton()
        Me.rb_Word = New System.Windows.Forms.RadioButton()
        Me.rb_PlainText = New System.Windows.Forms.RadioButton()
        Me.lbl_Exporthinweise = New System.Windows.Forms.Label()
        Me.dgv_Kapitelliste = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColVersion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColFertig = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.fbd_ExportFolder = New System.Windows.Forms.FolderBrowserDialog()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.btn_FileDialog = New System.Windows.Forms.Button()
        Me.btn_Print = New System.Windows.Forms.Button()
        Me.btn_Vorschau = New System.Windows.Forms.Button()
        Me.pic_Align_Right = New System.Windows.Forms.PictureBox()
        Me.pic_Align_Center = New System.Windows.Forms.PictureBox()
        Me.pic_Align_Left = New System.Windows.Forms.PictureBox()
        Me.btn_Normseite = New System.Windows.Forms.Button()
        Me.btn_Exportieren = New System.Windows.Forms.Button()
        Me.t_Autor = New System.Windows.Forms.TextBox()
        Me.frm_ExportOptionen.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.frm_ExportFormat.SuspendLayout()
        CType(Me.dgv_Kapitelliste, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Align_Right, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Align_Center, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_Align_Left, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RulerHoirizontal
        '
        Me.RulerHoirizontal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RulerHoirizontal.Location = New System.Drawing.Point(400, 6)
        Me.RulerHoirizontal.Name = "RulerHoirizontal"
        Me.RulerHoirizontal.Size = New System.Drawing.Size(784, 25)
        Me.RulerHoirizontal.TabIndex = 267
        Me.RulerHoirizontal.Text = "RulerBar1"
        '
        'txc_Export
        '
        Me.txc_Export.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txc_Export.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txc_Export.BorderStyle = NorvoZo.BorderStyle.FixedSingle
        Me.txc_Export.CaretWidth = 1
        Me.txc_Export.DialogUnit = NorvoZo.DialogUnit.point
        Me.txc_Export.EditMode = CType((NorvoZo.EditMode.ViewOnly Or NorvoZo.EditMode.SelectionOnly), NorvoZo.EditMode)
        Me.txc_Export.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txc_Export.HideSelection = False
        Me.txc_Export.IsSpellCheckingEnabled = True
        Me.txc_Export.Location = New System.Drawing.Point(400, 31)
        Me.txc_Export.Name = "txc_Export"
        Me.txc_Export.Padding = New System.Windows.Forms.Padding(30)
        Me.txc_Export.PageMargins.Bottom = 10.0R
        Me.txc_Export.PageMargins.Left = 10.0R
        Me.txc_Export.PageMargins.Right = 10.0R
        Me.txc_Export.PageMargins.Top = 10.0R
        Me.txc_Export.PageSize.Height = 1170.0R
        Me.txc_Export.PageSize.Width = 827.01R
        Me.txc_Export.ParagraphFormat.TopDistance = 50
        Me.txc_Export.RulerBar = Me.RulerHoirizontal
        Me.txc_Export.ShowMiniToolbar = NorvoZo.MiniToolbarButton.Default
        Me.txc_Export.Size = New System.Drawing.Size(784, 1084)
        Me.txc_Export.TabIndex = 265
        Me.txc_Export.TextBackColor = System.Drawing.Color.Ivory
        Me.txc_Export.UserNames = Nothing
        Me.txc_Export.VerticalRulerBar = Me.RulerVertikal
        Me.txc_Export.ZoomFactor = 90
        '
        'RulerVertikal
        '
        Me.RulerVertikal.Alignment = NorvoZo.RulerBarAlignment.VerticalLeftOrTop
        Me.RulerVertikal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RulerVertikal.Location = New System.Drawing.Point(374, 32)
        Me.RulerVertikal.Name = "RulerVertikal"
        Me.RulerVertikal.Size = New System.Drawing.Size(25, 25)
        Me.RulerVertikal.TabIndex = 1025
        Me.RulerVertikal.Text = "RulerBar2"
        '
        'ch_SeparateDateien
        '
        Me.ch_SeparateDateien.AutoSize = True
        Me.ch_SeparateDateien.BackColor = System.Drawing.Color.Transparent
        Me.ch_SeparateDateien.Location = New System.Drawing.Point(198, 143)
        Me.ch_SeparateDateien.Name = "ch_SeparateDateien"
        Me.ch_SeparateDateien.Size = New System.Drawing.Size(279, 22)
        Me.ch_SeparateDateien.TabIndex = 1021
        Me.ch_SeparateDateien.Text = "Separate Kapitel-Dateien (nur bei .ePub)"
        Me.ToolTip1.SetToolTip(Me.ch_SeparateDateien, "Für jedes Kapitel wird eine eigene Datei erzeugt")
        Me.ch_SeparateDateien.UseVisualStyleBackColor = False
        Me.ch_SeparateDateien.Visible = False
        '
        't_Exportdatei
        '
        Me.t_Exportdatei.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.t_Exportdatei.Location = New System.Drawing.Point(10, 1024)
        Me.t_Exportdatei.MaxLength = 1024
        Me.t_Exportdatei.Name = "t_Exportdatei"
        Me.t_Exportdatei.Size = New System.Drawing.Size(312, 26)
        Me.t_Exportdatei.TabIndex = 1022
        Me.t_Exportdatei.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.t_Exportdatei, "Pfad zur Ausgabedatei")
        '
        'ch_SeitenränderSpiegeln
        '
        Me.ch_SeitenränderSpiegeln.AutoSize = True
        Me.ch_SeitenränderSpiegeln.BackColor = System.Drawing.Color.Transparent
        Me.ch_SeitenränderSpiegeln.Checked = True
        Me.ch_SeitenränderSpiegeln.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ch_SeitenränderSpiegeln.Location = New System.Drawing.Point(198, 118)
        Me.ch_SeitenränderSpiegeln.Name = "ch_SeitenränderSpiegeln"
        Me.ch_SeitenränderSpiegeln.Size = New System.Drawing.Size(164, 22)
        Me.ch_SeitenränderSpiegeln.TabIndex = 1021
        Me.ch_SeitenränderSpiegeln.Text = "Seitenränder spiegeln"
        Me.ToolTip1.SetToolTip(Me.ch_SeitenränderSpiegeln, "Für Bundsteg bei gedructen Büchern)")
        Me.ch_SeitenränderSpiegeln.UseVisualStyleBackColor = False
        Me.ch_SeitenränderSpiegeln.Visible = False
        '
        'frm_ExportOptionen
        '
        Me.frm_ExportOptionen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.frm_ExportOptionen.BackColor = System.Drawing.Color.Transparent
        Me.frm_ExportOptionen.Controls.Add(Me.t_Autor)
        Me.frm_ExportOptionen.Controls.Add(Me.ch_SeitenränderSpiegeln)
        Me.frm_ExportOptionen.Controls.Add(Me.ch_SeparateDateien)
        Me.frm_ExportOptionen.Controls.Add(Me.ch_Kapitelnummern)
        Me.frm_ExportOptionen.Controls.Add(Me.ch_PageNoTitelei)
        Me.frm_ExportOptionen.Controls.Add(Me.ch_Autor)
        Me.frm_ExportOptionen.Controls.Add(Me.ch_Newpage)
        Me.frm_ExportOptionen.Controls.Add(Me.ch_KapitelTitel)
        Me.frm_ExportOptionen.Controls.Add(Me.lbl_PageNumbers)
        Me.frm_ExportOptionen.Controls.Add(Me.Panel2)
        Me.frm_ExportOptionen.Location = New System.Drawing.Point(10, 612)
        Me.frm_ExportOptionen.Name = "frm_ExportOptionen"
        Me.frm_ExportOptionen.Size = New System.Drawing.Size(360, 161)
        Me.frm_ExportOptionen.TabIndex = 1017
        Me.frm_ExportOptionen.TabStop = False
        Me.frm_ExportOptionen.Text = " Manuskript-Optionen "
        '
        'ch_Kapitelnummern
        '
        Me.ch_Kapitelnummern.AutoSize = True
        Me.ch_Kapitelnummern.BackColor = System.Drawing.Color.Transparent
        Me.ch_Kapitelnummern.Checked = True
        Me.ch_Kapitelnummern.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ch_Kapitelnummern.Location = New System.Drawing.Point(10, 30)
        Me.ch_Kapitelnummern.Name = "ch_Kapitelnummern"
        Me.ch_Kapitelnummern.Size = New System.Drawing.Size(132, 22)
        Me.ch_Kapitelnummern.TabIndex = 1021
        Me.ch_Kapitelnummern.Text = "Kapitelnummern"
        Me.ch_Kapitelnummern.UseVisualStyleBackColor = False
        '
        'ch_PageNoTitelei
        '
        Me.ch_PageNoTitelei.BackColor = System.Drawing.Color.Transparent
        Me.ch_PageNoTitelei.Location = New System.Drawing.Point(198, 79)
        Me.ch_PageNoTitelei.Name = "ch_PageNoTitelei"
        Me.ch_PageNoTitelei.Size = New System.Drawing.Size(152, 44)
        Me.ch_PageNoTitelei.TabIndex = 1021
        Me.ch_PageNoTitelei.Text = "Vorschaltseiten mit Seitennummern"
        Me.ch_PageNoTitelei.UseVisualStyleBackColor = False
        Me.ch_PageNoTitelei.Visible = False
        '
        'ch_Autor
        '
        Me.ch_Autor.AutoSize = True
        Me.ch_Autor.BackColor = System.Drawing.Color.Transparent
        Me.ch_Autor.Checked = True
        Me.ch_Autor.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ch_Autor.Location = New System.Drawing.Point(10, 105)
        Me.ch_Autor.Name = "ch_Autor"
        Me.ch_Autor.Size = New System.Drawing.Size(183, 22)
        Me.ch_Autor.TabIndex = 1021
        Me.ch_Autor.Text = "Autor + Projekt im Footer"
        Me.ch_Autor.UseVisualStyleBackColor = False
        '
        'ch_Newpage
        '
        Me.ch_Newpage.AutoSize = True
        Me.ch_Newpage.BackColor = System.Drawing.Color.Transparent
        Me.ch_Newpage.Checked = True
        Me.ch_Newpage.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ch_Newpage.Location = New System.Drawing.Point(10, 80)
        Me.ch_Newpage.Name = "ch_Newpage"
        Me.ch_Newpage.Size = New System.Drawing.Size(164, 22)
        Me.ch_Newpage.TabIndex = 1021
        Me.ch_Newpage.Text = "Neue Seite für Kapitel"
        Me.ch_Newpage.UseVisualStyleBackColor = False
        '
        'ch_KapitelTitel
        '
        Me.ch_KapitelTitel.AutoSize = True
        Me.ch_KapitelTitel.BackColor = System.Drawing.Color.Transparent
        Me.ch_KapitelTitel.Checked = True
        Me.ch_KapitelTitel.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ch_KapitelTitel.Location = New System.Drawing.Point(10, 55)
        Me.ch_KapitelTitel.Name = "ch_KapitelTitel"
        Me.ch_KapitelTitel.Size = New System.Drawing.Size(96, 22)
        Me.ch_KapitelTitel.TabIndex = 1021
        Me.ch_KapitelTitel.Text = "Kapiteltitel"
        Me.ch_KapitelTitel.UseVisualStyleBackColor = False
        '
        'lbl_PageNumbers
        '
        Me.lbl_PageNumbers.AutoSize = True
        Me.lbl_PageNumbers.BackColor = System.Drawing.Color.Transparent
        Me.lbl_PageNumbers.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PageNumbers.Location = New System.Drawing.Point(189, 20)
        Me.lbl_PageNumbers.Margin = New System.Windows.Forms.Padding(12, 0, 12, 0)
        Me.lbl_PageNumbers.Name = "lbl_PageNumbers"
        Me.lbl_PageNumbers.Size = New System.Drawing.Size(161, 15)
        Me.lbl_PageNumbers.TabIndex = 1019
        Me.lbl_PageNumbers.Text = "Position der Seitennummern"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.pic_Align_Right)
        Me.Panel2.Controls.Add(Me.pic_Align_Center)
        Me.Panel2.Controls.Add(Me.pic_Align_Left)
        Me.Panel2.Location = New System.Drawing.Point(198, 38)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(150, 40)
        Me.Panel2.TabIndex = 1018
        '
        'frm_ExportFormat
        '
        Me.frm_ExportFormat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.frm_ExportFormat.BackColor = System.Drawing.Color.Transparent
        Me.frm_ExportFormat.Controls.Add(Me.rb_PDF)
        Me.frm_ExportFormat.Controls.Add(Me.rb_ebook)
        Me.frm_ExportFormat.Controls.Add(Me.rb_HTML)
        Me.frm_ExportFormat.Controls.Add(Me.rb_RichText)
        Me.frm_ExportFormat.Controls.Add(Me.rb_Word)
        Me.frm_ExportFormat.Controls.Add(Me.rb_PlainText)
        Me.frm_ExportFormat.Location = New System.Drawing.Point(10, 866)
        Me.frm_ExportFormat.Name = "frm_ExportFormat"
        Me.frm_ExportFormat.Size = New System.Drawing.Size(360, 126)
        Me.frm_ExportFormat.TabIndex = 1017
        Me.frm_ExportFormat.TabStop = False
        Me.frm_ExportFormat.Text = " Export-Format "
        '
        'rb_PDF
        '
        Me.rb_PDF.AutoSize = True
        Me.rb_PDF.BackColor = System.Drawing.Color.Transparent
        Me.rb_PDF.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb_PDF.Location = New System.Drawing.Point(193, 25)
        Me.rb_PDF.Name = "rb_PDF"
        Me.rb_PDF.Size = New System.Drawing.Size(88, 22)
        Me.rb_PDF.TabIndex = 1020
        Me.rb_PDF.Text = "PDF (.pdf)"
        Me.rb_PDF.UseVisualStyleBackColor = False
        '
        'rb_ebook
        '
        Me.rb_ebook.AutoSize = True
        Me.rb_ebook.BackColor = System.Drawing.Color.Transparent
        Me.rb_ebook.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb_ebook.Location = New System.Drawing.Point(193, 95)
        Me.rb_ebook.Name = "rb_ebook"
        Me.rb_ebook.Size = New System.Drawing.Size(118, 22)
        Me.rb_ebook.TabIndex = 1020
        Me.rb_ebook.Text = "E-Book (.epub)"
        Me.rb_ebook.UseVisualStyleBackColor = False
        Me.rb_ebook.Visible = False
        '
        'rb_HTML
        '
        Me.rb_HTML.AutoSize = True
        Me.rb_HTML.BackColor = System.Drawing.Color.Transparent
        Me.rb_HTML.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb_HTML.Location = New System.Drawing.Point(10, 100)
        Me.rb_HTML.Name = "rb_HTML"
        Me.rb_HTML.Size = New System.Drawing.Size(94, 22)
        Me.rb_HTML.TabIndex = 1020
        Me.rb_HTML.Text = "HTML (.txt)"
        Me.rb_HTML.UseVisualStyleBackColor = False
        '
        'rb_RichText
        '
        Me.rb_RichText.AutoSize = True
        Me.rb_RichText.BackColor = System.Drawing.Color.Transparent
        Me.rb_RichText.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb_RichText.Location = New System.Drawing.Point(10, 75)
        Me.rb_RichText.Name = "rb_RichText"
        Me.rb_RichText.Size = New System.Drawing.Size(109, 22)
        Me.rb_RichText.TabIndex = 1020
        Me.rb_RichText.Text = "RichText (.rtf)"
        Me.rb_RichText.UseVisualStyleBackColor = False
        '
        'rb_Word
        '
        Me.rb_Word.AutoSize = True
        Me.rb_Word.BackColor = System.Drawing.Color.Transparent
        Me.rb_Word.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb_Word.Location = New System.Drawing.Point(10, 50)
        Me.rb_Word.Name = "rb_Word"
        Me.rb_Word.Size = New System.Drawing.Size(129, 22)
        Me.rb_Word.TabIndex = 1020
        Me.rb_Word.Text = "MS-Word (.docx)"
        Me.rb_Word.UseVisualStyleBackColor = False
        '
        'rb_PlainText
        '
        Me.rb_PlainText.AutoSize = True
        Me.rb_PlainText.BackColor = System.Drawing.Color.Transparent
        Me.rb_PlainText.Checked = True
        Me.rb_PlainText.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb_PlainText.Location = New System.Drawing.Point(10, 25)
        Me.rb_PlainText.Name = "rb_PlainText"
        Me.rb_PlainText.Size = New System.Drawing.Size(120, 22)
        Me.rb_PlainText.TabIndex = 1020
        Me.rb_PlainText.TabStop = True
        Me.rb_PlainText.Text = "Plain Text (.txt)"
        Me.rb_PlainText.UseVisualStyleBackColor = False
        '
        'lbl_Exporthinweise
        '
        Me.lbl_Exporthinweise.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_Exporthinweise.AutoSize = True
        Me.lbl_Exporthinweise.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Exporthinweise.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Exporthinweise.ForeColor = System.Drawing.Color.MediumBlue
        Me.lbl_Exporthinweise.Location = New System.Drawing.Point(12, 1103)
        Me.lbl_Exporthinweise.Name = "lbl_Exporthinweise"
        Me.lbl_Exporthinweise.Size = New System.Drawing.Size(30, 14)
        Me.lbl_Exporthinweise.TabIndex = 1018
        Me.lbl_Exporthinweise.Text = "Hilfe"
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
        Me.dgv_Kapitelliste.ColumnHeadersHeight = 25
        Me.dgv_Kapitelliste.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgv_Kapitelliste.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2, Me.Column1, Me.Column2, Me.ColVersion, Me.ColFertig, Me.Column3, Me.Column4})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_Kapitelliste.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgv_Kapitelliste.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgv_Kapitelliste.EnableHeadersVisualStyles = False
        Me.dgv_Kapitelliste.Location = New System.Drawing.Point(10, 31)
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
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.PaleGreen
        Me.dgv_Kapitelliste.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgv_Kapitelliste.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgv_Kapitelliste.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv_Kapitelliste.Size = New System.Drawing.Size(360, 575)
        Me.dgv_Kapitelliste.TabIndex = 1019
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "T02_ID"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Visible = False
        Me.DataGridViewTextBoxColumn2.Width = 30
        '
        'Column1
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle6
        Me.Column1.HeaderText = "Nr."
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Width = 30
        '
        'Column2
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle7
        Me.Column2.HeaderText = "Titel"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 220
        '
        'ColVersion
        '
        Me.ColVersion.HeaderText = "Version"
        Me.ColVersion.Name = "ColVersion"
        Me.ColVersion.ReadOnly = True
        Me.ColVersion.Width = 85
        '
        'ColFertig
        '
        Me.ColFertig.HeaderText = "Export"
        Me.ColFertig.Name = "ColFertig"
        Me.ColFertig.ReadOnly = True
        Me.ColFertig.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ColFertig.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.ColFertig.Visible = False
        Me.ColFertig.Width = 55
        '
        'Column3
        '
        Me.Column3.HeaderText = "Filter"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Visible = False
        '
        'Column4
        '
        Me.Column4.HeaderText = "PRJ_Ref"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 10)
        Me.Label1.Margin = New System.Windows.Forms.Padding(12, 0, 12, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(227, 18)
        Me.Label1.TabIndex = 1020
        Me.Label1.Text = "Ausgewählte Kapitel für den Export"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 1006)
        Me.Label2.Margin = New System.Windows.Forms.Padding(12, 0, 12, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(133, 15)
        Me.Label2.TabIndex = 1019
        Me.Label2.Text = "Ausgabedatei und Pfad"
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_Cancel.BackColor = System.Drawing.Color.Transparent
        Me.btn_Cancel.BackgroundImage = CType(resources.GetObject("btn_Cancel.BackgroundImage"), System.Drawing.Image)
        Me.btn_Cancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Cancel.FlatAppearance.BorderSize = 0
        Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Cancel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Location = New System.Drawing.Point(10, 1063)
        Me.btn_Cancel.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(142, 32)
        Me.btn_Cancel.TabIndex = 1024
        Me.btn_Cancel.Text = "Abbrechen"
        Me.btn_Cancel.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btn_Cancel.UseVisualStyleBackColor = False
        '
        'btn_FileDialog
        '
        Me.btn_FileDialog.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_FileDialog.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btn_FileDialog.BackgroundImage = CType(resources.GetObject("btn_FileDialog.BackgroundImage"), System.Drawing.Image)
        Me.btn_FileDialog.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_FileDialog.Location = New System.Drawing.Point(333, 1024)
        Me.btn_FileDialog.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_FileDialog.Name = "btn_FileDialog"
        Me.btn_FileDialog.Size = New System.Drawing.Size(37, 26)
        Me.btn_FileDialog.TabIndex = 1023
        Me.btn_FileDialog.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.btn_FileDialog, "Verzeichnis auswählen")
        Me.btn_FileDialog.UseVisualStyleBackColor = False
        '
        'btn_Print
        '
        Me.btn_Print.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_Print.BackColor = System.Drawing.Color.Transparent
        Me.btn_Print.BackgroundImage = CType(resources.GetObject("btn_Print.BackgroundImage"), System.Drawing.Image)
        Me.btn_Print.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Print.Enabled = False
        Me.btn_Print.FlatAppearance.BorderSize = 0
        Me.btn_Print.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Print.Location = New System.Drawing.Point(170, 828)
        Me.btn_Print.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_Print.Name = "btn_Print"
        Me.btn_Print.Size = New System.Drawing.Size(198, 33)
        Me.btn_Print.TabIndex = 1021
        Me.btn_Print.Text = "Manuskript ausdrucken"
        Me.btn_Print.UseVisualStyleBackColor = False
        '
        'btn_Vorschau
        '
        Me.btn_Vorschau.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_Vorschau.BackColor = System.Drawing.Color.Transparent
        Me.btn_Vorschau.BackgroundImage = CType(resources.GetObject("btn_Vorschau.BackgroundImage"), System.Drawing.Image)
        Me.btn_Vorschau.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Vorschau.FlatAppearance.BorderSize = 0
        Me.btn_Vorschau.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Vorschau.Location = New System.Drawing.Point(10, 780)
        Me.btn_Vorschau.Name = "btn_Vorschau"
        Me.btn_Vorschau.Size = New System.Drawing.Size(142, 32)
        Me.btn_Vorschau.TabIndex = 1021
        Me.btn_Vorschau.Text = "     Vorschau laden"
        Me.btn_Vorschau.UseVisualStyleBackColor = False
        '
        'pic_Align_Right
        '
        Me.pic_Align_Right.BackColor = System.Drawing.Color.Transparent
        Me.pic_Align_Right.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_Align_Right.ErrorImage = Nothing
        Me.pic_Align_Right.Image = Global.Seite_1.My.Resources.Resources.Seitenzahl_rechts
        Me.pic_Align_Right.InitialImage = Nothing
        Me.pic_Align_Right.Location = New System.Drawing.Point(41, 3)
        Me.pic_Align_Right.Name = "pic_Align_Right"
        Me.pic_Align_Right.Size = New System.Drawing.Size(32, 32)
        Me.pic_Align_Right.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_Align_Right.TabIndex = 0
        Me.pic_Align_Right.TabStop = False
        '
        'pic_Align_Center
        '
        Me.pic_Align_Center.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pic_Align_Center.ErrorImage = Nothing
        Me.pic_Align_Center.Image = Global.Seite_1.My.Resources.Resources.Seitenzahl_mitte
        Me.pic_Align_Center.InitialImage = Nothing
        Me.pic_Align_Center.Location = New System.Drawing.Point(3, 4)
        Me.pic_Align_Center.Name = "pic_Align_Center"
        Me.pic_Align_Center.Size = New System.Drawing.Size(32, 32)
        Me.pic_Align_Center.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_Align_Center.TabIndex = 0
        Me.pic_Align_Center.TabStop = False
        '
        'pic_Align_Left
        '
        Me.pic_Align_Left.BackColor = System.Drawing.Color.Transparent
        Me.pic_Align_Left.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_Align_Left.ErrorImage = Nothing
        Me.pic_Align_Left.Image = Global.Seite_1.My.Resources.Resources.Seitenzahl_links
        Me.pic_Align_Left.InitialImage = Nothing
        Me.pic_Align_Left.Location = New System.Drawing.Point(115, 3)
        Me.pic_Align_Left.Name = "pic_Align_Left"
        Me.pic_Align_Left.Size = New System.Drawing.Size(32, 32)
        Me.pic_Align_Left.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_Align_Left.TabIndex = 0
        Me.pic_Align_Left.TabStop = False
        Me.pic_Align_Left.Visible = False
        '
        'btn_Normseite
        '
        Me.btn_Normseite.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_Normseite.BackColor = System.Drawing.Color.Transparent
        Me.btn_Normseite.BackgroundImage = CType(resources.GetObject("btn_Normseite.BackgroundImage"), System.Drawing.Image)
        Me.btn_Normseite.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Normseite.Enabled = False
        Me.btn_Normseite.FlatAppearance.BorderSize = 0
        Me.btn_Normseite.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Normseite.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Normseite.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.btn_Normseite.Location = New System.Drawing.Point(170, 780)
        Me.btn_Normseite.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_Normseite.Name = "btn_Normseite"
        Me.btn_Normseite.Size = New System.Drawing.Size(200, 33)
        Me.btn_Normseite.TabIndex = 266
        Me.btn_Normseite.Text = "    Auf Normseite formatieren"
        Me.btn_Normseite.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Normseite.UseVisualStyleBackColor = False
        '
        'btn_Exportieren
        '
        Me.btn_Exportieren.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_Exportieren.BackColor = System.Drawing.Color.Transparent
        Me.btn_Exportieren.BackgroundImage = CType(resources.GetObject("btn_Exportieren.BackgroundImage"), System.Drawing.Image)
        Me.btn_Exportieren.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Exportieren.Enabled = False
        Me.btn_Exportieren.FlatAppearance.BorderSize = 0
        Me.btn_Exportieren.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Exportieren.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Exportieren.Location = New System.Drawing.Point(170, 1063)
        Me.btn_Exportieren.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_Exportieren.Name = "btn_Exportieren"
        Me.btn_Exportieren.Size = New System.Drawing.Size(200, 33)
        Me.btn_Exportieren.TabIndex = 266
        Me.btn_Exportieren.Text = "Manuskript exportieren"
        Me.btn_Exportieren.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btn_Exportieren.UseVisualStyleBackColor = False
        '
        't_Autor
        '
        Me.t_Autor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.t_Autor.Location = New System.Drawing.Point(10, 129)
        Me.t_Autor.MaxLength = 1024
        Me.t_Autor.Name = "t_Autor"
        Me.t_Autor.Size = New System.Drawing.Size(182, 26)
        Me.t_Autor.TabIndex = 1023
        Me.t_Autor.Tag = "0"
        Me.ToolTip1.SetToolTip(Me.t_Autor, "Autor oder Pseudonym für Footer")
        '
        'Form_Export
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1198, 1124)
        Me.Controls.Add(Me.RulerVertikal)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_FileDialog)
        Me.Controls.Add(Me.t_Exportdatei)
        Me.Controls.Add(Me.btn_Print)
        Me.Controls.Add(Me.btn_Vorschau)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dgv_Kapitelliste)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbl_Exporthinweise)
        Me.Controls.Add(Me.frm_ExportFormat)
        Me.Controls.Add(Me.frm_ExportOptionen)
        Me.Controls.Add(Me.RulerHoirizontal)
        Me.Controls.Add(Me.txc_Export)
        Me.Controls.Add(Me.btn_Normseite)
        Me.Controls.Add(Me.btn_Exportieren)
        Me.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximumSize = New System.Drawing.Size(1270, 1570)
        Me.MinimumSize = New System.Drawing.Size(1070, 670)
        Me.Name = "Form_Export"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Exportmanager"
        Me.frm_ExportOptionen.ResumeLayout(False)
        Me.frm_ExportOptionen.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.frm_ExportFormat.ResumeLayout(False)
        Me.frm_ExportFormat.PerformLayout()
        CType(Me.dgv_Kapitelliste, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Align_Right, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Align_Center, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_Align_Left, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RulerHoirizontal As NorvoZo.RulerBar
    Friend WithEvents txc_Export As NorvoZo.TextControl
    Friend WithEvents btn_Exportieren As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents frm_ExportOptionen As GroupBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents pic_Align_Right As PictureBox
    Friend WithEvents pic_Align_Center As PictureBox
    Friend WithEvents pic_Align_Left As PictureBox
    Friend WithEvents lbl_PageNumbers As Label
    Friend WithEvents btn_Normseite As Button
    Friend WithEvents frm_ExportFormat As GroupBox
    Friend WithEvents rb_PDF As RadioButton
    Friend WithEvents rb_ebook As RadioButton
    Friend WithEvents rb_HTML As RadioButton
    Friend WithEvents rb_RichText As RadioButton
    Friend WithEvents rb_Word As RadioButton
    Friend WithEvents rb_PlainText As RadioButton
    Friend WithEvents ch_SeparateDateien As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_Exporthinweise As System.Windows.Forms.Label
    Friend WithEvents dgv_Kapitelliste As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn_Vorschau As System.Windows.Forms.Button
    Friend WithEvents ch_Kapitelnummern As System.Windows.Forms.CheckBox
    Friend WithEvents ch_KapitelTitel As System.Windows.Forms.CheckBox
    Friend WithEvents ch_Newpage As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents t_Exportdatei As System.Windows.Forms.TextBox
    Friend WithEvents btn_FileDialog As System.Windows.Forms.Button
    Friend WithEvents fbd_ExportFolder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents ch_SeitenränderSpiegeln As System.Windows.Forms.CheckBox
    Friend WithEvents RulerVertikal As NorvoZo.RulerBar
    Friend WithEvents ch_PageNoTitelei As System.Windows.Forms.CheckBox
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColVersion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColFertig As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btn_Print As System.Windows.Forms.Button
    Friend WithEvents ch_Autor As System.Windows.Forms.CheckBox
    Friend WithEvents t_Autor As TextBox
End Class
