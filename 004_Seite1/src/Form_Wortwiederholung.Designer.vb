<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Wortwiederholung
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
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(Form_Wortwiederholung))
        Me.ch_Pronomen = New System.Windows.Forms.CheckBox()
        Me.ch_Präpositionen = New System.Windows.Forms.CheckBox()
        Me.ch_Konjunktionen = New System.Windows.Forms.CheckBox()
        Me.ch_Artikel = New System.Windows.Forms.CheckBox()
        Me.tb_WordRange = New System.Windows.Forms.TrackBar()
        Me.lbl_Hinweistext = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btn_Save_Einstellungen = New System.Windows.Forms.Button()
        Me.ch_Flektionen = New System.Windows.Forms.CheckBox()
        CType(Me.tb_WordRange, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ch_Pronomen
        '
        Me.ch_Pronomen.AutoSize = True
        Me.ch_Pronomen.Checked = True
        Me.ch_Pronomen.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ch_Pronomen.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_Pronomen.Location = New System.Drawing.Point(16, 150)
        Me.ch_Pronomen.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_Pronomen.Name = "ch_Pronomen"
        Me.ch_Pronomen.Size = New System.Drawing.Size(168, 22)
        Me.ch_Pronomen.TabIndex = 0
        Me.ch_Pronomen.Text = "Pronomen ausblenden"
        Me.ch_Pronomen.UseVisualStyleBackColor = True
        '
        'ch_Präpositionen
        '
        Me.ch_Präpositionen.AutoSize = True
        Me.ch_Präpositionen.Checked = True
        Me.ch_Präpositionen.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ch_Präpositionen.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_Präpositionen.Location = New System.Drawing.Point(16, 175)
        Me.ch_Präpositionen.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_Präpositionen.Name = "ch_Präpositionen"
        Me.ch_Präpositionen.Size = New System.Drawing.Size(189, 22)
        Me.ch_Präpositionen.TabIndex = 0
        Me.ch_Präpositionen.Text = "Präpositionen ausblenden"
        Me.ch_Präpositionen.UseVisualStyleBackColor = True
        '
        'ch_Konjunktionen
        '
        Me.ch_Konjunktionen.AutoSize = True
        Me.ch_Konjunktionen.Checked = True
        Me.ch_Konjunktionen.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ch_Konjunktionen.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_Konjunktionen.Location = New System.Drawing.Point(16, 200)
        Me.ch_Konjunktionen.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_Konjunktionen.Name = "ch_Konjunktionen"
        Me.ch_Konjunktionen.Size = New System.Drawing.Size(194, 22)
        Me.ch_Konjunktionen.TabIndex = 0
        Me.ch_Konjunktionen.Text = "Konjunktionen ausblenden"
        Me.ch_Konjunktionen.UseVisualStyleBackColor = True
        '
        'ch_Artikel
        '
        Me.ch_Artikel.AutoSize = True
        Me.ch_Artikel.Checked = True
        Me.ch_Artikel.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ch_Artikel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_Artikel.Location = New System.Drawing.Point(16, 225)
        Me.ch_Artikel.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_Artikel.Name = "ch_Artikel"
        Me.ch_Artikel.Size = New System.Drawing.Size(144, 22)
        Me.ch_Artikel.TabIndex = 0
        Me.ch_Artikel.Text = "Artikel ausblenden"
        Me.ch_Artikel.UseVisualStyleBackColor = True
        '
        'tb_WordRange
        '
        Me.tb_WordRange.LargeChange = 10
        Me.tb_WordRange.Location = New System.Drawing.Point(19, 76)
        Me.tb_WordRange.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_WordRange.Maximum = 60
        Me.tb_WordRange.Minimum = 30
        Me.tb_WordRange.Name = "tb_WordRange"
        Me.tb_WordRange.Size = New System.Drawing.Size(290, 45)
        Me.tb_WordRange.SmallChange = 5
        Me.tb_WordRange.TabIndex = 1
        Me.tb_WordRange.TickFrequency = 5
        Me.tb_WordRange.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.tb_WordRange.Value = 30
        '
        'lbl_Hinweistext
        '
        Me.lbl_Hinweistext.AutoSize = True
        Me.lbl_Hinweistext.Location = New System.Drawing.Point(16, 20)
        Me.lbl_Hinweistext.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_Hinweistext.Name = "lbl_Hinweistext"
        Me.lbl_Hinweistext.Size = New System.Drawing.Size(289, 18)
        Me.lbl_Hinweistext.TabIndex = 2
        Me.lbl_Hinweistext.Text = "Wortwiederholungen anzeigen innerhalb von"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(137, 114)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 18)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Wörtern"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 54)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(293, 19)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = " 30                  40                  50                  60"
        '
        'btn_Save_Einstellungen
        '
        Me.btn_Save_Einstellungen.BackColor = System.Drawing.Color.Transparent
        Me.btn_Save_Einstellungen.BackgroundImage = CType(resources.GetObject("btn_Save_Einstellungen.BackgroundImage"), System.Drawing.Image)
        Me.btn_Save_Einstellungen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Save_Einstellungen.FlatAppearance.BorderSize = 0
        Me.btn_Save_Einstellungen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Save_Einstellungen.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Save_Einstellungen.Location = New System.Drawing.Point(204, 271)
        Me.btn_Save_Einstellungen.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Save_Einstellungen.Name = "btn_Save_Einstellungen"
        Me.btn_Save_Einstellungen.Size = New System.Drawing.Size(107, 33)
        Me.btn_Save_Einstellungen.TabIndex = 25
        Me.btn_Save_Einstellungen.Tag = "0"
        Me.btn_Save_Einstellungen.Text = "   OK"
        Me.btn_Save_Einstellungen.UseVisualStyleBackColor = False
        '
        'ch_Flektionen
        '
        Me.ch_Flektionen.AutoSize = True
        Me.ch_Flektionen.Checked = True
        Me.ch_Flektionen.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ch_Flektionen.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ch_Flektionen.Location = New System.Drawing.Point(16, 250)
        Me.ch_Flektionen.Margin = New System.Windows.Forms.Padding(4)
        Me.ch_Flektionen.Name = "ch_Flektionen"
        Me.ch_Flektionen.Size = New System.Drawing.Size(207, 22)
        Me.ch_Flektionen.TabIndex = 0
        Me.ch_Flektionen.Text = "Substantiv-Flektionen prüfen"
        Me.ch_Flektionen.UseVisualStyleBackColor = True
        '
        'Form_Wortwiederholung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(324, 313)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_Save_Einstellungen)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl_Hinweistext)
        Me.Controls.Add(Me.tb_WordRange)
        Me.Controls.Add(Me.ch_Flektionen)
        Me.Controls.Add(Me.ch_Artikel)
        Me.Controls.Add(Me.ch_Konjunktionen)
        Me.Controls.Add(Me.ch_Präpositionen)
        Me.Controls.Add(Me.ch_Pronomen)
        Me.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Wortwiederholung"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Wortwiederholungen bearbeiten"
        CType(Me.tb_WordRange, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ch_Pronomen As CheckBox
    Friend WithEvents ch_Präpositionen As CheckBox
    Friend WithEvents ch_Konjunktionen As CheckBox
    Friend WithEvents ch_Artikel As CheckBox
    Friend WithEvents tb_WordRange As TrackBar
    Friend WithEvents lbl_Hinweistext As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents btn_Save_Einstellungen As Button
    Friend WithEvents ch_Flektionen As CheckBox
End Class
