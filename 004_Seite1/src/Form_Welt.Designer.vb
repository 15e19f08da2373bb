<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Welt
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Welt))
        Me.lbo_PDF_Filenames = New System.Windows.Forms.ListBox()
        Me.lbl_Hilfe = New System.Windows.Forms.Label()
        Me.RulerBar1 = New NorvoZo.RulerBar()
        Me.t_ArrIdx = New System.Windows.Forms.TextBox()
        Me.pan_Buttons = New System.Windows.Forms.Panel()
        Me.t_WE_ID = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ofd_New_PDF = New System.Windows.Forms.OpenFileDialog()
        Me.btn_Delete_PDF = New System.Windows.Forms.Button()
        Me.btn_New_PDF = New System.Windows.Forms.Button()
        Me.btn_Delete_Welt = New System.Windows.Forms.Button()
        Me.btn_Album_Welt = New System.Windows.Forms.Button()
        Me.btn_Left = New System.Windows.Forms.Button()
        Me.btn_Right = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.btn_Save_Welt = New System.Windows.Forms.Button()
        Me.t_Bezeichnung = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txc_Welttext = New NorvoZo.TextControl()
        Me.SuspendLayout()
        '
        'lbo_PDF_Filenames
        '
        Me.lbo_PDF_Filenames.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbo_PDF_Filenames.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbo_PDF_Filenames.FormattingEnabled = True
        Me.lbo_PDF_Filenames.IntegralHeight = False
        Me.lbo_PDF_Filenames.ItemHeight = 18
        Me.lbo_PDF_Filenames.Location = New System.Drawing.Point(9, 120)
        Me.lbo_PDF_Filenames.Name = "lbo_PDF_Filenames"
        Me.lbo_PDF_Filenames.ScrollAlwaysVisible = True
        Me.lbo_PDF_Filenames.Size = New System.Drawing.Size(558, 82)
        Me.lbo_PDF_Filenames.TabIndex = 287
        '
        'lbl_Hilfe
        '
        Me.lbl_Hilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_Hilfe.AutoSize = True
        Me.lbl_Hilfe.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Hilfe.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Hilfe.ForeColor = System.Drawing.Color.MediumBlue
        Me.lbl_Hilfe.Location = New System.Drawing.Point(15, 803)
        Me.lbl_Hilfe.Name = "lbl_Hilfe"
        Me.lbl_Hilfe.Size = New System.Drawing.Size(38, 18)
        Me.lbl_Hilfe.TabIndex = 286
        Me.lbl_Hilfe.Text = "Hilfe"
        '
        'RulerBar1
        '
        Me.RulerBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RulerBar1.Location = New System.Drawing.Point(15, 205)
        Me.RulerBar1.Name = "RulerBar1"
        Me.RulerBar1.Size = New System.Drawing.Size(877, 25)
        Me.RulerBar1.TabIndex = 290
        Me.RulerBar1.Text = "RulerBar1"
        '
        't_ArrIdx
        '
        Me.t_ArrIdx.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.t_ArrIdx.BackColor = System.Drawing.Color.PowderBlue
        Me.t_ArrIdx.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ArrIdx.Location = New System.Drawing.Point(846, 66)
        Me.t_ArrIdx.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.t_ArrIdx.MaxLength = 6
        Me.t_ArrIdx.Name = "t_ArrIdx"
        Me.t_ArrIdx.Size = New System.Drawing.Size(50, 27)
        Me.t_ArrIdx.TabIndex = 285
        Me.t_ArrIdx.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.t_ArrIdx.Visible = False
        '
        'pan_Buttons
        '
        Me.pan_Buttons.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan_Buttons.BackColor = System.Drawing.Color.Gainsboro
        Me.pan_Buttons.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_Buttons.ForeColor = System.Drawing.Color.Gray
        Me.pan_Buttons.Location = New System.Drawing.Point(43, 8)
        Me.pan_Buttons.Name = "pan_Buttons"
        Me.pan_Buttons.Size = New System.Drawing.Size(818, 34)
        Me.pan_Buttons.TabIndex = 284
        '
        't_WE_ID
        '
        Me.t_WE_ID.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.t_WE_ID.BackColor = System.Drawing.Color.PowderBlue
        Me.t_WE_ID.Enabled = False
        Me.t_WE_ID.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_WE_ID.Location = New System.Drawing.Point(790, 66)
        Me.t_WE_ID.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.t_WE_ID.MaxLength = 6
        Me.t_WE_ID.Name = "t_WE_ID"
        Me.t_WE_ID.Size = New System.Drawing.Size(50, 27)
        Me.t_WE_ID.TabIndex = 281
        Me.t_WE_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.t_WE_ID.Visible = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(9, 101)
        Me.Label2.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(195, 18)
        Me.Label2.TabIndex = 280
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
        Me.btn_Delete_PDF.Location = New System.Drawing.Point(601, 167)
        Me.btn_Delete_PDF.Name = "btn_Delete_PDF"
        Me.btn_Delete_PDF.Size = New System.Drawing.Size(140, 33)
        Me.btn_Delete_PDF.TabIndex = 288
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
        Me.btn_New_PDF.Location = New System.Drawing.Point(601, 118)
        Me.btn_New_PDF.Name = "btn_New_PDF"
        Me.btn_New_PDF.Size = New System.Drawing.Size(140, 33)
        Me.btn_New_PDF.TabIndex = 289
        Me.btn_New_PDF.Text = "     Neuer Link"
        Me.btn_New_PDF.UseVisualStyleBackColor = False
        '
        'btn_Delete_Welt
        '
        Me.btn_Delete_Welt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Delete_Welt.BackColor = System.Drawing.Color.Transparent
        Me.btn_Delete_Welt.BackgroundImage = CType(resources.GetObject("btn_Delete_Welt.BackgroundImage"), System.Drawing.Image)
        Me.btn_Delete_Welt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Delete_Welt.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btn_Delete_Welt.FlatAppearance.BorderSize = 0
        Me.btn_Delete_Welt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Delete_Welt.Location = New System.Drawing.Point(336, 777)
        Me.btn_Delete_Welt.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_Delete_Welt.Name = "btn_Delete_Welt"
        Me.btn_Delete_Welt.Size = New System.Drawing.Size(152, 33)
        Me.btn_Delete_Welt.TabIndex = 276
        Me.btn_Delete_Welt.Tag = "0"
        Me.btn_Delete_Welt.Text = "     Register löschen"
        Me.btn_Delete_Welt.UseVisualStyleBackColor = False
        '
        'btn_Album_Welt
        '
        Me.btn_Album_Welt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Album_Welt.BackColor = System.Drawing.Color.Transparent
        Me.btn_Album_Welt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_Album_Welt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Album_Welt.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Album_Welt.Image = My.Resources.Resources.Schalter_Recherche_Album
        Me.btn_Album_Welt.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_Album_Welt.Location = New System.Drawing.Point(748, 128)
        Me.btn_Album_Welt.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btn_Album_Welt.Name = "btn_Album_Welt"
        Me.btn_Album_Welt.Size = New System.Drawing.Size(143, 63)
        Me.btn_Album_Welt.TabIndex = 275
        Me.btn_Album_Welt.Text = "Album"
        Me.btn_Album_Welt.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.btn_Album_Welt.UseVisualStyleBackColor = False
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
        Me.btn_Left.TabIndex = 282
        Me.btn_Left.TabStop = False
        Me.btn_Left.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_Left.UseVisualStyleBackColor = False
        '
        'btn_Right
        '
        Me.btn_Right.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Right.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btn_Right.BackgroundImage = CType(resources.GetObject("btn_Right.BackgroundImage"), System.Drawing.Image)
        Me.btn_Right.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_Right.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Right.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Right.Location = New System.Drawing.Point(863, 8)
        Me.btn_Right.Name = "btn_Right"
        Me.btn_Right.Size = New System.Drawing.Size(32, 34)
        Me.btn_Right.TabIndex = 283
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
        Me.btn_Cancel.Location = New System.Drawing.Point(573, 775)
        Me.btn_Cancel.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(150, 33)
        Me.btn_Cancel.TabIndex = 277
        Me.btn_Cancel.Text = "     Abbrechen"
        Me.btn_Cancel.UseVisualStyleBackColor = False
        '
        'btn_Save_Welt
        '
        Me.btn_Save_Welt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Save_Welt.BackColor = System.Drawing.Color.Transparent
        Me.btn_Save_Welt.BackgroundImage = CType(resources.GetObject("btn_Save_Welt.BackgroundImage"), System.Drawing.Image)
        Me.btn_Save_Welt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Save_Welt.FlatAppearance.BorderSize = 0
        Me.btn_Save_Welt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Save_Welt.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Save_Welt.Location = New System.Drawing.Point(742, 777)
        Me.btn_Save_Welt.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_Save_Welt.Name = "btn_Save_Welt"
        Me.btn_Save_Welt.Size = New System.Drawing.Size(150, 33)
        Me.btn_Save_Welt.TabIndex = 278
        Me.btn_Save_Welt.Tag = "0"
        Me.btn_Save_Welt.Text = "OK"
        Me.btn_Save_Welt.UseVisualStyleBackColor = False
        '
        't_Bezeichnung
        '
        Me.t_Bezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.t_Bezeichnung.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Bezeichnung.Location = New System.Drawing.Point(9, 66)
        Me.t_Bezeichnung.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.t_Bezeichnung.MaxLength = 100
        Me.t_Bezeichnung.Name = "t_Bezeichnung"
        Me.t_Bezeichnung.Size = New System.Drawing.Size(558, 26)
        Me.t_Bezeichnung.TabIndex = 291
        Me.t_Bezeichnung.Tag = "1"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 47)
        Me.Label1.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(195, 18)
        Me.Label1.TabIndex = 280
        Me.Label1.Text = "Bezeichnung"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txc_Welttext
        '
        Me.txc_Welttext.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txc_Welttext.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txc_Welttext.CaretWidth = 1
        Me.txc_Welttext.DialogUnit = CType(1, NorvoZo.DialogUnit)
        Me.txc_Welttext.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txc_Welttext.HideSelection = False
        Me.txc_Welttext.IsSpellCheckingEnabled = True
        Me.txc_Welttext.Location = New System.Drawing.Point(12, 229)
        Me.txc_Welttext.Name = "txc_Welttext"
        Me.txc_Welttext.Padding = New System.Windows.Forms.Padding(30, 30, 30, 30)
        Me.txc_Welttext.PageMargins.Bottom = 10.0R
        Me.txc_Welttext.PageMargins.Left = 10.0R
        Me.txc_Welttext.PageMargins.Right = 10.0R
        Me.txc_Welttext.PageMargins.Top = 10.0R
        Me.txc_Welttext.PageSize.Height = 1200.0R
        Me.txc_Welttext.PageSize.Width = 750.0R
        Me.txc_Welttext.ParagraphFormat.TopDistance = 50
        Me.txc_Welttext.RulerBar = Me.RulerBar1
        Me.txc_Welttext.ShowMiniToolbar = CType(16, NorvoZo.MiniToolbarButton)
        Me.txc_Welttext.Size = New System.Drawing.Size(875, 542)
        Me.txc_Welttext.TabIndex = 292
        Me.txc_Welttext.TextBackColor = System.Drawing.Color.White
        Me.txc_Welttext.UserNames = Nothing
        '
        'Form_Welt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(904, 815)
        Me.Controls.Add(Me.txc_Welttext)
        Me.Controls.Add(Me.t_Bezeichnung)
        Me.Controls.Add(Me.RulerBar1)
        Me.Controls.Add(Me.btn_Delete_PDF)
        Me.Controls.Add(Me.btn_New_PDF)
        Me.Controls.Add(Me.lbo_PDF_Filenames)
        Me.Controls.Add(Me.lbl_Hilfe)
        Me.Controls.Add(Me.btn_Delete_Welt)
        Me.Controls.Add(Me.btn_Album_Welt)
        Me.Controls.Add(Me.t_ArrIdx)
        Me.Controls.Add(Me.btn_Left)
        Me.Controls.Add(Me.btn_Right)
        Me.Controls.Add(Me.pan_Buttons)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_Save_Welt)
        Me.Controls.Add(Me.t_WE_ID)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1915, 1064)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(825, 614)
        Me.Name = "Form_Welt"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Welt"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btn_Delete_PDF As Button
    Friend WithEvents btn_New_PDF As Button
    Friend WithEvents lbo_PDF_Filenames As ListBox
    Friend WithEvents lbl_Hilfe As Label
    Friend WithEvents btn_Delete_Welt As Button
    Friend WithEvents btn_Album_Welt As Button
    Friend WithEvents t_ArrIdx As TextBox
    Friend WithEvents btn_Left As Button
    Friend WithEvents btn_Right As Button
    Friend WithEvents pan_Buttons As Panel
    Friend WithEvents btn_Cancel As Button
    Friend WithEvents btn_Save_Welt As Button
    Friend WithEvents t_WE_ID As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents ofd_New_PDF As OpenFileDialog
    Friend WithEvents RulerBar1 As NorvoZo.RulerBar
    Friend WithEvents t_Bezeichnung As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txc_Welttext As NorvoZo.TextControl
End Class
