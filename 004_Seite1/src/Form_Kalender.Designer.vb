<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Kalender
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Kalender))
        Me.t_Name = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rb_Fiktiv = New System.Windows.Forms.RadioButton()
        Me.rb_Real = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dt_Beginn = New System.Windows.Forms.DateTimePicker()
        Me.dt_Ende = New System.Windows.Forms.DateTimePicker()
        Me.ch_Load_Kalender = New System.Windows.Forms.CheckBox()
        Me.t_CAL_ID = New System.Windows.Forms.TextBox()
        Me.lbl_Fragen = New System.Windows.Forms.Label()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.btn_Delete_Kalender = New System.Windows.Forms.Button()
        Me.btn_Save_Kalender = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        't_Name
        '
        Me.t_Name.Location = New System.Drawing.Point(167, 15)
        Me.t_Name.Margin = New System.Windows.Forms.Padding(5, 6, 5, 6)
        Me.t_Name.MaxLength = 254
        Me.t_Name.Name = "t_Name"
        Me.t_Name.Size = New System.Drawing.Size(412, 26)
        Me.t_Name.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(7, 4)
        Me.Label1.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(149, 46)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Name des Kalenders"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rb_Fiktiv
        '
        Me.rb_Fiktiv.AutoSize = True
        Me.rb_Fiktiv.BackColor = System.Drawing.Color.Transparent
        Me.rb_Fiktiv.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rb_Fiktiv.Location = New System.Drawing.Point(97, 58)
        Me.rb_Fiktiv.Name = "rb_Fiktiv"
        Me.rb_Fiktiv.Size = New System.Drawing.Size(59, 22)
        Me.rb_Fiktiv.TabIndex = 4
        Me.rb_Fiktiv.TabStop = True
        Me.rb_Fiktiv.Text = "Fiktiv"
        Me.rb_Fiktiv.UseVisualStyleBackColor = False
        '
        'rb_Real
        '
        Me.rb_Real.AutoSize = True
        Me.rb_Real.BackColor = System.Drawing.Color.Transparent
        Me.rb_Real.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rb_Real.Location = New System.Drawing.Point(97, 86)
        Me.rb_Real.Name = "rb_Real"
        Me.rb_Real.Size = New System.Drawing.Size(59, 22)
        Me.rb_Real.TabIndex = 4
        Me.rb_Real.TabStop = True
        Me.rb_Real.Text = "Real  "
        Me.rb_Real.UseVisualStyleBackColor = False
        Me.rb_Real.Visible = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(166, 47)
        Me.Label2.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 33)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Beginn"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(176, 81)
        Me.Label3.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 33)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Ende"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dt_Beginn
        '
        Me.dt_Beginn.Location = New System.Drawing.Point(230, 51)
        Me.dt_Beginn.Margin = New System.Windows.Forms.Padding(4)
        Me.dt_Beginn.Name = "dt_Beginn"
        Me.dt_Beginn.Size = New System.Drawing.Size(349, 26)
        Me.dt_Beginn.TabIndex = 10
        '
        'dt_Ende
        '
        Me.dt_Ende.Location = New System.Drawing.Point(230, 85)
        Me.dt_Ende.Margin = New System.Windows.Forms.Padding(4)
        Me.dt_Ende.Name = "dt_Ende"
        Me.dt_Ende.Size = New System.Drawing.Size(349, 26)
        Me.dt_Ende.TabIndex = 10
        '
        'ch_Load_Kalender
        '
        Me.ch_Load_Kalender.AutoSize = True
        Me.ch_Load_Kalender.Location = New System.Drawing.Point(197, 117)
        Me.ch_Load_Kalender.Name = "ch_Load_Kalender"
        Me.ch_Load_Kalender.Size = New System.Drawing.Size(245, 22)
        Me.ch_Load_Kalender.TabIndex = 13
        Me.ch_Load_Kalender.Text = "Kalender nach dem Anlegen öffnen"
        Me.ch_Load_Kalender.UseVisualStyleBackColor = True
        Me.ch_Load_Kalender.Visible = False
        '
        't_CAL_ID
        '
        Me.t_CAL_ID.BackColor = System.Drawing.Color.PowderBlue
        Me.t_CAL_ID.Enabled = False
        Me.t_CAL_ID.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_CAL_ID.Location = New System.Drawing.Point(18, 50)
        Me.t_CAL_ID.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.t_CAL_ID.MaxLength = 6
        Me.t_CAL_ID.Name = "t_CAL_ID"
        Me.t_CAL_ID.Size = New System.Drawing.Size(72, 27)
        Me.t_CAL_ID.TabIndex = 115
        Me.t_CAL_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_Fragen
        '
        Me.lbl_Fragen.AutoSize = True
        Me.lbl_Fragen.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Fragen.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Fragen.ForeColor = System.Drawing.Color.MediumBlue
        Me.lbl_Fragen.Location = New System.Drawing.Point(25, 135)
        Me.lbl_Fragen.Name = "lbl_Fragen"
        Me.lbl_Fragen.Size = New System.Drawing.Size(38, 18)
        Me.lbl_Fragen.TabIndex = 118
        Me.lbl_Fragen.Text = "Hilfe"
        '
        'btn_Cancel
        '
        Me.btn_Cancel.BackColor = System.Drawing.Color.Transparent
        Me.btn_Cancel.BackgroundImage = CType(resources.GetObject("btn_Cancel.BackgroundImage"), System.Drawing.Image)
        Me.btn_Cancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Cancel.FlatAppearance.BorderSize = 0
        Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Cancel.Location = New System.Drawing.Point(332, 128)
        Me.btn_Cancel.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 33)
        Me.btn_Cancel.TabIndex = 119
        Me.btn_Cancel.Text = "      Abbrechen"
        Me.btn_Cancel.UseVisualStyleBackColor = False
        '
        'btn_Delete_Kalender
        '
        Me.btn_Delete_Kalender.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_Delete_Kalender.BackColor = System.Drawing.Color.Transparent
        Me.btn_Delete_Kalender.BackgroundImage = CType(resources.GetObject("btn_Delete_Kalender.BackgroundImage"), System.Drawing.Image)
        Me.btn_Delete_Kalender.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Delete_Kalender.FlatAppearance.BorderSize = 0
        Me.btn_Delete_Kalender.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Delete_Kalender.Location = New System.Drawing.Point(185, 128)
        Me.btn_Delete_Kalender.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_Delete_Kalender.Name = "btn_Delete_Kalender"
        Me.btn_Delete_Kalender.Size = New System.Drawing.Size(118, 33)
        Me.btn_Delete_Kalender.TabIndex = 116
        Me.btn_Delete_Kalender.Text = "     Löschen"
        Me.btn_Delete_Kalender.UseVisualStyleBackColor = False
        '
        'btn_Save_Kalender
        '
        Me.btn_Save_Kalender.BackColor = System.Drawing.Color.Transparent
        Me.btn_Save_Kalender.BackgroundImage = CType(resources.GetObject("btn_Save_Kalender.BackgroundImage"), System.Drawing.Image)
        Me.btn_Save_Kalender.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Save_Kalender.FlatAppearance.BorderSize = 0
        Me.btn_Save_Kalender.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Save_Kalender.Location = New System.Drawing.Point(469, 128)
        Me.btn_Save_Kalender.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_Save_Kalender.Name = "btn_Save_Kalender"
        Me.btn_Save_Kalender.Size = New System.Drawing.Size(110, 33)
        Me.btn_Save_Kalender.TabIndex = 12
        Me.btn_Save_Kalender.Tag = "0"
        Me.btn_Save_Kalender.Text = "     OK"
        Me.btn_Save_Kalender.UseVisualStyleBackColor = False
        '
        'Form_Kalender
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(598, 172)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.lbl_Fragen)
        Me.Controls.Add(Me.btn_Delete_Kalender)
        Me.Controls.Add(Me.t_CAL_ID)
        Me.Controls.Add(Me.ch_Load_Kalender)
        Me.Controls.Add(Me.btn_Save_Kalender)
        Me.Controls.Add(Me.dt_Ende)
        Me.Controls.Add(Me.dt_Beginn)
        Me.Controls.Add(Me.rb_Real)
        Me.Controls.Add(Me.rb_Fiktiv)
        Me.Controls.Add(Me.t_Name)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Kalender"
        Me.ShowIcon = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Neuen Kalender anlegen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents t_Name As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents rb_Fiktiv As RadioButton
    Friend WithEvents rb_Real As RadioButton
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents dt_Beginn As DateTimePicker
    Friend WithEvents dt_Ende As DateTimePicker
    Friend WithEvents btn_Save_Kalender As Button
    Friend WithEvents ch_Load_Kalender As CheckBox
    Friend WithEvents t_CAL_ID As TextBox
    Friend WithEvents btn_Delete_Kalender As Button
    Friend WithEvents lbl_Fragen As Label
    Friend WithEvents btn_Cancel As Button
End Class
