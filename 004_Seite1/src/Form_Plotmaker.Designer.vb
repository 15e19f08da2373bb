<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form_Plotmaker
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Plotmaker))
        Me.tab_Plot1 = New System.Windows.Forms.TabPage()
        Me.Tab_Plotboards = New System.Windows.Forms.TabControl()
        Me.cms_Plotboard = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsm_Item_Umbenennen = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsm_Item_Create = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsm_Item_Delete = New System.Windows.Forms.ToolStripMenuItem()
        Me.cms_Spalte = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tms_Create_Spalte = New System.Windows.Forms.ToolStripMenuItem()
        Me.tms_Delete_Spalte = New System.Windows.Forms.ToolStripMenuItem()
        Me.tms_Insert_Karte = New System.Windows.Forms.ToolStripMenuItem()
        Me.cms_Dummy = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tt_Plotmaker = New System.Windows.Forms.ToolTip(Me.components)
        Me.lbl_Start = New System.Windows.Forms.Label()
        Me.lbl_PRight = New System.Windows.Forms.Label()
        Me.lbl_PLeft = New System.Windows.Forms.Label()
        Me.lbl_SLeft = New System.Windows.Forms.Label()
        Me.lbl_SRight = New System.Windows.Forms.Label()
        Me.lbl_End = New System.Windows.Forms.Label()
        Me.btn_Create_Plotkarte = New System.Windows.Forms.Button()
        Me.btn_OK = New System.Windows.Forms.Button()
        Me.btn_SavePlotboards = New System.Windows.Forms.Button()
        Me.ch_AutoArrange = New System.Windows.Forms.CheckBox()
        Me.t_PlotboardName = New System.Windows.Forms.TextBox()
        Me.cms_Kartentitel = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmItem_TitelÄndern = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmItem_FarbeÄndern = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmItem_Color1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmItem_Color2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmItem_Color3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmItem_Color4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmItem_Color5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmItem_Color6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmItem_KarteKopieren = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmItem_KarteLöschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.t_Kartentitel = New System.Windows.Forms.TextBox()
        Me.lbl_Spalten = New System.Windows.Forms.Label()
        Me.lbl_ActPanels = New System.Windows.Forms.Label()
        Me.tim_Scroll = New System.Windows.Forms.Timer(Me.components)
        Me.lbl_MinX = New System.Windows.Forms.Label()
        Me.lbl_SchnellStart = New System.Windows.Forms.Label()
        Me.btn_Undo = New System.Windows.Forms.Button()
        Me.Tab_Plotboards.SuspendLayout()
        Me.cms_Plotboard.SuspendLayout()
        Me.cms_Spalte.SuspendLayout()
        Me.cms_Kartentitel.SuspendLayout()
        Me.SuspendLayout()
        '
        'tab_Plot1
        '
        Me.tab_Plot1.BackColor = System.Drawing.Color.White
        Me.tab_Plot1.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tab_Plot1.Location = New System.Drawing.Point(4, 29)
        Me.tab_Plot1.Name = "tab_Plot1"
        Me.tab_Plot1.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_Plot1.Size = New System.Drawing.Size(1730, 617)
        Me.tab_Plot1.TabIndex = 0
        Me.tab_Plot1.Text = "LEER"
        '
        'Tab_Plotboards
        '
        Me.Tab_Plotboards.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Tab_Plotboards.ContextMenuStrip = Me.cms_Plotboard
        Me.Tab_Plotboards.Controls.Add(Me.tab_Plot1)
        Me.Tab_Plotboards.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.Tab_Plotboards.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tab_Plotboards.HotTrack = True
        Me.Tab_Plotboards.ItemSize = New System.Drawing.Size(200, 25)
        Me.Tab_Plotboards.Location = New System.Drawing.Point(0, 0)
        Me.Tab_Plotboards.Name = "Tab_Plotboards"
        Me.Tab_Plotboards.Padding = New System.Drawing.Point(0, 0)
        Me.Tab_Plotboards.SelectedIndex = 0
        Me.Tab_Plotboards.Size = New System.Drawing.Size(1738, 650)
        Me.Tab_Plotboards.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.Tab_Plotboards.TabIndex = 1
        '
        'cms_Plotboard
        '
        Me.cms_Plotboard.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.cms_Plotboard.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsm_Item_Umbenennen, Me.tsm_Item_Create, Me.tsm_Item_Delete})
        Me.cms_Plotboard.Name = "cms_Plotboard"
        Me.cms_Plotboard.Size = New System.Drawing.Size(345, 112)
        '
        'tsm_Item_Umbenennen
        '
        Me.tsm_Item_Umbenennen.Name = "tsm_Item_Umbenennen"
        Me.tsm_Item_Umbenennen.Size = New System.Drawing.Size(344, 36)
        Me.tsm_Item_Umbenennen.Text = "Plotboard umbenennen"
        '
        'tsm_Item_Create
        '
        Me.tsm_Item_Create.Name = "tsm_Item_Create"
        Me.tsm_Item_Create.Size = New System.Drawing.Size(344, 36)
        Me.tsm_Item_Create.Text = "Plotboard hinzufügen"
        '
        'tsm_Item_Delete
        '
        Me.tsm_Item_Delete.Enabled = False
        Me.tsm_Item_Delete.Name = "tsm_Item_Delete"
        Me.tsm_Item_Delete.Size = New System.Drawing.Size(344, 36)
        Me.tsm_Item_Delete.Text = "Plotboard löschen"
        Me.tsm_Item_Delete.Visible = False
        '
        'cms_Spalte
        '
        Me.cms_Spalte.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.cms_Spalte.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tms_Create_Spalte, Me.tms_Delete_Spalte, Me.tms_Insert_Karte})
        Me.cms_Spalte.Name = "cms_Spalte"
        Me.cms_Spalte.Size = New System.Drawing.Size(260, 112)
        '
        'tms_Create_Spalte
        '
        Me.tms_Create_Spalte.Name = "tms_Create_Spalte"
        Me.tms_Create_Spalte.Size = New System.Drawing.Size(259, 36)
        Me.tms_Create_Spalte.Text = "Spalte einfügen"
        '
        'tms_Delete_Spalte
        '
        Me.tms_Delete_Spalte.Name = "tms_Delete_Spalte"
        Me.tms_Delete_Spalte.Size = New System.Drawing.Size(259, 36)
        Me.tms_Delete_Spalte.Text = "Spalte löschen"
        '
        'tms_Insert_Karte
        '
        Me.tms_Insert_Karte.Enabled = False
        Me.tms_Insert_Karte.Name = "tms_Insert_Karte"
        Me.tms_Insert_Karte.Size = New System.Drawing.Size(259, 36)
        Me.tms_Insert_Karte.Text = "Karte einfügen"
        '
        'cms_Dummy
        '
        Me.cms_Dummy.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.cms_Dummy.Name = "cms_Karte"
        Me.cms_Dummy.Size = New System.Drawing.Size(61, 4)
        '
        'lbl_Start
        '
        Me.lbl_Start.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lbl_Start.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Start.Font = New System.Drawing.Font("Calibri", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Start.ForeColor = System.Drawing.Color.DarkGray
        Me.lbl_Start.Image = My.Resources.Resources.Schalter_AnstossPfeil_links
        Me.lbl_Start.Location = New System.Drawing.Point(735, 655)
        Me.lbl_Start.Name = "lbl_Start"
        Me.lbl_Start.Size = New System.Drawing.Size(25, 25)
        Me.lbl_Start.TabIndex = 0
        Me.lbl_Start.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tt_Plotmaker.SetToolTip(Me.lbl_Start, "An den Anfang")
        '
        'lbl_PRight
        '
        Me.lbl_PRight.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lbl_PRight.BackColor = System.Drawing.Color.Transparent
        Me.lbl_PRight.Font = New System.Drawing.Font("Calibri", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PRight.Image = My.Resources.Resources.Schalter_DoppelPfeil_rechts
        Me.lbl_PRight.Location = New System.Drawing.Point(890, 655)
        Me.lbl_PRight.Name = "lbl_PRight"
        Me.lbl_PRight.Size = New System.Drawing.Size(25, 25)
        Me.lbl_PRight.TabIndex = 0
        Me.lbl_PRight.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tt_Plotmaker.SetToolTip(Me.lbl_PRight, "Seite nach rechts")
        '
        'lbl_PLeft
        '
        Me.lbl_PLeft.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lbl_PLeft.BackColor = System.Drawing.Color.Transparent
        Me.lbl_PLeft.Font = New System.Drawing.Font("Calibri", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_PLeft.Image = My.Resources.Resources.Schalter_DoppelPfeil_links
        Me.lbl_PLeft.Location = New System.Drawing.Point(770, 655)
        Me.lbl_PLeft.Name = "lbl_PLeft"
        Me.lbl_PLeft.Size = New System.Drawing.Size(25, 25)
        Me.lbl_PLeft.TabIndex = 0
        Me.lbl_PLeft.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tt_Plotmaker.SetToolTip(Me.lbl_PLeft, "Eine Seite nach links")
        '
        'lbl_SLeft
        '
        Me.lbl_SLeft.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lbl_SLeft.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SLeft.Font = New System.Drawing.Font("Calibri", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SLeft.Image = My.Resources.Resources.Schalter_Pfeil_links
        Me.lbl_SLeft.Location = New System.Drawing.Point(805, 655)
        Me.lbl_SLeft.Name = "lbl_SLeft"
        Me.lbl_SLeft.Size = New System.Drawing.Size(25, 25)
        Me.lbl_SLeft.TabIndex = 0
        Me.lbl_SLeft.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tt_Plotmaker.SetToolTip(Me.lbl_SLeft, "Spalte nach links")
        '
        'lbl_SRight
        '
        Me.lbl_SRight.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lbl_SRight.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SRight.Font = New System.Drawing.Font("Calibri", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SRight.Image = My.Resources.Resources.Schalter_Pfeil_rechts
        Me.lbl_SRight.Location = New System.Drawing.Point(855, 655)
        Me.lbl_SRight.Name = "lbl_SRight"
        Me.lbl_SRight.Size = New System.Drawing.Size(25, 25)
        Me.lbl_SRight.TabIndex = 0
        Me.lbl_SRight.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tt_Plotmaker.SetToolTip(Me.lbl_SRight, "Eine Spalte nach rechts")
        '
        'lbl_End
        '
        Me.lbl_End.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lbl_End.BackColor = System.Drawing.Color.Transparent
        Me.lbl_End.Font = New System.Drawing.Font("Calibri", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_End.Image = My.Resources.Resources.Schalter_AnstossPfeil_rechts
        Me.lbl_End.Location = New System.Drawing.Point(925, 655)
        Me.lbl_End.Name = "lbl_End"
        Me.lbl_End.Size = New System.Drawing.Size(25, 25)
        Me.lbl_End.TabIndex = 0
        Me.lbl_End.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.tt_Plotmaker.SetToolTip(Me.lbl_End, "Ans Ende")
        '
        'btn_Create_Plotkarte
        '
        Me.btn_Create_Plotkarte.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Create_Plotkarte.BackColor = System.Drawing.Color.Transparent
        Me.btn_Create_Plotkarte.BackgroundImage = CType(resources.GetObject("btn_Create_Plotkarte.BackgroundImage"), System.Drawing.Image)
        Me.btn_Create_Plotkarte.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Create_Plotkarte.FlatAppearance.BorderSize = 0
        Me.btn_Create_Plotkarte.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Create_Plotkarte.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Create_Plotkarte.Location = New System.Drawing.Point(1336, 653)
        Me.btn_Create_Plotkarte.Name = "btn_Create_Plotkarte"
        Me.btn_Create_Plotkarte.Size = New System.Drawing.Size(120, 32)
        Me.btn_Create_Plotkarte.TabIndex = 0
        Me.btn_Create_Plotkarte.Text = "     Neue Karte"
        Me.tt_Plotmaker.SetToolTip(Me.btn_Create_Plotkarte, "Erzeugt ein neues Kärtchen")
        Me.btn_Create_Plotkarte.UseVisualStyleBackColor = False
        '
        'btn_OK
        '
        Me.btn_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_OK.BackColor = System.Drawing.Color.Transparent
        Me.btn_OK.BackgroundImage = CType(resources.GetObject("btn_OK.BackgroundImage"), System.Drawing.Image)
        Me.btn_OK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_OK.FlatAppearance.BorderSize = 0
        Me.btn_OK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_OK.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_OK.Location = New System.Drawing.Point(1614, 655)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(120, 32)
        Me.btn_OK.TabIndex = 0
        Me.btn_OK.Text = "   OK"
        Me.tt_Plotmaker.SetToolTip(Me.btn_OK, "Speichern und Dialog schließen")
        Me.btn_OK.UseVisualStyleBackColor = False
        '
        'btn_SavePlotboards
        '
        Me.btn_SavePlotboards.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_SavePlotboards.BackColor = System.Drawing.Color.Transparent
        Me.btn_SavePlotboards.BackgroundImage = CType(resources.GetObject("btn_SavePlotboards.BackgroundImage"), System.Drawing.Image)
        Me.btn_SavePlotboards.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_SavePlotboards.FlatAppearance.BorderSize = 0
        Me.btn_SavePlotboards.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_SavePlotboards.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_SavePlotboards.Location = New System.Drawing.Point(1475, 653)
        Me.btn_SavePlotboards.Name = "btn_SavePlotboards"
        Me.btn_SavePlotboards.Size = New System.Drawing.Size(120, 32)
        Me.btn_SavePlotboards.TabIndex = 0
        Me.btn_SavePlotboards.Text = "     Speichern"
        Me.tt_Plotmaker.SetToolTip(Me.btn_SavePlotboards, "Zwischenspeichern")
        Me.btn_SavePlotboards.UseVisualStyleBackColor = False
        '
        'ch_AutoArrange
        '
        Me.ch_AutoArrange.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.ch_AutoArrange.AutoSize = True
        Me.ch_AutoArrange.Checked = True
        Me.ch_AutoArrange.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ch_AutoArrange.Location = New System.Drawing.Point(586, 638)
        Me.ch_AutoArrange.Name = "ch_AutoArrange"
        Me.ch_AutoArrange.Size = New System.Drawing.Size(212, 41)
        Me.ch_AutoArrange.TabIndex = 161
        Me.ch_AutoArrange.Text = "Auto-Arrange"
        Me.tt_Plotmaker.SetToolTip(Me.ch_AutoArrange, "Karten in einer Spalte automatisch untereinander positionieren")
        Me.ch_AutoArrange.UseVisualStyleBackColor = True
        '
        't_PlotboardName
        '
        Me.t_PlotboardName.BackColor = System.Drawing.SystemColors.Info
        Me.t_PlotboardName.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_PlotboardName.Location = New System.Drawing.Point(900, 0)
        Me.t_PlotboardName.MaxLength = 100
        Me.t_PlotboardName.Name = "t_PlotboardName"
        Me.t_PlotboardName.Size = New System.Drawing.Size(200, 47)
        Me.t_PlotboardName.TabIndex = 3
        Me.t_PlotboardName.Visible = False
        '
        'cms_Kartentitel
        '
        Me.cms_Kartentitel.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.cms_Kartentitel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmItem_TitelÄndern, Me.tsmItem_FarbeÄndern, Me.tsmItem_KarteKopieren, Me.tsmItem_KarteLöschen})
        Me.cms_Kartentitel.Name = "cms_Karte"
        Me.cms_Kartentitel.Size = New System.Drawing.Size(298, 148)
        '
        'tsmItem_TitelÄndern
        '
        Me.tsmItem_TitelÄndern.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmItem_TitelÄndern.Name = "tsmItem_TitelÄndern"
        Me.tsmItem_TitelÄndern.Size = New System.Drawing.Size(297, 36)
        Me.tsmItem_TitelÄndern.Text = "Karten-Titel ändern"
        '
        'tsmItem_FarbeÄndern
        '
        Me.tsmItem_FarbeÄndern.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmItem_FarbeÄndern.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmItem_Color1, Me.tsmItem_Color2, Me.tsmItem_Color3, Me.tsmItem_Color4, Me.tsmItem_Color5, Me.tsmItem_Color6})
        Me.tsmItem_FarbeÄndern.Name = "tsmItem_FarbeÄndern"
        Me.tsmItem_FarbeÄndern.Size = New System.Drawing.Size(297, 36)
        Me.tsmItem_FarbeÄndern.Text = "Farbe ändern"
        '
        'tsmItem_Color1
        '
        Me.tsmItem_Color1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tsmItem_Color1.Name = "tsmItem_Color1"
        Me.tsmItem_Color1.Size = New System.Drawing.Size(99, 38)
        '
        'tsmItem_Color2
        '
        Me.tsmItem_Color2.BackColor = System.Drawing.Color.Gainsboro
        Me.tsmItem_Color2.Name = "tsmItem_Color2"
        Me.tsmItem_Color2.Size = New System.Drawing.Size(99, 38)
        '
        'tsmItem_Color3
        '
        Me.tsmItem_Color3.BackColor = System.Drawing.Color.LightGray
        Me.tsmItem_Color3.Name = "tsmItem_Color3"
        Me.tsmItem_Color3.Size = New System.Drawing.Size(99, 38)
        '
        'tsmItem_Color4
        '
        Me.tsmItem_Color4.BackColor = System.Drawing.Color.Silver
        Me.tsmItem_Color4.Name = "tsmItem_Color4"
        Me.tsmItem_Color4.Size = New System.Drawing.Size(99, 38)
        '
        'tsmItem_Color5
        '
        Me.tsmItem_Color5.BackColor = System.Drawing.Color.DarkGray
        Me.tsmItem_Color5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsmItem_Color5.Name = "tsmItem_Color5"
        Me.tsmItem_Color5.Size = New System.Drawing.Size(99, 38)
        '
        'tsmItem_Color6
        '
        Me.tsmItem_Color6.BackColor = System.Drawing.Color.Gray
        Me.tsmItem_Color6.Name = "tsmItem_Color6"
        Me.tsmItem_Color6.Size = New System.Drawing.Size(99, 38)
        '
        'tsmItem_KarteKopieren
        '
        Me.tsmItem_KarteKopieren.Name = "tsmItem_KarteKopieren"
        Me.tsmItem_KarteKopieren.Size = New System.Drawing.Size(297, 36)
        Me.tsmItem_KarteKopieren.Text = "Karte kopieren"
        '
        'tsmItem_KarteLöschen
        '
        Me.tsmItem_KarteLöschen.Name = "tsmItem_KarteLöschen"
        Me.tsmItem_KarteLöschen.Size = New System.Drawing.Size(297, 36)
        Me.tsmItem_KarteLöschen.Text = "Karte löschen"
        '
        't_Kartentitel
        '
        Me.t_Kartentitel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_Kartentitel.Location = New System.Drawing.Point(258, 659)
        Me.t_Kartentitel.MaxLength = 100
        Me.t_Kartentitel.Name = "t_Kartentitel"
        Me.t_Kartentitel.Size = New System.Drawing.Size(226, 35)
        Me.t_Kartentitel.TabIndex = 1
        Me.t_Kartentitel.Visible = False
        '
        'lbl_Spalten
        '
        Me.lbl_Spalten.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_Spalten.AutoSize = True
        Me.lbl_Spalten.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Spalten.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Spalten.Location = New System.Drawing.Point(55, 661)
        Me.lbl_Spalten.Name = "lbl_Spalten"
        Me.lbl_Spalten.Size = New System.Drawing.Size(138, 39)
        Me.lbl_Spalten.TabIndex = 6
        Me.lbl_Spalten.Text = "0 Spalten"
        '
        'lbl_ActPanels
        '
        Me.lbl_ActPanels.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_ActPanels.BackColor = System.Drawing.Color.SteelBlue
        Me.lbl_ActPanels.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ActPanels.Location = New System.Drawing.Point(145, 658)
        Me.lbl_ActPanels.Name = "lbl_ActPanels"
        Me.lbl_ActPanels.Size = New System.Drawing.Size(107, 23)
        Me.lbl_ActPanels.TabIndex = 7
        Me.lbl_ActPanels.Text = "ActPanels"
        Me.lbl_ActPanels.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_ActPanels.Visible = False
        '
        'tim_Scroll
        '
        Me.tim_Scroll.Interval = 25
        '
        'lbl_MinX
        '
        Me.lbl_MinX.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_MinX.AutoSize = True
        Me.lbl_MinX.Location = New System.Drawing.Point(978, 661)
        Me.lbl_MinX.Name = "lbl_MinX"
        Me.lbl_MinX.Size = New System.Drawing.Size(97, 37)
        Me.lbl_MinX.TabIndex = 8
        Me.lbl_MinX.Text = "Label1"
        Me.lbl_MinX.Visible = False
        '
        'lbl_SchnellStart
        '
        Me.lbl_SchnellStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_SchnellStart.AutoSize = True
        Me.lbl_SchnellStart.BackColor = System.Drawing.Color.Transparent
        Me.lbl_SchnellStart.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SchnellStart.ForeColor = System.Drawing.Color.MediumBlue
        Me.lbl_SchnellStart.Location = New System.Drawing.Point(7, 664)
        Me.lbl_SchnellStart.Name = "lbl_SchnellStart"
        Me.lbl_SchnellStart.Size = New System.Drawing.Size(60, 29)
        Me.lbl_SchnellStart.TabIndex = 160
        Me.lbl_SchnellStart.Text = "Hilfe"
        '
        'btn_Undo
        '
        Me.btn_Undo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Undo.BackColor = System.Drawing.Color.Transparent
        Me.btn_Undo.BackgroundImage = CType(resources.GetObject("btn_Undo.BackgroundImage"), System.Drawing.Image)
        Me.btn_Undo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Undo.FlatAppearance.BorderSize = 0
        Me.btn_Undo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Undo.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Undo.Location = New System.Drawing.Point(1144, 653)
        Me.btn_Undo.Name = "btn_Undo"
        Me.btn_Undo.Size = New System.Drawing.Size(161, 32)
        Me.btn_Undo.TabIndex = 0
        Me.btn_Undo.Text = "      Rückgängig machen"
        Me.btn_Undo.UseVisualStyleBackColor = False
        Me.btn_Undo.Visible = False
        '
        'Form_Plotmaker
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1738, 691)
        Me.Controls.Add(Me.ch_AutoArrange)
        Me.Controls.Add(Me.lbl_SchnellStart)
        Me.Controls.Add(Me.lbl_MinX)
        Me.Controls.Add(Me.lbl_ActPanels)
        Me.Controls.Add(Me.lbl_Spalten)
        Me.Controls.Add(Me.t_Kartentitel)
        Me.Controls.Add(Me.t_PlotboardName)
        Me.Controls.Add(Me.lbl_Start)
        Me.Controls.Add(Me.lbl_PRight)
        Me.Controls.Add(Me.lbl_PLeft)
        Me.Controls.Add(Me.lbl_SLeft)
        Me.Controls.Add(Me.lbl_SRight)
        Me.Controls.Add(Me.lbl_End)
        Me.Controls.Add(Me.btn_Create_Plotkarte)
        Me.Controls.Add(Me.Tab_Plotboards)
        Me.Controls.Add(Me.btn_Undo)
        Me.Controls.Add(Me.btn_OK)
        Me.Controls.Add(Me.btn_SavePlotboards)
        Me.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximumSize = New System.Drawing.Size(3024, 1550)
        Me.MinimumSize = New System.Drawing.Size(1024, 400)
        Me.Name = "Form_Plotmaker"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Plot-Designer 1.0.5"
        Me.Tab_Plotboards.ResumeLayout(False)
        Me.cms_Plotboard.ResumeLayout(False)
        Me.cms_Spalte.ResumeLayout(False)
        Me.cms_Kartentitel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_SavePlotboards As Button
    Friend WithEvents tab_Plot1 As TabPage
    Friend WithEvents Tab_Plotboards As TabControl
    Friend WithEvents cms_Spalte As ContextMenuStrip
    Friend WithEvents tms_Create_Spalte As ToolStripMenuItem
    Friend WithEvents tms_Delete_Spalte As ToolStripMenuItem
    Friend WithEvents cms_Dummy As ContextMenuStrip
    Friend WithEvents tt_Plotmaker As ToolTip
    Friend WithEvents btn_Create_Plotkarte As Button
    Friend WithEvents btn_Undo As Button
    Friend WithEvents lbl_End As Label
    Friend WithEvents lbl_Start As Label
    Friend WithEvents cms_Plotboard As ContextMenuStrip
    Friend WithEvents tsm_Item_Umbenennen As ToolStripMenuItem
    Friend WithEvents tsm_Item_Create As ToolStripMenuItem
    Friend WithEvents tsm_Item_Delete As ToolStripMenuItem
    Friend WithEvents t_PlotboardName As TextBox
    Friend WithEvents tms_Insert_Karte As ToolStripMenuItem
    Friend WithEvents lbl_SRight As Label
    Friend WithEvents lbl_SLeft As Label
    Friend WithEvents cms_Kartentitel As ContextMenuStrip
    Friend WithEvents tsmItem_TitelÄndern As ToolStripMenuItem
    Friend WithEvents tsmItem_FarbeÄndern As ToolStripMenuItem
    Friend WithEvents tsmItem_Color1 As ToolStripMenuItem
    Friend WithEvents tsmItem_Color2 As ToolStripMenuItem
    Friend WithEvents tsmItem_Color3 As ToolStripMenuItem
    Friend WithEvents tsmItem_Color4 As ToolStripMenuItem
    Friend WithEvents tsmItem_Color5 As ToolStripMenuItem
    Friend WithEvents tsmItem_Color6 As ToolStripMenuItem
    Friend WithEvents t_Kartentitel As TextBox
    Friend WithEvents tsmItem_KarteKopieren As ToolStripMenuItem
    Friend WithEvents tsmItem_KarteLöschen As ToolStripMenuItem
    Friend WithEvents lbl_PLeft As Label
    Friend WithEvents lbl_PRight As Label
    Friend WithEvents lbl_Spalten As Label
    Friend WithEvents lbl_ActPanels As Label
    Friend WithEvents tim_Scroll As Timer
    Friend WithEvents lbl_MinX As Label
    Friend WithEvents lbl_SchnellStart As Label
    Friend WithEvents btn_OK As Button
    Friend WithEvents ch_AutoArrange As CheckBox
End Class
