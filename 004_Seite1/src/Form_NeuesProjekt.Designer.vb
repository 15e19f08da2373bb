<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_NeuesProjekt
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_NeuesProjekt))
        Me.t_Projekttitel = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn_SaveNewProjekt = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        't_Projekttitel
        '
        Me.t_Projekttitel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.t_Projekttitel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_Projekttitel.ForeColor = System.Drawing.Color.Black
        Me.t_Projekttitel.Location = New System.Drawing.Point(6, 26)
        Me.t_Projekttitel.Margin = New System.Windows.Forms.Padding(12, 8, 12, 8)
        Me.t_Projekttitel.MaxLength = 250
        Me.t_Projekttitel.Name = "t_Projekttitel"
        Me.t_Projekttitel.Size = New System.Drawing.Size(661, 26)
        Me.t_Projekttitel.TabIndex = 110
        Me.t_Projekttitel.Tag = "1"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.BackColor = System.Drawing.Color.Transparent
        Me.Label59.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(71, -137)
        Me.Label59.Margin = New System.Windows.Forms.Padding(12, 0, 12, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(74, 15)
        Me.Label59.TabIndex = 112
        Me.Label59.Text = "Projekt-Titel"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 9)
        Me.Label1.Margin = New System.Windows.Forms.Padding(12, 0, 12, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 15)
        Me.Label1.TabIndex = 115
        Me.Label1.Text = "Projekt-Titel"
        '
        'btn_SaveNewProjekt
        '
        Me.btn_SaveNewProjekt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_SaveNewProjekt.BackColor = System.Drawing.Color.Transparent
        Me.btn_SaveNewProjekt.BackgroundImage = CType(resources.GetObject("btn_SaveNewProjekt.BackgroundImage"), System.Drawing.Image)
        Me.btn_SaveNewProjekt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_SaveNewProjekt.FlatAppearance.BorderSize = 0
        Me.btn_SaveNewProjekt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_SaveNewProjekt.Location = New System.Drawing.Point(527, 77)
        Me.btn_SaveNewProjekt.Name = "btn_SaveNewProjekt"
        Me.btn_SaveNewProjekt.Size = New System.Drawing.Size(140, 32)
        Me.btn_SaveNewProjekt.TabIndex = 114
        Me.btn_SaveNewProjekt.Tag = "0"
        Me.btn_SaveNewProjekt.Text = "  OK"
        Me.btn_SaveNewProjekt.UseVisualStyleBackColor = False
        '
        'Form_NeuesProjekt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(679, 121)
        Me.Controls.Add(Me.btn_SaveNewProjekt)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.t_Projekttitel)
        Me.Controls.Add(Me.Label59)
        Me.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximumSize = New System.Drawing.Size(695, 160)
        Me.MinimumSize = New System.Drawing.Size(695, 160)
        Me.Name = "Form_NeuesProjekt"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Neues Projekt"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents t_Projekttitel As TextBox
    Friend WithEvents Label59 As Label
    Friend WithEvents btn_SaveNewProjekt As Button
    Friend WithEvents Label1 As Label
End Class
