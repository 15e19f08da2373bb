<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_ProjektKopieren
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_ProjektKopieren))
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgv_Projektliste = New System.Windows.Forms.DataGridView()
        Me.btn_OK = New System.Windows.Forms.Button()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.lbl_Hinweistext = New System.Windows.Forms.Label()
        Me.ch_Plotboards = New System.Windows.Forms.CheckBox()
        Me.ch_Dinge = New System.Windows.Forms.CheckBox()
        Me.ch_Orte = New System.Windows.Forms.CheckBox()
        Me.ch_Charaktere = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.t_Projekttitel = New System.Windows.Forms.TextBox()
        Me.ch_Recherche = New System.Windows.Forms.CheckBox()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgv_Projektliste, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgv_Projektliste
        '
        Me.dgv_Projektliste.AllowUserToAddRows = False
        Me.dgv_Projektliste.AllowUserToDeleteRows = False
        Me.dgv_Projektliste.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.OldLace
        Me.dgv_Projektliste.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv_Projektliste.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dgv_Projektliste.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Gold
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_Projektliste.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgv_Projektliste.ColumnHeadersHeight = 25
        Me.dgv_Projektliste.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgv_Projektliste.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn2, Me.Column2, Me.Column3, Me.Column7, Me.Column5, Me.Column4, Me.Column6})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.PaleGreen
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_Projektliste.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgv_Projektliste.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgv_Projektliste.EnableHeadersVisualStyles = False
        Me.dgv_Projektliste.Location = New System.Drawing.Point(10, 34)
        Me.dgv_Projektliste.Margin = New System.Windows.Forms.Padding(4)
        Me.dgv_Projektliste.MaximumSize = New System.Drawing.Size(720, 1050)
        Me.dgv_Projektliste.MinimumSize = New System.Drawing.Size(30, 200)
        Me.dgv_Projektliste.MultiSelect = False
        Me.dgv_Projektliste.Name = "dgv_Projektliste"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Gold
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_Projektliste.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgv_Projektliste.RowHeadersVisible = False
        Me.dgv_Projektliste.RowHeadersWidth = 30
        Me.dgv_Projektliste.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dgv_Projektliste.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv_Projektliste.Size = New System.Drawing.Size(410, 200)
        Me.dgv_Projektliste.TabIndex = 1022
        Me.dgv_Projektliste.Tag = "0"
        '
        'btn_OK
        '
        Me.btn_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_OK.BackColor = System.Drawing.Color.Transparent
        Me.btn_OK.BackgroundImage = CType(resources.GetObject("btn_OK.BackgroundImage"), System.Drawing.Image)
        Me.btn_OK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_OK.Enabled = False
        Me.btn_OK.FlatAppearance.BorderSize = 0
        Me.btn_OK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_OK.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_OK.Location = New System.Drawing.Point(279, 411)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(140, 33)
        Me.btn_OK.TabIndex = 1024
        Me.btn_OK.Text = "OK"
        Me.btn_OK.UseVisualStyleBackColor = False
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_Cancel.BackColor = System.Drawing.Color.Transparent
        Me.btn_Cancel.BackgroundImage = My.Resources.Resources.Schalter_orange
        Me.btn_Cancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Cancel.FlatAppearance.BorderSize = 0
        Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Cancel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Location = New System.Drawing.Point(12, 411)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(140, 33)
        Me.btn_Cancel.TabIndex = 1023
        Me.btn_Cancel.Text = "     Abbrechen"
        Me.btn_Cancel.UseVisualStyleBackColor = False
        '
        'lbl_Hinweistext
        '
        Me.lbl_Hinweistext.AutoSize = True
        Me.lbl_Hinweistext.Location = New System.Drawing.Point(13, 9)
        Me.lbl_Hinweistext.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Hinweistext.Name = "lbl_Hinweistext"
        Me.lbl_Hinweistext.Size = New System.Drawing.Size(230, 18)
        Me.lbl_Hinweistext.TabIndex = 1030
        Me.lbl_Hinweistext.Text = "Welches Projekt willst Du kopieren?"
        '
        'ch_Plotboards
        '
        Me.ch_Plotboards.AutoSize = True
        Me.ch_Plotboards.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_Plotboards.Location = New System.Drawing.Point(231, 288)
        Me.ch_Plotboards.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_Plotboards.Name = "ch_Plotboards"
        Me.ch_Plotboards.Size = New System.Drawing.Size(94, 22)
        Me.ch_Plotboards.TabIndex = 1026
        Me.ch_Plotboards.Text = "Plotboards"
        Me.ch_Plotboards.UseVisualStyleBackColor = True
        '
        'ch_Dinge
        '
        Me.ch_Dinge.AutoSize = True
        Me.ch_Dinge.Checked = True
        Me.ch_Dinge.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ch_Dinge.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_Dinge.Location = New System.Drawing.Point(36, 313)
        Me.ch_Dinge.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_Dinge.Name = "ch_Dinge"
        Me.ch_Dinge.Size = New System.Drawing.Size(63, 22)
        Me.ch_Dinge.TabIndex = 1027
        Me.ch_Dinge.Text = "Dinge"
        Me.ch_Dinge.UseVisualStyleBackColor = True
        '
        'ch_Orte
        '
        Me.ch_Orte.AutoSize = True
        Me.ch_Orte.Checked = True
        Me.ch_Orte.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ch_Orte.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_Orte.Location = New System.Drawing.Point(36, 288)
        Me.ch_Orte.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_Orte.Name = "ch_Orte"
        Me.ch_Orte.Size = New System.Drawing.Size(55, 22)
        Me.ch_Orte.TabIndex = 1028
        Me.ch_Orte.Text = "Orte"
        Me.ch_Orte.UseVisualStyleBackColor = True
        '
        'ch_Charaktere
        '
        Me.ch_Charaktere.AutoSize = True
        Me.ch_Charaktere.Checked = True
        Me.ch_Charaktere.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ch_Charaktere.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_Charaktere.Location = New System.Drawing.Point(36, 263)
        Me.ch_Charaktere.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_Charaktere.Name = "ch_Charaktere"
        Me.ch_Charaktere.Size = New System.Drawing.Size(95, 22)
        Me.ch_Charaktere.TabIndex = 1029
        Me.ch_Charaktere.Text = "Charaktere"
        Me.ch_Charaktere.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 241)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(369, 18)
        Me.Label1.TabIndex = 1030
        Me.Label1.Text = "Welche Daten aus dem Projekt möchtest Du übernehmen?"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(13, 352)
        Me.Label2.Margin = New System.Windows.Forms.Padding(12, 0, 12, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(109, 15)
        Me.Label2.TabIndex = 1032
        Me.Label2.Text = "Neuer Projekt-Titel"
        '
        't_Projekttitel
        '
        Me.t_Projekttitel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.t_Projekttitel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Projekttitel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_Projekttitel.ForeColor = System.Drawing.Color.Black
        Me.t_Projekttitel.Location = New System.Drawing.Point(10, 369)
        Me.t_Projekttitel.Margin = New System.Windows.Forms.Padding(12, 8, 12, 8)
        Me.t_Projekttitel.MaxLength = 250
        Me.t_Projekttitel.Name = "t_Projekttitel"
        Me.t_Projekttitel.Size = New System.Drawing.Size(409, 26)
        Me.t_Projekttitel.TabIndex = 1031
        Me.t_Projekttitel.Tag = "1"
        '
        'ch_Recherche
        '
        Me.ch_Recherche.AutoSize = True
        Me.ch_Recherche.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_Recherche.Location = New System.Drawing.Point(231, 263)
        Me.ch_Recherche.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_Recherche.Name = "ch_Recherche"
        Me.ch_Recherche.Size = New System.Drawing.Size(100, 22)
        Me.ch_Recherche.TabIndex = 1025
        Me.ch_Recherche.Text = "Recherchen"
        Me.ch_Recherche.UseVisualStyleBackColor = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "T02_ID"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Visible = False
        Me.DataGridViewTextBoxColumn2.Width = 30
        '
        'Column2
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column2.HeaderText = "   Projekt-Titel"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 390
        '
        'Column3
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.Format = "d"
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle6
        Me.Column3.HeaderText = "Startdatum"
        Me.Column3.Name = "Column3"
        Me.Column3.Visible = False
        Me.Column3.Width = 85
        '
        'Column7
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle7
        Me.Column7.HeaderText = "Kapitel"
        Me.Column7.Name = "Column7"
        Me.Column7.ToolTipText = "Anzahl vorhandener Kapitel (Alternativkapitel)"
        Me.Column7.Visible = False
        Me.Column7.Width = 60
        '
        'Column5
        '
        Me.Column5.HeaderText = "Wochenziel"
        Me.Column5.Name = "Column5"
        Me.Column5.Visible = False
        Me.Column5.Width = 90
        '
        'Column4
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.NullValue = Nothing
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle8
        Me.Column4.HeaderText = "Zählung"
        Me.Column4.Name = "Column4"
        Me.Column4.Visible = False
        Me.Column4.Width = 70
        '
        'Column6
        '
        Me.Column6.HeaderText = "T01_Filter"
        Me.Column6.Name = "Column6"
        Me.Column6.Visible = False
        '
        'Form_ProjektKopieren
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(430, 456)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.t_Projekttitel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl_Hinweistext)
        Me.Controls.Add(Me.ch_Recherche)
        Me.Controls.Add(Me.ch_Plotboards)
        Me.Controls.Add(Me.ch_Dinge)
        Me.Controls.Add(Me.ch_Orte)
        Me.Controls.Add(Me.ch_Charaktere)
        Me.Controls.Add(Me.btn_OK)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.dgv_Projektliste)
        Me.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_ProjektKopieren"
        Me.ShowIcon = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Projekt kopieren"
        CType(Me.dgv_Projektliste, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btn_OK As Windows.Forms.Button
    Friend WithEvents btn_Cancel As Windows.Forms.Button
    Friend WithEvents dgv_Projektliste As Windows.Forms.DataGridView
    Friend WithEvents lbl_Hinweistext As Label
    Friend WithEvents ch_Plotboards As CheckBox
    Friend WithEvents ch_Dinge As CheckBox
    Friend WithEvents ch_Orte As CheckBox
    Friend WithEvents ch_Charaktere As CheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents t_Projekttitel As TextBox
    Friend WithEvents ch_Recherche As CheckBox
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
End Class
