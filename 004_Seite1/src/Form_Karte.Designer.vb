<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Karte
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Karte))
        Me.lbl_Hilfe = New System.Windows.Forms.Label()
        Me.ofd_Karte = New System.Windows.Forms.OpenFileDialog()
        Me.cm_MapMarker = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmItem_MMBackColor = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmItem_BGImage = New System.Windows.Forms.ToolStripMenuItem()
        Me.BGItem_Antik = New System.Windows.Forms.ToolStripMenuItem()
        Me.BGItem_Papier = New System.Windows.Forms.ToolStripMenuItem()
        Me.BGItem_Pergament = New System.Windows.Forms.ToolStripMenuItem()
        Me.BGItem_Marmor = New System.Windows.Forms.ToolStripMenuItem()
        Me.BGItem_Sandstein = New System.Windows.Forms.ToolStripMenuItem()
        Me.BGItem_Stahl = New System.Windows.Forms.ToolStripMenuItem()
        Me.BGItem_Wasser = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmItem_MMColor = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmItem_Schriftfarbe = New System.Windows.Forms.ToolStripMenuItem()
        Me.BGItem_Schwarz = New System.Windows.Forms.ToolStripMenuItem()
        Me.BGItem_Weiss = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmItem_Löschen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mst_Main = New System.Windows.Forms.MenuStrip()
        Me.tsmItem_New_Plan = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmItem_New_MapMarker = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmItem_New_Distanz = New NorvoZo.Drawing.MenuItem()
        Me.tsmItem_New_Wegstrecke = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmDItem_StartTyp = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmItem_LinienEnden = New System.Windows.Forms.ToolStripComboBox()
        Me.tsmItem_Typ = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmItem_LinienTyp = New System.Windows.Forms.ToolStripComboBox()
        Me.tsmItem_LFarbe = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmItem_Farbe = New System.Windows.Forms.ToolStripComboBox()
        Me.tsmItem_LDicke = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmItem_Strichstärke = New System.Windows.Forms.ToolStripComboBox()
        Me.tab_Karten = New System.Windows.Forms.TabControl()
        Me.cm_Plan = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.BGItem_ChangeName = New System.Windows.Forms.ToolStripMenuItem()
        Me.BGItem_DeletePlan = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.cm_MapLine = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmItem_Linienfarbe = New System.Windows.Forms.ToolStripMenuItem()
        Me.BlauToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RotToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GrünToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GelbToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SchwarzToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmItem_LineType = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmItem_Durchgezogen = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmItem_Gestrichelt = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmItem_StrichPunkt = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmItem_StrichPunktPunkt = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmItem_Gepunktet = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmItem_StartTyp = New System.Windows.Forms.ToolStripMenuItem()
        Me.PfeilToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KreisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuadratToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StrichstärkeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmItem_SS2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmItem_SS3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmItem_SS4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmItem_SS5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmItem_SS7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmItem_DeletePoint = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmItem_DeleteLine = New System.Windows.Forms.ToolStripMenuItem()
        Me.t_PlanName = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btn_OK = New System.Windows.Forms.Button()
        Me.btn_Save_Karte = New System.Windows.Forms.Button()
        Me.btn_Delete_Plan = New System.Windows.Forms.Button()
        Me.cm_MapMarker.SuspendLayout()
        Me.mst_Main.SuspendLayout()
        Me.tab_Karten.SuspendLayout()
        Me.cm_Plan.SuspendLayout()
        Me.cm_MapLine.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_Hilfe
        '
        Me.lbl_Hilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_Hilfe.AutoSize = True
        Me.lbl_Hilfe.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Hilfe.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Hilfe.ForeColor = System.Drawing.Color.MediumBlue
        Me.lbl_Hilfe.Location = New System.Drawing.Point(3, 18)
        Me.lbl_Hilfe.Name = "lbl_Hilfe"
        Me.lbl_Hilfe.Size = New System.Drawing.Size(30, 14)
        Me.lbl_Hilfe.TabIndex = 165
        Me.lbl_Hilfe.Text = "Hilfe"
        '
        'ofd_Karte
        '
        Me.ofd_Karte.DefaultExt = "png"
        Me.ofd_Karte.Filter = "Grafik-Dateien|*.png;*.jpg;*.gif;*.bmp"
        Me.ofd_Karte.InitialDirectory = "C:\Temp"
        Me.ofd_Karte.Title = "Kartengrafik auswählen"
        '
        'cm_MapMarker
        '
        Me.cm_MapMarker.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.cm_MapMarker.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmItem_MMBackColor, Me.tsmItem_BGImage, Me.ToolStripSeparator2, Me.tsmItem_MMColor, Me.tsmItem_Schriftfarbe, Me.ToolStripSeparator1, Me.tsmItem_Löschen})
        Me.cm_MapMarker.Name = "cm_MapMarker"
        Me.cm_MapMarker.Size = New System.Drawing.Size(170, 126)
        '
        'tsmItem_MMBackColor
        '
        Me.tsmItem_MMBackColor.Name = "tsmItem_MMBackColor"
        Me.tsmItem_MMBackColor.Size = New System.Drawing.Size(169, 22)
        Me.tsmItem_MMBackColor.Text = "Hintergrundfarbe"
        '
        'tsmItem_BGImage
        '
        Me.tsmItem_BGImage.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BGItem_Antik, Me.BGItem_Papier, Me.BGItem_Pergament, Me.BGItem_Marmor, Me.BGItem_Sandstein, Me.BGItem_Stahl, Me.BGItem_Wasser})
        Me.tsmItem_BGImage.Name = "tsmItem_BGImage"
        Me.tsmItem_BGImage.Size = New System.Drawing.Size(169, 22)
        Me.tsmItem_BGImage.Text = "Hintergrundgrafik"
        '
        'BGItem_Antik
        '
        Me.BGItem_Antik.Name = "BGItem_Antik"
        Me.BGItem_Antik.Size = New System.Drawing.Size(132, 22)
        Me.BGItem_Antik.Text = "Antik"
        '
        'BGItem_Papier
        '
        Me.BGItem_Papier.Name = "BGItem_Papier"
        Me.BGItem_Papier.Size = New System.Drawing.Size(132, 22)
        Me.BGItem_Papier.Text = "Papier"
        '
        'BGItem_Pergament
        '
        Me.BGItem_Pergament.Name = "BGItem_Pergament"
        Me.BGItem_Pergament.Size = New System.Drawing.Size(132, 22)
        Me.BGItem_Pergament.Text = "Pergament"
        '
        'BGItem_Marmor
        '
        Me.BGItem_Marmor.Name = "BGItem_Marmor"
        Me.BGItem_Marmor.Size = New System.Drawing.Size(132, 22)
        Me.BGItem_Marmor.Text = "Marmor"
        '
        'BGItem_Sandstein
        '
        Me.BGItem_Sandstein.Name = "BGItem_Sandstein"
        Me.BGItem_Sandstein.Size = New System.Drawing.Size(132, 22)
        Me.BGItem_Sandstein.Text = "Sandstein"
        '
        'BGItem_Stahl
        '
        Me.BGItem_Stahl.Name = "BGItem_Stahl"
        Me.BGItem_Stahl.Size = New System.Drawing.Size(132, 22)
        Me.BGItem_Stahl.Text = "Stahl"
        '
        'BGItem_Wasser
        '
        Me.BGItem_Wasser.Name = "BGItem_Wasser"
        Me.BGItem_Wasser.Size = New System.Drawing.Size(132, 22)
        Me.BGItem_Wasser.Text = "Wasser"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(166, 6)
        '
        'tsmItem_MMColor
        '
        Me.tsmItem_MMColor.Name = "tsmItem_MMColor"
        Me.tsmItem_MMColor.Size = New System.Drawing.Size(169, 22)
        Me.tsmItem_MMColor.Text = "Eckfarbe"
        '
        'tsmItem_Schriftfarbe
        '
        Me.tsmItem_Schriftfarbe.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BGItem_Schwarz, Me.BGItem_Weiss})
        Me.tsmItem_Schriftfarbe.Name = "tsmItem_Schriftfarbe"
        Me.tsmItem_Schriftfarbe.Size = New System.Drawing.Size(169, 22)
        Me.tsmItem_Schriftfarbe.Text = "Schriftfarbe"
        '
        'BGItem_Schwarz
        '
        Me.BGItem_Schwarz.Name = "BGItem_Schwarz"
        Me.BGItem_Schwarz.Size = New System.Drawing.Size(117, 22)
        Me.BGItem_Schwarz.Text = "Schwarz"
        '
        'BGItem_Weiss
        '
        Me.BGItem_Weiss.Name = "BGItem_Weiss"
        Me.BGItem_Weiss.Size = New System.Drawing.Size(117, 22)
        Me.BGItem_Weiss.Text = "Weiß"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(166, 6)
        '
        'tsmItem_Löschen
        '
        Me.tsmItem_Löschen.Name = "tsmItem_Löschen"
        Me.tsmItem_Löschen.Size = New System.Drawing.Size(169, 22)
        Me.tsmItem_Löschen.Text = "Löschen"
        '
        'mst_Main
        '
        Me.mst_Main.AutoSize = False
        Me.mst_Main.BackColor = System.Drawing.Color.Gainsboro
        Me.mst_Main.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mst_Main.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.mst_Main.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmItem_New_Plan, Me.tsmItem_New_MapMarker, Me.tsmItem_New_Distanz, Me.tsmItem_New_Wegstrecke, Me.tsmDItem_StartTyp, Me.tsmItem_LinienEnden, Me.tsmItem_Typ, Me.tsmItem_LinienTyp, Me.tsmItem_LFarbe, Me.tsmItem_Farbe, Me.tsmItem_LDicke, Me.tsmItem_Strichstärke})
        Me.mst_Main.Location = New System.Drawing.Point(0, 0)
        Me.mst_Main.Name = "mst_Main"
        Me.mst_Main.Size = New System.Drawing.Size(1384, 34)
        Me.mst_Main.TabIndex = 250
        Me.mst_Main.Text = "MenuStrip1"
        '
        'tsmItem_New_Plan
        '
        Me.tsmItem_New_Plan.Image = CType(resources.GetObject("tsmItem_New_Plan.Image"), System.Drawing.Image)
        Me.tsmItem_New_Plan.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmItem_New_Plan.Name = "tsmItem_New_Plan"
        Me.tsmItem_New_Plan.Size = New System.Drawing.Size(117, 30)
        Me.tsmItem_New_Plan.Text = "Neuer Plan"
        '
        'tsmItem_New_MapMarker
        '
        Me.tsmItem_New_MapMarker.BackColor = System.Drawing.Color.Transparent
        Me.tsmItem_New_MapMarker.Image = CType(resources.GetObject("tsmItem_New_MapMarker.Image"), System.Drawing.Image)
        Me.tsmItem_New_MapMarker.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmItem_New_MapMarker.Name = "tsmItem_New_MapMarker"
        Me.tsmItem_New_MapMarker.Size = New System.Drawing.Size(134, 30)
        Me.tsmItem_New_MapMarker.Text = "Neuer Marker"
        '
        'tsmItem_New_Distanz
        '
        Me.tsmItem_New_Distanz.Image = My.Resources.Resources.Button_Distanz_28
        Me.tsmItem_New_Distanz.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmItem_New_Distanz.Name = "tsmItem_New_Distanz"
        Me.tsmItem_New_Distanz.Size = New System.Drawing.Size(158, 30)
        Me.tsmItem_New_Distanz.Text = "Neue Distanzlinie"
        '
        'tsmItem_New_Wegstrecke
        '
        Me.tsmItem_New_Wegstrecke.Image = My.Resources.Resources.Button_Weg_282
        Me.tsmItem_New_Wegstrecke.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmItem_New_Wegstrecke.Name = "tsmItem_New_Wegstrecke"
        Me.tsmItem_New_Wegstrecke.Size = New System.Drawing.Size(157, 30)
        Me.tsmItem_New_Wegstrecke.Text = "Neue Wegstrecke"
        '
        'tsmDItem_StartTyp
        '
        Me.tsmDItem_StartTyp.Name = "tsmDItem_StartTyp"
        Me.tsmDItem_StartTyp.Size = New System.Drawing.Size(102, 30)
        Me.tsmDItem_StartTyp.Text = "Linien-Enden"
        Me.tsmDItem_StartTyp.Visible = False
        '
        'tsmItem_LinienEnden
        '
        Me.tsmItem_LinienEnden.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tsmItem_LinienEnden.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsmItem_LinienEnden.Items.AddRange(New Object() {"Pfeilenden", "Punktenden", "Ringenden"})
        Me.tsmItem_LinienEnden.Name = "tsmItem_LinienEnden"
        Me.tsmItem_LinienEnden.Size = New System.Drawing.Size(100, 30)
        Me.tsmItem_LinienEnden.Visible = False
        '
        'tsmItem_Typ
        '
        Me.tsmItem_Typ.Name = "tsmItem_Typ"
        Me.tsmItem_Typ.Size = New System.Drawing.Size(90, 30)
        Me.tsmItem_Typ.Text = "    Linientyp"
        Me.tsmItem_Typ.Visible = False
        '
        'tsmItem_LinienTyp
        '
        Me.tsmItem_LinienTyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tsmItem_LinienTyp.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsmItem_LinienTyp.Items.AddRange(New Object() {"Durchgezogen", "Gestrichelt", "Strich-Punkt", "Strich-Punkt-Punkt", "Gepunktet"})
        Me.tsmItem_LinienTyp.Name = "tsmItem_LinienTyp"
        Me.tsmItem_LinienTyp.Size = New System.Drawing.Size(130, 30)
        Me.tsmItem_LinienTyp.Visible = False
        '
        'tsmItem_LFarbe
        '
        Me.tsmItem_LFarbe.Name = "tsmItem_LFarbe"
        Me.tsmItem_LFarbe.Size = New System.Drawing.Size(103, 30)
        Me.tsmItem_LFarbe.Text = "    Linienfarbe"
        Me.tsmItem_LFarbe.Visible = False
        '
        'tsmItem_Farbe
        '
        Me.tsmItem_Farbe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tsmItem_Farbe.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsmItem_Farbe.Items.AddRange(New Object() {"Rot", "Blau ", "Grün", "Gelb", "Schwarz"})
        Me.tsmItem_Farbe.Name = "tsmItem_Farbe"
        Me.tsmItem_Farbe.Size = New System.Drawing.Size(90, 30)
        Me.tsmItem_Farbe.Visible = False
        '
        'tsmItem_LDicke
        '
        Me.tsmItem_LDicke.Name = "tsmItem_LDicke"
        Me.tsmItem_LDicke.Size = New System.Drawing.Size(102, 30)
        Me.tsmItem_LDicke.Text = "   Strichstärke"
        Me.tsmItem_LDicke.Visible = False
        '
        'tsmItem_Strichstärke
        '
        Me.tsmItem_Strichstärke.AutoSize = False
        Me.tsmItem_Strichstärke.Items.AddRange(New Object() {"2", "3", "4", "5", "7"})
        Me.tsmItem_Strichstärke.Name = "tsmItem_Strichstärke"
        Me.tsmItem_Strichstärke.Size = New System.Drawing.Size(50, 23)
        Me.tsmItem_Strichstärke.Visible = False
        '
        'tab_Karten
        '
        Me.tab_Karten.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tab_Karten.ContextMenuStrip = Me.cm_Plan
        Me.tab_Karten.Controls.Add(Me.TabPage1)
        Me.tab_Karten.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.tab_Karten.HotTrack = True
        Me.tab_Karten.ItemSize = New System.Drawing.Size(200, 23)
        Me.tab_Karten.Location = New System.Drawing.Point(5, 35)
        Me.tab_Karten.Margin = New System.Windows.Forms.Padding(0)
        Me.tab_Karten.Name = "tab_Karten"
        Me.tab_Karten.SelectedIndex = 0
        Me.tab_Karten.Size = New System.Drawing.Size(1384, 600)
        Me.tab_Karten.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tab_Karten.TabIndex = 0
        Me.tab_Karten.TabStop = False
        '
        'cm_Plan
        '
        Me.cm_Plan.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.cm_Plan.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BGItem_ChangeName, Me.BGItem_DeletePlan})
        Me.cm_Plan.Name = "cm_Plan"
        Me.cm_Plan.Size = New System.Drawing.Size(206, 48)
        '
        'BGItem_ChangeName
        '
        Me.BGItem_ChangeName.Name = "BGItem_ChangeName"
        Me.BGItem_ChangeName.Size = New System.Drawing.Size(205, 22)
        Me.BGItem_ChangeName.Text = "Planbezeichnung ändern"
        '
        'BGItem_DeletePlan
        '
        Me.BGItem_DeletePlan.Name = "BGItem_DeletePlan"
        Me.BGItem_DeletePlan.Size = New System.Drawing.Size(205, 22)
        Me.BGItem_DeletePlan.Text = "Plan löschen"
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.DarkGray
        Me.TabPage1.Location = New System.Drawing.Point(4, 27)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(1)
        Me.TabPage1.Size = New System.Drawing.Size(1376, 569)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "NEU"
        '
        'cm_MapLine
        '
        Me.cm_MapLine.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.cm_MapLine.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmItem_Linienfarbe, Me.tsmItem_LineType, Me.tsmItem_StartTyp, Me.StrichstärkeToolStripMenuItem, Me.ToolStripSeparator3, Me.tsmItem_DeletePoint, Me.tsmItem_DeleteLine})
        Me.cm_MapLine.Name = "cm_MapLine"
        Me.cm_MapLine.Size = New System.Drawing.Size(150, 142)
        '
        'tsmItem_Linienfarbe
        '
        Me.tsmItem_Linienfarbe.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BlauToolStripMenuItem, Me.RotToolStripMenuItem, Me.GrünToolStripMenuItem, Me.GelbToolStripMenuItem, Me.SchwarzToolStripMenuItem})
        Me.tsmItem_Linienfarbe.Name = "tsmItem_Linienfarbe"
        Me.tsmItem_Linienfarbe.Size = New System.Drawing.Size(149, 22)
        Me.tsmItem_Linienfarbe.Text = "Linienfarbe"
        '
        'BlauToolStripMenuItem
        '
        Me.BlauToolStripMenuItem.Name = "BlauToolStripMenuItem"
        Me.BlauToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.BlauToolStripMenuItem.Text = "Blau"
        '
        'RotToolStripMenuItem
        '
        Me.RotToolStripMenuItem.Name = "RotToolStripMenuItem"
        Me.RotToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.RotToolStripMenuItem.Text = "Rot"
        '
        'GrünToolStripMenuItem
        '
        Me.GrünToolStripMenuItem.Name = "GrünToolStripMenuItem"
        Me.GrünToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.GrünToolStripMenuItem.Text = "Grün"
        '
        'GelbToolStripMenuItem
        '
        Me.GelbToolStripMenuItem.Name = "GelbToolStripMenuItem"
        Me.GelbToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.GelbToolStripMenuItem.Text = "Gelb"
        '
        'SchwarzToolStripMenuItem
        '
        Me.SchwarzToolStripMenuItem.Name = "SchwarzToolStripMenuItem"
        Me.SchwarzToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.SchwarzToolStripMenuItem.Text = "Schwarz"
        '
        'tsmItem_LineType
        '
        Me.tsmItem_LineType.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmItem_Durchgezogen, Me.tsmItem_Gestrichelt, Me.tsmItem_StrichPunkt, Me.tsmItem_StrichPunktPunkt, Me.tsmItem_Gepunktet})
        Me.tsmItem_LineType.Name = "tsmItem_LineType"
        Me.tsmItem_LineType.Size = New System.Drawing.Size(149, 22)
        Me.tsmItem_LineType.Text = "Linien-Typ"
        '
        'tsmItem_Durchgezogen
        '
        Me.tsmItem_Durchgezogen.Name = "tsmItem_Durchgezogen"
        Me.tsmItem_Durchgezogen.Size = New System.Drawing.Size(176, 22)
        Me.tsmItem_Durchgezogen.Text = "Durchgezogen"
        '
        'tsmItem_Gestrichelt
        '
        Me.tsmItem_Gestrichelt.Name = "tsmItem_Gestrichelt"
        Me.tsmItem_Gestrichelt.Size = New System.Drawing.Size(176, 22)
        Me.tsmItem_Gestrichelt.Text = "Gestrichelt"
        '
        'tsmItem_StrichPunkt
        '
        Me.tsmItem_StrichPunkt.Name = "tsmItem_StrichPunkt"
        Me.tsmItem_StrichPunkt.Size = New System.Drawing.Size(176, 22)
        Me.tsmItem_StrichPunkt.Text = "Strich-Punkt"
        '
        'tsmItem_StrichPunktPunkt
        '
        Me.tsmItem_StrichPunktPunkt.Name = "tsmItem_StrichPunktPunkt"
        Me.tsmItem_StrichPunktPunkt.Size = New System.Drawing.Size(176, 22)
        Me.tsmItem_StrichPunktPunkt.Text = "Strich-Punkt-Punkt"
        '
        'tsmItem_Gepunktet
        '
        Me.tsmItem_Gepunktet.Name = "tsmItem_Gepunktet"
        Me.tsmItem_Gepunktet.Size = New System.Drawing.Size(176, 22)
        Me.tsmItem_Gepunktet.Text = "Gepunktet"
        '
        'tsmItem_StartTyp
        '
        Me.tsmItem_StartTyp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PfeilToolStripMenuItem, Me.KreisToolStripMenuItem, Me.RingToolStripMenuItem, Me.QuadratToolStripMenuItem})
        Me.tsmItem_StartTyp.Name = "tsmItem_StartTyp"
        Me.tsmItem_StartTyp.Size = New System.Drawing.Size(149, 22)
        Me.tsmItem_StartTyp.Text = "Linien-Enden"
        '
        'PfeilToolStripMenuItem
        '
        Me.PfeilToolStripMenuItem.Name = "PfeilToolStripMenuItem"
        Me.PfeilToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.PfeilToolStripMenuItem.Text = "Pfeil"
        '
        'KreisToolStripMenuItem
        '
        Me.KreisToolStripMenuItem.Name = "KreisToolStripMenuItem"
        Me.KreisToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.KreisToolStripMenuItem.Text = "Kreis"
        '
        'RingToolStripMenuItem
        '
        Me.RingToolStripMenuItem.Name = "RingToolStripMenuItem"
        Me.RingToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.RingToolStripMenuItem.Text = "Ring"
        '
        'QuadratToolStripMenuItem
        '
        Me.QuadratToolStripMenuItem.Name = "QuadratToolStripMenuItem"
        Me.QuadratToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.QuadratToolStripMenuItem.Text = "Quadrat"
        '
        'StrichstärkeToolStripMenuItem
        '
        Me.StrichstärkeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmItem_SS2, Me.tsmItem_SS3, Me.tsmItem_SS4, Me.tsmItem_SS5, Me.tsmItem_SS7})
        Me.StrichstärkeToolStripMenuItem.Name = "StrichstärkeToolStripMenuItem"
        Me.StrichstärkeToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.StrichstärkeToolStripMenuItem.Text = "Strichstärke"
        '
        'tsmItem_SS2
        '
        Me.tsmItem_SS2.Name = "tsmItem_SS2"
        Me.tsmItem_SS2.Size = New System.Drawing.Size(80, 22)
        Me.tsmItem_SS2.Text = "2"
        '
        'tsmItem_SS3
        '
        Me.tsmItem_SS3.Name = "tsmItem_SS3"
        Me.tsmItem_SS3.Size = New System.Drawing.Size(80, 22)
        Me.tsmItem_SS3.Text = "3"
        '
        'tsmItem_SS4
        '
        Me.tsmItem_SS4.Name = "tsmItem_SS4"
        Me.tsmItem_SS4.Size = New System.Drawing.Size(80, 22)
        Me.tsmItem_SS4.Text = "4"
        '
        'tsmItem_SS5
        '
        Me.tsmItem_SS5.Name = "tsmItem_SS5"
        Me.tsmItem_SS5.Size = New System.Drawing.Size(80, 22)
        Me.tsmItem_SS5.Text = "5"
        '
        'tsmItem_SS7
        '
        Me.tsmItem_SS7.Name = "tsmItem_SS7"
        Me.tsmItem_SS7.Size = New System.Drawing.Size(80, 22)
        Me.tsmItem_SS7.Text = "7"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(146, 6)
        '
        'tsmItem_DeletePoint
        '
        Me.tsmItem_DeletePoint.Name = "tsmItem_DeletePoint"
        Me.tsmItem_DeletePoint.Size = New System.Drawing.Size(149, 22)
        Me.tsmItem_DeletePoint.Text = "Punkt löschen"
        Me.tsmItem_DeletePoint.Visible = False
        '
        'tsmItem_DeleteLine
        '
        Me.tsmItem_DeleteLine.Name = "tsmItem_DeleteLine"
        Me.tsmItem_DeleteLine.Size = New System.Drawing.Size(149, 22)
        Me.tsmItem_DeleteLine.Text = "Linie löschen"
        '
        't_PlanName
        '
        Me.t_PlanName.BackColor = System.Drawing.Color.Ivory
        Me.t_PlanName.Location = New System.Drawing.Point(1181, 35)
        Me.t_PlanName.Name = "t_PlanName"
        Me.t_PlanName.Size = New System.Drawing.Size(200, 26)
        Me.t_PlanName.TabIndex = 251
        Me.t_PlanName.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btn_OK)
        Me.Panel1.Controls.Add(Me.btn_Save_Karte)
        Me.Panel1.Controls.Add(Me.lbl_Hilfe)
        Me.Panel1.Controls.Add(Me.btn_Delete_Plan)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 634)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1384, 57)
        Me.Panel1.TabIndex = 252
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
        Me.btn_OK.Location = New System.Drawing.Point(1242, 14)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(120, 32)
        Me.btn_OK.TabIndex = 163
        Me.btn_OK.Text = "   OK"
        Me.btn_OK.UseVisualStyleBackColor = False
        '
        'btn_Save_Karte
        '
        Me.btn_Save_Karte.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Save_Karte.BackColor = System.Drawing.Color.Transparent
        Me.btn_Save_Karte.BackgroundImage = CType(resources.GetObject("btn_Save_Karte.BackgroundImage"), System.Drawing.Image)
        Me.btn_Save_Karte.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Save_Karte.FlatAppearance.BorderSize = 0
        Me.btn_Save_Karte.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Save_Karte.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Save_Karte.Location = New System.Drawing.Point(1103, 14)
        Me.btn_Save_Karte.Name = "btn_Save_Karte"
        Me.btn_Save_Karte.Size = New System.Drawing.Size(120, 32)
        Me.btn_Save_Karte.TabIndex = 164
        Me.btn_Save_Karte.Text = "     Speichern"
        Me.btn_Save_Karte.UseVisualStyleBackColor = False
        '
        'btn_Delete_Plan
        '
        Me.btn_Delete_Plan.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Delete_Plan.BackColor = System.Drawing.Color.Transparent
        Me.btn_Delete_Plan.BackgroundImage = CType(resources.GetObject("btn_Delete_Plan.BackgroundImage"), System.Drawing.Image)
        Me.btn_Delete_Plan.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Delete_Plan.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btn_Delete_Plan.FlatAppearance.BorderSize = 0
        Me.btn_Delete_Plan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Delete_Plan.Location = New System.Drawing.Point(929, 14)
        Me.btn_Delete_Plan.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Delete_Plan.Name = "btn_Delete_Plan"
        Me.btn_Delete_Plan.Size = New System.Drawing.Size(120, 32)
        Me.btn_Delete_Plan.TabIndex = 166
        Me.btn_Delete_Plan.Tag = "0"
        Me.btn_Delete_Plan.Text = "Plan löschen"
        Me.btn_Delete_Plan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Delete_Plan.UseVisualStyleBackColor = False
        '
        'Form_Karte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1384, 691)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.t_PlanName)
        Me.Controls.Add(Me.tab_Karten)
        Me.Controls.Add(Me.mst_Main)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.mst_Main
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "Form_Karte"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Pläne bearbeiten"
        Me.cm_MapMarker.ResumeLayout(False)
        Me.mst_Main.ResumeLayout(False)
        Me.mst_Main.PerformLayout()
        Me.tab_Karten.ResumeLayout(False)
        Me.cm_Plan.ResumeLayout(False)
        Me.cm_MapLine.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
