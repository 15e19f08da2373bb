<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Texteingabe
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbl_Eingabe = New System.Windows.Forms.Label()
        Me.t_Eingabe = New System.Windows.Forms.TextBox()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.btn_OK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_Eingabe
        '
        Me.lbl_Eingabe.Location = New System.Drawing.Point(10, 10)
        Me.lbl_Eingabe.Name = "lbl_Eingabe"
        Me.lbl_Eingabe.Size = New System.Drawing.Size(380, 22)
        Me.lbl_Eingabe.Text = "Titel des Bildes"
        '
        't_Eingabe
        '
        Me.t_Eingabe.Location = New System.Drawing.Point(10, 36)
        Me.t_Eingabe.MaxLength = 254
        Me.t_Eingabe.Name = "t_Eingabe"
        Me.t_Eingabe.Size = New System.Drawing.Size(380, 26)
        Me.t_Eingabe.TabIndex = 0
        Me.t_Eingabe.Tag = "1"
        '
        'btn_Cancel
        '
        Me.btn_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_Cancel.Location = New System.Drawing.Point(170, 72)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(105, 33)
        Me.btn_Cancel.TabIndex = 2
        Me.btn_Cancel.Tag = "0"
        Me.btn_Cancel.Text = "Abbrechen"
        '
        'btn_OK
        '
        Me.btn_OK.Location = New System.Drawing.Point(285, 72)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(105, 33)
        Me.btn_OK.TabIndex = 1
        Me.btn_OK.Tag = "0"
        Me.btn_OK.Text = "OK"
        '
        'Form_Texteingabe
        '
        Me.AcceptButton = Me.btn_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btn_Cancel
        Me.ClientSize = New System.Drawing.Size(400, 115)
        Me.Controls.Add(Me.lbl_Eingabe)
        Me.Controls.Add(Me.t_Eingabe)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_OK)
        Me.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Texteingabe"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Bildtitel"
        Me.ControlBox = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl_Eingabe As Label
    Friend WithEvents t_Eingabe As TextBox
    Friend WithEvents btn_Cancel As Button
    Friend WithEvents btn_OK As Button
End Class
