<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Charaktere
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Charaktere))
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.t_Custom3 = New System.Windows.Forms.TextBox()
        Me.t_Custom2 = New System.Windows.Forms.TextBox()
        Me.t_Custom1 = New System.Windows.Forms.TextBox()
        Me.t_Custom4 = New System.Windows.Forms.TextBox()
        Me.rb_Alien = New System.Windows.Forms.RadioButton()
        Me.rb_Mensch = New System.Windows.Forms.RadioButton()
        Me.dgv_CharakterAliase = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.t_ArrIdx = New System.Windows.Forms.TextBox()
        Me.t_Beruf = New System.Windows.Forms.TextBox()
        Me.t_Frisur_Bart = New System.Windows.Forms.TextBox()
        Me.lbl_Beruf = New System.Windows.Forms.Label()
        Me.lbl_Frisur_Bart = New System.Windows.Forms.Label()
        Me.t_Kleidungsstil = New System.Windows.Forms.TextBox()
        Me.t_Haarfarbe = New System.Windows.Forms.TextBox()
        Me.lbl_Kleidungsstil = New System.Windows.Forms.Label()
        Me.lbl_Haarfarbe = New System.Windows.Forms.Label()
        Me.t_Stimmlage = New System.Windows.Forms.TextBox()
        Me.t_Statur = New System.Windows.Forms.TextBox()
        Me.lbl_BeziehungenZu = New System.Windows.Forms.Label()
        Me.lbl_Stimmlage = New System.Windows.Forms.Label()
        Me.lbl_Gewicht = New System.Windows.Forms.Label()
        Me.t_UndSonst = New System.Windows.Forms.TextBox()
        Me.t_Interessen = New System.Windows.Forms.TextBox()
        Me.lbl_UndSonst = New System.Windows.Forms.Label()
        Me.t_Augenfarbe = New System.Windows.Forms.TextBox()
        Me.lbl_Interessen = New System.Windows.Forms.Label()
        Me.t_NeuerAlias = New System.Windows.Forms.TextBox()
        Me.t_Rolle = New System.Windows.Forms.TextBox()
        Me.lbl_Augenfarbe = New System.Windows.Forms.Label()
        Me.lbl_Goesse = New System.Windows.Forms.Label()
        Me.lbl_Spezies = New System.Windows.Forms.Label()
        Me.t_Name = New System.Windows.Forms.TextBox()
        Me.lbl_Name = New System.Windows.Forms.Label()
        Me.pan_Buttons = New System.Windows.Forms.Panel()
        Me.lbl_Alter = New System.Windows.Forms.Label()
        Me.t_Alter = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.t_CH_ID = New System.Windows.Forms.TextBox()
        Me.t_AN_ID = New System.Windows.Forms.TextBox()
        Me.t_Custom1Titel = New System.Windows.Forms.TextBox()
        Me.t_Custom2Titel = New System.Windows.Forms.TextBox()
        Me.t_Custom3Titel = New System.Windows.Forms.TextBox()
        Me.t_Custom4Titel = New System.Windows.Forms.TextBox()
        Me.btn_Handlungsstrang = New System.Windows.Forms.Button()
        Me.btn_Kalender = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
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
        Me.btn_Charaktere = New System.Windows.Forms.Button()
        Me.btn_Orte = New System.Windows.Forms.Button()
        Me.btn_Dinge = New System.Windows.Forms.Button()
        Me.rb_Tier = New System.Windows.Forms.RadioButton()
        Me.t_Fähigkeiten = New System.Windows.Forms.TextBox()
        Me.lbl_Fähigkeiten = New System.Windows.Forms.Label()
        Me.t_Geschlecht = New System.Windows.Forms.TextBox()
        Me.lbl_Geschlecht = New System.Windows.Forms.Label()
        Me.t_Geburt = New System.Windows.Forms.TextBox()
        Me.t_Tod = New System.Windows.Forms.TextBox()
        Me.lbl_Hilfe = New System.Windows.Forms.Label()
        Me.t_AlterName = New System.Windows.Forms.TextBox()
        Me.btn_Save_Charakter = New System.Windows.Forms.Button()
        Me.btn_Delete_Character = New System.Windows.Forms.Button()
        Me.btn_Left = New System.Windows.Forms.Button()
        Me.btn_Right = New System.Windows.Forms.Button()
        Me.btn_Create_Beziehung = New System.Windows.Forms.Button()
        Me.btn_Delete_Alias = New System.Windows.Forms.Button()
        Me.btn_Create_Alias = New System.Windows.Forms.Button()
        Me.btn_Album_Charaktere = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.t_Hautfarbe = New System.Windows.Forms.TextBox()
        CType(Me.dgv_CharakterAliase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv_Beziehungen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        't_Custom3
        '
        Me.t_Custom3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Custom3.Location = New System.Drawing.Point(228, 560)
        Me.t_Custom3.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Custom3.MaxLength = 100
        Me.t_Custom3.Name = "t_Custom3"
        Me.t_Custom3.Size = New System.Drawing.Size(351, 26)
        Me.t_Custom3.TabIndex = 24
        Me.t_Custom3.Tag = "0"
        '
        't_Custom2
        '
        Me.t_Custom2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Custom2.Location = New System.Drawing.Point(228, 530)
        Me.t_Custom2.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Custom2.MaxLength = 100
        Me.t_Custom2.Name = "t_Custom2"
        Me.t_Custom2.Size = New System.Drawing.Size(351, 26)
        Me.t_Custom2.TabIndex = 22
        Me.t_Custom2.Tag = "0"
        '
        't_Custom1
        '
        Me.t_Custom1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Custom1.Location = New System.Drawing.Point(228, 500)
        Me.t_Custom1.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Custom1.MaxLength = 100
        Me.t_Custom1.Name = "t_Custom1"
        Me.t_Custom1.Size = New System.Drawing.Size(351, 26)
        Me.t_Custom1.TabIndex = 20
        Me.t_Custom1.Tag = "0"
        '
        't_Custom4
        '
        Me.t_Custom4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Custom4.Location = New System.Drawing.Point(228, 590)
        Me.t_Custom4.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Custom4.MaxLength = 100
        Me.t_Custom4.Name = "t_Custom4"
        Me.t_Custom4.Size = New System.Drawing.Size(351, 26)
        Me.t_Custom4.TabIndex = 26
        Me.t_Custom4.Tag = "0"
        '
        'rb_Alien
        '
        Me.rb_Alien.AutoSize = True
        Me.rb_Alien.BackColor = System.Drawing.Color.Transparent
        Me.rb_Alien.Location = New System.Drawing.Point(446, 112)
        Me.rb_Alien.Name = "rb_Alien"
        Me.rb_Alien.Size = New System.Drawing.Size(130, 22)
        Me.rb_Alien.TabIndex = 7
        Me.rb_Alien.TabStop = True
        Me.rb_Alien.Text = "nicht menschlich"
        Me.rb_Alien.UseVisualStyleBackColor = False
        '
        'rb_Mensch
        '
        Me.rb_Mensch.AutoSize = True
        Me.rb_Mensch.BackColor = System.Drawing.Color.Transparent
        Me.rb_Mensch.Location = New System.Drawing.Point(235, 112)
        Me.rb_Mensch.Name = "rb_Mensch"
        Me.rb_Mensch.Size = New System.Drawing.Size(96, 22)
        Me.rb_Mensch.TabIndex = 5
        Me.rb_Mensch.TabStop = True
        Me.rb_Mensch.Text = "menschlich"
        Me.rb_Mensch.UseVisualStyleBackColor = False
        '
        'dgv_CharakterAliase
        '
        Me.dgv_CharakterAliase.AllowUserToAddRows = False
        Me.dgv_CharakterAliase.AllowUserToDeleteRows = False
        Me.dgv_CharakterAliase.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.OldLace
        Me.dgv_CharakterAliase.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv_CharakterAliase.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Gold
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_CharakterAliase.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgv_CharakterAliase.ColumnHeadersHeight = 25
        Me.dgv_CharakterAliase.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgv_CharakterAliase.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.Column7, Me.Column8})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.PaleGreen
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_CharakterAliase.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgv_CharakterAliase.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgv_CharakterAliase.EnableHeadersVisualStyles = False
        Me.dgv_CharakterAliase.Location = New System.Drawing.Point(600, 50)
        Me.dgv_CharakterAliase.MultiSelect = False
        Me.dgv_CharakterAliase.Name = "dgv_CharakterAliase"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Gold
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_CharakterAliase.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgv_CharakterAliase.RowHeadersVisible = False
        Me.dgv_CharakterAliase.RowHeadersWidth = 30
        Me.dgv_CharakterAliase.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgv_CharakterAliase.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv_CharakterAliase.Size = New System.Drawing.Size(220, 236)
        Me.dgv_CharakterAliase.TabIndex = 205
        Me.dgv_CharakterAliase.TabStop = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "T11_ID"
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
        't_ArrIdx
        '
        Me.t_ArrIdx.BackColor = System.Drawing.Color.PowderBlue
        Me.t_ArrIdx.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ArrIdx.Location = New System.Drawing.Point(9, 168)
        Me.t_ArrIdx.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.t_ArrIdx.MaxLength = 6
        Me.t_ArrIdx.Name = "t_ArrIdx"
        Me.t_ArrIdx.Size = New System.Drawing.Size(71, 27)
        Me.t_ArrIdx.TabIndex = 204
        Me.t_ArrIdx.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.t_ArrIdx, "Button-Array-Index")
        '
        't_Beruf
        '
        Me.t_Beruf.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Beruf.Location = New System.Drawing.Point(228, 410)
        Me.t_Beruf.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Beruf.MaxLength = 100
        Me.t_Beruf.Name = "t_Beruf"
        Me.t_Beruf.Size = New System.Drawing.Size(351, 26)
        Me.t_Beruf.TabIndex = 16
        Me.t_Beruf.Tag = "0"
        '
        't_Frisur_Bart
        '
        Me.t_Frisur_Bart.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Frisur_Bart.Location = New System.Drawing.Point(228, 290)
        Me.t_Frisur_Bart.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Frisur_Bart.MaxLength = 100
        Me.t_Frisur_Bart.Name = "t_Frisur_Bart"
        Me.t_Frisur_Bart.Size = New System.Drawing.Size(351, 26)
        Me.t_Frisur_Bart.TabIndex = 12
        Me.t_Frisur_Bart.Tag = "0"
        '
        'lbl_Beruf
        '
        Me.lbl_Beruf.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Beruf.Location = New System.Drawing.Point(19, 410)
        Me.lbl_Beruf.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Beruf.Name = "lbl_Beruf"
        Me.lbl_Beruf.Size = New System.Drawing.Size(200, 26)
        Me.lbl_Beruf.TabIndex = 181
        Me.lbl_Beruf.Text = "Beruf"
        Me.lbl_Beruf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Frisur_Bart
        '
        Me.lbl_Frisur_Bart.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Frisur_Bart.Location = New System.Drawing.Point(19, 290)
        Me.lbl_Frisur_Bart.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Frisur_Bart.Name = "lbl_Frisur_Bart"
        Me.lbl_Frisur_Bart.Size = New System.Drawing.Size(200, 26)
        Me.lbl_Frisur_Bart.TabIndex = 182
        Me.lbl_Frisur_Bart.Text = "Frisur / Bart"
        Me.lbl_Frisur_Bart.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        't_Kleidungsstil
        '
        Me.t_Kleidungsstil.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Kleidungsstil.Location = New System.Drawing.Point(228, 380)
        Me.t_Kleidungsstil.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Kleidungsstil.MaxLength = 100
        Me.t_Kleidungsstil.Name = "t_Kleidungsstil"
        Me.t_Kleidungsstil.Size = New System.Drawing.Size(351, 26)
        Me.t_Kleidungsstil.TabIndex = 15
        Me.t_Kleidungsstil.Tag = "0"
        '
        't_Haarfarbe
        '
        Me.t_Haarfarbe.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Haarfarbe.Location = New System.Drawing.Point(228, 260)
        Me.t_Haarfarbe.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Haarfarbe.MaxLength = 100
        Me.t_Haarfarbe.Name = "t_Haarfarbe"
        Me.t_Haarfarbe.Size = New System.Drawing.Size(351, 26)
        Me.t_Haarfarbe.TabIndex = 11
        Me.t_Haarfarbe.Tag = "0"
        '
        'lbl_Kleidungsstil
        '
        Me.lbl_Kleidungsstil.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Kleidungsstil.Location = New System.Drawing.Point(19, 380)
        Me.lbl_Kleidungsstil.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Kleidungsstil.Name = "lbl_Kleidungsstil"
        Me.lbl_Kleidungsstil.Size = New System.Drawing.Size(200, 26)
        Me.lbl_Kleidungsstil.TabIndex = 178
        Me.lbl_Kleidungsstil.Text = "Kleidungsstil"
        Me.lbl_Kleidungsstil.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Haarfarbe
        '
        Me.lbl_Haarfarbe.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Haarfarbe.Location = New System.Drawing.Point(19, 260)
        Me.lbl_Haarfarbe.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Haarfarbe.Name = "lbl_Haarfarbe"
        Me.lbl_Haarfarbe.Size = New System.Drawing.Size(200, 26)
        Me.lbl_Haarfarbe.TabIndex = 176
        Me.lbl_Haarfarbe.Text = "Haare"
        Me.lbl_Haarfarbe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        't_Stimmlage
        '
        Me.t_Stimmlage.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Stimmlage.Location = New System.Drawing.Point(228, 350)
        Me.t_Stimmlage.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Stimmlage.MaxLength = 100
        Me.t_Stimmlage.Name = "t_Stimmlage"
        Me.t_Stimmlage.Size = New System.Drawing.Size(351, 26)
        Me.t_Stimmlage.TabIndex = 14
        Me.t_Stimmlage.Tag = "0"
        '
        't_Statur
        '
        Me.t_Statur.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Statur.Location = New System.Drawing.Point(228, 200)
        Me.t_Statur.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Statur.MaxLength = 100
        Me.t_Statur.Name = "t_Statur"
        Me.t_Statur.Size = New System.Drawing.Size(351, 26)
        Me.t_Statur.TabIndex = 10
        Me.t_Statur.Tag = "0"
        '
        'lbl_BeziehungenZu
        '
        Me.lbl_BeziehungenZu.BackColor = System.Drawing.Color.Transparent
        Me.lbl_BeziehungenZu.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_BeziehungenZu.Location = New System.Drawing.Point(6, 691)
        Me.lbl_BeziehungenZu.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_BeziehungenZu.Name = "lbl_BeziehungenZu"
        Me.lbl_BeziehungenZu.Size = New System.Drawing.Size(204, 25)
        Me.lbl_BeziehungenZu.TabIndex = 172
        Me.lbl_BeziehungenZu.Text = "Beziehungen zu ..."
        Me.lbl_BeziehungenZu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Stimmlage
        '
        Me.lbl_Stimmlage.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Stimmlage.Location = New System.Drawing.Point(19, 350)
        Me.lbl_Stimmlage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Stimmlage.Name = "lbl_Stimmlage"
        Me.lbl_Stimmlage.Size = New System.Drawing.Size(200, 26)
        Me.lbl_Stimmlage.TabIndex = 170
        Me.lbl_Stimmlage.Text = "Stimmlage"
        Me.lbl_Stimmlage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Gewicht
        '
        Me.lbl_Gewicht.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Gewicht.Location = New System.Drawing.Point(19, 200)
        Me.lbl_Gewicht.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Gewicht.Name = "lbl_Gewicht"
        Me.lbl_Gewicht.Size = New System.Drawing.Size(200, 26)
        Me.lbl_Gewicht.TabIndex = 169
        Me.lbl_Gewicht.Text = "Größe, Statur, Gewicht"
        Me.lbl_Gewicht.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        't_UndSonst
        '
        Me.t_UndSonst.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_UndSonst.Location = New System.Drawing.Point(228, 620)
        Me.t_UndSonst.Margin = New System.Windows.Forms.Padding(4)
        Me.t_UndSonst.Multiline = True
        Me.t_UndSonst.Name = "t_UndSonst"
        Me.t_UndSonst.Size = New System.Drawing.Size(351, 80)
        Me.t_UndSonst.TabIndex = 27
        Me.t_UndSonst.Tag = "0"
        '
        't_Interessen
        '
        Me.t_Interessen.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Interessen.Location = New System.Drawing.Point(228, 440)
        Me.t_Interessen.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Interessen.MaxLength = 254
        Me.t_Interessen.Name = "t_Interessen"
        Me.t_Interessen.Size = New System.Drawing.Size(351, 26)
        Me.t_Interessen.TabIndex = 17
        Me.t_Interessen.Tag = "0"
        '
        'lbl_UndSonst
        '
        Me.lbl_UndSonst.BackColor = System.Drawing.Color.Transparent
        Me.lbl_UndSonst.Location = New System.Drawing.Point(121, 620)
        Me.lbl_UndSonst.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_UndSonst.Name = "lbl_UndSonst"
        Me.lbl_UndSonst.Size = New System.Drawing.Size(100, 33)
        Me.lbl_UndSonst.TabIndex = 161
        Me.lbl_UndSonst.Text = "Und sonst ..."
        Me.lbl_UndSonst.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        't_Augenfarbe
        '
        Me.t_Augenfarbe.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Augenfarbe.Location = New System.Drawing.Point(228, 320)
        Me.t_Augenfarbe.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Augenfarbe.MaxLength = 100
        Me.t_Augenfarbe.Name = "t_Augenfarbe"
        Me.t_Augenfarbe.Size = New System.Drawing.Size(351, 26)
        Me.t_Augenfarbe.TabIndex = 13
        Me.t_Augenfarbe.Tag = "0"
        '
        'lbl_Interessen
        '
        Me.lbl_Interessen.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Interessen.Location = New System.Drawing.Point(19, 440)
        Me.lbl_Interessen.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Interessen.Name = "lbl_Interessen"
        Me.lbl_Interessen.Size = New System.Drawing.Size(200, 26)
        Me.lbl_Interessen.TabIndex = 160
        Me.lbl_Interessen.Text = "Interessen"
        Me.lbl_Interessen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        't_NeuerAlias
        '
        Me.t_NeuerAlias.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_NeuerAlias.Location = New System.Drawing.Point(600, 331)
        Me.t_NeuerAlias.Margin = New System.Windows.Forms.Padding(4)
        Me.t_NeuerAlias.MaxLength = 30
        Me.t_NeuerAlias.Name = "t_NeuerAlias"
        Me.t_NeuerAlias.Size = New System.Drawing.Size(220, 26)
        Me.t_NeuerAlias.TabIndex = 32
        Me.t_NeuerAlias.Tag = "0"
        Me.t_NeuerAlias.Visible = False
        '
        't_Rolle
        '
        Me.t_Rolle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Rolle.Location = New System.Drawing.Point(228, 170)
        Me.t_Rolle.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Rolle.MaxLength = 100
        Me.t_Rolle.Name = "t_Rolle"
        Me.t_Rolle.Size = New System.Drawing.Size(351, 26)
        Me.t_Rolle.TabIndex = 9
        Me.t_Rolle.Tag = "0"
        '
        'lbl_Augenfarbe
        '
        Me.lbl_Augenfarbe.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Augenfarbe.Location = New System.Drawing.Point(19, 320)
        Me.lbl_Augenfarbe.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Augenfarbe.Name = "lbl_Augenfarbe"
        Me.lbl_Augenfarbe.Size = New System.Drawing.Size(200, 26)
        Me.lbl_Augenfarbe.TabIndex = 159
        Me.lbl_Augenfarbe.Text = "Augen"
        Me.lbl_Augenfarbe.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Goesse
        '
        Me.lbl_Goesse.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Goesse.Location = New System.Drawing.Point(18, 170)
        Me.lbl_Goesse.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Goesse.Name = "lbl_Goesse"
        Me.lbl_Goesse.Size = New System.Drawing.Size(200, 26)
        Me.lbl_Goesse.TabIndex = 158
        Me.lbl_Goesse.Text = "Rolle"
        Me.lbl_Goesse.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_Spezies
        '
        Me.lbl_Spezies.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Spezies.Location = New System.Drawing.Point(20, 110)
        Me.lbl_Spezies.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Spezies.Name = "lbl_Spezies"
        Me.lbl_Spezies.Size = New System.Drawing.Size(200, 26)
        Me.lbl_Spezies.TabIndex = 157
        Me.lbl_Spezies.Text = "Spezies"
        Me.lbl_Spezies.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        't_Name
        '
        Me.t_Name.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Name.Location = New System.Drawing.Point(228, 50)
        Me.t_Name.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Name.MaxLength = 50
        Me.t_Name.Name = "t_Name"
        Me.t_Name.Size = New System.Drawing.Size(351, 26)
        Me.t_Name.TabIndex = 1
        Me.t_Name.Tag = "1"
        '
        'lbl_Name
        '
        Me.lbl_Name.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Name.Location = New System.Drawing.Point(89, 50)
        Me.lbl_Name.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Name.Name = "lbl_Name"
        Me.lbl_Name.Size = New System.Drawing.Size(130, 26)
        Me.lbl_Name.TabIndex = 164
        Me.lbl_Name.Text = "Name/Bezeichnung"
        Me.lbl_Name.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pan_Buttons
        '
        Me.pan_Buttons.BackColor = System.Drawing.Color.Gainsboro
        Me.pan_Buttons.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_Buttons.ForeColor = System.Drawing.Color.Gray
        Me.pan_Buttons.Location = New System.Drawing.Point(42, 8)
        Me.pan_Buttons.Name = "pan_Buttons"
        Me.pan_Buttons.Size = New System.Drawing.Size(746, 34)
        Me.pan_Buttons.TabIndex = 211
        '
        'lbl_Alter
        '
        Me.lbl_Alter.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Alter.Location = New System.Drawing.Point(16, 80)
        Me.lbl_Alter.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Alter.Name = "lbl_Alter"
        Me.lbl_Alter.Size = New System.Drawing.Size(205, 26)
        Me.lbl_Alter.TabIndex = 158
        Me.lbl_Alter.Text = "Alter bei Erscheinen |  *  |  †  "
        Me.lbl_Alter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lbl_Alter, "Beim ersten Auftreten")
        '
        't_Alter
        '
        Me.t_Alter.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Alter.Location = New System.Drawing.Point(228, 80)
        Me.t_Alter.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Alter.MaxLength = 30
        Me.t_Alter.Name = "t_Alter"
        Me.t_Alter.Size = New System.Drawing.Size(52, 26)
        Me.t_Alter.TabIndex = 2
        Me.t_Alter.Tag = "0"
        '
        't_CH_ID
        '
        Me.t_CH_ID.BackColor = System.Drawing.Color.PowderBlue
        Me.t_CH_ID.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_CH_ID.Location = New System.Drawing.Point(9, 139)
        Me.t_CH_ID.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.t_CH_ID.MaxLength = 6
        Me.t_CH_ID.Name = "t_CH_ID"
        Me.t_CH_ID.Size = New System.Drawing.Size(71, 27)
        Me.t_CH_ID.TabIndex = 204
        Me.t_CH_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.t_CH_ID, "CH_ID")
        '
        't_AN_ID
        '
        Me.t_AN_ID.BackColor = System.Drawing.Color.PowderBlue
        Me.t_AN_ID.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_AN_ID.Location = New System.Drawing.Point(604, 417)
        Me.t_AN_ID.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.t_AN_ID.MaxLength = 6
        Me.t_AN_ID.Name = "t_AN_ID"
        Me.t_AN_ID.Size = New System.Drawing.Size(71, 27)
        Me.t_AN_ID.TabIndex = 204
        Me.t_AN_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.t_AN_ID, "ID eines vorhandenen Aliasnamens")
        '
        't_Custom1Titel
        '
        Me.t_Custom1Titel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Custom1Titel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_Custom1Titel.Location = New System.Drawing.Point(22, 500)
        Me.t_Custom1Titel.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Custom1Titel.MaxLength = 30
        Me.t_Custom1Titel.Name = "t_Custom1Titel"
        Me.t_Custom1Titel.Size = New System.Drawing.Size(197, 26)
        Me.t_Custom1Titel.TabIndex = 19
        Me.t_Custom1Titel.Tag = "0"
        Me.t_Custom1Titel.Text = "frei belegbar  "
        Me.t_Custom1Titel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.t_Custom1Titel, "Frei Benennbarer Feldtitel")
        Me.t_Custom1Titel.WordWrap = False
        '
        't_Custom2Titel
        '
        Me.t_Custom2Titel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Custom2Titel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_Custom2Titel.Location = New System.Drawing.Point(22, 530)
        Me.t_Custom2Titel.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Custom2Titel.MaxLength = 30
        Me.t_Custom2Titel.Name = "t_Custom2Titel"
        Me.t_Custom2Titel.Size = New System.Drawing.Size(197, 26)
        Me.t_Custom2Titel.TabIndex = 21
        Me.t_Custom2Titel.Tag = "0"
        Me.t_Custom2Titel.Text = "frei belegbar  "
        Me.t_Custom2Titel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.t_Custom2Titel, "Frei Benennbarer Feldtitel")
        Me.t_Custom2Titel.WordWrap = False
        '
        't_Custom3Titel
        '
        Me.t_Custom3Titel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Custom3Titel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_Custom3Titel.Location = New System.Drawing.Point(22, 560)
        Me.t_Custom3Titel.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Custom3Titel.MaxLength = 30
        Me.t_Custom3Titel.Name = "t_Custom3Titel"
        Me.t_Custom3Titel.Size = New System.Drawing.Size(197, 26)
        Me.t_Custom3Titel.TabIndex = 23
        Me.t_Custom3Titel.Tag = "0"
        Me.t_Custom3Titel.Text = "frei belegbar  "
        Me.t_Custom3Titel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.t_Custom3Titel, "Frei Benennbarer Feldtitel")
        Me.t_Custom3Titel.WordWrap = False
        '
        't_Custom4Titel
        '
        Me.t_Custom4Titel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Custom4Titel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.t_Custom4Titel.Location = New System.Drawing.Point(22, 590)
        Me.t_Custom4Titel.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Custom4Titel.MaxLength = 30
        Me.t_Custom4Titel.Name = "t_Custom4Titel"
        Me.t_Custom4Titel.Size = New System.Drawing.Size(197, 26)
        Me.t_Custom4Titel.TabIndex = 25
        Me.t_Custom4Titel.Tag = "0"
        Me.t_Custom4Titel.Text = "frei belegbar  "
        Me.t_Custom4Titel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.t_Custom4Titel, "Frei Benennbarer Feldtitel")
        Me.t_Custom4Titel.WordWrap = False
        '
        'btn_Handlungsstrang
        '
        Me.btn_Handlungsstrang.BackColor = System.Drawing.Color.Transparent
        Me.btn_Handlungsstrang.BackgroundImage = CType(resources.GetObject("btn_Handlungsstrang.BackgroundImage"), System.Drawing.Image)
        Me.btn_Handlungsstrang.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Handlungsstrang.FlatAppearance.BorderSize = 0
        Me.btn_Handlungsstrang.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Handlungsstrang.Location = New System.Drawing.Point(600, 456)
        Me.btn_Handlungsstrang.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_Handlungsstrang.Name = "btn_Handlungsstrang"
        Me.btn_Handlungsstrang.Size = New System.Drawing.Size(220, 33)
        Me.btn_Handlungsstrang.TabIndex = 248
        Me.btn_Handlungsstrang.TabStop = False
        Me.btn_Handlungsstrang.Text = "     Handlungsstrang"
        Me.ToolTip1.SetToolTip(Me.btn_Handlungsstrang, "Handlungsstrang öffnen")
        Me.btn_Handlungsstrang.UseVisualStyleBackColor = False
        '
        'btn_Kalender
        '
        Me.btn_Kalender.BackColor = System.Drawing.Color.Transparent
        Me.btn_Kalender.BackgroundImage = CType(resources.GetObject("btn_Kalender.BackgroundImage"), System.Drawing.Image)
        Me.btn_Kalender.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Kalender.FlatAppearance.BorderSize = 0
        Me.btn_Kalender.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Kalender.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Kalender.Location = New System.Drawing.Point(525, 80)
        Me.btn_Kalender.Name = "btn_Kalender"
        Me.btn_Kalender.Size = New System.Drawing.Size(54, 27)
        Me.btn_Kalender.TabIndex = 242
        Me.btn_Kalender.TabStop = False
        Me.btn_Kalender.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.btn_Kalender, "Daten als Ereignisse im Kalender eintragen oder aktualisieren")
        Me.btn_Kalender.UseVisualStyleBackColor = False
        '
        'btn_Cancel
        '
        Me.btn_Cancel.BackColor = System.Drawing.Color.Transparent
        Me.btn_Cancel.BackgroundImage = CType(resources.GetObject("btn_Cancel.BackgroundImage"), System.Drawing.Image)
        Me.btn_Cancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Cancel.FlatAppearance.BorderSize = 0
        Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Cancel.Location = New System.Drawing.Point(600, 831)
        Me.btn_Cancel.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(220, 33)
        Me.btn_Cancel.TabIndex = 37
        Me.btn_Cancel.Text = "     Abbrechen"
        Me.ToolTip1.SetToolTip(Me.btn_Cancel, "Dialog schließen OHNE Speichern")
        Me.btn_Cancel.UseVisualStyleBackColor = False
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
        Me.dgv_Beziehungen.Location = New System.Drawing.Point(9, 747)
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
        Me.dgv_Beziehungen.Size = New System.Drawing.Size(567, 185)
        Me.dgv_Beziehungen.TabIndex = 212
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
        'btn_Charaktere
        '
        Me.btn_Charaktere.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btn_Charaktere.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btn_Charaktere.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_Charaktere.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btn_Charaktere.FlatAppearance.CheckedBackColor = System.Drawing.Color.LimeGreen
        Me.btn_Charaktere.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.btn_Charaktere.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Charaktere.Location = New System.Drawing.Point(9, 718)
        Me.btn_Charaktere.Name = "btn_Charaktere"
        Me.btn_Charaktere.Size = New System.Drawing.Size(120, 28)
        Me.btn_Charaktere.TabIndex = 28
        Me.btn_Charaktere.Text = "Charakteren"
        Me.btn_Charaktere.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_Charaktere.UseVisualStyleBackColor = False
        '
        'btn_Orte
        '
        Me.btn_Orte.BackColor = System.Drawing.Color.PaleTurquoise
        Me.btn_Orte.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_Orte.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btn_Orte.FlatAppearance.CheckedBackColor = System.Drawing.Color.LimeGreen
        Me.btn_Orte.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gold
        Me.btn_Orte.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Orte.Location = New System.Drawing.Point(131, 718)
        Me.btn_Orte.Name = "btn_Orte"
        Me.btn_Orte.Size = New System.Drawing.Size(120, 28)
        Me.btn_Orte.TabIndex = 29
        Me.btn_Orte.Text = "Orten"
        Me.btn_Orte.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_Orte.UseVisualStyleBackColor = False
        '
        'btn_Dinge
        '
        Me.btn_Dinge.BackColor = System.Drawing.Color.PaleTurquoise
        Me.btn_Dinge.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_Dinge.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btn_Dinge.FlatAppearance.CheckedBackColor = System.Drawing.Color.LimeGreen
        Me.btn_Dinge.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gold
        Me.btn_Dinge.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Dinge.Location = New System.Drawing.Point(253, 718)
        Me.btn_Dinge.Name = "btn_Dinge"
        Me.btn_Dinge.Size = New System.Drawing.Size(120, 28)
        Me.btn_Dinge.TabIndex = 30
        Me.btn_Dinge.Text = "Dingen"
        Me.btn_Dinge.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_Dinge.UseVisualStyleBackColor = False
        '
        'rb_Tier
        '
        Me.rb_Tier.AutoSize = True
        Me.rb_Tier.BackColor = System.Drawing.Color.Transparent
        Me.rb_Tier.Location = New System.Drawing.Point(352, 112)
        Me.rb_Tier.Name = "rb_Tier"
        Me.rb_Tier.Size = New System.Drawing.Size(71, 22)
        Me.rb_Tier.TabIndex = 6
        Me.rb_Tier.TabStop = True
        Me.rb_Tier.Text = "tierisch"
        Me.rb_Tier.UseVisualStyleBackColor = False
        '
        't_Fähigkeiten
        '
        Me.t_Fähigkeiten.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Fähigkeiten.Location = New System.Drawing.Point(228, 470)
        Me.t_Fähigkeiten.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Fähigkeiten.MaxLength = 100
        Me.t_Fähigkeiten.Name = "t_Fähigkeiten"
        Me.t_Fähigkeiten.Size = New System.Drawing.Size(351, 26)
        Me.t_Fähigkeiten.TabIndex = 18
        Me.t_Fähigkeiten.Tag = "0"
        '
        'lbl_Fähigkeiten
        '
        Me.lbl_Fähigkeiten.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Fähigkeiten.Location = New System.Drawing.Point(19, 470)
        Me.lbl_Fähigkeiten.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Fähigkeiten.Name = "lbl_Fähigkeiten"
        Me.lbl_Fähigkeiten.Size = New System.Drawing.Size(200, 26)
        Me.lbl_Fähigkeiten.TabIndex = 241
        Me.lbl_Fähigkeiten.Text = "Fähigkeiten"
        Me.lbl_Fähigkeiten.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        't_Geschlecht
        '
        Me.t_Geschlecht.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Geschlecht.Location = New System.Drawing.Point(228, 140)
        Me.t_Geschlecht.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Geschlecht.MaxLength = 100
        Me.t_Geschlecht.Name = "t_Geschlecht"
        Me.t_Geschlecht.Size = New System.Drawing.Size(351, 26)
        Me.t_Geschlecht.TabIndex = 8
        Me.t_Geschlecht.Tag = "0"
        '
        'lbl_Geschlecht
        '
        Me.lbl_Geschlecht.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Geschlecht.Location = New System.Drawing.Point(20, 140)
        Me.lbl_Geschlecht.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Geschlecht.Name = "lbl_Geschlecht"
        Me.lbl_Geschlecht.Size = New System.Drawing.Size(200, 26)
        Me.lbl_Geschlecht.TabIndex = 157
        Me.lbl_Geschlecht.Text = "Geschlecht"
        Me.lbl_Geschlecht.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        't_Geburt
        '
        Me.t_Geburt.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Geburt.Location = New System.Drawing.Point(288, 80)
        Me.t_Geburt.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Geburt.MaxLength = 50
        Me.t_Geburt.Name = "t_Geburt"
        Me.t_Geburt.Size = New System.Drawing.Size(85, 26)
        Me.t_Geburt.TabIndex = 3
        Me.t_Geburt.Tag = "0"
        '
        't_Tod
        '
        Me.t_Tod.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Tod.Location = New System.Drawing.Point(381, 80)
        Me.t_Tod.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Tod.MaxLength = 50
        Me.t_Tod.Name = "t_Tod"
        Me.t_Tod.Size = New System.Drawing.Size(85, 26)
        Me.t_Tod.TabIndex = 4
        Me.t_Tod.Tag = "0"
        '
        'lbl_Hilfe
        '
        Me.lbl_Hilfe.AutoSize = True
        Me.lbl_Hilfe.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Hilfe.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Hilfe.ForeColor = System.Drawing.Color.MediumBlue
        Me.lbl_Hilfe.Location = New System.Drawing.Point(780, 913)
        Me.lbl_Hilfe.Name = "lbl_Hilfe"
        Me.lbl_Hilfe.Size = New System.Drawing.Size(38, 18)
        Me.lbl_Hilfe.TabIndex = 246
        Me.lbl_Hilfe.Text = "Hilfe"
        '
        't_AlterName
        '
        Me.t_AlterName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_AlterName.Location = New System.Drawing.Point(600, 500)
        Me.t_AlterName.Margin = New System.Windows.Forms.Padding(4)
        Me.t_AlterName.MaxLength = 50
        Me.t_AlterName.Name = "t_AlterName"
        Me.t_AlterName.Size = New System.Drawing.Size(220, 26)
        Me.t_AlterName.TabIndex = 247
        Me.t_AlterName.Tag = "1"
        Me.t_AlterName.Visible = False
        '
        'btn_Save_Charakter
        '
        Me.btn_Save_Charakter.BackColor = System.Drawing.Color.Transparent
        Me.btn_Save_Charakter.BackgroundImage = CType(resources.GetObject("btn_Save_Charakter.BackgroundImage"), System.Drawing.Image)
        Me.btn_Save_Charakter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Save_Charakter.FlatAppearance.BorderSize = 0
        Me.btn_Save_Charakter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Save_Charakter.Location = New System.Drawing.Point(600, 873)
        Me.btn_Save_Charakter.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_Save_Charakter.Name = "btn_Save_Charakter"
        Me.btn_Save_Charakter.Size = New System.Drawing.Size(220, 33)
        Me.btn_Save_Charakter.TabIndex = 249
        Me.btn_Save_Charakter.Text = "   OK"
        Me.ToolTip1.SetToolTip(Me.btn_Save_Charakter, "Dialog schließen MIT Speichern")
        Me.btn_Save_Charakter.UseVisualStyleBackColor = False
        '
        'btn_Delete_Character
        '
        Me.btn_Delete_Character.BackColor = System.Drawing.Color.Transparent
        Me.btn_Delete_Character.BackgroundImage = CType(resources.GetObject("btn_Delete_Character.BackgroundImage"), System.Drawing.Image)
        Me.btn_Delete_Character.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Delete_Character.FlatAppearance.BorderSize = 0
        Me.btn_Delete_Character.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Delete_Character.Location = New System.Drawing.Point(600, 789)
        Me.btn_Delete_Character.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_Delete_Character.Name = "btn_Delete_Character"
        Me.btn_Delete_Character.Size = New System.Drawing.Size(220, 33)
        Me.btn_Delete_Character.TabIndex = 249
        Me.btn_Delete_Character.Text = "    Charakter löschen"
        Me.btn_Delete_Character.UseVisualStyleBackColor = False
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
        Me.btn_Left.TabIndex = 38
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
        Me.btn_Right.TabIndex = 39
        Me.btn_Right.TabStop = False
        Me.btn_Right.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn_Right.UseVisualStyleBackColor = False
        '
        'btn_Create_Beziehung
        '
        Me.btn_Create_Beziehung.BackColor = System.Drawing.Color.Transparent
        Me.btn_Create_Beziehung.BackgroundImage = CType(resources.GetObject("btn_Create_Beziehung.BackgroundImage"), System.Drawing.Image)
        Me.btn_Create_Beziehung.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Create_Beziehung.FlatAppearance.BorderSize = 0
        Me.btn_Create_Beziehung.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Create_Beziehung.Location = New System.Drawing.Point(600, 747)
        Me.btn_Create_Beziehung.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_Create_Beziehung.Name = "btn_Create_Beziehung"
        Me.btn_Create_Beziehung.Size = New System.Drawing.Size(220, 33)
        Me.btn_Create_Beziehung.TabIndex = 35
        Me.btn_Create_Beziehung.Text = "    Neue Beziehung"
        Me.btn_Create_Beziehung.UseVisualStyleBackColor = False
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
        'btn_Create_Alias
        '
        Me.btn_Create_Alias.BackColor = System.Drawing.Color.Transparent
        Me.btn_Create_Alias.BackgroundImage = CType(resources.GetObject("btn_Create_Alias.BackgroundImage"), System.Drawing.Image)
        Me.btn_Create_Alias.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Create_Alias.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btn_Create_Alias.FlatAppearance.BorderSize = 0
        Me.btn_Create_Alias.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Create_Alias.Location = New System.Drawing.Point(600, 293)
        Me.btn_Create_Alias.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_Create_Alias.Name = "btn_Create_Alias"
        Me.btn_Create_Alias.Size = New System.Drawing.Size(220, 33)
        Me.btn_Create_Alias.TabIndex = 31
        Me.btn_Create_Alias.Tag = "0"
        Me.btn_Create_Alias.Text = "      Neuer Aliasname"
        Me.btn_Create_Alias.UseVisualStyleBackColor = False
        '
        'btn_Album_Charaktere
        '
        Me.btn_Album_Charaktere.BackColor = System.Drawing.Color.Transparent
        Me.btn_Album_Charaktere.BackgroundImage = CType(resources.GetObject("btn_Album_Charaktere.BackgroundImage"), System.Drawing.Image)
        Me.btn_Album_Charaktere.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Album_Charaktere.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btn_Album_Charaktere.FlatAppearance.BorderSize = 0
        Me.btn_Album_Charaktere.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Album_Charaktere.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Album_Charaktere.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Album_Charaktere.Location = New System.Drawing.Point(600, 623)
        Me.btn_Album_Charaktere.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_Album_Charaktere.Name = "btn_Album_Charaktere"
        Me.btn_Album_Charaktere.Size = New System.Drawing.Size(220, 33)
        Me.btn_Album_Charaktere.TabIndex = 34
        Me.btn_Album_Charaktere.Text = "                        Album"
        Me.btn_Album_Charaktere.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Album_Charaktere.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(19, 230)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(200, 26)
        Me.Label1.TabIndex = 176
        Me.Label1.Text = "Hautfarbe, Teint"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        't_Hautfarbe
        '
        Me.t_Hautfarbe.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Hautfarbe.Location = New System.Drawing.Point(228, 230)
        Me.t_Hautfarbe.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Hautfarbe.MaxLength = 100
        Me.t_Hautfarbe.Name = "t_Hautfarbe"
        Me.t_Hautfarbe.Size = New System.Drawing.Size(351, 26)
        Me.t_Hautfarbe.TabIndex = 11
        Me.t_Hautfarbe.Tag = "0"
        '
        'Form_Charaktere
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(830, 940)
        Me.Controls.Add(Me.btn_Save_Charakter)
        Me.Controls.Add(Me.btn_Delete_Character)
        Me.Controls.Add(Me.btn_Handlungsstrang)
        Me.Controls.Add(Me.t_AlterName)
        Me.Controls.Add(Me.lbl_Hilfe)
        Me.Controls.Add(Me.btn_Kalender)
        Me.Controls.Add(Me.t_Tod)
        Me.Controls.Add(Me.t_Geburt)
        Me.Controls.Add(Me.t_Geschlecht)
        Me.Controls.Add(Me.t_Fähigkeiten)
        Me.Controls.Add(Me.lbl_Fähigkeiten)
        Me.Controls.Add(Me.btn_Dinge)
        Me.Controls.Add(Me.btn_Orte)
        Me.Controls.Add(Me.btn_Charaktere)
        Me.Controls.Add(Me.dgv_Beziehungen)
        Me.Controls.Add(Me.btn_Left)
        Me.Controls.Add(Me.btn_Right)
        Me.Controls.Add(Me.pan_Buttons)
        Me.Controls.Add(Me.t_Custom3)
        Me.Controls.Add(Me.t_Custom2)
        Me.Controls.Add(Me.t_Custom1)
        Me.Controls.Add(Me.t_Custom4)
        Me.Controls.Add(Me.rb_Alien)
        Me.Controls.Add(Me.rb_Tier)
        Me.Controls.Add(Me.rb_Mensch)
        Me.Controls.Add(Me.dgv_CharakterAliase)
        Me.Controls.Add(Me.t_AN_ID)
        Me.Controls.Add(Me.t_CH_ID)
        Me.Controls.Add(Me.t_ArrIdx)
        Me.Controls.Add(Me.btn_Create_Beziehung)
        Me.Controls.Add(Me.btn_Delete_Alias)
        Me.Controls.Add(Me.btn_Create_Alias)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_Album_Charaktere)
        Me.Controls.Add(Me.t_Beruf)
        Me.Controls.Add(Me.t_Frisur_Bart)
        Me.Controls.Add(Me.lbl_Beruf)
        Me.Controls.Add(Me.lbl_Frisur_Bart)
        Me.Controls.Add(Me.t_Kleidungsstil)
        Me.Controls.Add(Me.t_Hautfarbe)
        Me.Controls.Add(Me.t_Haarfarbe)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl_Kleidungsstil)
        Me.Controls.Add(Me.lbl_Haarfarbe)
        Me.Controls.Add(Me.t_Stimmlage)
        Me.Controls.Add(Me.t_Statur)
        Me.Controls.Add(Me.lbl_BeziehungenZu)
        Me.Controls.Add(Me.lbl_Stimmlage)
        Me.Controls.Add(Me.lbl_Gewicht)
        Me.Controls.Add(Me.t_UndSonst)
        Me.Controls.Add(Me.t_Interessen)
        Me.Controls.Add(Me.lbl_UndSonst)
        Me.Controls.Add(Me.t_Augenfarbe)
        Me.Controls.Add(Me.lbl_Interessen)
        Me.Controls.Add(Me.t_Custom4Titel)
        Me.Controls.Add(Me.t_Custom3Titel)
        Me.Controls.Add(Me.t_Custom2Titel)
        Me.Controls.Add(Me.t_Custom1Titel)
        Me.Controls.Add(Me.t_NeuerAlias)
        Me.Controls.Add(Me.t_Alter)
        Me.Controls.Add(Me.t_Rolle)
        Me.Controls.Add(Me.lbl_Augenfarbe)
        Me.Controls.Add(Me.lbl_Alter)
        Me.Controls.Add(Me.lbl_Goesse)
        Me.Controls.Add(Me.lbl_Geschlecht)
        Me.Controls.Add(Me.lbl_Spezies)
        Me.Controls.Add(Me.t_Name)
        Me.Controls.Add(Me.lbl_Name)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "Form_Charaktere"
        Me.ShowIcon = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Charaktere anlegen/bearbeiten"
        CType(Me.dgv_CharakterAliase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv_Beziehungen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents t_Custom3 As TextBox
    Friend WithEvents t_Custom2 As TextBox
    Friend WithEvents t_Custom1 As TextBox
    Friend WithEvents t_Custom4 As TextBox
    Friend WithEvents rb_Alien As RadioButton
    Friend WithEvents rb_Mensch As RadioButton
    Friend WithEvents dgv_CharakterAliase As DataGridView
    Friend WithEvents t_ArrIdx As TextBox
    Friend WithEvents btn_Create_Beziehung As Button
    Friend WithEvents btn_Create_Alias As Button
    Friend WithEvents btn_Album_Charaktere As Button
    Friend WithEvents t_Beruf As TextBox
    Friend WithEvents t_Frisur_Bart As TextBox
    Friend WithEvents lbl_Beruf As Label
    Friend WithEvents lbl_Frisur_Bart As Label
    Friend WithEvents t_Kleidungsstil As TextBox
    Friend WithEvents t_Haarfarbe As TextBox
    Friend WithEvents lbl_Kleidungsstil As Label
    Friend WithEvents lbl_Haarfarbe As Label
    Friend WithEvents t_Stimmlage As TextBox
    Friend WithEvents t_Statur As TextBox
    Friend WithEvents lbl_BeziehungenZu As Label
    Friend WithEvents lbl_Stimmlage As Label
    Friend WithEvents lbl_Gewicht As Label
    Friend WithEvents t_UndSonst As TextBox
    Friend WithEvents t_Interessen As TextBox
    Friend WithEvents lbl_UndSonst As Label
    Friend WithEvents t_Augenfarbe As TextBox
    Friend WithEvents lbl_Interessen As Label
    Friend WithEvents t_NeuerAlias As TextBox
    Friend WithEvents t_Rolle As TextBox
    Friend WithEvents lbl_Augenfarbe As Label
    Friend WithEvents lbl_Goesse As Label
    Friend WithEvents lbl_Spezies As Label
    Friend WithEvents t_Name As TextBox
    Friend WithEvents lbl_Name As Label
    Friend WithEvents pan_Buttons As Panel
    Friend WithEvents lbl_Alter As Label
    Friend WithEvents t_Alter As TextBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents btn_Right As Button
    Friend WithEvents btn_Left As Button
    Friend WithEvents t_CH_ID As TextBox
    Friend WithEvents dgv_Beziehungen As DataGridView
    Friend WithEvents btn_Charaktere As Button
    Friend WithEvents btn_Orte As Button
    Friend WithEvents btn_Dinge As Button
    Friend WithEvents t_AN_ID As TextBox
    Friend WithEvents btn_Delete_Alias As Button
    Friend WithEvents t_Custom1Titel As TextBox
    Friend WithEvents t_Custom2Titel As TextBox
    Friend WithEvents t_Custom3Titel As TextBox
    Friend WithEvents t_Custom4Titel As TextBox
    Friend WithEvents rb_Tier As RadioButton
    Friend WithEvents t_Fähigkeiten As TextBox
    Friend WithEvents lbl_Fähigkeiten As Label
    Friend WithEvents t_Geschlecht As TextBox
    Friend WithEvents lbl_Geschlecht As Label
    Friend WithEvents t_Geburt As TextBox
    Friend WithEvents t_Tod As TextBox
    Friend WithEvents btn_Kalender As Button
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
    Friend WithEvents t_AlterName As TextBox
    Friend WithEvents btn_Handlungsstrang As Button
    Friend WithEvents btn_Delete_Character As Button
    Friend WithEvents btn_Save_Charakter As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents t_Hautfarbe As TextBox
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents Column8 As DataGridViewTextBoxColumn
End Class
