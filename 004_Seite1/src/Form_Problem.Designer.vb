<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Problem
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Problem))
        Me.t_Problembeschreibung = New System.Windows.Forms.TextBox()
        Me.lbl_Beschreibung = New System.Windows.Forms.Label()
        Me.t_LicenseKey = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.t_Besitzer = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.t_Lizenztyp = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.rtb_Problem = New System.Windows.Forms.RichTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rtb_Feedback = New System.Windows.Forms.RichTextBox()
        Me.btn_Problem = New System.Windows.Forms.Button()
        Me.btn_Wunschzettel = New System.Windows.Forms.Button()
        Me.btn_Feedback = New System.Windows.Forms.Button()
        Me.btn_SendMessage = New System.Windows.Forms.Button()
        Me.rtb_Wunsch = New System.Windows.Forms.RichTextBox()
        Me.t_Betreff = New System.Windows.Forms.TextBox()
        Me.lbl_Betreff = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        't_Problembeschreibung
        '
        Me.t_Problembeschreibung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.t_Problembeschreibung.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Problembeschreibung.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_Problembeschreibung.ForeColor = System.Drawing.Color.Black
        Me.t_Problembeschreibung.Location = New System.Drawing.Point(9, 399)
        Me.t_Problembeschreibung.Margin = New System.Windows.Forms.Padding(12, 8, 12, 8)
        Me.t_Problembeschreibung.MaxLength = 25000
        Me.t_Problembeschreibung.Multiline = True
        Me.t_Problembeschreibung.Name = "t_Problembeschreibung"
        Me.t_Problembeschreibung.Size = New System.Drawing.Size(656, 279)
        Me.t_Problembeschreibung.TabIndex = 110
        Me.t_Problembeschreibung.Tag = "1"
        '
        'lbl_Beschreibung
        '
        Me.lbl_Beschreibung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_Beschreibung.AutoSize = True
        Me.lbl_Beschreibung.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Beschreibung.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Beschreibung.Location = New System.Drawing.Point(10, 382)
        Me.lbl_Beschreibung.Margin = New System.Windows.Forms.Padding(12, 0, 12, 0)
        Me.lbl_Beschreibung.Name = "lbl_Beschreibung"
        Me.lbl_Beschreibung.Size = New System.Drawing.Size(381, 15)
        Me.lbl_Beschreibung.TabIndex = 111
        Me.lbl_Beschreibung.Text = "Bitte Feedback, Wunsch oder Problem möglichst GENAU beschreiben"
        '
        't_LicenseKey
        '
        Me.t_LicenseKey.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.t_LicenseKey.BackColor = System.Drawing.Color.MistyRose
        Me.t_LicenseKey.Font = New System.Drawing.Font("Consolas", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_LicenseKey.Location = New System.Drawing.Point(680, 399)
        Me.t_LicenseKey.Margin = New System.Windows.Forms.Padding(9, 6, 9, 6)
        Me.t_LicenseKey.MaxLength = 23
        Me.t_LicenseKey.Name = "t_LicenseKey"
        Me.t_LicenseKey.Size = New System.Drawing.Size(296, 30)
        Me.t_LicenseKey.TabIndex = 118
        Me.t_LicenseKey.Tag = "1"
        Me.t_LicenseKey.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(677, 382)
        Me.Label2.Margin = New System.Windows.Forms.Padding(9, 0, 9, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 15)
        Me.Label2.TabIndex = 119
        Me.Label2.Text = "Lizenzschlüssel"
        '
        't_Besitzer
        '
        Me.t_Besitzer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.t_Besitzer.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Besitzer.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_Besitzer.Location = New System.Drawing.Point(680, 459)
        Me.t_Besitzer.Margin = New System.Windows.Forms.Padding(9, 6, 9, 6)
        Me.t_Besitzer.MaxLength = 50
        Me.t_Besitzer.Multiline = True
        Me.t_Besitzer.Name = "t_Besitzer"
        Me.t_Besitzer.Size = New System.Drawing.Size(296, 128)
        Me.t_Besitzer.TabIndex = 120
        Me.t_Besitzer.Tag = "1"
        '
        'Label60
        '
        Me.Label60.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label60.AutoSize = True
        Me.Label60.BackColor = System.Drawing.Color.Transparent
        Me.Label60.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.Black
        Me.Label60.Location = New System.Drawing.Point(680, 442)
        Me.Label60.Margin = New System.Windows.Forms.Padding(9, 0, 9, 0)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(100, 15)
        Me.Label60.TabIndex = 121
        Me.Label60.Text = "Daten des Autors"
        '
        't_Lizenztyp
        '
        Me.t_Lizenztyp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.t_Lizenztyp.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Lizenztyp.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_Lizenztyp.Location = New System.Drawing.Point(680, 611)
        Me.t_Lizenztyp.Margin = New System.Windows.Forms.Padding(9, 6, 9, 6)
        Me.t_Lizenztyp.MaxLength = 10
        Me.t_Lizenztyp.Name = "t_Lizenztyp"
        Me.t_Lizenztyp.Size = New System.Drawing.Size(132, 26)
        Me.t_Lizenztyp.TabIndex = 122
        Me.t_Lizenztyp.Tag = "1"
        Me.t_Lizenztyp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label47
        '
        Me.Label47.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.Color.Black
        Me.Label47.Location = New System.Drawing.Point(683, 594)
        Me.Label47.Margin = New System.Windows.Forms.Padding(9, 0, 9, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(56, 15)
        Me.Label47.TabIndex = 123
        Me.Label47.Text = "Lizenztyp"
        '
        'rtb_Problem
        '
        Me.rtb_Problem.BackColor = System.Drawing.Color.WhiteSmoke
        Me.rtb_Problem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtb_Problem.ForeColor = System.Drawing.Color.Blue
        Me.rtb_Problem.Location = New System.Drawing.Point(10, 95)
        Me.rtb_Problem.Name = "rtb_Problem"
        Me.rtb_Problem.Size = New System.Drawing.Size(966, 265)
        Me.rtb_Problem.TabIndex = 125
        Me.rtb_Problem.Text = resources.GetString("rtb_Problem.Text")
        Me.rtb_Problem.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 13)
        Me.Label1.Margin = New System.Windows.Forms.Padding(12, 0, 12, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(145, 18)
        Me.Label1.TabIndex = 111
        Me.Label1.Text = "Was möchtest Du tun?"
        '
        'rtb_Feedback
        '
        Me.rtb_Feedback.BackColor = System.Drawing.SystemColors.Control
        Me.rtb_Feedback.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtb_Feedback.ForeColor = System.Drawing.Color.Blue
        Me.rtb_Feedback.Location = New System.Drawing.Point(254, 95)
        Me.rtb_Feedback.Name = "rtb_Feedback"
        Me.rtb_Feedback.Size = New System.Drawing.Size(926, 172)
        Me.rtb_Feedback.TabIndex = 126
        Me.rtb_Feedback.Text = resources.GetString("rtb_Feedback.Text")
        Me.rtb_Feedback.Visible = False
        '
        'btn_Problem
        '
        Me.btn_Problem.BackColor = System.Drawing.Color.Transparent
        Me.btn_Problem.BackgroundImage = CType(resources.GetObject("btn_Problem.BackgroundImage"), System.Drawing.Image)
        Me.btn_Problem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Problem.FlatAppearance.BorderSize = 0
        Me.btn_Problem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Problem.Location = New System.Drawing.Point(282, 44)
        Me.btn_Problem.Name = "btn_Problem"
        Me.btn_Problem.Size = New System.Drawing.Size(240, 33)
        Me.btn_Problem.TabIndex = 124
        Me.btn_Problem.Text = "Problem(e) melden"
        Me.btn_Problem.UseVisualStyleBackColor = False
        '
        'btn_Wunschzettel
        '
        Me.btn_Wunschzettel.BackColor = System.Drawing.Color.Transparent
        Me.btn_Wunschzettel.BackgroundImage = CType(resources.GetObject("btn_Wunschzettel.BackgroundImage"), System.Drawing.Image)
        Me.btn_Wunschzettel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Wunschzettel.FlatAppearance.BorderSize = 0
        Me.btn_Wunschzettel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Wunschzettel.Location = New System.Drawing.Point(667, 44)
        Me.btn_Wunschzettel.Name = "btn_Wunschzettel"
        Me.btn_Wunschzettel.Size = New System.Drawing.Size(240, 33)
        Me.btn_Wunschzettel.TabIndex = 124
        Me.btn_Wunschzettel.Text = "Wünsche äußern"
        Me.btn_Wunschzettel.UseVisualStyleBackColor = False
        Me.btn_Wunschzettel.Visible = False
        '
        'btn_Feedback
        '
        Me.btn_Feedback.BackColor = System.Drawing.Color.Transparent
        Me.btn_Feedback.BackgroundImage = CType(resources.GetObject("btn_Feedback.BackgroundImage"), System.Drawing.Image)
        Me.btn_Feedback.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Feedback.FlatAppearance.BorderSize = 0
        Me.btn_Feedback.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Feedback.Location = New System.Drawing.Point(13, 44)
        Me.btn_Feedback.Name = "btn_Feedback"
        Me.btn_Feedback.Size = New System.Drawing.Size(240, 33)
        Me.btn_Feedback.TabIndex = 124
        Me.btn_Feedback.Text = "      Feedback zum Programm geben"
        Me.btn_Feedback.UseVisualStyleBackColor = False
        '
        'btn_SendMessage
        '
        Me.btn_SendMessage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_SendMessage.BackColor = System.Drawing.Color.Transparent
        Me.btn_SendMessage.BackgroundImage = CType(resources.GetObject("btn_SendMessage.BackgroundImage"), System.Drawing.Image)
        Me.btn_SendMessage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_SendMessage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_SendMessage.Location = New System.Drawing.Point(680, 646)
        Me.btn_SendMessage.Name = "btn_SendMessage"
        Me.btn_SendMessage.Size = New System.Drawing.Size(296, 32)
        Me.btn_SendMessage.TabIndex = 124
        Me.btn_SendMessage.Text = "E-Mail Programm öffnen"
        Me.btn_SendMessage.UseVisualStyleBackColor = False
        '
        'rtb_Wunsch
        '
        Me.rtb_Wunsch.BackColor = System.Drawing.Color.WhiteSmoke
        Me.rtb_Wunsch.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtb_Wunsch.ForeColor = System.Drawing.Color.Blue
        Me.rtb_Wunsch.Location = New System.Drawing.Point(572, 95)
        Me.rtb_Wunsch.Name = "rtb_Wunsch"
        Me.rtb_Wunsch.Size = New System.Drawing.Size(705, 172)
        Me.rtb_Wunsch.TabIndex = 127
        Me.rtb_Wunsch.Text = resources.GetString("rtb_Wunsch.Text")
        Me.rtb_Wunsch.Visible = False
        '
        't_Betreff
        '
        Me.t_Betreff.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.t_Betreff.Location = New System.Drawing.Point(824, 612)
        Me.t_Betreff.Name = "t_Betreff"
        Me.t_Betreff.Size = New System.Drawing.Size(152, 26)
        Me.t_Betreff.TabIndex = 128
        '
        'lbl_Betreff
        '
        Me.lbl_Betreff.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Betreff.AutoSize = True
        Me.lbl_Betreff.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Betreff.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Betreff.ForeColor = System.Drawing.Color.Black
        Me.lbl_Betreff.Location = New System.Drawing.Point(821, 593)
        Me.lbl_Betreff.Margin = New System.Windows.Forms.Padding(9, 0, 9, 0)
        Me.lbl_Betreff.Name = "lbl_Betreff"
        Me.lbl_Betreff.Size = New System.Drawing.Size(46, 15)
        Me.lbl_Betreff.TabIndex = 123
        Me.lbl_Betreff.Text = "Betreff:"
        '
        'Form_Problem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(984, 687)
        Me.Controls.Add(Me.t_Betreff)
        Me.Controls.Add(Me.rtb_Wunsch)
        Me.Controls.Add(Me.rtb_Feedback)
        Me.Controls.Add(Me.rtb_Problem)
        Me.Controls.Add(Me.btn_Problem)
        Me.Controls.Add(Me.btn_Wunschzettel)
        Me.Controls.Add(Me.btn_Feedback)
        Me.Controls.Add(Me.btn_SendMessage)
        Me.Controls.Add(Me.t_Lizenztyp)
        Me.Controls.Add(Me.lbl_Betreff)
        Me.Controls.Add(Me.Label47)
        Me.Controls.Add(Me.t_Besitzer)
        Me.Controls.Add(Me.Label60)
        Me.Controls.Add(Me.t_LicenseKey)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.t_Problembeschreibung)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl_Beschreibung)
        Me.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Form_Problem"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Kontaktaufnahme mit dem Support"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents t_Problembeschreibung As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Beschreibung As System.Windows.Forms.Label
    Friend WithEvents t_LicenseKey As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents t_Besitzer As System.Windows.Forms.TextBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents t_Lizenztyp As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents btn_SendMessage As System.Windows.Forms.Button
    Friend WithEvents rtb_Problem As System.Windows.Forms.RichTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn_Feedback As Button
    Friend WithEvents btn_Wunschzettel As Button
    Friend WithEvents btn_Problem As Button
    Friend WithEvents rtb_Feedback As RichTextBox
    Friend WithEvents rtb_Wunsch As RichTextBox
    Friend WithEvents t_Betreff As TextBox
    Friend WithEvents lbl_Betreff As Label
End Class
