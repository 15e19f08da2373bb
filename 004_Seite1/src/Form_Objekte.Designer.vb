<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Objekte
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Objekte))
        Me.t_OB_ID = New System.Windows.Forms.TextBox()
        Me.t_Custom3 = New System.Windows.Forms.TextBox()
        Me.t_Oberfläche = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.t_Custom2 = New System.Windows.Forms.TextBox()
        Me.t_Farbe = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.t_Custom1 = New System.Windows.Forms.TextBox()
        Me.t_Gewicht = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.t_UndSonst = New System.Windows.Forms.TextBox()
        Me.t_Custom4 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.t_Material = New System.Windows.Forms.TextBox()
        Me.t_Grösse = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.t_Bezeichnung = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pan_Buttons = New System.Windows.Forms.Panel()
        Me.dgv_ObjektAliase = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.t_NeuerAlias = New System.Windows.Forms.TextBox()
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
        Me.Label18 = New System.Windows.Forms.Label()
        Me.t_AN_ID = New System.Windows.Forms.TextBox()
        Me.t_ArrIdx = New System.Windows.Forms.TextBox()
        Me.t_Custom4Titel = New System.Windows.Forms.TextBox()
        Me.t_Custom3Titel = New System.Windows.Forms.TextBox()
        Me.t_Custom2Titel = New System.Windows.Forms.TextBox()
        Me.t_Custom1Titel = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lbl_Hilfe = New System.Windows.Forms.Label()
        Me.t_AlteBezeichnung = New System.Windows.Forms.TextBox()
        Me.t_Aggregatzustand = New System.Windows.Forms.TextBox()
        Me.lbl_Aggregatzustand = New System.Windows.Forms.Label()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.btn_Delete_Objekt = New System.Windows.Forms.Button()
        Me.btn_Album_Objekte = New System.Windows.Forms.Button()
        Me.btn_Delete_Alias = New System.Windows.Forms.Button()
        Me.btn_Left = New System.Windows.Forms.Button()
        Me.btn_Right = New System.Windows.Forms.Button()
        Me.btn_Create_Alias = New System.Windows.Forms.Button()
        Me.btn_Create_Beziehung = New System.Windows.Forms.Button()
        Me.btn_Save_Objekt = New System.Windows.Forms.Button()
        CType(Me.dgv_ObjektAliase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_Beziehungen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        't_OB_ID
        '
        Me.t_OB_ID.BackColor = System.Drawing.Color.PowderBlue
        Me.t_OB_ID.Enabled = False
        Me.t_OB_ID.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_OB_ID.Location = New System.Drawing.Point(8, 52)
        Me.t_OB_ID.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.t_OB_ID.MaxLength = 6
        Me.t_OB_ID.Name = "t_OB_ID"
        Me.t_OB_ID.Size = New System.Drawing.Size(63, 27)
        Me.t_OB_ID.TabIndex = 153
        Me.t_OB_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't_Custom3
        '
        Me.t_Custom3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Custom3.Location = New System.Drawing.Point(228, 320)
        Me.t_Custom3.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.t_Custom3.Name = "t_Custom3"
        Me.t_Custom3.Size = New System.Drawing.Size(351, 26)
        Me.t_Custom3.TabIndex = 12
        Me.t_Custom3.Tag = "0"
        '
        't_Oberfläche
        '
        Me.t_Oberfläche.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Oberfläche.Location = New System.Drawing.Point(228, 170)
        Me.t_Oberfläche.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.t_Oberfläche.Name = "t_Oberfläche"
        Me.t_Oberfläche.Size = New System.Drawing.Size(351, 26)
        Me.t_Oberfläche.TabIndex = 5
        Me.t_Oberfläche.Tag = "0"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(105, 167)
        Me.Label8.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(114, 30)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Oberfläche"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        't_Custom2
        '
        Me.t_Custom2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Custom2.Location = New System.Drawing.Point(228, 290)
        Me.t_Custom2.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.t_Custom2.Name = "t_Custom2"
        Me.t_Custom2.Size = New System.Drawing.Size(351, 26)
        Me.t_Custom2.TabIndex = 10
        Me.t_Custom2.Tag = "0"
        '
        't_Farbe
        '
        Me.t_Farbe.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Farbe.Location = New System.Drawing.Point(228, 140)
        Me.t_Farbe.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.t_Farbe.Name = "t_Farbe"
        Me.t_Farbe.Size = New System.Drawing.Size(351, 26)
        Me.t_Farbe.TabIndex = 4
        Me.t_Farbe.Tag = "0"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(105, 137)
        Me.Label7.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(114, 30)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Farbe"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        't_Custom1
        '
        Me.t_Custom1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Custom1.Location = New System.Drawing.Point(228, 260)
        Me.t_Custom1.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.t_Custom1.Name = "t_Custom1"
        Me.t_Custom1.Size = New System.Drawing.Size(351, 26)
        Me.t_Custom1.TabIndex = 8
        Me.t_Custom1.Tag = "0"
        '
        't_Gewicht
        '
        Me.t_Gewicht.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Gewicht.Location = New System.Drawing.Point(228, 110)
        Me.t_Gewicht.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.t_Gewicht.Name = "t_Gewicht"
        Me.t_Gewicht.Size = New System.Drawing.Size(351, 26)
        Me.t_Gewicht.TabIndex = 3
        Me.t_Gewicht.Tag = "0"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(105, 107)
        Me.Label6.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(114, 30)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Gewicht"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        't_UndSonst
        '
        Me.t_UndSonst.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_UndSonst.Location = New System.Drawing.Point(228, 386)
        Me.t_UndSonst.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.t_UndSonst.Multiline = True
        Me.t_UndSonst.Name = "t_UndSonst"
        Me.t_UndSonst.Size = New System.Drawing.Size(351, 110)
        Me.t_UndSonst.TabIndex = 15
        Me.t_UndSonst.Tag = "0"
        '
        't_Custom4
        '
        Me.t_Custom4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Custom4.Location = New System.Drawing.Point(228, 350)
        Me.t_Custom4.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.t_Custom4.Name = "t_Custom4"
        Me.t_Custom4.Size = New System.Drawing.Size(351, 26)
        Me.t_Custom4.TabIndex = 14
        Me.t_Custom4.Tag = "0"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(38, 386)
        Me.Label17.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(182, 29)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Und sonst ..."
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        't_Material
        '
        Me.t_Material.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Material.Location = New System.Drawing.Point(228, 200)
        Me.t_Material.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.t_Material.Name = "t_Material"
        Me.t_Material.Size = New System.Drawing.Size(351, 26)
        Me.t_Material.TabIndex = 6
        Me.t_Material.Tag = "0"
        '
        't_Grösse
        '
        Me.t_Grösse.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Grösse.Location = New System.Drawing.Point(228, 80)
        Me.t_Grösse.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.t_Grösse.Name = "t_Grösse"
        Me.t_Grösse.Size = New System.Drawing.Size(351, 26)
        Me.t_Grösse.TabIndex = 2
        Me.t_Grösse.Tag = "0"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(105, 197)
        Me.Label9.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(112, 30)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Material"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(102, 77)
        Me.Label5.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(115, 30)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Größe"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(39, 47)
        Me.Label1.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(181, 30)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name/Bezeichnung"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pan_Buttons
        '
        Me.pan_Buttons.BackColor = System.Drawing.Color.Gainsboro
        Me.pan_Buttons.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_Buttons.ForeColor = System.Drawing.Color.Gray
        Me.pan_Buttons.Location = New System.Drawing.Point(42, 8)
        Me.pan_Buttons.Name = "pan_Buttons"
        Me.pan_Buttons.Size = New System.Drawing.Size(746, 34)
        Me.pan_Buttons.TabIndex = 240
        '
        'dgv_ObjektAliase
        '
        Me.dgv_ObjektAliase.AllowUserToAddRows = False
        Me.dgv_ObjektAliase.AllowUserToDeleteRows = False
        Me.dgv_ObjektAliase.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.OldLace
        Me.dgv_ObjektAliase.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv_ObjektAliase.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Gold
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_ObjektAliase.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgv_ObjektAliase.ColumnHeadersHeight = 25
        Me.dgv_ObjektAliase.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgv_ObjektAliase.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.Column7, Me.Column8})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.PaleGreen
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_ObjektAliase.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgv_ObjektAliase.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgv_ObjektAliase.EnableHeadersVisualStyles = False
        Me.dgv_ObjektAliase.Location = New System.Drawing.Point(600, 51)
        Me.dgv_ObjektAliase.MultiSelect = False
        Me.dgv_ObjektAliase.Name = "dgv_ObjektAliase"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Gold
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_ObjektAliase.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgv_ObjektAliase.RowHeadersVisible = False
        Me.dgv_ObjektAliase.RowHeadersWidth = 30
        Me.dgv_ObjektAliase.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgv_ObjektAliase.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv_ObjektAliase.Size = New System.Drawing.Size(220, 236)
        Me.dgv_ObjektAliase.TabIndex = 239
        Me.dgv_ObjektAliase.TabStop = False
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
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.Format = "D"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle5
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
        Me.t_NeuerAlias.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_NeuerAlias.Location = New System.Drawing.Point(600, 334)
        Me.t_NeuerAlias.Margin = New System.Windows.Forms.Padding(4)
        Me.t_NeuerAlias.MaxLength = 30
        Me.t_NeuerAlias.Name = "t_NeuerAlias"
        Me.t_NeuerAlias.Size = New System.Drawing.Size(220, 26)
        Me.t_NeuerAlias.TabIndex = 238
        Me.t_NeuerAlias.Tag = "0"
        Me.t_NeuerAlias.Visible = False
        '
        'btn_Dinge
        '
        Me.btn_Dinge.BackColor = System.Drawing.Color.PaleTurquoise
        Me.btn_Dinge.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_Dinge.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btn_Dinge.FlatAppearance.CheckedBackColor = System.Drawing.Color.LimeGreen
        Me.btn_Dinge.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gold
        Me.btn_Dinge.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Dinge.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Dinge.Location = New System.Drawing.Point(254, 525)
        Me.btn_Dinge.Name = "btn_Dinge"
        Me.btn_Dinge.Size = New System.Drawing.Size(120, 28)
        Me.btn_Dinge.TabIndex = 18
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
        Me.btn_Orte.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Orte.Location = New System.Drawing.Point(133, 525)
        Me.btn_Orte.Name = "btn_Orte"
        Me.btn_Orte.Size = New System.Drawing.Size(120, 28)
        Me.btn_Orte.TabIndex = 17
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
        Me.btn_Charaktere.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Charaktere.Location = New System.Drawing.Point(12, 525)
        Me.btn_Charaktere.Name = "btn_Charaktere"
        Me.btn_Charaktere.Size = New System.Drawing.Size(120, 28)
        Me.btn_Charaktere.TabIndex = 16
        Me.btn_Charaktere.Text = "Charakteren"
        Me.btn_Charaktere.UseVisualStyleBackColor = False
        '
        'dgv_Beziehungen
        '
        Me.dgv_Beziehungen.AllowUserToAddRows = False
        Me.dgv_Beziehungen.AllowUserToDeleteRows = False
        Me.dgv_Beziehungen.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.OldLace
        Me.dgv_Beziehungen.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.dgv_Beziehungen.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.Gold
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_Beziehungen.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgv_Beziehungen.ColumnHeadersHeight = 25
        Me.dgv_Beziehungen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgv_Beziehungen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.Column4, Me.Column1, Me.Column2, Me.Column3, Me.Column5, Me.Column6, Me.Column9, Me.Column10})
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.PaleGreen
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_Beziehungen.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgv_Beziehungen.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgv_Beziehungen.EnableHeadersVisualStyles = False
        Me.dgv_Beziehungen.Location = New System.Drawing.Point(12, 554)
        Me.dgv_Beziehungen.Name = "dgv_Beziehungen"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.Gold
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_Beziehungen.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgv_Beziehungen.RowHeadersVisible = False
        Me.dgv_Beziehungen.RowHeadersWidth = 25
        Me.dgv_Beziehungen.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgv_Beziehungen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv_Beziehungen.Size = New System.Drawing.Size(567, 183)
        Me.dgv_Beziehungen.TabIndex = 231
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
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle10
        Me.Column1.HeaderText = "Name, Bezeichnung"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 200
        '
        'Column2
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle11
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
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(11, 498)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(181, 25)
        Me.Label18.TabIndex = 230
        Me.Label18.Text = "Beziehungen zu ..."
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        't_AN_ID
        '
        Me.t_AN_ID.BackColor = System.Drawing.Color.PowderBlue
        Me.t_AN_ID.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_AN_ID.Location = New System.Drawing.Point(604, 417)
        Me.t_AN_ID.Margin = New System.Windows.Forms.Padding(4)
        Me.t_AN_ID.MaxLength = 6
        Me.t_AN_ID.Name = "t_AN_ID"
        Me.t_AN_ID.Size = New System.Drawing.Size(64, 27)
        Me.t_AN_ID.TabIndex = 241
        Me.t_AN_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't_ArrIdx
        '
        Me.t_ArrIdx.BackColor = System.Drawing.Color.PowderBlue
        Me.t_ArrIdx.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ArrIdx.Location = New System.Drawing.Point(8, 89)
        Me.t_ArrIdx.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ArrIdx.MaxLength = 6
        Me.t_ArrIdx.Name = "t_ArrIdx"
        Me.t_ArrIdx.Size = New System.Drawing.Size(63, 27)
        Me.t_ArrIdx.TabIndex = 242
        Me.t_ArrIdx.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't_Custom4Titel
        '
        Me.t_Custom4Titel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Custom4Titel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_Custom4Titel.Location = New System.Drawing.Point(20, 350)
        Me.t_Custom4Titel.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Custom4Titel.MaxLength = 30
        Me.t_Custom4Titel.Name = "t_Custom4Titel"
        Me.t_Custom4Titel.Size = New System.Drawing.Size(197, 26)
        Me.t_Custom4Titel.TabIndex = 13
        Me.t_Custom4Titel.Tag = "0"
        Me.t_Custom4Titel.Text = "frei belegbar  "
        Me.t_Custom4Titel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.t_Custom4Titel, "Frei Benennbarer Feldtitel")
        Me.t_Custom4Titel.WordWrap = False
        '
        't_Custom3Titel
        '
        Me.t_Custom3Titel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Custom3Titel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_Custom3Titel.Location = New System.Drawing.Point(20, 320)
        Me.t_Custom3Titel.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Custom3Titel.MaxLength = 30
        Me.t_Custom3Titel.Name = "t_Custom3Titel"
        Me.t_Custom3Titel.Size = New System.Drawing.Size(197, 26)
        Me.t_Custom3Titel.TabIndex = 11
        Me.t_Custom3Titel.Tag = "0"
        Me.t_Custom3Titel.Text = "frei belegbar  "
        Me.t_Custom3Titel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.t_Custom3Titel, "Frei Benennbarer Feldtitel")
        Me.t_Custom3Titel.WordWrap = False
        '
        't_Custom2Titel
        '
        Me.t_Custom2Titel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Custom2Titel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_Custom2Titel.Location = New System.Drawing.Point(20, 290)
        Me.t_Custom2Titel.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Custom2Titel.MaxLength = 30
        Me.t_Custom2Titel.Name = "t_Custom2Titel"
        Me.t_Custom2Titel.Size = New System.Drawing.Size(197, 26)
        Me.t_Custom2Titel.TabIndex = 9
        Me.t_Custom2Titel.Tag = "0"
        Me.t_Custom2Titel.Text = "frei belegbar  "
        Me.t_Custom2Titel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.t_Custom2Titel, "Frei Benennbarer Feldtitel")
        Me.t_Custom2Titel.WordWrap = False
        '
        't_Custom1Titel
        '
        Me.t_Custom1Titel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Custom1Titel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_Custom1Titel.Location = New System.Drawing.Point(20, 260)
        Me.t_Custom1Titel.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Custom1Titel.MaxLength = 30
        Me.t_Custom1Titel.Name = "t_Custom1Titel"
        Me.t_Custom1Titel.Size = New System.Drawing.Size(197, 26)
        Me.t_Custom1Titel.TabIndex = 7
        Me.t_Custom1Titel.Tag = "0"
        Me.t_Custom1Titel.Text = "frei belegbar  "
        Me.t_Custom1Titel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.t_Custom1Titel, "Frei Benennbarer Feldtitel")
        Me.t_Custom1Titel.WordWrap = False
        '
        'lbl_Hilfe
        '
        Me.lbl_Hilfe.AutoSize = True
        Me.lbl_Hilfe.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Hilfe.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Hilfe.ForeColor = System.Drawing.Color.MediumBlue
        Me.lbl_Hilfe.Location = New System.Drawing.Point(780, 719)
        Me.lbl_Hilfe.Name = "lbl_Hilfe"
        Me.lbl_Hilfe.Size = New System.Drawing.Size(38, 18)
        Me.lbl_Hilfe.TabIndex = 244
        Me.lbl_Hilfe.Text = "Hilfe"
        '
        't_AlteBezeichnung
        '
        Me.t_AlteBezeichnung.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_AlteBezeichnung.Location = New System.Drawing.Point(600, 506)
        Me.t_AlteBezeichnung.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.t_AlteBezeichnung.Name = "t_AlteBezeichnung"
        Me.t_AlteBezeichnung.Size = New System.Drawing.Size(220, 26)
        Me.t_AlteBezeichnung.TabIndex = 1
        Me.t_AlteBezeichnung.Tag = "1"
        Me.t_AlteBezeichnung.Visible = False
        '
        't_Aggregatzustand
        '
        Me.t_Aggregatzustand.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Aggregatzustand.Location = New System.Drawing.Point(228, 230)
        Me.t_Aggregatzustand.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.t_Aggregatzustand.Name = "t_Aggregatzustand"
        Me.t_Aggregatzustand.Size = New System.Drawing.Size(351, 26)
        Me.t_Aggregatzustand.TabIndex = 6
        Me.t_Aggregatzustand.Tag = "0"
        '
        'lbl_Aggregatzustand
        '
        Me.lbl_Aggregatzustand.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Aggregatzustand.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Aggregatzustand.Location = New System.Drawing.Point(105, 227)
        Me.lbl_Aggregatzustand.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lbl_Aggregatzustand.Name = "lbl_Aggregatzustand"
        Me.lbl_Aggregatzustand.Size = New System.Drawing.Size(112, 30)
        Me.lbl_Aggregatzustand.TabIndex = 0
        Me.lbl_Aggregatzustand.Text = "Aggregatzustand"
        Me.lbl_Aggregatzustand.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btn_Cancel
        '
        Me.btn_Cancel.BackColor = System.Drawing.Color.Transparent
        Me.btn_Cancel.BackgroundImage = CType(resources.GetObject("btn_Cancel.BackgroundImage"), System.Drawing.Image)
        Me.btn_Cancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Cancel.FlatAppearance.BorderSize = 0
        Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Cancel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Location = New System.Drawing.Point(600, 636)
        Me.btn_Cancel.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(220, 33)
        Me.btn_Cancel.TabIndex = 243
        Me.btn_Cancel.Text = "Abbrechen"
        Me.ToolTip1.SetToolTip(Me.btn_Cancel, "Dialog schließen OHNE Speichern")
        Me.btn_Cancel.UseVisualStyleBackColor = False
        '
        'btn_Delete_Objekt
        '
        Me.btn_Delete_Objekt.BackColor = System.Drawing.Color.Transparent
        Me.btn_Delete_Objekt.BackgroundImage = CType(resources.GetObject("btn_Delete_Objekt.BackgroundImage"), System.Drawing.Image)
        Me.btn_Delete_Objekt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Delete_Objekt.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btn_Delete_Objekt.FlatAppearance.BorderSize = 0
        Me.btn_Delete_Objekt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Delete_Objekt.Location = New System.Drawing.Point(600, 595)
        Me.btn_Delete_Objekt.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Delete_Objekt.Name = "btn_Delete_Objekt"
        Me.btn_Delete_Objekt.Size = New System.Drawing.Size(220, 33)
        Me.btn_Delete_Objekt.TabIndex = 23
        Me.btn_Delete_Objekt.Tag = "0"
        Me.btn_Delete_Objekt.Text = "Ding löschen"
        Me.btn_Delete_Objekt.UseVisualStyleBackColor = False
        '
        'btn_Album_Objekte
        '
        Me.btn_Album_Objekte.BackColor = System.Drawing.Color.Transparent
        Me.btn_Album_Objekte.BackgroundImage = CType(resources.GetObject("btn_Album_Objekte.BackgroundImage"), System.Drawing.Image)
        Me.btn_Album_Objekte.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Album_Objekte.FlatAppearance.BorderSize = 0
        Me.btn_Album_Objekte.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Album_Objekte.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Album_Objekte.Location = New System.Drawing.Point(600, 464)
        Me.btn_Album_Objekte.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Album_Objekte.Name = "btn_Album_Objekte"
        Me.btn_Album_Objekte.Size = New System.Drawing.Size(220, 33)
        Me.btn_Album_Objekte.TabIndex = 21
        Me.btn_Album_Objekte.Text = "Album"
        Me.btn_Album_Objekte.UseVisualStyleBackColor = False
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
        Me.btn_Delete_Alias.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Delete_Alias.Name = "btn_Delete_Alias"
        Me.btn_Delete_Alias.Size = New System.Drawing.Size(220, 33)
        Me.btn_Delete_Alias.TabIndex = 20
        Me.btn_Delete_Alias.Tag = "0"
        Me.btn_Delete_Alias.Text = "Aliasnamen löschen"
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
        Me.btn_Left.TabIndex = 235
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
        Me.btn_Right.TabIndex = 236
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
        Me.btn_Create_Alias.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Create_Alias.Location = New System.Drawing.Point(600, 294)
        Me.btn_Create_Alias.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Create_Alias.Name = "btn_Create_Alias"
        Me.btn_Create_Alias.Size = New System.Drawing.Size(220, 33)
        Me.btn_Create_Alias.TabIndex = 19
        Me.btn_Create_Alias.Tag = "0"
        Me.btn_Create_Alias.Text = "Neuer Aliasname"
        Me.btn_Create_Alias.UseVisualStyleBackColor = False
        '
        'btn_Create_Beziehung
        '
        Me.btn_Create_Beziehung.BackColor = System.Drawing.Color.Transparent
        Me.btn_Create_Beziehung.BackgroundImage = CType(resources.GetObject("btn_Create_Beziehung.BackgroundImage"), System.Drawing.Image)
        Me.btn_Create_Beziehung.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Create_Beziehung.FlatAppearance.BorderSize = 0
        Me.btn_Create_Beziehung.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Create_Beziehung.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Create_Beziehung.Location = New System.Drawing.Point(600, 554)
        Me.btn_Create_Beziehung.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Create_Beziehung.Name = "btn_Create_Beziehung"
        Me.btn_Create_Beziehung.Size = New System.Drawing.Size(220, 33)
        Me.btn_Create_Beziehung.TabIndex = 22
        Me.btn_Create_Beziehung.Text = "Neue Beziehung"
        Me.btn_Create_Beziehung.UseVisualStyleBackColor = False
        '
        'btn_Save_Objekt
        '
        Me.btn_Save_Objekt.BackColor = System.Drawing.Color.Transparent
        Me.btn_Save_Objekt.BackgroundImage = CType(resources.GetObject("btn_Save_Objekt.BackgroundImage"), System.Drawing.Image)
        Me.btn_Save_Objekt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Save_Objekt.FlatAppearance.BorderSize = 0
        Me.btn_Save_Objekt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Save_Objekt.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Save_Objekt.Location = New System.Drawing.Point(600, 677)
        Me.btn_Save_Objekt.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Save_Objekt.Name = "btn_Save_Objekt"
        Me.btn_Save_Objekt.Size = New System.Drawing.Size(220, 33)
        Me.btn_Save_Objekt.TabIndex = 24
        Me.btn_Save_Objekt.Tag = "0"
        Me.btn_Save_Objekt.Text = "OK"
        Me.ToolTip1.SetToolTip(Me.btn_Save_Objekt, "Dialog schließen MIT Speichern")
        Me.btn_Save_Objekt.UseVisualStyleBackColor = False
        '
        'Form_Objekte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(830, 746)
        Me.Controls.Add(Me.lbl_Hilfe)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.t_Custom4Titel)
        Me.Controls.Add(Me.t_Custom3Titel)
        Me.Controls.Add(Me.t_Custom2Titel)
        Me.Controls.Add(Me.t_Custom1Titel)
        Me.Controls.Add(Me.btn_Delete_Objekt)
        Me.Controls.Add(Me.btn_Album_Objekte)
        Me.Controls.Add(Me.btn_Delete_Alias)
        Me.Controls.Add(Me.t_AN_ID)
        Me.Controls.Add(Me.t_ArrIdx)
        Me.Controls.Add(Me.btn_Left)
        Me.Controls.Add(Me.btn_Right)
        Me.Controls.Add(Me.pan_Buttons)
        Me.Controls.Add(Me.dgv_ObjektAliase)
        Me.Controls.Add(Me.btn_Create_Alias)
        Me.Controls.Add(Me.t_NeuerAlias)
        Me.Controls.Add(Me.btn_Dinge)
        Me.Controls.Add(Me.btn_Orte)
        Me.Controls.Add(Me.btn_Charaktere)
        Me.Controls.Add(Me.dgv_Beziehungen)
        Me.Controls.Add(Me.btn_Create_Beziehung)
        Me.Controls.Add(Me.btn_Save_Objekt)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.t_OB_ID)
        Me.Controls.Add(Me.t_Custom3)
        Me.Controls.Add(Me.t_Oberfläche)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.t_AlteBezeichnung)
        Me.Controls.Add(Me.t_Bezeichnung)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.t_Custom2)
        Me.Controls.Add(Me.lbl_Aggregatzustand)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.t_Farbe)
        Me.Controls.Add(Me.t_Grösse)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.t_Aggregatzustand)
        Me.Controls.Add(Me.t_Material)
        Me.Controls.Add(Me.t_Custom1)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.t_Gewicht)
        Me.Controls.Add(Me.t_Custom4)
        Me.Controls.Add(Me.t_UndSonst)
        Me.Controls.Add(Me.Label6)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "Form_Objekte"
        Me.ShowIcon = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Dinge anlegen/bearbeiten"
        CType(Me.dgv_ObjektAliase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_Beziehungen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents t_Custom3 As TextBox
    Friend WithEvents t_Oberfläche As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents t_Custom2 As TextBox
    Friend WithEvents t_Farbe As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents t_Custom1 As TextBox
    Friend WithEvents t_Gewicht As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents t_UndSonst As TextBox
    Friend WithEvents t_Custom4 As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents t_Material As TextBox
    Friend WithEvents t_Grösse As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents t_Bezeichnung As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents t_OB_ID As TextBox
    Friend WithEvents btn_Left As Button
    Friend WithEvents btn_Right As Button
    Friend WithEvents pan_Buttons As Panel
    Friend WithEvents dgv_ObjektAliase As DataGridView
    Friend WithEvents btn_Create_Alias As Button
    Friend WithEvents t_NeuerAlias As TextBox
    Friend WithEvents btn_Dinge As Button
    Friend WithEvents btn_Orte As Button
    Friend WithEvents btn_Charaktere As Button
    Friend WithEvents dgv_Beziehungen As DataGridView
    Friend WithEvents btn_Create_Beziehung As Button
    Friend WithEvents btn_Save_Objekt As Button
    Friend WithEvents Label18 As Label
    Friend WithEvents t_AN_ID As TextBox
    Friend WithEvents t_ArrIdx As TextBox
    Friend WithEvents btn_Delete_Alias As Button
    Friend WithEvents btn_Album_Objekte As Button
    Friend WithEvents btn_Delete_Objekt As Button
    Friend WithEvents t_Custom4Titel As System.Windows.Forms.TextBox
    Friend WithEvents t_Custom3Titel As System.Windows.Forms.TextBox
    Friend WithEvents t_Custom2Titel As System.Windows.Forms.TextBox
    Friend WithEvents t_Custom1Titel As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column9 As DataGridViewTextBoxColumn
    Friend WithEvents Column10 As DataGridViewTextBoxColumn
    Friend WithEvents btn_Cancel As Button
    Friend WithEvents lbl_Hilfe As Label
    Friend WithEvents t_AlteBezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents t_Aggregatzustand As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Aggregatzustand As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents Column8 As DataGridViewTextBoxColumn
End Class