Friend WithEvents lbl_Hilfe As Label
Friend WithEvents btn_OK As Button
Friend WithEvents btn_Save_Karte As System.Windows.Forms.Button
Friend WithEvents btn_Delete_Plan As System.Windows.Forms.Button
Friend WithEvents ofd_Karte As OpenFileDialog
Friend WithEvents cm_MapMarker As ContextMenuStrip
Friend WithEvents tsmItem_Löschen As ToolStripMenuItem
Friend WithEvents mst_Main As MenuStrip
Friend WithEvents tsmItem_New_Plan As ToolStripMenuItem
Friend WithEvents tsmItem_New_MapMarker As ToolStripMenuItem
Friend WithEvents tsmItem_Farbe As ToolStripComboBox
Friend WithEvents tsmItem_LFarbe As ToolStripMenuItem
Friend WithEvents tab_Karten As TabControl
Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
Friend WithEvents tsmItem_New_Distanz As NorvoZo.Drawing.MenuItem
Friend WithEvents tsmItem_New_Wegstrecke As ToolStripMenuItem
Friend WithEvents tsmItem_MMBackColor As ToolStripMenuItem
Friend WithEvents tsmItem_MMColor As ToolStripMenuItem
Friend WithEvents tsmItem_BGImage As ToolStripMenuItem
Friend WithEvents tsmItem_LinienTyp As ToolStripComboBox
Friend WithEvents tsmItem_Typ As ToolStripMenuItem
Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
Friend WithEvents tsmItem_Schriftfarbe As ToolStripMenuItem
Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
Friend WithEvents cm_MapLine As ContextMenuStrip
Friend WithEvents tsmItem_Linienfarbe As ToolStripMenuItem
Friend WithEvents tsmItem_LineType As ToolStripMenuItem
Friend WithEvents tsmItem_Durchgezogen As ToolStripMenuItem
Friend WithEvents tsmItem_Gestrichelt As ToolStripMenuItem
Friend WithEvents tsmItem_StrichPunkt As ToolStripMenuItem
Friend WithEvents tsmItem_StrichPunktPunkt As ToolStripMenuItem
Friend WithEvents tsmItem_Gepunktet As ToolStripMenuItem
Friend WithEvents tsmItem_StartTyp As ToolStripMenuItem
Friend WithEvents KreisToolStripMenuItem As ToolStripMenuItem
Friend WithEvents RingToolStripMenuItem As ToolStripMenuItem
Friend WithEvents PfeilToolStripMenuItem As ToolStripMenuItem
Friend WithEvents StrichstärkeToolStripMenuItem As ToolStripMenuItem
Friend WithEvents tsmItem_SS2 As ToolStripMenuItem
Friend WithEvents tsmItem_SS3 As ToolStripMenuItem
Friend WithEvents tsmItem_SS4 As ToolStripMenuItem
Friend WithEvents tsmItem_SS5 As ToolStripMenuItem
Friend WithEvents tsmItem_SS7 As ToolStripMenuItem
Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
Friend WithEvents tsmItem_DeletePoint As ToolStripMenuItem
Friend WithEvents tsmItem_DeleteLine As ToolStripMenuItem
Friend WithEvents tsmItem_LinienEnden As ToolStripComboBox
Friend WithEvents tsmDItem_StartTyp As ToolStripMenuItem
Friend WithEvents BlauToolStripMenuItem As ToolStripMenuItem
Friend WithEvents RotToolStripMenuItem As ToolStripMenuItem
Friend WithEvents GrünToolStripMenuItem As ToolStripMenuItem
Friend WithEvents GelbToolStripMenuItem As ToolStripMenuItem
Friend WithEvents SchwarzToolStripMenuItem As ToolStripMenuItem
Friend WithEvents QuadratToolStripMenuItem As ToolStripMenuItem
Friend WithEvents tsmItem_LDicke As ToolStripMenuItem
Friend WithEvents tsmItem_Strichstärke As ToolStripComboBox
Friend WithEvents BGItem_Antik As ToolStripMenuItem
Friend WithEvents BGItem_Papier As ToolStripMenuItem
Friend WithEvents BGItem_Pergament As ToolStripMenuItem
Friend WithEvents BGItem_Marmor As ToolStripMenuItem
Friend WithEvents BGItem_Sandstein As ToolStripMenuItem
Friend WithEvents BGItem_Stahl As ToolStripMenuItem
Friend WithEvents BGItem_Wasser As ToolStripMenuItem
Friend WithEvents t_PlanName As TextBox
Friend WithEvents BGItem_Schwarz As ToolStripMenuItem
Friend WithEvents BGItem_Weiss As ToolStripMenuItem
Friend WithEvents cm_Plan As ContextMenuStrip
Friend WithEvents BGItem_ChangeName As ToolStripMenuItem
Friend WithEvents BGItem_DeletePlan As ToolStripMenuItem
Friend WithEvents Panel1 As Panel
End Class
