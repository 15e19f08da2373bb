<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form_SuchenImText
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_SuchenImText))
        Me.t_Suchtext = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn_Suchen = New System.Windows.Forms.Button()
        Me.t_ErsetzenDurch = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ch_Replace = New System.Windows.Forms.CheckBox()
        Me.ch_WholeWords = New System.Windows.Forms.CheckBox()
        Me.btn_Ersetzen = New System.Windows.Forms.Button()
        Me.ch_ReplaceAll = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        't_Suchtext
        '
        Me.t_Suchtext.Location = New System.Drawing.Point(12, 33)
        Me.t_Suchtext.Margin = New System.Windows.Forms.Padding(4)
        Me.t_Suchtext.Name = "t_Suchtext"
        Me.t_Suchtext.Size = New System.Drawing.Size(352, 26)
        Me.t_Suchtext.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 18)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Suchen nach"
        '
        'btn_Suchen
        '
        Me.btn_Suchen.BackColor = System.Drawing.Color.Transparent
        Me.btn_Suchen.BackgroundImage = CType(resources.GetObject("btn_Suchen.BackgroundImage"), System.Drawing.Image)
        Me.btn_Suchen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Suchen.FlatAppearance.BorderSize = 0
        Me.btn_Suchen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Suchen.Location = New System.Drawing.Point(383, 29)
        Me.btn_Suchen.Name = "btn_Suchen"
        Me.btn_Suchen.Size = New System.Drawing.Size(128, 33)
        Me.btn_Suchen.TabIndex = 2
        Me.btn_Suchen.Text = "      Suche starten"
        Me.btn_Suchen.UseVisualStyleBackColor = False
        '
        't_ErsetzenDurch
        '
        Me.t_ErsetzenDurch.Location = New System.Drawing.Point(12, 88)
        Me.t_ErsetzenDurch.Margin = New System.Windows.Forms.Padding(4)
        Me.t_ErsetzenDurch.Name = "t_ErsetzenDurch"
        Me.t_ErsetzenDurch.Size = New System.Drawing.Size(352, 26)
        Me.t_ErsetzenDurch.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(99, 18)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Ersetzen durch"
        '
        'ch_Replace
        '
        Me.ch_Replace.AutoSize = True
        Me.ch_Replace.Location = New System.Drawing.Point(12, 149)
        Me.ch_Replace.Name = "ch_Replace"
        Me.ch_Replace.Size = New System.Drawing.Size(155, 22)
        Me.ch_Replace.TabIndex = 3
        Me.ch_Replace.Text = "Suchen und Ersetzen"
        Me.ch_Replace.UseVisualStyleBackColor = True
        '
        'ch_WholeWords
        '
        Me.ch_WholeWords.AutoSize = True
        Me.ch_WholeWords.Location = New System.Drawing.Point(12, 121)
        Me.ch_WholeWords.Name = "ch_WholeWords"
        Me.ch_WholeWords.Size = New System.Drawing.Size(111, 22)
        Me.ch_WholeWords.TabIndex = 3
        Me.ch_WholeWords.Text = "Ganze Wörter"
        Me.ch_WholeWords.UseVisualStyleBackColor = True
        '
        'btn_Ersetzen
        '
        Me.btn_Ersetzen.BackColor = System.Drawing.Color.Transparent
        Me.btn_Ersetzen.BackgroundImage = CType(resources.GetObject("btn_Ersetzen.BackgroundImage"), System.Drawing.Image)
        Me.btn_Ersetzen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Ersetzen.FlatAppearance.BorderSize = 0
        Me.btn_Ersetzen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Ersetzen.Location = New System.Drawing.Point(383, 84)
        Me.btn_Ersetzen.Name = "btn_Ersetzen"
        Me.btn_Ersetzen.Size = New System.Drawing.Size(128, 33)
        Me.btn_Ersetzen.TabIndex = 2
        Me.btn_Ersetzen.Text = "     Ersetzen"
        Me.btn_Ersetzen.UseVisualStyleBackColor = False
        '
        'ch_ReplaceAll
        '
        Me.ch_ReplaceAll.AutoSize = True
        Me.ch_ReplaceAll.Enabled = False
        Me.ch_ReplaceAll.Location = New System.Drawing.Point(209, 149)
        Me.ch_ReplaceAll.Name = "ch_ReplaceAll"
        Me.ch_ReplaceAll.Size = New System.Drawing.Size(156, 22)
        Me.ch_ReplaceAll.TabIndex = 3
        Me.ch_ReplaceAll.Text = "Alle Stellen ersetzen"
        Me.ch_ReplaceAll.UseVisualStyleBackColor = True
        '
        'Form_SuchenImText
        '
        Me.AcceptButton = Me.btn_Suchen
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(523, 184)
        Me.Controls.Add(Me.ch_WholeWords)
        Me.Controls.Add(Me.ch_ReplaceAll)
        Me.Controls.Add(Me.ch_Replace)
        Me.Controls.Add(Me.btn_Ersetzen)
        Me.Controls.Add(Me.btn_Suchen)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.t_ErsetzenDurch)
        Me.Controls.Add(Me.t_Suchtext)
        Me.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_SuchenImText"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Suchen und Ersetzen im Manuskript"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents t_Suchtext As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents btn_Suchen As Button
    Friend WithEvents t_ErsetzenDurch As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents ch_Replace As CheckBox
    Friend WithEvents ch_WholeWords As CheckBox
    Friend WithEvents btn_Ersetzen As Button
    Friend WithEvents ch_ReplaceAll As CheckBox
End Class
