<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Terminkalender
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Terminkalender))
        Me.dt_Kalendertag = New System.Windows.Forms.DateTimePicker
        Me.pan_Uhrzeiten = New System.Windows.Forms.Panel
        Me.t_Beschreibung = New System.Windows.Forms.TextBox
        Me.cm_Termine = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsbtn_Create_Ereignis = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbtn_Delete_Ereignis = New System.Windows.Forms.ToolStripMenuItem
        Me.t_TAG_ID = New System.Windows.Forms.TextBox
        Me.lbl_Beschreibung = New System.Windows.Forms.Label
        Me.t_Mondphase = New System.Windows.Forms.TextBox
        Me.pan_GanztägigeTermine = New System.Windows.Forms.Panel
        Me.lbl_LeeresFeld = New System.Windows.Forms.Label
        Me.lbl_Hilfe = New System.Windows.Forms.Label
        Me.pan_Text = New System.Windows.Forms.Panel
        Me.tt_Ereignis = New System.Windows.Forms.ToolTip(Me.components)
        Me.lbl_MouseHover = New System.Windows.Forms.Label
        Me.pic_Zeitstrahl = New System.Windows.Forms.PictureBox
        Me.btn_Cancel = New System.Windows.Forms.Button
        Me.btn_Delete_Ereignisse = New System.Windows.Forms.Button
        Me.btn_Save_Kalendertag = New System.Windows.Forms.Button
        Me.cm_Termine.SuspendLayout()
        Me.pan_GanztägigeTermine.SuspendLayout()
        Me.pan_Text.SuspendLayout()
        CType(Me.pic_Zeitstrahl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dt_Kalendertag
        '
        Me.dt_Kalendertag.Location = New System.Drawing.Point(10, 5)
        Me.dt_Kalendertag.Name = "dt_Kalendertag"
        Me.dt_Kalendertag.Size = New System.Drawing.Size(231, 26)
        Me.dt_Kalendertag.TabIndex = 0
        '
        'pan_Uhrzeiten
        '
        Me.pan_Uhrzeiten.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan_Uhrzeiten.AutoScroll = True
        Me.pan_Uhrzeiten.Location = New System.Drawing.Point(10, 130)
        Me.pan_Uhrzeiten.Name = "pan_Uhrzeiten"
        Me.pan_Uhrzeiten.Size = New System.Drawing.Size(608, 517)
        Me.pan_Uhrzeiten.TabIndex = 8
        '
        't_Beschreibung
        '
        Me.t_Beschreibung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.t_Beschreibung.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.t_Beschreibung.Location = New System.Drawing.Point(5, 20)
        Me.t_Beschreibung.MaxLength = 700
        Me.t_Beschreibung.Multiline = True
        Me.t_Beschreibung.Name = "t_Beschreibung"
        Me.t_Beschreibung.Size = New System.Drawing.Size(200, 585)
        Me.t_Beschreibung.TabIndex = 9
        '
        'cm_Termine
        '
        Me.cm_Termine.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbtn_Create_Ereignis, Me.tsbtn_Delete_Ereignis})
        Me.cm_Termine.Name = "cm_Termine"
        Me.cm_Termine.Size = New System.Drawing.Size(160, 48)
        '
        'tsbtn_Create_Ereignis
        '
        Me.tsbtn_Create_Ereignis.Name = "tsbtn_Create_Ereignis"
        Me.tsbtn_Create_Ereignis.Size = New System.Drawing.Size(159, 22)
        Me.tsbtn_Create_Ereignis.Text = "Neues Ereignis"
        '
        'tsbtn_Delete_Ereignis
        '
        Me.tsbtn_Delete_Ereignis.Name = "tsbtn_Delete_Ereignis"
        Me.tsbtn_Delete_Ereignis.Size = New System.Drawing.Size(159, 22)
        Me.tsbtn_Delete_Ereignis.Text = "Ereignis löschen"
        '
        't_TAG_ID
        '
        Me.t_TAG_ID.BackColor = System.Drawing.Color.PowderBlue
        Me.t_TAG_ID.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_TAG_ID.Location = New System.Drawing.Point(509, 6)
        Me.t_TAG_ID.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.t_TAG_ID.MaxLength = 6
        Me.t_TAG_ID.Name = "t_TAG_ID"
        Me.t_TAG_ID.Size = New System.Drawing.Size(72, 27)
        Me.t_TAG_ID.TabIndex = 117
        Me.t_TAG_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.t_TAG_ID.Visible = False
        '
        'lbl_Beschreibung
        '
        Me.lbl_Beschreibung.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Beschreibung.AutoSize = True
        Me.lbl_Beschreibung.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Beschreibung.Location = New System.Drawing.Point(624, 17)
        Me.lbl_Beschreibung.Name = "lbl_Beschreibung"
        Me.lbl_Beschreibung.Size = New System.Drawing.Size(154, 18)
        Me.lbl_Beschreibung.TabIndex = 119
        Me.lbl_Beschreibung.Text = "Beschreibung des Tages"
        '
        't_Mondphase
        '
        Me.t_Mondphase.BackColor = System.Drawing.Color.PowderBlue
        Me.t_Mondphase.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_Mondphase.Location = New System.Drawing.Point(429, 5)
        Me.t_Mondphase.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.t_Mondphase.MaxLength = 6
        Me.t_Mondphase.Name = "t_Mondphase"
        Me.t_Mondphase.Size = New System.Drawing.Size(72, 27)
        Me.t_Mondphase.TabIndex = 117
        Me.t_Mondphase.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.t_Mondphase.Visible = False
        '
        'pan_GanztägigeTermine
        '
        Me.pan_GanztägigeTermine.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan_GanztägigeTermine.AutoScroll = True
        Me.pan_GanztägigeTermine.BackColor = System.Drawing.Color.DarkGray
        Me.pan_GanztägigeTermine.Controls.Add(Me.lbl_LeeresFeld)
        Me.pan_GanztägigeTermine.Location = New System.Drawing.Point(10, 39)
        Me.pan_GanztägigeTermine.Name = "pan_GanztägigeTermine"
        Me.pan_GanztägigeTermine.Size = New System.Drawing.Size(608, 85)
        Me.pan_GanztägigeTermine.TabIndex = 122
        '
        'lbl_LeeresFeld
        '
        Me.lbl_LeeresFeld.AutoSize = True
        Me.lbl_LeeresFeld.BackColor = System.Drawing.Color.Transparent
        Me.lbl_LeeresFeld.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_LeeresFeld.ForeColor = System.Drawing.Color.MediumBlue
        Me.lbl_LeeresFeld.Location = New System.Drawing.Point(232, 35)
        Me.lbl_LeeresFeld.Name = "lbl_LeeresFeld"
        Me.lbl_LeeresFeld.Size = New System.Drawing.Size(155, 14)
        Me.lbl_LeeresFeld.TabIndex = 160
        Me.lbl_LeeresFeld.Text = "Warum ist dieses Feld leer?"
        '
        'lbl_Hilfe
        '
        Me.lbl_Hilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_Hilfe.AutoSize = True
        Me.lbl_Hilfe.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Hilfe.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Hilfe.ForeColor = System.Drawing.Color.MediumBlue
        Me.lbl_Hilfe.Location = New System.Drawing.Point(7, 662)
        Me.lbl_Hilfe.Name = "lbl_Hilfe"
        Me.lbl_Hilfe.Size = New System.Drawing.Size(38, 18)
        Me.lbl_Hilfe.TabIndex = 246
        Me.lbl_Hilfe.Text = "Hilfe"
        '
        'pan_Text
        '
        Me.pan_Text.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pan_Text.BackColor = System.Drawing.SystemColors.Window
        Me.pan_Text.Controls.Add(Me.t_Beschreibung)
        Me.pan_Text.Location = New System.Drawing.Point(624, 39)
        Me.pan_Text.Name = "pan_Text"
        Me.pan_Text.Size = New System.Drawing.Size(208, 608)
        Me.pan_Text.TabIndex = 247
        '
        'lbl_MouseHover
        '
        Me.lbl_MouseHover.AutoSize = True
        Me.lbl_MouseHover.BackColor = System.Drawing.Color.OldLace
        Me.lbl_MouseHover.Location = New System.Drawing.Point(294, 7)
        Me.lbl_MouseHover.Name = "lbl_MouseHover"
        Me.lbl_MouseHover.Size = New System.Drawing.Size(87, 18)
        Me.lbl_MouseHover.TabIndex = 249
        Me.lbl_MouseHover.Text = "MouseHover"
        Me.lbl_MouseHover.Visible = False
        '
        'pic_Zeitstrahl
        '
        Me.pic_Zeitstrahl.Image = My.Resources.Resources.ZeitstrahlManDir2
        Me.pic_Zeitstrahl.Location = New System.Drawing.Point(247, 5)
        Me.pic_Zeitstrahl.Name = "pic_Zeitstrahl"
        Me.pic_Zeitstrahl.Size = New System.Drawing.Size(26, 26)
        Me.pic_Zeitstrahl.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_Zeitstrahl.TabIndex = 248
        Me.pic_Zeitstrahl.TabStop = False
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Cancel.BackColor = System.Drawing.Color.Transparent
        Me.btn_Cancel.BackgroundImage = CType(resources.GetObject("btn_Cancel.BackgroundImage"), System.Drawing.Image)
        Me.btn_Cancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Cancel.FlatAppearance.BorderSize = 0
        Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Cancel.Location = New System.Drawing.Point(397, 655)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(160, 33)
        Me.btn_Cancel.TabIndex = 123
        Me.btn_Cancel.Text = "     Abbrechen"
        Me.btn_Cancel.UseVisualStyleBackColor = False
        '
        'btn_Delete_Ereignisse
        '
        Me.btn_Delete_Ereignisse.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Delete_Ereignisse.BackColor = System.Drawing.Color.Transparent
        Me.btn_Delete_Ereignisse.BackgroundImage = CType(resources.GetObject("btn_Delete_Ereignisse.BackgroundImage"), System.Drawing.Image)
        Me.btn_Delete_Ereignisse.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Delete_Ereignisse.FlatAppearance.BorderSize = 0
        Me.btn_Delete_Ereignisse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Delete_Ereignisse.Location = New System.Drawing.Point(166, 655)
        Me.btn_Delete_Ereignisse.Name = "btn_Delete_Ereignisse"
        Me.btn_Delete_Ereignisse.Size = New System.Drawing.Size(160, 33)
        Me.btn_Delete_Ereignisse.TabIndex = 121
        Me.btn_Delete_Ereignisse.Text = "      Ereignisse löschen"
        Me.btn_Delete_Ereignisse.UseVisualStyleBackColor = False
        Me.btn_Delete_Ereignisse.Visible = False
        '
        'btn_Save_Kalendertag
        '
        Me.btn_Save_Kalendertag.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Save_Kalendertag.BackColor = System.Drawing.Color.Transparent
        Me.btn_Save_Kalendertag.BackgroundImage = CType(resources.GetObject("btn_Save_Kalendertag.BackgroundImage"), System.Drawing.Image)
        Me.btn_Save_Kalendertag.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Save_Kalendertag.FlatAppearance.BorderSize = 0
        Me.btn_Save_Kalendertag.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Save_Kalendertag.Location = New System.Drawing.Point(624, 655)
        Me.btn_Save_Kalendertag.Name = "btn_Save_Kalendertag"
        Me.btn_Save_Kalendertag.Size = New System.Drawing.Size(160, 33)
        Me.btn_Save_Kalendertag.TabIndex = 120
        Me.btn_Save_Kalendertag.Tag = "0"
        Me.btn_Save_Kalendertag.Text = "   OK"
        Me.btn_Save_Kalendertag.UseVisualStyleBackColor = False
        '
        'Form_Terminkalender
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(844, 695)
        Me.Controls.Add(Me.lbl_MouseHover)
        Me.Controls.Add(Me.pic_Zeitstrahl)
        Me.Controls.Add(Me.pan_Text)
        Me.Controls.Add(Me.lbl_Hilfe)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.pan_GanztägigeTermine)
        Me.Controls.Add(Me.btn_Delete_Ereignisse)
        Me.Controls.Add(Me.btn_Save_Kalendertag)
        Me.Controls.Add(Me.lbl_Beschreibung)
        Me.Controls.Add(Me.t_Mondphase)
        Me.Controls.Add(Me.t_TAG_ID)
        Me.Controls.Add(Me.pan_Uhrzeiten)
        Me.Controls.Add(Me.dt_Kalendertag)
        Me.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(860, 1050)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(860, 500)
        Me.Name = "Form_Terminkalender"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Tagesansicht"
        Me.cm_Termine.ResumeLayout(False)
        Me.pan_GanztägigeTermine.ResumeLayout(False)
        Me.pan_GanztägigeTermine.PerformLayout()
        Me.pan_Text.ResumeLayout(False)
        Me.pan_Text.PerformLayout()
        CType(Me.pic_Zeitstrahl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dt_Kalendertag As System.Windows.Forms.DateTimePicker
    Friend WithEvents pan_Uhrzeiten As System.Windows.Forms.Panel
    Friend WithEvents t_Beschreibung As System.Windows.Forms.TextBox
    Friend WithEvents cm_Termine As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsbtn_Create_Ereignis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsbtn_Delete_Ereignis As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents t_TAG_ID As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Beschreibung As System.Windows.Forms.Label
    Friend WithEvents btn_Save_Kalendertag As System.Windows.Forms.Button
    Friend WithEvents btn_Delete_Ereignisse As System.Windows.Forms.Button
    Friend WithEvents t_Mondphase As System.Windows.Forms.TextBox
    Friend WithEvents pan_GanztägigeTermine As System.Windows.Forms.Panel
    Friend WithEvents lbl_LeeresFeld As System.Windows.Forms.Label
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents lbl_Hilfe As System.Windows.Forms.Label
    Friend WithEvents pan_Text As System.Windows.Forms.Panel
    Friend WithEvents tt_Ereignis As System.Windows.Forms.ToolTip
    Friend WithEvents pic_Zeitstrahl As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_MouseHover As System.Windows.Forms.Label
End Class
