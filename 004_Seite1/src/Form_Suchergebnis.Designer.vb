<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Suchergebnis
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
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgv_Suchergebnis = New System.Windows.Forms.DataGridView()
        Me.lbl_Hinweistext = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn63 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn74 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgv_Suchergebnis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgv_Suchergebnis
        '
        Me.dgv_Suchergebnis.AllowUserToAddRows = False
        Me.dgv_Suchergebnis.AllowUserToDeleteRows = False
        Me.dgv_Suchergebnis.AllowUserToResizeRows = False
        DataGridViewCellStyle46.BackColor = System.Drawing.Color.OldLace
        Me.dgv_Suchergebnis.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle46
        Me.dgv_Suchergebnis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgv_Suchergebnis.BackgroundColor = System.Drawing.Color.Linen
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle47.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle47.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle47.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle47.SelectionBackColor = System.Drawing.Color.Gold
        DataGridViewCellStyle47.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle47.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv_Suchergebnis.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle47
        Me.dgv_Suchergebnis.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv_Suchergebnis.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn63, Me.DataGridViewTextBoxColumn74, Me.Column1})
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle48.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle48.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle48.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle48.SelectionBackColor = System.Drawing.Color.Gold
        DataGridViewCellStyle48.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle48.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv_Suchergebnis.DefaultCellStyle = DataGridViewCellStyle48
        Me.dgv_Suchergebnis.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgv_Suchergebnis.EnableHeadersVisualStyles = False
        Me.dgv_Suchergebnis.Location = New System.Drawing.Point(12, 31)
        Me.dgv_Suchergebnis.MultiSelect = False
        Me.dgv_Suchergebnis.Name = "dgv_Suchergebnis"
        Me.dgv_Suchergebnis.RowHeadersVisible = False
        Me.dgv_Suchergebnis.RowHeadersWidth = 30
        Me.dgv_Suchergebnis.Size = New System.Drawing.Size(710, 457)
        Me.dgv_Suchergebnis.TabIndex = 85
        '
        'lbl_Hinweistext
        '
        Me.lbl_Hinweistext.AutoSize = True
        Me.lbl_Hinweistext.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Hinweistext.ForeColor = System.Drawing.Color.Navy
        Me.lbl_Hinweistext.Location = New System.Drawing.Point(12, 9)
        Me.lbl_Hinweistext.MaximumSize = New System.Drawing.Size(740, 25)
        Me.lbl_Hinweistext.Name = "lbl_Hinweistext"
        Me.lbl_Hinweistext.Size = New System.Drawing.Size(540, 19)
        Me.lbl_Hinweistext.TabIndex = 86
        Me.lbl_Hinweistext.Text = "Der gesuchte Text wurde auf folgenden Seiten gefunden (anklicken zum Anzeigen)"
        '
        'DataGridViewTextBoxColumn63
        '
        DataGridViewCellStyle49.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn63.DefaultCellStyle = DataGridViewCellStyle49
        Me.DataGridViewTextBoxColumn63.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn63.MinimumWidth = 2
        Me.DataGridViewTextBoxColumn63.Name = "DataGridViewTextBoxColumn63"
        Me.DataGridViewTextBoxColumn63.ReadOnly = True
        Me.DataGridViewTextBoxColumn63.Visible = False
        Me.DataGridViewTextBoxColumn63.Width = 50
        '
        'DataGridViewTextBoxColumn74
        '
        Me.DataGridViewTextBoxColumn74.HeaderText = "Seitentitel"
        Me.DataGridViewTextBoxColumn74.Name = "DataGridViewTextBoxColumn74"
        Me.DataGridViewTextBoxColumn74.ReadOnly = True
        Me.DataGridViewTextBoxColumn74.Width = 537
        '
        'Column1
        '
        Me.Column1.HeaderText = "Status"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 150
        '
        'Form_Suchergebnis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(735, 500)
        Me.Controls.Add(Me.lbl_Hinweistext)
        Me.Controls.Add(Me.dgv_Suchergebnis)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Suchergebnis"
        Me.ShowIcon = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Ergebnis der Volltextsuche in der Datenbank"
        CType(Me.dgv_Suchergebnis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgv_Suchergebnis As System.Windows.Forms.DataGridView
    Friend WithEvents lbl_Hinweistext As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn63 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn74 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
