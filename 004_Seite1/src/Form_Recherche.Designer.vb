<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Recherche
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Recherche))
        Me.t_Custom4Titel = New System.Windows.Forms.TextBox()
        Me.t_Custom3Titel = New System.Windows.Forms.TextBox()
        Me.t_Custom2Titel = New System.Windows.Forms.TextBox()
        Me.t_Custom1Titel = New System.Windows.Forms.TextBox()
        Me.t_ArrIdx = New System.Windows.Forms.TextBox()
        Me.pan_Buttons = New System.Windows.Forms.Panel()
        Me.t_RE_ID = New System.Windows.Forms.TextBox()
        Me.t_Custom3 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.t_Bezeichnung = New System.Windows.Forms.TextBox()
        Me.t_Custom2 = New System.Windows.Forms.TextBox()
        Me.t_Custom1 = New System.Windows.Forms.TextBox()
        Me.t_Custom4 = New System.Windows.Forms.TextBox()
        Me.txc_Recherchetext = New NorvoZo.TextControl()
        Me.RulerBar1 = New NorvoZo.RulerBar()
        Me.lbl_Hilfe = New System.Windows.Forms.Label()
        Me.lbo_PDF_Filenames = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ofd_New_PDF = New System.Windows.Forms.OpenFileDialog()
        Me.btn_Delete_PDF = New System.Windows.Forms.Button()
        Me.btn_New_PDF = New System.Windows.Forms.Button()
        Me.btn_Delete_Recherche = New System.Windows.Forms.Button()
        Me.btn_Album_Recherche = New System.Windows.Forms.Button()
        Me.btn_Left = New System.Windows.Forms.Button()
        Me.btn_Right = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.btn_Save_Recherche = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        't_Custom4Titel
        '
        Me.t_Custom4Titel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Custom4Titel.Location = New System.Drawing.Point(17, 175)
        Me.t_Custom4Titel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.t_Custom4Titel.MaxLength = 30
        Me.t_Custom4Titel.Name = "t_Custom4Titel"
        Me.t_Custom4Titel.Size = New System.Drawing.Size(197, 26)
        Me.t_Custom4Titel.TabIndex = 8
        Me.t_Custom4Titel.Tag = "0"
        Me.t_Custom4Titel.Text = "frei belegbar  "
        Me.t_Custom4Titel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.t_Custom4Titel.WordWrap = False
        '
        't_Custom3Titel
        '
        Me.t_Custom3Titel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Custom3Titel.Location = New System.Drawing.Point(17, 145)
        Me.t_Custom3Titel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.t_Custom3Titel.MaxLength = 30
        Me.t_Custom3Titel.Name = "t_Custom3Titel"
        Me.t_Custom3Titel.Size = New System.Drawing.Size(197, 26)
        Me.t_Custom3Titel.TabIndex = 6
        Me.t_Custom3Titel.Tag = "0"
        Me.t_Custom3Titel.Text = "frei belegbar  "
        Me.t_Custom3Titel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.t_Custom3Titel.WordWrap = False
        '
        't_Custom2Titel
        '
        Me.t_Custom2Titel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Custom2Titel.Location = New System.Drawing.Point(17, 115)
        Me.t_Custom2Titel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.t_Custom2Titel.MaxLength = 30
        Me.t_Custom2Titel.Name = "t_Custom2Titel"
        Me.t_Custom2Titel.Size = New System.Drawing.Size(197, 26)
        Me.t_Custom2Titel.TabIndex = 4
        Me.t_Custom2Titel.Tag = "0"
        Me.t_Custom2Titel.Text = "frei belegbar  "
        Me.t_Custom2Titel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.t_Custom2Titel.WordWrap = False
        '
        't_Custom1Titel
        '
        Me.t_Custom1Titel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Custom1Titel.Location = New System.Drawing.Point(17, 85)
        Me.t_Custom1Titel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.t_Custom1Titel.MaxLength = 30
        Me.t_Custom1Titel.Name = "t_Custom1Titel"
        Me.t_Custom1Titel.Size = New System.Drawing.Size(197, 26)
        Me.t_Custom1Titel.TabIndex = 2
        Me.t_Custom1Titel.Tag = "0"
        Me.t_Custom1Titel.Text = "frei belegbar  "
        Me.t_Custom1Titel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.t_Custom1Titel.WordWrap = False
        '
        't_ArrIdx
        '
        Me.t_ArrIdx.BackColor = System.Drawing.Color.PowderBlue
        Me.t_ArrIdx.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ArrIdx.Location = New System.Drawing.Point(73, 52)
        Me.t_ArrIdx.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.t_ArrIdx.MaxLength = 6
        Me.t_ArrIdx.Name = "t_ArrIdx"
        Me.t_ArrIdx.Size = New System.Drawing.Size(50, 27)
        Me.t_ArrIdx.TabIndex = 263
        Me.t_ArrIdx.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pan_Buttons
        '
        Me.pan_Buttons.BackColor = System.Drawing.Color.Gainsboro
        Me.pan_Buttons.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_Buttons.ForeColor = System.Drawing.Color.Gray
        Me.pan_Buttons.Location = New System.Drawing.Point(42, 8)
        Me.pan_Buttons.Name = "pan_Buttons"
        Me.pan_Buttons.Size = New System.Drawing.Size(500, 34)
        Me.pan_Buttons.TabIndex = 262
        '
        't_RE_ID
        '
        Me.t_RE_ID.BackColor = System.Drawing.Color.PowderBlue
        Me.t_RE_ID.Enabled = False
        Me.t_RE_ID.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_RE_ID.Location = New System.Drawing.Point(17, 52)
        Me.t_RE_ID.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.t_RE_ID.MaxLength = 6
        Me.t_RE_ID.Name = "t_RE_ID"
        Me.t_RE_ID.Size = New System.Drawing.Size(50, 27)
        Me.t_RE_ID.TabIndex = 258
        Me.t_RE_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't_Custom3
        '
        Me.t_Custom3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Custom3.Location = New System.Drawing.Point(225, 145)
        Me.t_Custom3.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.t_Custom3.MaxLength = 100
        Me.t_Custom3.Name = "t_Custom3"
        Me.t_Custom3.Size = New System.Drawing.Size(351, 26)
        Me.t_Custom3.TabIndex = 7
        Me.t_Custom3.Tag = "0"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(70, 45)
        Me.Label1.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(145, 30)
        Me.Label1.TabIndex = 251
        Me.Label1.Text = " Bezeichnung"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        't_Bezeichnung
        '
        Me.t_Bezeichnung.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Bezeichnung.Location = New System.Drawing.Point(225, 48)
        Me.t_Bezeichnung.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.t_Bezeichnung.Name = "t_Bezeichnung"
        Me.t_Bezeichnung.Size = New System.Drawing.Size(351, 26)
        Me.t_Bezeichnung.TabIndex = 1
        Me.t_Bezeichnung.Tag = "1"
        '
        't_Custom2
        '
        Me.t_Custom2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Custom2.Location = New System.Drawing.Point(225, 115)
        Me.t_Custom2.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.t_Custom2.MaxLength = 100
        Me.t_Custom2.Name = "t_Custom2"
        Me.t_Custom2.Size = New System.Drawing.Size(351, 26)
        Me.t_Custom2.TabIndex = 5
        Me.t_Custom2.Tag = "0"
        '
        't_Custom1
        '
        Me.t_Custom1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Custom1.Location = New System.Drawing.Point(225, 85)
        Me.t_Custom1.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.t_Custom1.MaxLength = 100
        Me.t_Custom1.Name = "t_Custom1"
        Me.t_Custom1.Size = New System.Drawing.Size(351, 26)
        Me.t_Custom1.TabIndex = 3
        Me.t_Custom1.Tag = "0"
        '
        't_Custom4
        '
        Me.t_Custom4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Custom4.Location = New System.Drawing.Point(225, 175)
        Me.t_Custom4.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.t_Custom4.MaxLength = 100
        Me.t_Custom4.Name = "t_Custom4"
        Me.t_Custom4.Size = New System.Drawing.Size(351, 26)
        Me.t_Custom4.TabIndex = 9
        Me.t_Custom4.Tag = "0"
        '
        'txc_Recherchetext
        '
        Me.txc_Recherchetext.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txc_Recherchetext.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txc_Recherchetext.CaretWidth = 1
        Me.txc_Recherchetext.DialogUnit = CType(1, NorvoZo.DialogUnit)
        Me.txc_Recherchetext.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txc_Recherchetext.HideSelection = False
        Me.txc_Recherchetext.IsSpellCheckingEnabled = True
        Me.txc_Recherchetext.Location = New System.Drawing.Point(17, 230)
        Me.txc_Recherchetext.Name = "txc_Recherchetext"
        Me.txc_Recherchetext.Padding = New System.Windows.Forms.Padding(30, 30, 30, 30)
        Me.txc_Recherchetext.PageMargins.Bottom = 10.0R
        Me.txc_Recherchetext.PageMargins.Left = 10.0R
        Me.txc_Recherchetext.PageMargins.Right = 10.0R
        Me.txc_Recherchetext.PageMargins.Top = 10.0R
        Me.txc_Recherchetext.PageSize.Height = 1200.0R
        Me.txc_Recherchetext.PageSize.Width = 750.0R
        Me.txc_Recherchetext.ParagraphFormat.TopDistance = 50
        Me.txc_Recherchetext.RulerBar = Me.RulerBar1
        Me.txc_Recherchetext.ShowMiniToolbar = CType(16, NorvoZo.MiniToolbarButton)
        Me.txc_Recherchetext.Size = New System.Drawing.Size(875, 515)
        Me.txc_Recherchetext.TabIndex = 10
        Me.txc_Recherchetext.TextBackColor = System.Drawing.Color.White
        Me.txc_Recherchetext.UserNames = Nothing
        '
        'RulerBar1
        '
        Me.RulerBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RulerBar1.Location = New System.Drawing.Point(17, 205)
        Me.RulerBar1.Name = "RulerBar1"
        Me.RulerBar1.Size = New System.Drawing.Size(877, 25)
        Me.RulerBar1.TabIndex = 264
        Me.RulerBar1.Text = "RulerBar1"
        '
        'lbl_Hilfe
        '
        Me.lbl_Hilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_Hilfe.AutoSize = True
        Me.lbl_Hilfe.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Hilfe.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Hilfe.ForeColor = System.Drawing.Color.MediumBlue
        Me.lbl_Hilfe.Location = New System.Drawing.Point(14, 780)
        Me.lbl_Hilfe.Name = "lbl_Hilfe"
        Me.lbl_Hilfe.Size = New System.Drawing.Size(38, 18)
        Me.lbl_Hilfe.TabIndex = 265
        Me.lbl_Hilfe.Text = "Hilfe"
        '
        'lbo_PDF_Filenames
        '
        Me.lbo_PDF_Filenames.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbo_PDF_Filenames.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbo_PDF_Filenames.FormattingEnabled = True
        Me.lbo_PDF_Filenames.IntegralHeight = False
        Me.lbo_PDF_Filenames.ItemHeight = 18
        Me.lbo_PDF_Filenames.Location = New System.Drawing.Point(604, 48)
        Me.lbo_PDF_Filenames.Name = "lbo_PDF_Filenames"
        Me.lbo_PDF_Filenames.ScrollAlwaysVisible = True
        Me.lbo_PDF_Filenames.Size = New System.Drawing.Size(290, 82)
        Me.lbo_PDF_Filenames.TabIndex = 266
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(605, 29)
        Me.Label2.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(195, 18)
        Me.Label2.TabIndex = 251
        Me.Label2.Text = "Verlinkte PDF-Dateien"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ofd_New_PDF
        '
        Me.ofd_New_PDF.Filter = "PDF-Dateien|*.pdf"
        Me.ofd_New_PDF.RestoreDirectory = True
        Me.ofd_New_PDF.Title = "PDF-Recherchedatei auswählen"
        '
        'btn_Delete_PDF
        '
        Me.btn_Delete_PDF.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Delete_PDF.BackColor = System.Drawing.Color.Transparent
        Me.btn_Delete_PDF.BackgroundImage = CType(resources.GetObject("btn_Delete_PDF.BackgroundImage"), System.Drawing.Image)
        Me.btn_Delete_PDF.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Delete_PDF.FlatAppearance.BorderSize = 0
        Me.btn_Delete_PDF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Delete_PDF.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Delete_PDF.Location = New System.Drawing.Point(604, 168)
        Me.btn_Delete_PDF.Name = "btn_Delete_PDF"
        Me.btn_Delete_PDF.Size = New System.Drawing.Size(140, 33)
        Me.btn_Delete_PDF.TabIndex = 267
        Me.btn_Delete_PDF.Text = "     PDF löschen"
        Me.btn_Delete_PDF.UseVisualStyleBackColor = False
        '
        'btn_New_PDF
        '
        Me.btn_New_PDF.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_New_PDF.BackColor = System.Drawing.Color.Transparent
        Me.btn_New_PDF.BackgroundImage = CType(resources.GetObject("btn_New_PDF.BackgroundImage"), System.Drawing.Image)
        Me.btn_New_PDF.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_New_PDF.FlatAppearance.BorderSize = 0
        Me.btn_New_PDF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_New_PDF.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_New_PDF.Location = New System.Drawing.Point(604, 132)
        Me.btn_New_PDF.Name = "btn_New_PDF"
        Me.btn_New_PDF.Size = New System.Drawing.Size(140, 33)
        Me.btn_New_PDF.TabIndex = 268
        Me.btn_New_PDF.Text = "     Neuer Link"
        Me.btn_New_PDF.UseVisualStyleBackColor = False
        '
        'btn_Delete_Recherche
        '
        Me.btn_Delete_Recherche.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_Delete_Recherche.BackColor = System.Drawing.Color.Transparent
        Me.btn_Delete_Recherche.BackgroundImage = CType(resources.GetObject("btn_Delete_Recherche.BackgroundImage"), System.Drawing.Image)
        Me.btn_Delete_Recherche.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Delete_Recherche.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btn_Delete_Recherche.FlatAppearance.BorderSize = 0
        Me.btn_Delete_Recherche.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Delete_Recherche.Location = New System.Drawing.Point(338, 751)
        Me.btn_Delete_Recherche.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_Delete_Recherche.Name = "btn_Delete_Recherche"
        Me.btn_Delete_Recherche.Size = New System.Drawing.Size(173, 33)
        Me.btn_Delete_Recherche.TabIndex = 12
        Me.btn_Delete_Recherche.Tag = "0"
        Me.btn_Delete_Recherche.Text = "     Recherche löschen"
        Me.btn_Delete_Recherche.UseVisualStyleBackColor = False
        '
        'btn_Album_Recherche
        '
        Me.btn_Album_Recherche.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Album_Recherche.BackColor = System.Drawing.Color.Transparent
        Me.btn_Album_Recherche.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_Album_Recherche.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Album_Recherche.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Album_Recherche.Image = My.Resources.Resources.Schalter_Recherche_Album
        Me.btn_Album_Recherche.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_Album_Recherche.Location = New System.Drawing.Point(751, 135)
        Me.btn_Album_Recherche.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btn_Album_Recherche.Name = "btn_Album_Recherche"
        Me.btn_Album_Recherche.Size = New System.Drawing.Size(143, 63)
        Me.btn_Album_Recherche.TabIndex = 11
        Me.btn_Album_Recherche.Text = "Album"
        Me.btn_Album_Recherche.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btn_Album_Recherche.UseVisualStyleBackColor = False
        '
        'btn_Left
        '
        Me.btn_Left.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_Left.BackgroundImage = CType(resources.GetObject("btn_Left.BackgroundImage"), System.Drawing.Image)
        Me.btn_Left.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_Left.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Left.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Left.Location = New System.Drawing.Point(9, 8)
        Me.btn_Left.Name = "btn_Left"
        Me.btn_Left.Size = New System.Drawing.Size(32, 34)
        Me.btn_Left.TabIndex = 260
        Me.btn_Left.TabStop = False
        Me.btn_Left.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_Left.UseVisualStyleBackColor = False
        '
        'btn_Right
        '
        Me.btn_Right.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_Right.BackgroundImage = CType(resources.GetObject("btn_Right.BackgroundImage"), System.Drawing.Image)
        Me.btn_Right.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_Right.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Right.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Right.Location = New System.Drawing.Point(544, 8)
        Me.btn_Right.Name = "btn_Right"
        Me.btn_Right.Size = New System.Drawing.Size(32, 34)
        Me.btn_Right.TabIndex = 261
        Me.btn_Right.TabStop = False
        Me.btn_Right.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_Right.UseVisualStyleBackColor = False
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Cancel.BackColor = System.Drawing.Color.Transparent
        Me.btn_Cancel.BackgroundImage = My.Resources.Resources.Schalter_orange
        Me.btn_Cancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Cancel.FlatAppearance.BorderSize = 0
        Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Cancel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Location = New System.Drawing.Point(574, 751)
        Me.btn_Cancel.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(150, 33)
        Me.btn_Cancel.TabIndex = 13
        Me.btn_Cancel.Text = "     Abbrechen"
        Me.btn_Cancel.UseVisualStyleBackColor = False
        '
        'btn_Save_Recherche
        '
        Me.btn_Save_Recherche.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Save_Recherche.BackColor = System.Drawing.Color.Transparent
        Me.btn_Save_Recherche.BackgroundImage = CType(resources.GetObject("btn_Save_Recherche.BackgroundImage"), System.Drawing.Image)
        Me.btn_Save_Recherche.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Save_Recherche.FlatAppearance.BorderSize = 0
        Me.btn_Save_Recherche.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Save_Recherche.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Save_Recherche.Location = New System.Drawing.Point(744, 751)
        Me.btn_Save_Recherche.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_Save_Recherche.Name = "btn_Save_Recherche"
        Me.btn_Save_Recherche.Size = New System.Drawing.Size(150, 33)
        Me.btn_Save_Recherche.TabIndex = 14
        Me.btn_Save_Recherche.Tag = "0"
        Me.btn_Save_Recherche.Text = "OK"
        Me.btn_Save_Recherche.UseVisualStyleBackColor = False
        '
        'Form_Recherche
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(904, 790)
        Me.Controls.Add(Me.btn_Delete_PDF)
        Me.Controls.Add(Me.btn_New_PDF)
        Me.Controls.Add(Me.lbo_PDF_Filenames)
        Me.Controls.Add(Me.lbl_Hilfe)
        Me.Controls.Add(Me.RulerBar1)
        Me.Controls.Add(Me.txc_Recherchetext)
        Me.Controls.Add(Me.t_Custom4Titel)
        Me.Controls.Add(Me.t_Custom3Titel)
        Me.Controls.Add(Me.t_Custom2Titel)
        Me.Controls.Add(Me.t_Custom1Titel)
        Me.Controls.Add(Me.btn_Delete_Recherche)
        Me.Controls.Add(Me.btn_Album_Recherche)
        Me.Controls.Add(Me.t_ArrIdx)
        Me.Controls.Add(Me.btn_Left)
        Me.Controls.Add(Me.btn_Right)
        Me.Controls.Add(Me.pan_Buttons)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_Save_Recherche)
        Me.Controls.Add(Me.t_RE_ID)
        Me.Controls.Add(Me.t_Custom3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.t_Bezeichnung)
        Me.Controls.Add(Me.t_Custom2)
        Me.Controls.Add(Me.t_Custom1)
        Me.Controls.Add(Me.t_Custom4)
        Me.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1915, 1064)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(825, 614)
        Me.Name = "Form_Recherche"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Recherchen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents t_Custom4Titel As System.Windows.Forms.TextBox
    Friend WithEvents t_Custom3Titel As System.Windows.Forms.TextBox
    Friend WithEvents t_Custom2Titel As System.Windows.Forms.TextBox
    Friend WithEvents t_Custom1Titel As System.Windows.Forms.TextBox
    Friend WithEvents btn_Delete_Recherche As System.Windows.Forms.Button
    Friend WithEvents btn_Album_Recherche As System.Windows.Forms.Button
    Friend WithEvents t_ArrIdx As System.Windows.Forms.TextBox
    Friend WithEvents btn_Left As System.Windows.Forms.Button
    Friend WithEvents btn_Right As System.Windows.Forms.Button
    Friend WithEvents pan_Buttons As System.Windows.Forms.Panel
    Friend WithEvents btn_Save_Recherche As System.Windows.Forms.Button
    Friend WithEvents t_RE_ID As System.Windows.Forms.TextBox
    Friend WithEvents t_Custom3 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents t_Bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents t_Custom2 As System.Windows.Forms.TextBox
    Friend WithEvents t_Custom1 As System.Windows.Forms.TextBox
    Friend WithEvents t_Custom4 As System.Windows.Forms.TextBox
    Friend WithEvents txc_Recherchetext As NorvoZo.TextControl
    Friend WithEvents RulerBar1 As NorvoZo.RulerBar
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents lbl_Hilfe As System.Windows.Forms.Label
    Friend WithEvents lbo_PDF_Filenames As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btn_Delete_PDF As System.Windows.Forms.Button
    Friend WithEvents btn_New_PDF As System.Windows.Forms.Button
    Friend WithEvents ofd_New_PDF As OpenFileDialog
End Class
