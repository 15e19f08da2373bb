<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Kapitel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Kapitel))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pan_KapCol_1 = New System.Windows.Forms.Panel()
        Me.pan_KapCol_2 = New System.Windows.Forms.Panel()
        Me.pan_KapCol_3 = New System.Windows.Forms.Panel()
        Me.pan_KapCol_4 = New System.Windows.Forms.Panel()
        Me.pan_KapCol_5 = New System.Windows.Forms.Panel()
        Me.pan_KapCol_6 = New System.Windows.Forms.Panel()
        Me.pan_KapCol_7 = New System.Windows.Forms.Panel()
        Me.pan_KapCol_8 = New System.Windows.Forms.Panel()
        Me.pan_KapCol_9 = New System.Windows.Forms.Panel()
        Me.pan_KapCol_10 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.t_KapitelTitel = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.t_Kurzfassung = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dt_KapVon = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dt_KapBis = New System.Windows.Forms.DateTimePicker()
        Me.t_KAP_ID = New System.Windows.Forms.TextBox()
        Me.t_PRJ_Ref = New System.Windows.Forms.TextBox()
        Me.t_KapitelNr = New System.Windows.Forms.TextBox()
        Me.pan_Farben = New System.Windows.Forms.Panel()
        Me.pan_Zeitrahmen = New System.Windows.Forms.Panel()
        Me.lbl_Version = New System.Windows.Forms.Label()
        Me.t_Version = New System.Windows.Forms.TextBox()
        Me.tt_Kapitelinfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.pic_PinOff = New System.Windows.Forms.PictureBox()
        Me.pic_PinOn = New System.Windows.Forms.PictureBox()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.btn_LoadText = New System.Windows.Forms.Button()
        Me.btn_Save_KapitelData = New System.Windows.Forms.Button()
        Me.pan_Farben.SuspendLayout()
        Me.pan_Zeitrahmen.SuspendLayout()
        CType(Me.pic_PinOff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_PinOn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 27)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Kapitel Nr. "
        '
        'pan_KapCol_1
        '
        Me.pan_KapCol_1.BackColor = System.Drawing.Color.Orange
        Me.pan_KapCol_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pan_KapCol_1.Location = New System.Drawing.Point(18, 9)
        Me.pan_KapCol_1.Name = "pan_KapCol_1"
        Me.pan_KapCol_1.Size = New System.Drawing.Size(28, 28)
        Me.pan_KapCol_1.TabIndex = 9
        '
        'pan_KapCol_2
        '
        Me.pan_KapCol_2.BackColor = System.Drawing.Color.Yellow
        Me.pan_KapCol_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_KapCol_2.Location = New System.Drawing.Point(51, 9)
        Me.pan_KapCol_2.Name = "pan_KapCol_2"
        Me.pan_KapCol_2.Size = New System.Drawing.Size(28, 28)
        Me.pan_KapCol_2.TabIndex = 10
        '
        'pan_KapCol_3
        '
        Me.pan_KapCol_3.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.pan_KapCol_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_KapCol_3.Location = New System.Drawing.Point(84, 9)
        Me.pan_KapCol_3.Name = "pan_KapCol_3"
        Me.pan_KapCol_3.Size = New System.Drawing.Size(28, 28)
        Me.pan_KapCol_3.TabIndex = 11
        '
        'pan_KapCol_4
        '
        Me.pan_KapCol_4.BackColor = System.Drawing.Color.MediumOrchid
        Me.pan_KapCol_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_KapCol_4.Location = New System.Drawing.Point(117, 9)
        Me.pan_KapCol_4.Name = "pan_KapCol_4"
        Me.pan_KapCol_4.Size = New System.Drawing.Size(28, 28)
        Me.pan_KapCol_4.TabIndex = 12
        '
        'pan_KapCol_5
        '
        Me.pan_KapCol_5.BackColor = System.Drawing.Color.PaleGreen
        Me.pan_KapCol_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_KapCol_5.Location = New System.Drawing.Point(150, 9)
        Me.pan_KapCol_5.Name = "pan_KapCol_5"
        Me.pan_KapCol_5.Size = New System.Drawing.Size(28, 28)
        Me.pan_KapCol_5.TabIndex = 13
        '
        'pan_KapCol_6
        '
        Me.pan_KapCol_6.BackColor = System.Drawing.Color.Goldenrod
        Me.pan_KapCol_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_KapCol_6.Location = New System.Drawing.Point(18, 42)
        Me.pan_KapCol_6.Name = "pan_KapCol_6"
        Me.pan_KapCol_6.Size = New System.Drawing.Size(28, 28)
        Me.pan_KapCol_6.TabIndex = 14
        '
        'pan_KapCol_7
        '
        Me.pan_KapCol_7.BackColor = System.Drawing.Color.RoyalBlue
        Me.pan_KapCol_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_KapCol_7.Location = New System.Drawing.Point(51, 42)
        Me.pan_KapCol_7.Name = "pan_KapCol_7"
        Me.pan_KapCol_7.Size = New System.Drawing.Size(28, 28)
        Me.pan_KapCol_7.TabIndex = 15
        '
        'pan_KapCol_8
        '
        Me.pan_KapCol_8.BackColor = System.Drawing.Color.OrangeRed
        Me.pan_KapCol_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_KapCol_8.Location = New System.Drawing.Point(84, 42)
        Me.pan_KapCol_8.Name = "pan_KapCol_8"
        Me.pan_KapCol_8.Size = New System.Drawing.Size(28, 28)
        Me.pan_KapCol_8.TabIndex = 16
        '
        'pan_KapCol_9
        '
        Me.pan_KapCol_9.BackColor = System.Drawing.Color.ForestGreen
        Me.pan_KapCol_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_KapCol_9.Location = New System.Drawing.Point(117, 42)
        Me.pan_KapCol_9.Name = "pan_KapCol_9"
        Me.pan_KapCol_9.Size = New System.Drawing.Size(28, 28)
        Me.pan_KapCol_9.TabIndex = 17
        '
        'pan_KapCol_10
        '
        Me.pan_KapCol_10.BackColor = System.Drawing.Color.Aqua
        Me.pan_KapCol_10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_KapCol_10.Location = New System.Drawing.Point(150, 42)
        Me.pan_KapCol_10.Name = "pan_KapCol_10"
        Me.pan_KapCol_10.Size = New System.Drawing.Size(28, 28)
        Me.pan_KapCol_10.TabIndex = 18
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(17, 90)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 18)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Titel"
        '
        't_KapitelTitel
        '
        Me.t_KapitelTitel.BackColor = System.Drawing.Color.White
        Me.t_KapitelTitel.Location = New System.Drawing.Point(17, 110)
        Me.t_KapitelTitel.MaxLength = 250
        Me.t_KapitelTitel.Name = "t_KapitelTitel"
        Me.t_KapitelTitel.Size = New System.Drawing.Size(381, 26)
        Me.t_KapitelTitel.TabIndex = 2
        Me.t_KapitelTitel.Tag = "1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(17, 189)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 18)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Kurzfassung"
        '
        't_Kurzfassung
        '
        Me.t_Kurzfassung.AcceptsReturn = True
        Me.t_Kurzfassung.BackColor = System.Drawing.Color.White
        Me.t_Kurzfassung.Location = New System.Drawing.Point(17, 210)
        Me.t_Kurzfassung.Multiline = True
        Me.t_Kurzfassung.Name = "t_Kurzfassung"
        Me.t_Kurzfassung.Size = New System.Drawing.Size(381, 160)
        Me.t_Kurzfassung.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 11)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(106, 18)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Zeitrahmen von"
        '
        'dt_KapVon
        '
        Me.dt_KapVon.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dt_KapVon.Location = New System.Drawing.Point(114, 5)
        Me.dt_KapVon.Name = "dt_KapVon"
        Me.dt_KapVon.ShowUpDown = True
        Me.dt_KapVon.Size = New System.Drawing.Size(97, 26)
        Me.dt_KapVon.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(218, 11)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(26, 18)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "bis"
        '
        'dt_KapBis
        '
        Me.dt_KapBis.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dt_KapBis.Location = New System.Drawing.Point(251, 5)
        Me.dt_KapBis.Name = "dt_KapBis"
        Me.dt_KapBis.ShowUpDown = True
        Me.dt_KapBis.Size = New System.Drawing.Size(97, 26)
        Me.dt_KapBis.TabIndex = 6
        '
        't_KAP_ID
        '
        Me.t_KAP_ID.BackColor = System.Drawing.Color.PowderBlue
        Me.t_KAP_ID.Enabled = False
        Me.t_KAP_ID.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_KAP_ID.Location = New System.Drawing.Point(25, 61)
        Me.t_KAP_ID.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.t_KAP_ID.MaxLength = 6
        Me.t_KAP_ID.Name = "t_KAP_ID"
        Me.t_KAP_ID.Size = New System.Drawing.Size(72, 27)
        Me.t_KAP_ID.TabIndex = 112
        Me.t_KAP_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't_PRJ_Ref
        '
        Me.t_PRJ_Ref.BackColor = System.Drawing.Color.PowderBlue
        Me.t_PRJ_Ref.Enabled = False
        Me.t_PRJ_Ref.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_PRJ_Ref.Location = New System.Drawing.Point(105, 61)
        Me.t_PRJ_Ref.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.t_PRJ_Ref.MaxLength = 6
        Me.t_PRJ_Ref.Name = "t_PRJ_Ref"
        Me.t_PRJ_Ref.Size = New System.Drawing.Size(72, 27)
        Me.t_PRJ_Ref.TabIndex = 112
        Me.t_PRJ_Ref.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't_KapitelNr
        '
        Me.t_KapitelNr.BackColor = System.Drawing.Color.White
        Me.t_KapitelNr.Enabled = False
        Me.t_KapitelNr.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_KapitelNr.Location = New System.Drawing.Point(116, 24)
        Me.t_KapitelNr.Name = "t_KapitelNr"
        Me.t_KapitelNr.Size = New System.Drawing.Size(55, 31)
        Me.t_KapitelNr.TabIndex = 1
        Me.t_KapitelNr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pan_Farben
        '
        Me.pan_Farben.Controls.Add(Me.pan_KapCol_10)
        Me.pan_Farben.Controls.Add(Me.pan_KapCol_5)
        Me.pan_Farben.Controls.Add(Me.pan_KapCol_9)
        Me.pan_Farben.Controls.Add(Me.pan_KapCol_4)
        Me.pan_Farben.Controls.Add(Me.pan_KapCol_8)
        Me.pan_Farben.Controls.Add(Me.pan_KapCol_3)
        Me.pan_Farben.Controls.Add(Me.pan_KapCol_7)
        Me.pan_Farben.Controls.Add(Me.pan_KapCol_2)
        Me.pan_Farben.Controls.Add(Me.pan_KapCol_6)
        Me.pan_Farben.Controls.Add(Me.pan_KapCol_1)
        Me.pan_Farben.Location = New System.Drawing.Point(184, 23)
        Me.pan_Farben.Name = "pan_Farben"
        Me.pan_Farben.Size = New System.Drawing.Size(185, 81)
        Me.pan_Farben.TabIndex = 114
        Me.pan_Farben.Visible = False
        '
        'pan_Zeitrahmen
        '
        Me.pan_Zeitrahmen.BackColor = System.Drawing.Color.Transparent
        Me.pan_Zeitrahmen.Controls.Add(Me.dt_KapBis)
        Me.pan_Zeitrahmen.Controls.Add(Me.dt_KapVon)
        Me.pan_Zeitrahmen.Controls.Add(Me.Label5)
        Me.pan_Zeitrahmen.Controls.Add(Me.Label4)
        Me.pan_Zeitrahmen.Location = New System.Drawing.Point(10, 380)
        Me.pan_Zeitrahmen.Name = "pan_Zeitrahmen"
        Me.pan_Zeitrahmen.Size = New System.Drawing.Size(389, 37)
        Me.pan_Zeitrahmen.TabIndex = 115
        Me.pan_Zeitrahmen.Visible = False
        '
        'lbl_Version
        '
        Me.lbl_Version.AutoSize = True
        Me.lbl_Version.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Version.Location = New System.Drawing.Point(17, 140)
        Me.lbl_Version.Name = "lbl_Version"
        Me.lbl_Version.Size = New System.Drawing.Size(55, 18)
        Me.lbl_Version.TabIndex = 4
        Me.lbl_Version.Text = "Version"
        '
        't_Version
        '
        Me.t_Version.BackColor = System.Drawing.Color.White
        Me.t_Version.Location = New System.Drawing.Point(17, 160)
        Me.t_Version.MaxLength = 150
        Me.t_Version.Name = "t_Version"
        Me.t_Version.Size = New System.Drawing.Size(381, 26)
        Me.t_Version.TabIndex = 3
        Me.t_Version.Tag = "1"
        '
        'pic_PinOff
        '
        Me.pic_PinOff.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pic_PinOff.BackColor = System.Drawing.Color.Transparent
        Me.pic_PinOff.Image = My.Resources.Resources.PinOff
        Me.pic_PinOff.Location = New System.Drawing.Point(382, 10)
        Me.pic_PinOff.Name = "pic_PinOff"
        Me.pic_PinOff.Size = New System.Drawing.Size(24, 24)
        Me.pic_PinOff.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_PinOff.TabIndex = 118
        Me.pic_PinOff.TabStop = False
        Me.pic_PinOff.Tag = "0"
        Me.tt_Kapitelinfo.SetToolTip(Me.pic_PinOff, "Kapitelinfo anheften und im Vordergrund halten")
        Me.pic_PinOff.Visible = False
        '
        'pic_PinOn
        '
        Me.pic_PinOn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pic_PinOn.BackColor = System.Drawing.Color.Transparent
        Me.pic_PinOn.Image = My.Resources.Resources.PinOn
        Me.pic_PinOn.Location = New System.Drawing.Point(382, 40)
        Me.pic_PinOn.Name = "pic_PinOn"
        Me.pic_PinOn.Size = New System.Drawing.Size(24, 24)
        Me.pic_PinOn.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_PinOn.TabIndex = 118
        Me.pic_PinOn.TabStop = False
        Me.pic_PinOn.Tag = "0"
        Me.tt_Kapitelinfo.SetToolTip(Me.pic_PinOn, "Kapitelinfo lösen")
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_Cancel.BackColor = System.Drawing.Color.Transparent
        Me.btn_Cancel.BackgroundImage = CType(resources.GetObject("btn_Cancel.BackgroundImage"), System.Drawing.Image)
        Me.btn_Cancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Cancel.FlatAppearance.BorderSize = 0
        Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Cancel.Location = New System.Drawing.Point(169, 428)
        Me.btn_Cancel.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(112, 33)
        Me.btn_Cancel.TabIndex = 117
        Me.btn_Cancel.Text = "     Abbrechen"
        Me.btn_Cancel.UseVisualStyleBackColor = False
        '
        'btn_LoadText
        '
        Me.btn_LoadText.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_LoadText.BackColor = System.Drawing.Color.Transparent
        Me.btn_LoadText.BackgroundImage = CType(resources.GetObject("btn_LoadText.BackgroundImage"), System.Drawing.Image)
        Me.btn_LoadText.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_LoadText.Enabled = False
        Me.btn_LoadText.FlatAppearance.BorderSize = 0
        Me.btn_LoadText.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_LoadText.Location = New System.Drawing.Point(10, 428)
        Me.btn_LoadText.Name = "btn_LoadText"
        Me.btn_LoadText.Size = New System.Drawing.Size(152, 33)
        Me.btn_LoadText.TabIndex = 116
        Me.btn_LoadText.Text = "Text bearbeiten"
        Me.btn_LoadText.UseVisualStyleBackColor = False
        '
        'btn_Save_KapitelData
        '
        Me.btn_Save_KapitelData.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_Save_KapitelData.BackColor = System.Drawing.Color.Transparent
        Me.btn_Save_KapitelData.BackgroundImage = CType(resources.GetObject("btn_Save_KapitelData.BackgroundImage"), System.Drawing.Image)
        Me.btn_Save_KapitelData.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Save_KapitelData.FlatAppearance.BorderSize = 0
        Me.btn_Save_KapitelData.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Save_KapitelData.Location = New System.Drawing.Point(288, 428)
        Me.btn_Save_KapitelData.Name = "btn_Save_KapitelData"
        Me.btn_Save_KapitelData.Size = New System.Drawing.Size(110, 33)
        Me.btn_Save_KapitelData.TabIndex = 8
        Me.btn_Save_KapitelData.Tag = "0"
        Me.btn_Save_KapitelData.Text = "   OK"
        Me.btn_Save_KapitelData.UseVisualStyleBackColor = False
        '
        'Form_Kapitel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(410, 471)
        Me.Controls.Add(Me.pic_PinOff)
        Me.Controls.Add(Me.pic_PinOn)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_LoadText)
        Me.Controls.Add(Me.pan_Zeitrahmen)
        Me.Controls.Add(Me.pan_Farben)
        Me.Controls.Add(Me.t_KapitelNr)
        Me.Controls.Add(Me.t_PRJ_Ref)
        Me.Controls.Add(Me.t_KAP_ID)
        Me.Controls.Add(Me.btn_Save_KapitelData)
        Me.Controls.Add(Me.t_Kurzfassung)
        Me.Controls.Add(Me.t_Version)
        Me.Controls.Add(Me.t_KapitelTitel)
        Me.Controls.Add(Me.lbl_Version)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(426, 510)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(426, 505)
        Me.Name = "Form_Kapitel"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Kapiteldaten bearbeiten"
        Me.TopMost = True
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Me.pan_Farben.ResumeLayout(False)
        Me.pan_Zeitrahmen.ResumeLayout(False)
        Me.pan_Zeitrahmen.PerformLayout()
        CType(Me.pic_PinOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_PinOn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents pan_KapCol_1 As Panel
    Friend WithEvents pan_KapCol_2 As Panel
    Friend WithEvents pan_KapCol_3 As Panel
    Friend WithEvents pan_KapCol_4 As Panel
    Friend WithEvents pan_KapCol_5 As Panel
    Friend WithEvents pan_KapCol_6 As Panel
    Friend WithEvents pan_KapCol_7 As Panel
    Friend WithEvents pan_KapCol_8 As Panel
    Friend WithEvents pan_KapCol_9 As Panel
    Friend WithEvents pan_KapCol_10 As Panel
    Friend WithEvents Label2 As Label
    Friend WithEvents t_KapitelTitel As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents t_Kurzfassung As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents dt_KapVon As DateTimePicker
    Friend WithEvents Label5 As Label
    Friend WithEvents dt_KapBis As DateTimePicker
    Friend WithEvents btn_Save_KapitelData As Button
    Friend WithEvents t_KAP_ID As TextBox
    Friend WithEvents t_PRJ_Ref As TextBox
    Friend WithEvents t_KapitelNr As TextBox
    Friend WithEvents pan_Farben As Panel
    Friend WithEvents pan_Zeitrahmen As Panel
    Friend WithEvents lbl_Version As Label
    Friend WithEvents t_Version As TextBox
    Friend WithEvents btn_LoadText As Button
    Friend WithEvents btn_Cancel As Button
    Friend WithEvents pic_PinOn As PictureBox
    Friend WithEvents tt_Kapitelinfo As ToolTip
    Friend WithEvents pic_PinOff As PictureBox
End Class
