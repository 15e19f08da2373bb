<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Farbauswahl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Farbauswahl))
        Me.L1 = New System.Windows.Forms.Label()
        Me.L2 = New System.Windows.Forms.Label()
        Me.L3 = New System.Windows.Forms.Label()
        Me.L4 = New System.Windows.Forms.Label()
        Me.L5 = New System.Windows.Forms.Label()
        Me.L6 = New System.Windows.Forms.Label()
        Me.L7 = New System.Windows.Forms.Label()
        Me.L10 = New System.Windows.Forms.Label()
        Me.L8 = New System.Windows.Forms.Label()
        Me.L11 = New System.Windows.Forms.Label()
        Me.L9 = New System.Windows.Forms.Label()
        Me.L12 = New System.Windows.Forms.Label()
        Me.L13 = New System.Windows.Forms.Label()
        Me.L19 = New System.Windows.Forms.Label()
        Me.L16 = New System.Windows.Forms.Label()
        Me.L22 = New System.Windows.Forms.Label()
        Me.L14 = New System.Windows.Forms.Label()
        Me.L20 = New System.Windows.Forms.Label()
        Me.L17 = New System.Windows.Forms.Label()
        Me.L23 = New System.Windows.Forms.Label()
        Me.L15 = New System.Windows.Forms.Label()
        Me.L21 = New System.Windows.Forms.Label()
        Me.L18 = New System.Windows.Forms.Label()
        Me.L24 = New System.Windows.Forms.Label()
        Me.G1 = New System.Windows.Forms.Label()
        Me.G2 = New System.Windows.Forms.Label()
        Me.G3 = New System.Windows.Forms.Label()
        Me.G4 = New System.Windows.Forms.Label()
        Me.G5 = New System.Windows.Forms.Label()
        Me.G6 = New System.Windows.Forms.Label()
        Me.Titel = New System.Windows.Forms.Label()
        Me.N1 = New System.Windows.Forms.Label()
        Me.N4 = New System.Windows.Forms.Label()
        Me.N2 = New System.Windows.Forms.Label()
        Me.N3 = New System.Windows.Forms.Label()
        Me.lbl_BG_NoColor = New System.Windows.Forms.Label()
        Me.BG_Transparent = New System.Windows.Forms.Label()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'L1
        '
        Me.L1.BackColor = System.Drawing.Color.Orange
        Me.L1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L1.Location = New System.Drawing.Point(20, 20)
        Me.L1.Name = "L1"
        Me.L1.Size = New System.Drawing.Size(30, 30)
        Me.L1.TabIndex = 0
        '
        'L2
        '
        Me.L2.BackColor = System.Drawing.Color.Orange
        Me.L2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L2.Location = New System.Drawing.Point(60, 20)
        Me.L2.Name = "L2"
        Me.L2.Size = New System.Drawing.Size(30, 30)
        Me.L2.TabIndex = 0
        '
        'L3
        '
        Me.L3.BackColor = System.Drawing.Color.Orange
        Me.L3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L3.Location = New System.Drawing.Point(100, 20)
        Me.L3.Name = "L3"
        Me.L3.Size = New System.Drawing.Size(30, 30)
        Me.L3.TabIndex = 0
        '
        'L4
        '
        Me.L4.BackColor = System.Drawing.Color.Orange
        Me.L4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L4.Location = New System.Drawing.Point(172, 20)
        Me.L4.Name = "L4"
        Me.L4.Size = New System.Drawing.Size(30, 30)
        Me.L4.TabIndex = 0
        '
        'L5
        '
        Me.L5.BackColor = System.Drawing.Color.Orange
        Me.L5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L5.Location = New System.Drawing.Point(212, 20)
        Me.L5.Name = "L5"
        Me.L5.Size = New System.Drawing.Size(30, 30)
        Me.L5.TabIndex = 0
        '
        'L6
        '
        Me.L6.BackColor = System.Drawing.Color.Orange
        Me.L6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L6.Location = New System.Drawing.Point(252, 20)
        Me.L6.Name = "L6"
        Me.L6.Size = New System.Drawing.Size(30, 30)
        Me.L6.TabIndex = 0
        '
        'L7
        '
        Me.L7.BackColor = System.Drawing.Color.Orange
        Me.L7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L7.Location = New System.Drawing.Point(20, 60)
        Me.L7.Name = "L7"
        Me.L7.Size = New System.Drawing.Size(30, 30)
        Me.L7.TabIndex = 0
        '
        'L10
        '
        Me.L10.BackColor = System.Drawing.Color.Orange
        Me.L10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L10.Location = New System.Drawing.Point(172, 60)
        Me.L10.Name = "L10"
        Me.L10.Size = New System.Drawing.Size(30, 30)
        Me.L10.TabIndex = 0
        '
        'L8
        '
        Me.L8.BackColor = System.Drawing.Color.Orange
        Me.L8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L8.Location = New System.Drawing.Point(60, 60)
        Me.L8.Name = "L8"
        Me.L8.Size = New System.Drawing.Size(30, 30)
        Me.L8.TabIndex = 0
        '
        'L11
        '
        Me.L11.BackColor = System.Drawing.Color.Orange
        Me.L11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L11.Location = New System.Drawing.Point(212, 60)
        Me.L11.Name = "L11"
        Me.L11.Size = New System.Drawing.Size(30, 30)
        Me.L11.TabIndex = 0
        '
        'L9
        '
        Me.L9.BackColor = System.Drawing.Color.Orange
        Me.L9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L9.Location = New System.Drawing.Point(100, 60)
        Me.L9.Name = "L9"
        Me.L9.Size = New System.Drawing.Size(30, 30)
        Me.L9.TabIndex = 0
        '
        'L12
        '
        Me.L12.BackColor = System.Drawing.Color.Orange
        Me.L12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L12.Location = New System.Drawing.Point(252, 60)
        Me.L12.Name = "L12"
        Me.L12.Size = New System.Drawing.Size(30, 30)
        Me.L12.TabIndex = 0
        '
        'L13
        '
        Me.L13.BackColor = System.Drawing.Color.Orange
        Me.L13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L13.Location = New System.Drawing.Point(20, 100)
        Me.L13.Name = "L13"
        Me.L13.Size = New System.Drawing.Size(30, 30)
        Me.L13.TabIndex = 0
        '
        'L19
        '
        Me.L19.BackColor = System.Drawing.Color.Orange
        Me.L19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L19.Location = New System.Drawing.Point(20, 140)
        Me.L19.Name = "L19"
        Me.L19.Size = New System.Drawing.Size(30, 30)
        Me.L19.TabIndex = 0
        '
        'L16
        '
        Me.L16.BackColor = System.Drawing.Color.Orange
        Me.L16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L16.Location = New System.Drawing.Point(172, 100)
        Me.L16.Name = "L16"
        Me.L16.Size = New System.Drawing.Size(30, 30)
        Me.L16.TabIndex = 0
        '
        'L22
        '
        Me.L22.BackColor = System.Drawing.Color.Orange
        Me.L22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L22.Location = New System.Drawing.Point(172, 140)
        Me.L22.Name = "L22"
        Me.L22.Size = New System.Drawing.Size(30, 30)
        Me.L22.TabIndex = 0
        '
        'L14
        '
        Me.L14.BackColor = System.Drawing.Color.Orange
        Me.L14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L14.Location = New System.Drawing.Point(60, 100)
        Me.L14.Name = "L14"
        Me.L14.Size = New System.Drawing.Size(30, 30)
        Me.L14.TabIndex = 0
        '
        'L20
        '
        Me.L20.BackColor = System.Drawing.Color.Orange
        Me.L20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L20.Location = New System.Drawing.Point(60, 140)
        Me.L20.Name = "L20"
        Me.L20.Size = New System.Drawing.Size(30, 30)
        Me.L20.TabIndex = 0
        '
        'L17
        '
        Me.L17.BackColor = System.Drawing.Color.Orange
        Me.L17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L17.Location = New System.Drawing.Point(212, 100)
        Me.L17.Name = "L17"
        Me.L17.Size = New System.Drawing.Size(30, 30)
        Me.L17.TabIndex = 0
        '
        'L23
        '
        Me.L23.BackColor = System.Drawing.Color.Orange
        Me.L23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L23.Location = New System.Drawing.Point(212, 140)
        Me.L23.Name = "L23"
        Me.L23.Size = New System.Drawing.Size(30, 30)
        Me.L23.TabIndex = 0
        '
        'L15
        '
        Me.L15.BackColor = System.Drawing.Color.Orange
        Me.L15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L15.Location = New System.Drawing.Point(100, 100)
        Me.L15.Name = "L15"
        Me.L15.Size = New System.Drawing.Size(30, 30)
        Me.L15.TabIndex = 0
        '
        'L21
        '
        Me.L21.BackColor = System.Drawing.Color.Orange
        Me.L21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L21.Location = New System.Drawing.Point(100, 140)
        Me.L21.Name = "L21"
        Me.L21.Size = New System.Drawing.Size(30, 30)
        Me.L21.TabIndex = 0
        '
        'L18
        '
        Me.L18.BackColor = System.Drawing.Color.Orange
        Me.L18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L18.Location = New System.Drawing.Point(252, 100)
        Me.L18.Name = "L18"
        Me.L18.Size = New System.Drawing.Size(30, 30)
        Me.L18.TabIndex = 0
        '
        'L24
        '
        Me.L24.BackColor = System.Drawing.Color.Orange
        Me.L24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.L24.Location = New System.Drawing.Point(252, 140)
        Me.L24.Name = "L24"
        Me.L24.Size = New System.Drawing.Size(30, 30)
        Me.L24.TabIndex = 0
        '
        'G1
        '
        Me.G1.BackColor = System.Drawing.Color.Orange
        Me.G1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.G1.Location = New System.Drawing.Point(20, 190)
        Me.G1.Name = "G1"
        Me.G1.Size = New System.Drawing.Size(30, 30)
        Me.G1.TabIndex = 0
        '
        'G2
        '
        Me.G2.BackColor = System.Drawing.Color.Orange
        Me.G2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.G2.Location = New System.Drawing.Point(60, 190)
        Me.G2.Name = "G2"
        Me.G2.Size = New System.Drawing.Size(30, 30)
        Me.G2.TabIndex = 0
        '
        'G3
        '
        Me.G3.BackColor = System.Drawing.Color.Orange
        Me.G3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.G3.Location = New System.Drawing.Point(100, 190)
        Me.G3.Name = "G3"
        Me.G3.Size = New System.Drawing.Size(30, 30)
        Me.G3.TabIndex = 0
        '
        'G4
        '
        Me.G4.BackColor = System.Drawing.Color.Orange
        Me.G4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.G4.Location = New System.Drawing.Point(172, 190)
        Me.G4.Name = "G4"
        Me.G4.Size = New System.Drawing.Size(30, 30)
        Me.G4.TabIndex = 0
        '
        'G5
        '
        Me.G5.BackColor = System.Drawing.Color.Orange
        Me.G5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.G5.Location = New System.Drawing.Point(212, 190)
        Me.G5.Name = "G5"
        Me.G5.Size = New System.Drawing.Size(30, 30)
        Me.G5.TabIndex = 0
        '
        'G6
        '
        Me.G6.BackColor = System.Drawing.Color.Orange
        Me.G6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.G6.Location = New System.Drawing.Point(252, 190)
        Me.G6.Name = "G6"
        Me.G6.Size = New System.Drawing.Size(30, 30)
        Me.G6.TabIndex = 0
        '
        'Titel
        '
        Me.Titel.AutoSize = True
        Me.Titel.BackColor = System.Drawing.Color.Transparent
        Me.Titel.Location = New System.Drawing.Point(20, 238)
        Me.Titel.Name = "Titel"
        Me.Titel.Size = New System.Drawing.Size(104, 18)
        Me.Titel.TabIndex = 1
        Me.Titel.Text = "Notizen-Farben"
        '
        'N1
        '
        Me.N1.BackColor = System.Drawing.Color.Orange
        Me.N1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.N1.Location = New System.Drawing.Point(20, 262)
        Me.N1.Name = "N1"
        Me.N1.Size = New System.Drawing.Size(30, 30)
        Me.N1.TabIndex = 0
        '
        'N4
        '
        Me.N4.BackColor = System.Drawing.Color.Orange
        Me.N4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.N4.Location = New System.Drawing.Point(140, 262)
        Me.N4.Name = "N4"
        Me.N4.Size = New System.Drawing.Size(30, 30)
        Me.N4.TabIndex = 0
        '
        'N2
        '
        Me.N2.BackColor = System.Drawing.Color.Orange
        Me.N2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.N2.Location = New System.Drawing.Point(60, 262)
        Me.N2.Name = "N2"
        Me.N2.Size = New System.Drawing.Size(30, 30)
        Me.N2.TabIndex = 0
        '
        'N3
        '
        Me.N3.BackColor = System.Drawing.Color.Orange
        Me.N3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.N3.Location = New System.Drawing.Point(100, 262)
        Me.N3.Name = "N3"
        Me.N3.Size = New System.Drawing.Size(30, 30)
        Me.N3.TabIndex = 0
        '
        'lbl_BG_NoColor
        '
        Me.lbl_BG_NoColor.AutoSize = True
        Me.lbl_BG_NoColor.BackColor = System.Drawing.Color.Transparent
        Me.lbl_BG_NoColor.Location = New System.Drawing.Point(190, 238)
        Me.lbl_BG_NoColor.Name = "lbl_BG_NoColor"
        Me.lbl_BG_NoColor.Size = New System.Drawing.Size(82, 18)
        Me.lbl_BG_NoColor.TabIndex = 1
        Me.lbl_BG_NoColor.Text = "Keine Farbe"
        '
        'BG_Transparent
        '
        Me.BG_Transparent.BackColor = System.Drawing.Color.Transparent
        Me.BG_Transparent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BG_Transparent.Location = New System.Drawing.Point(212, 262)
        Me.BG_Transparent.Name = "BG_Transparent"
        Me.BG_Transparent.Size = New System.Drawing.Size(30, 30)
        Me.BG_Transparent.TabIndex = 0
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Cancel.BackColor = System.Drawing.Color.Transparent
        Me.btn_Cancel.BackgroundImage = CType(resources.GetObject("btn_Cancel.BackgroundImage"), System.Drawing.Image)
        Me.btn_Cancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Cancel.FlatAppearance.BorderSize = 0
        Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Cancel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Location = New System.Drawing.Point(65, 303)
        Me.btn_Cancel.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(180, 33)
        Me.btn_Cancel.TabIndex = 1025
        Me.btn_Cancel.Text = "     Abbrechen"
        Me.btn_Cancel.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btn_Cancel.UseVisualStyleBackColor = False
        '
        'Form_Farbauswahl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(303, 341)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.lbl_BG_NoColor)
        Me.Controls.Add(Me.Titel)
        Me.Controls.Add(Me.L24)
        Me.Controls.Add(Me.L12)
        Me.Controls.Add(Me.L18)
        Me.Controls.Add(Me.L6)
        Me.Controls.Add(Me.G6)
        Me.Controls.Add(Me.N3)
        Me.Controls.Add(Me.G3)
        Me.Controls.Add(Me.L21)
        Me.Controls.Add(Me.L9)
        Me.Controls.Add(Me.L15)
        Me.Controls.Add(Me.L3)
        Me.Controls.Add(Me.L23)
        Me.Controls.Add(Me.BG_Transparent)
        Me.Controls.Add(Me.G5)
        Me.Controls.Add(Me.N2)
        Me.Controls.Add(Me.L17)
        Me.Controls.Add(Me.G2)
        Me.Controls.Add(Me.L11)
        Me.Controls.Add(Me.L20)
        Me.Controls.Add(Me.L5)
        Me.Controls.Add(Me.L14)
        Me.Controls.Add(Me.L8)
        Me.Controls.Add(Me.L22)
        Me.Controls.Add(Me.N4)
        Me.Controls.Add(Me.L2)
        Me.Controls.Add(Me.G4)
        Me.Controls.Add(Me.N1)
        Me.Controls.Add(Me.L16)
        Me.Controls.Add(Me.G1)
        Me.Controls.Add(Me.L10)
        Me.Controls.Add(Me.L19)
        Me.Controls.Add(Me.L4)
        Me.Controls.Add(Me.L13)
        Me.Controls.Add(Me.L7)
        Me.Controls.Add(Me.L1)
        Me.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Farbauswahl"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "wird vom Programm gesetzt"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents L1 As System.Windows.Forms.Label
    Friend WithEvents L2 As System.Windows.Forms.Label
    Friend WithEvents L3 As System.Windows.Forms.Label
    Friend WithEvents L4 As System.Windows.Forms.Label
    Friend WithEvents L5 As System.Windows.Forms.Label
    Friend WithEvents L6 As System.Windows.Forms.Label
    Friend WithEvents L7 As System.Windows.Forms.Label
    Friend WithEvents L10 As System.Windows.Forms.Label
    Friend WithEvents L8 As System.Windows.Forms.Label
    Friend WithEvents L11 As System.Windows.Forms.Label
    Friend WithEvents L9 As System.Windows.Forms.Label
    Friend WithEvents L12 As System.Windows.Forms.Label
    Friend WithEvents L13 As System.Windows.Forms.Label
    Friend WithEvents L19 As System.Windows.Forms.Label
    Friend WithEvents L16 As System.Windows.Forms.Label
    Friend WithEvents L22 As System.Windows.Forms.Label
    Friend WithEvents L14 As System.Windows.Forms.Label
    Friend WithEvents L20 As System.Windows.Forms.Label
    Friend WithEvents L17 As System.Windows.Forms.Label
    Friend WithEvents L23 As System.Windows.Forms.Label
    Friend WithEvents L15 As System.Windows.Forms.Label
    Friend WithEvents L21 As System.Windows.Forms.Label
    Friend WithEvents L18 As System.Windows.Forms.Label
    Friend WithEvents L24 As System.Windows.Forms.Label
    Friend WithEvents G1 As System.Windows.Forms.Label
    Friend WithEvents G2 As System.Windows.Forms.Label
    Friend WithEvents G3 As System.Windows.Forms.Label
    Friend WithEvents G4 As System.Windows.Forms.Label
    Friend WithEvents G5 As System.Windows.Forms.Label
    Friend WithEvents G6 As System.Windows.Forms.Label
    Friend WithEvents Titel As System.Windows.Forms.Label
    Friend WithEvents N1 As System.Windows.Forms.Label
    Friend WithEvents N4 As System.Windows.Forms.Label
    Friend WithEvents N2 As System.Windows.Forms.Label
    Friend WithEvents N3 As System.Windows.Forms.Label
    Friend WithEvents lbl_BG_NoColor As System.Windows.Forms.Label
    Friend WithEvents BG_Transparent As System.Windows.Forms.Label
    Friend WithEvents btn_Cancel As System.Windows.Forms.Button
End Class
