<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Notiz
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Notiz))
        Me.t_Notiz = New System.Windows.Forms.TextBox()
        Me.btn_Save_Notiz = New System.Windows.Forms.Button()
        Me.btn_Delete_Notiz = New System.Windows.Forms.Button()
        Me.t_StartPos = New System.Windows.Forms.TextBox()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        't_Notiz
        '
        Me.t_Notiz.Location = New System.Drawing.Point(9, 12)
        Me.t_Notiz.MaximumSize = New System.Drawing.Size(653, 501)
        Me.t_Notiz.Multiline = True
        Me.t_Notiz.Name = "t_Notiz"
        Me.t_Notiz.Size = New System.Drawing.Size(653, 204)
        Me.t_Notiz.TabIndex = 0
        '
        'btn_Save_Notiz
        '
        Me.btn_Save_Notiz.BackColor = System.Drawing.Color.Transparent
        Me.btn_Save_Notiz.BackgroundImage = CType(resources.GetObject("btn_Save_Notiz.BackgroundImage"), System.Drawing.Image)
        Me.btn_Save_Notiz.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Save_Notiz.FlatAppearance.BorderSize = 0
        Me.btn_Save_Notiz.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Save_Notiz.Location = New System.Drawing.Point(532, 223)
        Me.btn_Save_Notiz.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Save_Notiz.Name = "btn_Save_Notiz"
        Me.btn_Save_Notiz.Size = New System.Drawing.Size(130, 33)
        Me.btn_Save_Notiz.TabIndex = 28
        Me.btn_Save_Notiz.Text = "     Speichern"
        Me.btn_Save_Notiz.UseVisualStyleBackColor = False
        '
        'btn_Delete_Notiz
        '
        Me.btn_Delete_Notiz.BackColor = System.Drawing.Color.Transparent
        Me.btn_Delete_Notiz.BackgroundImage = CType(resources.GetObject("btn_Delete_Notiz.BackgroundImage"), System.Drawing.Image)
        Me.btn_Delete_Notiz.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Delete_Notiz.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btn_Delete_Notiz.FlatAppearance.BorderSize = 0
        Me.btn_Delete_Notiz.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Delete_Notiz.Location = New System.Drawing.Point(9, 223)
        Me.btn_Delete_Notiz.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Delete_Notiz.Name = "btn_Delete_Notiz"
        Me.btn_Delete_Notiz.Size = New System.Drawing.Size(130, 33)
        Me.btn_Delete_Notiz.TabIndex = 246
        Me.btn_Delete_Notiz.Tag = "0"
        Me.btn_Delete_Notiz.Text = "      Notiz löschen"
        Me.btn_Delete_Notiz.UseVisualStyleBackColor = False
        '
        't_StartPos
        '
        Me.t_StartPos.BackColor = System.Drawing.Color.PowderBlue
        Me.t_StartPos.Enabled = False
        Me.t_StartPos.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_StartPos.Location = New System.Drawing.Point(147, 226)
        Me.t_StartPos.Margin = New System.Windows.Forms.Padding(4)
        Me.t_StartPos.MaxLength = 6
        Me.t_StartPos.Name = "t_StartPos"
        Me.t_StartPos.Size = New System.Drawing.Size(64, 27)
        Me.t_StartPos.TabIndex = 247
        Me.t_StartPos.Text = "0"
        Me.t_StartPos.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn_Cancel
        '
        Me.btn_Cancel.BackColor = System.Drawing.Color.Transparent
        Me.btn_Cancel.BackgroundImage = CType(resources.GetObject("btn_Cancel.BackgroundImage"), System.Drawing.Image)
        Me.btn_Cancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Cancel.FlatAppearance.BorderSize = 0
        Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Cancel.Location = New System.Drawing.Point(284, 223)
        Me.btn_Cancel.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(130, 33)
        Me.btn_Cancel.TabIndex = 248
        Me.btn_Cancel.Text = "     Schließen"
        Me.btn_Cancel.UseVisualStyleBackColor = False
        '
        'Form_Notiz
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(672, 266)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.t_StartPos)
        Me.Controls.Add(Me.btn_Delete_Notiz)
        Me.Controls.Add(Me.btn_Save_Notiz)
        Me.Controls.Add(Me.t_Notiz)
        Me.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Notiz"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Text-Notiz erfassen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents t_Notiz As TextBox
    Friend WithEvents btn_Save_Notiz As Button
    Friend WithEvents btn_Delete_Notiz As Button
    Friend WithEvents t_StartPos As TextBox
    Friend WithEvents btn_Cancel As Button
End Class
