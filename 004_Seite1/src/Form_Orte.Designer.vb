<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Orte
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Orte))
        Me.t_LOC_ID = New System.Windows.Forms.TextBox()
        Me.t_Custom1 = New System.Windows.Forms.TextBox()
        Me.t_Custom4 = New System.Windows.Forms.TextBox()
        Me.t_Lage = New System.Windows.Forms.TextBox()
        Me.lbl_Lage = New System.Windows.Forms.Label()
        Me.t_Custom3 = New System.Windows.Forms.TextBox()
        Me.t_CharacterArchitekturStil = New System.Windows.Forms.TextBox()
        Me.lbl_Charakter = New System.Windows.Forms.Label()
        Me.t_UndSonst = New System.Windows.Forms.TextBox()
        Me.lbl_UndSonst = New System.Windows.Forms.Label()
        Me.t_Custom2 = New System.Windows.Forms.TextBox()
        Me.t_AusdehnungAbmessung = New System.Windows.Forms.TextBox()
        Me.lbl_Profil = New System.Windows.Forms.Label()
        Me.t_Bezeichnung = New System.Windows.Forms.TextBox()
        Me.lbl_NameBezeichnung = New System.Windows.Forms.Label()
        Me.btn_Dinge = New System.Windows.Forms.Button()
        Me.btn_Orte = New System.Windows.Forms.Button()
        Me.btn_Charaktere = New System.Windows.Forms.Button()
        Me.dgv_Beziehungen = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lbl_BeziehungenZu = New System.Windows.Forms.Label()
        Me.pan_Buttons = New System.Windows.Forms.Panel()
        Me.dgv_OrtAliase = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.t_NeuerAlias = New System.Windows.Forms.TextBox()
        Me.rb_Bauwerk = New System.Windows.Forms.RadioButton()
        Me.rb_Landschaft = New System.Windows.Forms.RadioButton()
        Me.lbl_Art = New System.Windows.Forms.Label()
        Me.rb_Siedlung = New System.Windows.Forms.RadioButton()
        Me.lbl_Ausdehnung = New System.Windows.Forms.Label()
        Me.t_ProfilEinwohnerMaterial = New System.Windows.Forms.TextBox()
        Me.t_AN_ID = New System.Windows.Forms.TextBox()
        Me.t_ArrIdx = New System.Windows.Forms.TextBox()
        Me.rb_Raum = New System.Windows.Forms.RadioButton()
        Me.t_Türen = New System.Windows.Forms.TextBox()
        Me.t_Raumhöhe = New System.Windows.Forms.TextBox()
        Me.t_Raumlänge = New System.Windows.Forms.TextBox()
        Me.t_Licht = New System.Windows.Forms.TextBox()
        Me.t_Fenster = New System.Windows.Forms.TextBox()
        Me.t_Raunbreite = New System.Windows.Forms.TextBox()
        Me.t_Raumform = New System.Windows.Forms.TextBox()
        Me.t_Material = New System.Windows.Forms.TextBox()
        Me.pan_Raum = New System.Windows.Forms.Panel()
        Me.t_Möblierung = New System.Windows.Forms.TextBox()
        Me.lbl_T20_Neuraum_Licht = New System.Windows.Forms.Label()
        Me.lbl_T20_Neuraum_Türen = New System.Windows.Forms.Label()
        Me.lbl_T20_Neuraum_Länge = New System.Windows.Forms.Label()
        Me.lbl_T20_Neuraum_Fenster = New System.Windows.Forms.Label()
        Me.lbl_T20_Neuraum_Höhe = New System.Windows.Forms.Label()
        Me.lbl_T20_Neuraum_Material = New System.Windows.Forms.Label()
        Me.lbl_T20_Neuraum_Möblierung = New System.Windows.Forms.Label()
        Me.lbl_T20_Neuraum_Form = New System.Windows.Forms.Label()
        Me.lbl_T20_Neuraum_Breite = New System.Windows.Forms.Label()
        Me.pan_Orte = New System.Windows.Forms.Panel()
        Me.t_Custom4Titel = New System.Windows.Forms.TextBox()
        Me.t_Custom3Titel = New System.Windows.Forms.TextBox()
        Me.t_Custom2Titel = New System.Windows.Forms.TextBox()
        Me.t_Custom1Titel = New System.Windows.Forms.TextBox()
        Me.t_ArtSiedlung = New System.Windows.Forms.TextBox()
        Me.lbl_Bedeutung = New System.Windows.Forms.Label()
        Me.lbl_ArtSiedlung = New System.Windows.Forms.Label()
        Me.tt_Orte = New System.Windows.Forms.ToolTip(Me.components)
        Me.lbl_Hilfe = New System.Windows.Forms.Label()
        Me.t_AlteBezeichnung = New System.Windows.Forms.TextBox()
        Me.rb_Gewässer = New System.Windows.Forms.RadioButton()
        Me.rb_Weg = New System.Windows.Forms.RadioButton()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.btn_Album_Orte = New System.Windows.Forms.Button()
        Me.btn_Delete_Ort = New System.Windows.Forms.Button()
        Me.btn_Delete_Alias = New System.Windows.Forms.Button()
        Me.btn_Left = New System.Windows.Forms.Button()
        Me.btn_Right = New System.Windows.Forms.Button()
        Me.btn_Create_Alias = New System.Windows.Forms.Button()
        Me.btn_Create_Beziehung = New System.Windows.Forms.Button()
        Me.btn_Save_Ort = New System.Windows.Forms.Button()
        CType(Me.dgv_Beziehungen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_OrtAliase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_Raum.SuspendLayout()
        Me.pan_Orte.SuspendLayout()
        Me.SuspendLayout()
        '
        't_LOC_ID
        '
        Me.t_LOC_ID.BackColor = System.Drawing.Color.PowderBlue
        Me.t_LOC_ID.Enabled = False
        Me.t_LOC_ID.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_LOC_ID.Location = New System.Drawing.Point(9, 50)
        Me.t_LOC_ID.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.t_LOC_ID.MaxLength = 6
        Me.t_LOC_ID.Name = "t_LOC_ID"
        Me.t_LOC_ID.Size = New System.Drawing.Size(67, 27)
        Me.t_LOC_ID.TabIndex = 159
        Me.t_LOC_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't_Custom1
        '
        Me.t_Custom1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Custom1.Location = New System.Drawing.Point(219, 155)
        Me.t_Custom1.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.t_Custom1.MaxLength = 100
        Me.t_Custom1.Name = "t_Custom1"
        Me.t_Custom1.Size = New System.Drawing.Size(351, 26)
        Me.t_Custom1.TabIndex = 14
        Me.t_Custom1.Tag = "0"
        '
        't_Custom4
        '
        Me.t_Custom4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Custom4.Location = New System.Drawing.Point(219, 245)
        Me.t_Custom4.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.t_Custom4.MaxLength = 100
        Me.t_Custom4.Name = "t_Custom4"
        Me.t_Custom4.Size = New System.Drawing.Size(351, 26)
        Me.t_Custom4.TabIndex = 20
        Me.t_Custom4.Tag = "0"
        '
        't_Lage
        '
        Me.t_Lage.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Lage.Location = New System.Drawing.Point(219, 5)
        Me.t_Lage.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.t_Lage.MaxLength = 100
        Me.t_Lage.Name = "t_Lage"
        Me.t_Lage.Size = New System.Drawing.Size(351, 26)
        Me.t_Lage.TabIndex = 8
        Me.t_Lage.Tag = "0"
        '
        'lbl_Lage
        '
        Me.lbl_Lage.Location = New System.Drawing.Point(29, 2)
        Me.lbl_Lage.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lbl_Lage.Name = "lbl_Lage"
        Me.lbl_Lage.Size = New System.Drawing.Size(180, 30)
        Me.lbl_Lage.TabIndex = 5
        Me.lbl_Lage.Text = "Lage"
        Me.lbl_Lage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        't_Custom3
        '
        Me.t_Custom3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Custom3.Location = New System.Drawing.Point(219, 215)
        Me.t_Custom3.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.t_Custom3.MaxLength = 100
        Me.t_Custom3.Name = "t_Custom3"
        Me.t_Custom3.Size = New System.Drawing.Size(351, 26)
        Me.t_Custom3.TabIndex = 18
        Me.t_Custom3.Tag = "0"
        '
        't_CharacterArchitekturStil
        '
        Me.t_CharacterArchitekturStil.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_CharacterArchitekturStil.Location = New System.Drawing.Point(219, 65)
        Me.t_CharacterArchitekturStil.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.t_CharacterArchitekturStil.MaxLength = 100
        Me.t_CharacterArchitekturStil.Name = "t_CharacterArchitekturStil"
        Me.t_CharacterArchitekturStil.Size = New System.Drawing.Size(351, 26)
        Me.t_CharacterArchitekturStil.TabIndex = 10
        Me.t_CharacterArchitekturStil.Tag = "0"
        '
        'lbl_Charakter
        '
        Me.lbl_Charakter.Location = New System.Drawing.Point(29, 62)
        Me.lbl_Charakter.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lbl_Charakter.Name = "lbl_Charakter"
        Me.lbl_Charakter.Size = New System.Drawing.Size(180, 30)
        Me.lbl_Charakter.TabIndex = 3
        Me.lbl_Charakter.Text = "Charakter"
        Me.lbl_Charakter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        't_UndSonst
        '
        Me.t_UndSonst.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_UndSonst.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_UndSonst.ForeColor = System.Drawing.Color.Black
        Me.t_UndSonst.Location = New System.Drawing.Point(228, 418)
        Me.t_UndSonst.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.t_UndSonst.Multiline = True
        Me.t_UndSonst.Name = "t_UndSonst"
        Me.t_UndSonst.Size = New System.Drawing.Size(351, 140)
        Me.t_UndSonst.TabIndex = 21
        Me.t_UndSonst.Tag = "0"
        '
        'lbl_UndSonst
        '
        Me.lbl_UndSonst.BackColor = System.Drawing.Color.Transparent
        Me.lbl_UndSonst.Location = New System.Drawing.Point(8, 415)
        Me.lbl_UndSonst.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lbl_UndSonst.Name = "lbl_UndSonst"
        Me.lbl_UndSonst.Size = New System.Drawing.Size(210, 30)
        Me.lbl_UndSonst.TabIndex = 0
        Me.lbl_UndSonst.Text = "Und sonst ..."
        Me.lbl_UndSonst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        't_Custom2
        '
        Me.t_Custom2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Custom2.Location = New System.Drawing.Point(219, 185)
        Me.t_Custom2.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.t_Custom2.MaxLength = 100
        Me.t_Custom2.Name = "t_Custom2"
        Me.t_Custom2.Size = New System.Drawing.Size(351, 26)
        Me.t_Custom2.TabIndex = 16
        Me.t_Custom2.Tag = "0"
        '
        't_AusdehnungAbmessung
        '
        Me.t_AusdehnungAbmessung.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_AusdehnungAbmessung.Location = New System.Drawing.Point(219, 35)
        Me.t_AusdehnungAbmessung.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.t_AusdehnungAbmessung.MaxLength = 100
        Me.t_AusdehnungAbmessung.Name = "t_AusdehnungAbmessung"
        Me.t_AusdehnungAbmessung.Size = New System.Drawing.Size(351, 26)
        Me.t_AusdehnungAbmessung.TabIndex = 9
        Me.t_AusdehnungAbmessung.Tag = "0"
        '
        'lbl_Profil
        '
        Me.lbl_Profil.Location = New System.Drawing.Point(29, 92)
        Me.lbl_Profil.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lbl_Profil.Name = "lbl_Profil"
        Me.lbl_Profil.Size = New System.Drawing.Size(180, 30)
        Me.lbl_Profil.TabIndex = 0
        Me.lbl_Profil.Text = "Profil"
        Me.lbl_Profil.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        't_Bezeichnung
        '
        Me.t_Bezeichnung.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Bezeichnung.Location = New System.Drawing.Point(228, 50)
        Me.t_Bezeichnung.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.t_Bezeichnung.Name = "t_Bezeichnung"
        Me.t_Bezeichnung.Size = New System.Drawing.Size(351, 26)
        Me.t_Bezeichnung.TabIndex = 1
        Me.t_Bezeichnung.Tag = "1"
        '
        'lbl_NameBezeichnung
        '
        Me.lbl_NameBezeichnung.BackColor = System.Drawing.Color.Transparent
        Me.lbl_NameBezeichnung.Location = New System.Drawing.Point(14, 47)
        Me.lbl_NameBezeichnung.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lbl_NameBezeichnung.Name = "lbl_NameBezeichnung"
        Me.lbl_NameBezeichnung.Size = New System.Drawing.Size(204, 30)
        Me.lbl_NameBezeichnung.TabIndex = 0
        Me.lbl_NameBezeichnung.Text = "Name/Bezeichnung"
        Me.lbl_NameBezeichnung.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btn_Dinge
        '
        Me.btn_Dinge.BackColor = System.Drawing.Color.PaleTurquoise
        Me.btn_Dinge.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_Dinge.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btn_Dinge.FlatAppearance.CheckedBackColor = System.Drawing.Color.LimeGreen
        Me.btn_Dinge.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gold
        Me.btn_Dinge.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Dinge.Location = New System.Drawing.Point(254, 581)
        Me.btn_Dinge.Name = "btn_Dinge"
        Me.btn_Dinge.Size = New System.Drawing.Size(120, 28)
        Me.btn_Dinge.TabIndex = 43
        Me.btn_Dinge.TabStop = False
        Me.btn_Dinge.Text = "Dingen"
        Me.btn_Dinge.UseVisualStyleBackColor = False
        '
        'btn_Orte
        '
        Me.btn_Orte.BackColor = System.Drawing.Color.PaleTurquoise
        Me.btn_Orte.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_Orte.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btn_Orte.FlatAppearance.CheckedBackColor = System.Drawing.Color.LimeGreen
        Me.btn_Orte.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gold
        Me.btn_Orte.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Orte.Location = New System.Drawing.Point(132, 581)
        Me.btn_Orte.Name = "btn_Orte"
        Me.btn_Orte.Size = New System.Drawing.Size(120, 28)
        Me.btn_Orte.TabIndex = 42
        Me.btn_Orte.TabStop = False
        Me.btn_Orte.Text = "Orten"
        Me.btn_Orte.UseVisualStyleBackColor = False
        '
        'btn_Charaktere
        '
        Me.btn_Charaktere.BackColor = System.Drawing.Color.PaleTurquoise
        Me.btn_Charaktere.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_Charaktere.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btn_Charaktere.FlatAppearance.CheckedBackColor = System.Drawing.Color.LimeGreen
        Me.btn_Charaktere.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gold
        Me.btn_Charaktere.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Charaktere.Location = New System.Drawing.Point(10, 581)
        Me.btn_Charaktere.Name = "btn_Charaktere"
        Me.btn_Charaktere.Size = New System.Drawing.Size(120, 28)
        Me.btn_Charaktere.TabIndex = 41
        Me.btn_Charaktere.TabStop = False
        Me.btn_Charaktere.Text = "Charakteren"
        Me.btn_Charaktere.UseVisualStyleBackColor = False
        '
        'dgv_Beziehungen
        '
        Me.dgv_Beziehungen.AllowUserToAddRows = False
        Me.dgv_Beziehungen.AllowUserToDeleteRows = False
        Me.dgv_Beziehungen.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.OldLace
        Me.dgv_Beziehungen.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv_Beziehungen.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Gold
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_Beziehungen.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgv_Beziehungen.ColumnHeadersHeight = 25
        Me.dgv_Beziehungen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgv_Beziehungen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.Column4, Me.Column1, Me.Column2, Me.Column3, Me.Column5, Me.Column6, Me.Column9, Me.Column10})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.PaleGreen
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_Beziehungen.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgv_Beziehungen.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgv_Beziehungen.EnableHeadersVisualStyles = False
        Me.dgv_Beziehungen.Location = New System.Drawing.Point(10, 610)
        Me.dgv_Beziehungen.Name = "dgv_Beziehungen"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Gold
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_Beziehungen.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgv_Beziehungen.RowHeadersVisible = False
        Me.dgv_Beziehungen.RowHeadersWidth = 25
        Me.dgv_Beziehungen.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgv_Beziehungen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv_Beziehungen.Size = New System.Drawing.Size(569, 183)
        Me.dgv_Beziehungen.TabIndex = 218
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "T07_ID"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Visible = False
        Me.DataGridViewTextBoxColumn1.Width = 50
        '
        'Column4
        '
        Me.Column4.HeaderText = "Txx_ID"
        Me.Column4.Name = "Column4"
        Me.Column4.Visible = False
        Me.Column4.Width = 50
        '
        'Column1
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column1.HeaderText = "Name, Bezeichnung"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 200
        '
        'Column2
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle6
        Me.Column2.HeaderText = "Beschreibung der Beziehung"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 310
        '
        'Column3
        '
        Me.Column3.HeaderText = "From-Typ"
        Me.Column3.Name = "Column3"
        Me.Column3.Visible = False
        '
        'Column5
        '
        Me.Column5.HeaderText = "FromRef"
        Me.Column5.Name = "Column5"
        Me.Column5.Visible = False
        '
        'Column6
        '
        Me.Column6.HeaderText = "ToTyp"
        Me.Column6.Name = "Column6"
        Me.Column6.Visible = False
        '
        'Column9
        '
        Me.Column9.HeaderText = "ToRef"
        Me.Column9.Name = "Column9"
        Me.Column9.Visible = False
        '
        'Column10
        '
        Me.Column10.HeaderText = "T07_Filter"
        Me.Column10.Name = "Column10"
        Me.Column10.Visible = False
        '
        'lbl_BeziehungenZu
        '
        Me.lbl_BeziehungenZu.BackColor = System.Drawing.Color.Transparent
        Me.lbl_BeziehungenZu.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_BeziehungenZu.Location = New System.Drawing.Point(9, 553)
        Me.lbl_BeziehungenZu.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_BeziehungenZu.Name = "lbl_BeziehungenZu"
        Me.lbl_BeziehungenZu.Size = New System.Drawing.Size(204, 25)
        Me.lbl_BeziehungenZu.TabIndex = 217
        Me.lbl_BeziehungenZu.Text = "Beziehungen zu ..."
        Me.lbl_BeziehungenZu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pan_Buttons
        '
        Me.pan_Buttons.BackColor = System.Drawing.Color.Gainsboro
        Me.pan_Buttons.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_Buttons.ForeColor = System.Drawing.Color.Gray
        Me.pan_Buttons.Location = New System.Drawing.Point(42, 8)
        Me.pan_Buttons.Name = "pan_Buttons"
        Me.pan_Buttons.Size = New System.Drawing.Size(746, 34)
        Me.pan_Buttons.TabIndex = 227
        '
        'dgv_OrtAliase
        '
        Me.dgv_OrtAliase.AllowUserToAddRows = False
        Me.dgv_OrtAliase.AllowUserToDeleteRows = False
        Me.dgv_OrtAliase.AllowUserToResizeRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.OldLace
        Me.dgv_OrtAliase.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.dgv_OrtAliase.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.Gold
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_OrtAliase.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dgv_OrtAliase.ColumnHeadersHeight = 25
        Me.dgv_OrtAliase.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgv_OrtAliase.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.Column7, Me.Column8})
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.PaleGreen
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_OrtAliase.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgv_OrtAliase.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgv_OrtAliase.EnableHeadersVisualStyles = False
        Me.dgv_OrtAliase.Location = New System.Drawing.Point(600, 50)
        Me.dgv_OrtAliase.MultiSelect = False
        Me.dgv_OrtAliase.Name = "dgv_OrtAliase"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.Gold
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_OrtAliase.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.dgv_OrtAliase.RowHeadersVisible = False
        Me.dgv_OrtAliase.RowHeadersWidth = 30
        Me.dgv_OrtAliase.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgv_OrtAliase.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv_OrtAliase.Size = New System.Drawing.Size(220, 236)
        Me.dgv_OrtAliase.TabIndex = 226
        Me.dgv_OrtAliase.TabStop = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "T08_ID"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Visible = False
        Me.DataGridViewTextBoxColumn2.Width = 30
        '
        'DataGridViewTextBoxColumn3
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.Format = "D"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn3.HeaderText = "Aliasnamen"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 217
        '
        'Column7
        '
        Me.Column7.HeaderText = "T08_DataTyp"
        Me.Column7.Name = "Column7"
        Me.Column7.Visible = False
        '
        'Column8
        '
        Me.Column8.HeaderText = "T08_DataRef"
        Me.Column8.Name = "Column8"
        Me.Column8.Visible = False
        '
        't_NeuerAlias
        '
        Me.t_NeuerAlias.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_NeuerAlias.Location = New System.Drawing.Point(600, 329)
        Me.t_NeuerAlias.Margin = New System.Windows.Forms.Padding(4)
        Me.t_NeuerAlias.MaxLength = 30
        Me.t_NeuerAlias.Name = "t_NeuerAlias"
        Me.t_NeuerAlias.Size = New System.Drawing.Size(220, 26)
        Me.t_NeuerAlias.TabIndex = 32
        Me.t_NeuerAlias.TabStop = False
        Me.t_NeuerAlias.Tag = "0"
        Me.t_NeuerAlias.Visible = False
        '
        'rb_Bauwerk
        '
        Me.rb_Bauwerk.AutoSize = True
        Me.rb_Bauwerk.BackColor = System.Drawing.Color.Transparent
        Me.rb_Bauwerk.Checked = True
        Me.rb_Bauwerk.Location = New System.Drawing.Point(376, 109)
        Me.rb_Bauwerk.Name = "rb_Bauwerk"
        Me.rb_Bauwerk.Size = New System.Drawing.Size(80, 22)
        Me.rb_Bauwerk.TabIndex = 6
        Me.rb_Bauwerk.TabStop = True
        Me.rb_Bauwerk.Text = "Bauwerk"
        Me.rb_Bauwerk.UseVisualStyleBackColor = False
        '
        'rb_Landschaft
        '
        Me.rb_Landschaft.AutoSize = True
        Me.rb_Landschaft.BackColor = System.Drawing.Color.Transparent
        Me.rb_Landschaft.Location = New System.Drawing.Point(231, 83)
        Me.rb_Landschaft.Name = "rb_Landschaft"
        Me.rb_Landschaft.Size = New System.Drawing.Size(91, 22)
        Me.rb_Landschaft.TabIndex = 2
        Me.rb_Landschaft.TabStop = True
        Me.rb_Landschaft.Text = "Landschaft"
        Me.rb_Landschaft.UseVisualStyleBackColor = False
        '
        'lbl_Art
        '
        Me.lbl_Art.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Art.Location = New System.Drawing.Point(124, 81)
        Me.lbl_Art.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Art.Name = "lbl_Art"
        Me.lbl_Art.Size = New System.Drawing.Size(94, 26)
        Me.lbl_Art.TabIndex = 231
        Me.lbl_Art.Text = "Art"
        Me.lbl_Art.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rb_Siedlung
        '
        Me.rb_Siedlung.AutoSize = True
        Me.rb_Siedlung.BackColor = System.Drawing.Color.Transparent
        Me.rb_Siedlung.Location = New System.Drawing.Point(231, 107)
        Me.rb_Siedlung.Name = "rb_Siedlung"
        Me.rb_Siedlung.Size = New System.Drawing.Size(80, 22)
        Me.rb_Siedlung.TabIndex = 5
        Me.rb_Siedlung.TabStop = True
        Me.rb_Siedlung.Text = "Siedlung"
        Me.rb_Siedlung.UseVisualStyleBackColor = False
        '
        'lbl_Ausdehnung
        '
        Me.lbl_Ausdehnung.Location = New System.Drawing.Point(29, 32)
        Me.lbl_Ausdehnung.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lbl_Ausdehnung.Name = "lbl_Ausdehnung"
        Me.lbl_Ausdehnung.Size = New System.Drawing.Size(180, 30)
        Me.lbl_Ausdehnung.TabIndex = 0
        Me.lbl_Ausdehnung.Text = "Ausdehnung"
        Me.lbl_Ausdehnung.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        't_ProfilEinwohnerMaterial
        '
        Me.t_ProfilEinwohnerMaterial.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_ProfilEinwohnerMaterial.Location = New System.Drawing.Point(219, 95)
        Me.t_ProfilEinwohnerMaterial.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.t_ProfilEinwohnerMaterial.MaxLength = 100
        Me.t_ProfilEinwohnerMaterial.Name = "t_ProfilEinwohnerMaterial"
        Me.t_ProfilEinwohnerMaterial.Size = New System.Drawing.Size(351, 26)
        Me.t_ProfilEinwohnerMaterial.TabIndex = 11
        Me.t_ProfilEinwohnerMaterial.Tag = "0"
        '
        't_AN_ID
        '
        Me.t_AN_ID.BackColor = System.Drawing.Color.PowderBlue
        Me.t_AN_ID.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_AN_ID.Location = New System.Drawing.Point(603, 417)
        Me.t_AN_ID.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.t_AN_ID.MaxLength = 6
        Me.t_AN_ID.Name = "t_AN_ID"
        Me.t_AN_ID.Size = New System.Drawing.Size(68, 27)
        Me.t_AN_ID.TabIndex = 232
        Me.t_AN_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't_ArrIdx
        '
        Me.t_ArrIdx.BackColor = System.Drawing.Color.PowderBlue
        Me.t_ArrIdx.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ArrIdx.Location = New System.Drawing.Point(9, 83)
        Me.t_ArrIdx.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.t_ArrIdx.MaxLength = 6
        Me.t_ArrIdx.Name = "t_ArrIdx"
        Me.t_ArrIdx.Size = New System.Drawing.Size(67, 27)
        Me.t_ArrIdx.TabIndex = 233
        Me.t_ArrIdx.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'rb_Raum
        '
        Me.rb_Raum.AutoSize = True
        Me.rb_Raum.BackColor = System.Drawing.Color.Transparent
        Me.rb_Raum.Location = New System.Drawing.Point(499, 109)
        Me.rb_Raum.Name = "rb_Raum"
        Me.rb_Raum.Size = New System.Drawing.Size(61, 22)
        Me.rb_Raum.TabIndex = 7
        Me.rb_Raum.TabStop = True
        Me.rb_Raum.Text = "Raum"
        Me.rb_Raum.UseVisualStyleBackColor = False
        '
        't_Türen
        '
        Me.t_Türen.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Türen.Location = New System.Drawing.Point(220, 215)
        Me.t_Türen.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.t_Türen.MaxLength = 200
        Me.t_Türen.Name = "t_Türen"
        Me.t_Türen.Size = New System.Drawing.Size(351, 26)
        Me.t_Türen.TabIndex = 29
        '
        't_Raumhöhe
        '
        Me.t_Raumhöhe.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Raumhöhe.Location = New System.Drawing.Point(220, 65)
        Me.t_Raumhöhe.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.t_Raumhöhe.MaxLength = 200
        Me.t_Raumhöhe.Name = "t_Raumhöhe"
        Me.t_Raumhöhe.Size = New System.Drawing.Size(351, 26)
        Me.t_Raumhöhe.TabIndex = 24
        '
        't_Raumlänge
        '
        Me.t_Raumlänge.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Raumlänge.Location = New System.Drawing.Point(220, 5)
        Me.t_Raumlänge.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.t_Raumlänge.MaxLength = 200
        Me.t_Raumlänge.Name = "t_Raumlänge"
        Me.t_Raumlänge.Size = New System.Drawing.Size(351, 26)
        Me.t_Raumlänge.TabIndex = 22
        '
        't_Licht
        '
        Me.t_Licht.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Licht.Location = New System.Drawing.Point(220, 245)
        Me.t_Licht.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.t_Licht.MaxLength = 200
        Me.t_Licht.Name = "t_Licht"
        Me.t_Licht.Size = New System.Drawing.Size(351, 26)
        Me.t_Licht.TabIndex = 30
        '
        't_Fenster
        '
        Me.t_Fenster.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Fenster.Location = New System.Drawing.Point(220, 185)
        Me.t_Fenster.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.t_Fenster.MaxLength = 200
        Me.t_Fenster.Name = "t_Fenster"
        Me.t_Fenster.Size = New System.Drawing.Size(351, 26)
        Me.t_Fenster.TabIndex = 28
        '
        't_Raunbreite
        '
        Me.t_Raunbreite.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Raunbreite.Location = New System.Drawing.Point(220, 35)
        Me.t_Raunbreite.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.t_Raunbreite.MaxLength = 200
        Me.t_Raunbreite.Name = "t_Raunbreite"
        Me.t_Raunbreite.Size = New System.Drawing.Size(351, 26)
        Me.t_Raunbreite.TabIndex = 23
        '
        't_Raumform
        '
        Me.t_Raumform.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Raumform.Location = New System.Drawing.Point(220, 95)
        Me.t_Raumform.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.t_Raumform.MaxLength = 200
        Me.t_Raumform.Name = "t_Raumform"
        Me.t_Raumform.Size = New System.Drawing.Size(351, 26)
        Me.t_Raumform.TabIndex = 25
        '
        't_Material
        '
        Me.t_Material.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Material.Location = New System.Drawing.Point(220, 125)
        Me.t_Material.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.t_Material.MaxLength = 200
        Me.t_Material.Name = "t_Material"
        Me.t_Material.Size = New System.Drawing.Size(351, 26)
        Me.t_Material.TabIndex = 26
        '
        'pan_Raum
        '
        Me.pan_Raum.BackColor = System.Drawing.Color.Transparent
        Me.pan_Raum.Controls.Add(Me.t_Raumlänge)
        Me.pan_Raum.Controls.Add(Me.t_Türen)
        Me.pan_Raum.Controls.Add(Me.t_Raumhöhe)
        Me.pan_Raum.Controls.Add(Me.t_Möblierung)
        Me.pan_Raum.Controls.Add(Me.t_Licht)
        Me.pan_Raum.Controls.Add(Me.t_Fenster)
        Me.pan_Raum.Controls.Add(Me.t_Raunbreite)
        Me.pan_Raum.Controls.Add(Me.t_Raumform)
        Me.pan_Raum.Controls.Add(Me.lbl_T20_Neuraum_Licht)
        Me.pan_Raum.Controls.Add(Me.t_Material)
        Me.pan_Raum.Controls.Add(Me.lbl_T20_Neuraum_Türen)
        Me.pan_Raum.Controls.Add(Me.lbl_T20_Neuraum_Länge)
        Me.pan_Raum.Controls.Add(Me.lbl_T20_Neuraum_Fenster)
        Me.pan_Raum.Controls.Add(Me.lbl_T20_Neuraum_Höhe)
        Me.pan_Raum.Controls.Add(Me.lbl_T20_Neuraum_Material)
        Me.pan_Raum.Controls.Add(Me.lbl_T20_Neuraum_Möblierung)
        Me.pan_Raum.Controls.Add(Me.lbl_T20_Neuraum_Form)
        Me.pan_Raum.Controls.Add(Me.lbl_T20_Neuraum_Breite)
        Me.pan_Raum.Location = New System.Drawing.Point(9, 135)
        Me.pan_Raum.Name = "pan_Raum"
        Me.pan_Raum.Size = New System.Drawing.Size(584, 281)
        Me.pan_Raum.TabIndex = 234
        '
        't_Möblierung
        '
        Me.t_Möblierung.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Möblierung.Location = New System.Drawing.Point(220, 155)
        Me.t_Möblierung.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.t_Möblierung.MaxLength = 200
        Me.t_Möblierung.Name = "t_Möblierung"
        Me.t_Möblierung.Size = New System.Drawing.Size(351, 26)
        Me.t_Möblierung.TabIndex = 27
        '
        'lbl_T20_Neuraum_Licht
        '
        Me.lbl_T20_Neuraum_Licht.Location = New System.Drawing.Point(29, 242)
        Me.lbl_T20_Neuraum_Licht.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lbl_T20_Neuraum_Licht.Name = "lbl_T20_Neuraum_Licht"
        Me.lbl_T20_Neuraum_Licht.Size = New System.Drawing.Size(180, 30)
        Me.lbl_T20_Neuraum_Licht.TabIndex = 5
        Me.lbl_T20_Neuraum_Licht.Text = "Beleuchtung"
        Me.lbl_T20_Neuraum_Licht.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_T20_Neuraum_Türen
        '
        Me.lbl_T20_Neuraum_Türen.Location = New System.Drawing.Point(30, 212)
        Me.lbl_T20_Neuraum_Türen.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lbl_T20_Neuraum_Türen.Name = "lbl_T20_Neuraum_Türen"
        Me.lbl_T20_Neuraum_Türen.Size = New System.Drawing.Size(180, 30)
        Me.lbl_T20_Neuraum_Türen.TabIndex = 5
        Me.lbl_T20_Neuraum_Türen.Text = "Türen"
        Me.lbl_T20_Neuraum_Türen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_T20_Neuraum_Länge
        '
        Me.lbl_T20_Neuraum_Länge.Location = New System.Drawing.Point(30, 2)
        Me.lbl_T20_Neuraum_Länge.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lbl_T20_Neuraum_Länge.Name = "lbl_T20_Neuraum_Länge"
        Me.lbl_T20_Neuraum_Länge.Size = New System.Drawing.Size(180, 30)
        Me.lbl_T20_Neuraum_Länge.TabIndex = 5
        Me.lbl_T20_Neuraum_Länge.Text = "Länge"
        Me.lbl_T20_Neuraum_Länge.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_T20_Neuraum_Fenster
        '
        Me.lbl_T20_Neuraum_Fenster.Location = New System.Drawing.Point(30, 182)
        Me.lbl_T20_Neuraum_Fenster.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lbl_T20_Neuraum_Fenster.Name = "lbl_T20_Neuraum_Fenster"
        Me.lbl_T20_Neuraum_Fenster.Size = New System.Drawing.Size(180, 30)
        Me.lbl_T20_Neuraum_Fenster.TabIndex = 3
        Me.lbl_T20_Neuraum_Fenster.Text = "Fenster"
        Me.lbl_T20_Neuraum_Fenster.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_T20_Neuraum_Höhe
        '
        Me.lbl_T20_Neuraum_Höhe.Location = New System.Drawing.Point(30, 62)
        Me.lbl_T20_Neuraum_Höhe.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lbl_T20_Neuraum_Höhe.Name = "lbl_T20_Neuraum_Höhe"
        Me.lbl_T20_Neuraum_Höhe.Size = New System.Drawing.Size(180, 30)
        Me.lbl_T20_Neuraum_Höhe.TabIndex = 3
        Me.lbl_T20_Neuraum_Höhe.Text = "Höhe"
        Me.lbl_T20_Neuraum_Höhe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_T20_Neuraum_Material
        '
        Me.lbl_T20_Neuraum_Material.Location = New System.Drawing.Point(30, 122)
        Me.lbl_T20_Neuraum_Material.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lbl_T20_Neuraum_Material.Name = "lbl_T20_Neuraum_Material"
        Me.lbl_T20_Neuraum_Material.Size = New System.Drawing.Size(180, 30)
        Me.lbl_T20_Neuraum_Material.TabIndex = 7
        Me.lbl_T20_Neuraum_Material.Text = "Material"
        Me.lbl_T20_Neuraum_Material.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_T20_Neuraum_Möblierung
        '
        Me.lbl_T20_Neuraum_Möblierung.Location = New System.Drawing.Point(30, 152)
        Me.lbl_T20_Neuraum_Möblierung.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lbl_T20_Neuraum_Möblierung.Name = "lbl_T20_Neuraum_Möblierung"
        Me.lbl_T20_Neuraum_Möblierung.Size = New System.Drawing.Size(180, 30)
        Me.lbl_T20_Neuraum_Möblierung.TabIndex = 0
        Me.lbl_T20_Neuraum_Möblierung.Text = "Möblierung"
        Me.lbl_T20_Neuraum_Möblierung.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_T20_Neuraum_Form
        '
        Me.lbl_T20_Neuraum_Form.Location = New System.Drawing.Point(30, 92)
        Me.lbl_T20_Neuraum_Form.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lbl_T20_Neuraum_Form.Name = "lbl_T20_Neuraum_Form"
        Me.lbl_T20_Neuraum_Form.Size = New System.Drawing.Size(180, 30)
        Me.lbl_T20_Neuraum_Form.TabIndex = 0
        Me.lbl_T20_Neuraum_Form.Text = "Grundriss/Form"
        Me.lbl_T20_Neuraum_Form.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_T20_Neuraum_Breite
        '
        Me.lbl_T20_Neuraum_Breite.Location = New System.Drawing.Point(30, 32)
        Me.lbl_T20_Neuraum_Breite.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lbl_T20_Neuraum_Breite.Name = "lbl_T20_Neuraum_Breite"
        Me.lbl_T20_Neuraum_Breite.Size = New System.Drawing.Size(180, 30)
        Me.lbl_T20_Neuraum_Breite.TabIndex = 0
        Me.lbl_T20_Neuraum_Breite.Text = "Breite"
        Me.lbl_T20_Neuraum_Breite.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pan_Orte
        '
        Me.pan_Orte.BackColor = System.Drawing.Color.Transparent
        Me.pan_Orte.Controls.Add(Me.t_Custom4Titel)
        Me.pan_Orte.Controls.Add(Me.t_Custom3Titel)
        Me.pan_Orte.Controls.Add(Me.t_Custom2Titel)
        Me.pan_Orte.Controls.Add(Me.t_Custom1Titel)
        Me.pan_Orte.Controls.Add(Me.t_Custom4)
        Me.pan_Orte.Controls.Add(Me.t_Custom3)
        Me.pan_Orte.Controls.Add(Me.t_CharacterArchitekturStil)
        Me.pan_Orte.Controls.Add(Me.lbl_Lage)
        Me.pan_Orte.Controls.Add(Me.lbl_Charakter)
        Me.pan_Orte.Controls.Add(Me.t_Lage)
        Me.pan_Orte.Controls.Add(Me.t_Custom2)
        Me.pan_Orte.Controls.Add(Me.t_AusdehnungAbmessung)
        Me.pan_Orte.Controls.Add(Me.t_ArtSiedlung)
        Me.pan_Orte.Controls.Add(Me.t_ProfilEinwohnerMaterial)
        Me.pan_Orte.Controls.Add(Me.lbl_Bedeutung)
        Me.pan_Orte.Controls.Add(Me.lbl_ArtSiedlung)
        Me.pan_Orte.Controls.Add(Me.t_Custom1)
        Me.pan_Orte.Controls.Add(Me.lbl_Profil)
        Me.pan_Orte.Controls.Add(Me.lbl_Ausdehnung)
        Me.pan_Orte.Location = New System.Drawing.Point(9, 135)
        Me.pan_Orte.Name = "pan_Orte"
        Me.pan_Orte.Size = New System.Drawing.Size(584, 274)
        Me.pan_Orte.TabIndex = 235
        '
        't_Custom4Titel
        '
        Me.t_Custom4Titel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Custom4Titel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_Custom4Titel.Location = New System.Drawing.Point(13, 245)
        Me.t_Custom4Titel.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Custom4Titel.MaxLength = 30
        Me.t_Custom4Titel.Name = "t_Custom4Titel"
        Me.t_Custom4Titel.Size = New System.Drawing.Size(197, 26)
        Me.t_Custom4Titel.TabIndex = 19
        Me.t_Custom4Titel.Tag = "0"
        Me.t_Custom4Titel.Text = "frei belegbar  "
        Me.t_Custom4Titel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.tt_Orte.SetToolTip(Me.t_Custom4Titel, "Frei Benennbarer Feldtitel")
        Me.t_Custom4Titel.WordWrap = False
        '
        't_Custom3Titel
        '
        Me.t_Custom3Titel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Custom3Titel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_Custom3Titel.Location = New System.Drawing.Point(13, 215)
        Me.t_Custom3Titel.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Custom3Titel.MaxLength = 30
        Me.t_Custom3Titel.Name = "t_Custom3Titel"
        Me.t_Custom3Titel.Size = New System.Drawing.Size(197, 26)
        Me.t_Custom3Titel.TabIndex = 17
        Me.t_Custom3Titel.Tag = "0"
        Me.t_Custom3Titel.Text = "frei belegbar  "
        Me.t_Custom3Titel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.tt_Orte.SetToolTip(Me.t_Custom3Titel, "Frei Benennbarer Feldtitel")
        Me.t_Custom3Titel.WordWrap = False
        '
        't_Custom2Titel
        '
        Me.t_Custom2Titel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Custom2Titel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_Custom2Titel.Location = New System.Drawing.Point(13, 185)
        Me.t_Custom2Titel.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Custom2Titel.MaxLength = 30
        Me.t_Custom2Titel.Name = "t_Custom2Titel"
        Me.t_Custom2Titel.Size = New System.Drawing.Size(197, 26)
        Me.t_Custom2Titel.TabIndex = 15
        Me.t_Custom2Titel.Tag = "0"
        Me.t_Custom2Titel.Text = "frei belegbar  "
        Me.t_Custom2Titel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.tt_Orte.SetToolTip(Me.t_Custom2Titel, "Frei Benennbarer Feldtitel")
        Me.t_Custom2Titel.WordWrap = False
        '
        't_Custom1Titel
        '
        Me.t_Custom1Titel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Custom1Titel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_Custom1Titel.Location = New System.Drawing.Point(13, 155)
        Me.t_Custom1Titel.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Custom1Titel.MaxLength = 30
        Me.t_Custom1Titel.Name = "t_Custom1Titel"
        Me.t_Custom1Titel.Size = New System.Drawing.Size(197, 26)
        Me.t_Custom1Titel.TabIndex = 13
        Me.t_Custom1Titel.Tag = "0"
        Me.t_Custom1Titel.Text = "frei belegbar  "
        Me.t_Custom1Titel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.tt_Orte.SetToolTip(Me.t_Custom1Titel, "Frei Benennbarer Feldtitel")
        Me.t_Custom1Titel.WordWrap = False
        '
        't_ArtSiedlung
        '
        Me.t_ArtSiedlung.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_ArtSiedlung.Location = New System.Drawing.Point(219, 125)
        Me.t_ArtSiedlung.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.t_ArtSiedlung.MaxLength = 100
        Me.t_ArtSiedlung.Name = "t_ArtSiedlung"
        Me.t_ArtSiedlung.Size = New System.Drawing.Size(351, 26)
        Me.t_ArtSiedlung.TabIndex = 12
        Me.t_ArtSiedlung.Tag = "0"
        '
        'lbl_Bedeutung
        '
        Me.lbl_Bedeutung.Location = New System.Drawing.Point(3, 152)
        Me.lbl_Bedeutung.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lbl_Bedeutung.Name = "lbl_Bedeutung"
        Me.lbl_Bedeutung.Size = New System.Drawing.Size(207, 30)
        Me.lbl_Bedeutung.TabIndex = 0
        Me.lbl_Bedeutung.Text = "Bedeutung"
        Me.lbl_Bedeutung.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tt_Orte.SetToolTip(Me.lbl_Bedeutung, "Universitätsstadt, Königssitz, Handelszentrum, ...")
        '
        'lbl_ArtSiedlung
        '
        Me.lbl_ArtSiedlung.Location = New System.Drawing.Point(88, 122)
        Me.lbl_ArtSiedlung.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lbl_ArtSiedlung.Name = "lbl_ArtSiedlung"
        Me.lbl_ArtSiedlung.Size = New System.Drawing.Size(121, 30)
        Me.lbl_ArtSiedlung.TabIndex = 0
        Me.lbl_ArtSiedlung.Text = "Art der Siedlung"
        Me.lbl_ArtSiedlung.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Hilfe
        '
        Me.lbl_Hilfe.AutoSize = True
        Me.lbl_Hilfe.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Hilfe.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Hilfe.ForeColor = System.Drawing.Color.MediumBlue
        Me.lbl_Hilfe.Location = New System.Drawing.Point(758, 771)
        Me.lbl_Hilfe.Name = "lbl_Hilfe"
        Me.lbl_Hilfe.Size = New System.Drawing.Size(38, 18)
        Me.lbl_Hilfe.TabIndex = 38
        Me.lbl_Hilfe.Text = "Hilfe"
        '
        't_AlteBezeichnung
        '
        Me.t_AlteBezeichnung.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_AlteBezeichnung.Location = New System.Drawing.Point(600, 454)
        Me.t_AlteBezeichnung.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.t_AlteBezeichnung.Name = "t_AlteBezeichnung"
        Me.t_AlteBezeichnung.Size = New System.Drawing.Size(220, 26)
        Me.t_AlteBezeichnung.TabIndex = 248
        Me.t_AlteBezeichnung.Tag = "1"
        Me.t_AlteBezeichnung.Visible = False
        '
        'rb_Gewässer
        '
        Me.rb_Gewässer.AutoSize = True
        Me.rb_Gewässer.BackColor = System.Drawing.Color.Transparent
        Me.rb_Gewässer.Location = New System.Drawing.Point(376, 85)
        Me.rb_Gewässer.Name = "rb_Gewässer"
        Me.rb_Gewässer.Size = New System.Drawing.Size(86, 22)
        Me.rb_Gewässer.TabIndex = 3
        Me.rb_Gewässer.TabStop = True
        Me.rb_Gewässer.Text = "Gewässer"
        Me.rb_Gewässer.UseVisualStyleBackColor = False
        '
        'rb_Weg
        '
        Me.rb_Weg.AutoSize = True
        Me.rb_Weg.BackColor = System.Drawing.Color.Transparent
        Me.rb_Weg.Location = New System.Drawing.Point(499, 85)
        Me.rb_Weg.Name = "rb_Weg"
        Me.rb_Weg.Size = New System.Drawing.Size(53, 22)
        Me.rb_Weg.TabIndex = 4
        Me.rb_Weg.TabStop = True
        Me.rb_Weg.Text = "Weg"
        Me.rb_Weg.UseVisualStyleBackColor = False
        '
        'btn_Cancel
        '
        Me.btn_Cancel.BackColor = System.Drawing.Color.Transparent
        Me.btn_Cancel.BackgroundImage = CType(resources.GetObject("btn_Cancel.BackgroundImage"), System.Drawing.Image)
        Me.btn_Cancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Cancel.FlatAppearance.BorderSize = 0
        Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Cancel.Location = New System.Drawing.Point(599, 692)
        Me.btn_Cancel.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(220, 33)
        Me.btn_Cancel.TabIndex = 36
        Me.btn_Cancel.Text = "     Abbrechen"
        Me.tt_Orte.SetToolTip(Me.btn_Cancel, "Dialog schließen OHNE Speichern")
        Me.btn_Cancel.UseVisualStyleBackColor = False
        '
        'btn_Album_Orte
        '
        Me.btn_Album_Orte.BackColor = System.Drawing.Color.Transparent
        Me.btn_Album_Orte.BackgroundImage = CType(resources.GetObject("btn_Album_Orte.BackgroundImage"), System.Drawing.Image)
        Me.btn_Album_Orte.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Album_Orte.FlatAppearance.BorderSize = 0
        Me.btn_Album_Orte.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Album_Orte.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Album_Orte.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Album_Orte.Location = New System.Drawing.Point(600, 523)
        Me.btn_Album_Orte.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_Album_Orte.Name = "btn_Album_Orte"
        Me.btn_Album_Orte.Size = New System.Drawing.Size(220, 33)
        Me.btn_Album_Orte.TabIndex = 34
        Me.btn_Album_Orte.Text = "                Album"
        Me.btn_Album_Orte.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Album_Orte.UseVisualStyleBackColor = False
        '
        'btn_Delete_Ort
        '
        Me.btn_Delete_Ort.BackColor = System.Drawing.Color.Transparent
        Me.btn_Delete_Ort.BackgroundImage = CType(resources.GetObject("btn_Delete_Ort.BackgroundImage"), System.Drawing.Image)
        Me.btn_Delete_Ort.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Delete_Ort.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btn_Delete_Ort.FlatAppearance.BorderSize = 0
        Me.btn_Delete_Ort.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Delete_Ort.Location = New System.Drawing.Point(600, 651)
        Me.btn_Delete_Ort.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_Delete_Ort.Name = "btn_Delete_Ort"
        Me.btn_Delete_Ort.Size = New System.Drawing.Size(220, 33)
        Me.btn_Delete_Ort.TabIndex = 35
        Me.btn_Delete_Ort.Tag = "0"
        Me.btn_Delete_Ort.Text = "     Ort löschen"
        Me.btn_Delete_Ort.UseVisualStyleBackColor = False
        '
        'btn_Delete_Alias
        '
        Me.btn_Delete_Alias.BackColor = System.Drawing.Color.Transparent
        Me.btn_Delete_Alias.BackgroundImage = CType(resources.GetObject("btn_Delete_Alias.BackgroundImage"), System.Drawing.Image)
        Me.btn_Delete_Alias.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Delete_Alias.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btn_Delete_Alias.FlatAppearance.BorderSize = 0
        Me.btn_Delete_Alias.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Delete_Alias.Location = New System.Drawing.Point(600, 377)
        Me.btn_Delete_Alias.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_Delete_Alias.Name = "btn_Delete_Alias"
        Me.btn_Delete_Alias.Size = New System.Drawing.Size(220, 33)
        Me.btn_Delete_Alias.TabIndex = 33
        Me.btn_Delete_Alias.Tag = "0"
        Me.btn_Delete_Alias.Text = "     Aliasnamen löschen"
        Me.btn_Delete_Alias.UseVisualStyleBackColor = False
        Me.btn_Delete_Alias.Visible = False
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
        Me.btn_Left.TabIndex = 222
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
        Me.btn_Right.Location = New System.Drawing.Point(789, 8)
        Me.btn_Right.Name = "btn_Right"
        Me.btn_Right.Size = New System.Drawing.Size(32, 34)
        Me.btn_Right.TabIndex = 223
        Me.btn_Right.TabStop = False
        Me.btn_Right.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_Right.UseVisualStyleBackColor = False
        '
        'btn_Create_Alias
        '
        Me.btn_Create_Alias.BackColor = System.Drawing.Color.Transparent
        Me.btn_Create_Alias.BackgroundImage = CType(resources.GetObject("btn_Create_Alias.BackgroundImage"), System.Drawing.Image)
        Me.btn_Create_Alias.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Create_Alias.FlatAppearance.BorderSize = 0
        Me.btn_Create_Alias.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Create_Alias.Location = New System.Drawing.Point(600, 294)
        Me.btn_Create_Alias.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_Create_Alias.Name = "btn_Create_Alias"
        Me.btn_Create_Alias.Size = New System.Drawing.Size(220, 33)
        Me.btn_Create_Alias.TabIndex = 31
        Me.btn_Create_Alias.Tag = "0"
        Me.btn_Create_Alias.Text = "     Neuer Aliasname"
        Me.btn_Create_Alias.UseVisualStyleBackColor = False
        '
        'btn_Create_Beziehung
        '
        Me.btn_Create_Beziehung.BackColor = System.Drawing.Color.Transparent
        Me.btn_Create_Beziehung.BackgroundImage = CType(resources.GetObject("btn_Create_Beziehung.BackgroundImage"), System.Drawing.Image)
        Me.btn_Create_Beziehung.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Create_Beziehung.FlatAppearance.BorderSize = 0
        Me.btn_Create_Beziehung.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Create_Beziehung.Location = New System.Drawing.Point(600, 610)
        Me.btn_Create_Beziehung.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_Create_Beziehung.Name = "btn_Create_Beziehung"
        Me.btn_Create_Beziehung.Size = New System.Drawing.Size(220, 33)
        Me.btn_Create_Beziehung.TabIndex = 44
        Me.btn_Create_Beziehung.Text = "Neue Beziehung"
        Me.btn_Create_Beziehung.UseVisualStyleBackColor = False
        '
        'btn_Save_Ort
        '
        Me.btn_Save_Ort.BackColor = System.Drawing.Color.Transparent
        Me.btn_Save_Ort.BackgroundImage = CType(resources.GetObject("btn_Save_Ort.BackgroundImage"), System.Drawing.Image)
        Me.btn_Save_Ort.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Save_Ort.FlatAppearance.BorderSize = 0
        Me.btn_Save_Ort.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Save_Ort.Location = New System.Drawing.Point(600, 733)
        Me.btn_Save_Ort.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_Save_Ort.Name = "btn_Save_Ort"
        Me.btn_Save_Ort.Size = New System.Drawing.Size(220, 33)
        Me.btn_Save_Ort.TabIndex = 37
        Me.btn_Save_Ort.Text = "     OK"
        Me.tt_Orte.SetToolTip(Me.btn_Save_Ort, "Dialog schließen MIT Speichern")
        Me.btn_Save_Ort.UseVisualStyleBackColor = False
        '
        'Form_Orte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(830, 802)
        Me.Controls.Add(Me.t_AlteBezeichnung)
        Me.Controls.Add(Me.lbl_Hilfe)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_Album_Orte)
        Me.Controls.Add(Me.btn_Delete_Ort)
        Me.Controls.Add(Me.btn_Delete_Alias)
        Me.Controls.Add(Me.pan_Orte)
        Me.Controls.Add(Me.pan_Raum)
        Me.Controls.Add(Me.t_AN_ID)
        Me.Controls.Add(Me.t_ArrIdx)
        Me.Controls.Add(Me.rb_Siedlung)
        Me.Controls.Add(Me.rb_Weg)
        Me.Controls.Add(Me.rb_Raum)
        Me.Controls.Add(Me.rb_Gewässer)
        Me.Controls.Add(Me.rb_Bauwerk)
        Me.Controls.Add(Me.rb_Landschaft)
        Me.Controls.Add(Me.lbl_Art)
        Me.Controls.Add(Me.btn_Left)
        Me.Controls.Add(Me.btn_Right)
        Me.Controls.Add(Me.pan_Buttons)
        Me.Controls.Add(Me.dgv_OrtAliase)
        Me.Controls.Add(Me.btn_Create_Alias)
        Me.Controls.Add(Me.t_NeuerAlias)
        Me.Controls.Add(Me.btn_Dinge)
        Me.Controls.Add(Me.btn_Orte)
        Me.Controls.Add(Me.btn_Charaktere)
        Me.Controls.Add(Me.dgv_Beziehungen)
        Me.Controls.Add(Me.btn_Create_Beziehung)
        Me.Controls.Add(Me.btn_Save_Ort)
        Me.Controls.Add(Me.lbl_BeziehungenZu)
        Me.Controls.Add(Me.t_LOC_ID)
        Me.Controls.Add(Me.lbl_NameBezeichnung)
        Me.Controls.Add(Me.t_Bezeichnung)
        Me.Controls.Add(Me.lbl_UndSonst)
        Me.Controls.Add(Me.t_UndSonst)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "Form_Orte"
        Me.ShowIcon = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Orte anlegen/bearbeiten"
        CType(Me.dgv_Beziehungen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_OrtAliase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_Raum.ResumeLayout(False)
        Me.pan_Raum.PerformLayout()
        Me.pan_Orte.ResumeLayout(False)
        Me.pan_Orte.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents t_Custom1 As System.Windows.Forms.TextBox
    Friend WithEvents t_Custom4 As System.Windows.Forms.TextBox
    Friend WithEvents t_Lage As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Lage As System.Windows.Forms.Label
    Friend WithEvents t_Custom3 As System.Windows.Forms.TextBox
    Friend WithEvents t_CharacterArchitekturStil As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Charakter As System.Windows.Forms.Label
    Friend WithEvents t_UndSonst As System.Windows.Forms.TextBox
    Friend WithEvents lbl_UndSonst As System.Windows.Forms.Label
    Friend WithEvents t_Custom2 As System.Windows.Forms.TextBox
    Friend WithEvents t_AusdehnungAbmessung As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Profil As System.Windows.Forms.Label
    Friend WithEvents t_Bezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents lbl_NameBezeichnung As System.Windows.Forms.Label
    Friend WithEvents t_LOC_ID As System.Windows.Forms.TextBox
    Friend WithEvents btn_Dinge As System.Windows.Forms.Button
    Friend WithEvents btn_Orte As System.Windows.Forms.Button
    Friend WithEvents btn_Charaktere As System.Windows.Forms.Button
    Friend WithEvents dgv_Beziehungen As System.Windows.Forms.DataGridView
    Friend WithEvents btn_Create_Beziehung As System.Windows.Forms.Button
    Friend WithEvents btn_Save_Ort As System.Windows.Forms.Button
    Friend WithEvents lbl_BeziehungenZu As System.Windows.Forms.Label
    Friend WithEvents btn_Left As System.Windows.Forms.Button
    Friend WithEvents btn_Right As System.Windows.Forms.Button
    Friend WithEvents pan_Buttons As System.Windows.Forms.Panel
    Friend WithEvents dgv_OrtAliase As System.Windows.Forms.DataGridView
    Friend WithEvents btn_Create_Alias As System.Windows.Forms.Button
    Friend WithEvents t_NeuerAlias As System.Windows.Forms.TextBox
    Friend WithEvents rb_Bauwerk As System.Windows.Forms.RadioButton
    Friend WithEvents rb_Landschaft As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_Art As System.Windows.Forms.Label
    Friend WithEvents rb_Siedlung As System.Windows.Forms.RadioButton
    Friend WithEvents lbl_Ausdehnung As System.Windows.Forms.Label
    Friend WithEvents t_ProfilEinwohnerMaterial As System.Windows.Forms.TextBox
    Friend WithEvents t_AN_ID As System.Windows.Forms.TextBox
    Friend WithEvents t_ArrIdx As System.Windows.Forms.TextBox
    Friend WithEvents rb_Raum As System.Windows.Forms.RadioButton
    Friend WithEvents t_Türen As System.Windows.Forms.TextBox
    Friend WithEvents t_Raumhöhe As System.Windows.Forms.TextBox
    Friend WithEvents t_Raumlänge As System.Windows.Forms.TextBox
    Friend WithEvents t_Licht As System.Windows.Forms.TextBox
    Friend WithEvents t_Fenster As System.Windows.Forms.TextBox
    Friend WithEvents t_Raunbreite As System.Windows.Forms.TextBox
    Friend WithEvents t_Raumform As System.Windows.Forms.TextBox
    Friend WithEvents t_Material As System.Windows.Forms.TextBox
    Friend WithEvents pan_Raum As System.Windows.Forms.Panel
    Friend WithEvents t_Möblierung As System.Windows.Forms.TextBox
    Friend WithEvents lbl_T20_Neuraum_Licht As System.Windows.Forms.Label
    Friend WithEvents lbl_T20_Neuraum_Türen As System.Windows.Forms.Label
    Friend WithEvents lbl_T20_Neuraum_Länge As System.Windows.Forms.Label
    Friend WithEvents lbl_T20_Neuraum_Fenster As System.Windows.Forms.Label
    Friend WithEvents lbl_T20_Neuraum_Höhe As System.Windows.Forms.Label
    Friend WithEvents lbl_T20_Neuraum_Material As System.Windows.Forms.Label
    Friend WithEvents lbl_T20_Neuraum_Möblierung As System.Windows.Forms.Label
    Friend WithEvents lbl_T20_Neuraum_Form As System.Windows.Forms.Label
    Friend WithEvents lbl_T20_Neuraum_Breite As System.Windows.Forms.Label
    Friend WithEvents pan_Orte As System.Windows.Forms.Panel
    Friend WithEvents btn_Delete_Alias As System.Windows.Forms.Button
    Friend WithEvents btn_Album_Orte As System.Windows.Forms.Button
    Friend WithEvents btn_Delete_Ort As System.Windows.Forms.Button
    Friend WithEvents t_Custom4Titel As System.Windows.Forms.TextBox
    Friend WithEvents t_Custom3Titel As System.Windows.Forms.TextBox
    Friend WithEvents t_Custom2Titel As System.Windows.Forms.TextBox
    Friend WithEvents t_Custom1Titel As System.Windows.Forms.TextBox
    Friend WithEvents tt_Orte As System.Windows.Forms.ToolTip
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
    Friend WithEvents lbl_Hilfe As System.Windows.Forms.Label
    Friend WithEvents t_AlteBezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents rb_Gewässer As System.Windows.Forms.RadioButton
    Friend WithEvents rb_Weg As System.Windows.Forms.RadioButton
    Friend WithEvents t_ArtSiedlung As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ArtSiedlung As System.Windows.Forms.Label
    Friend WithEvents lbl_Bedeutung As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
