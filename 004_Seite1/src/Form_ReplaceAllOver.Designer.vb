<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_ReplaceAllOver
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TEX = New NorvoZo.TextControl()
        Me.SuspendLayout()
        '
        'TEX
        '
        Me.TEX.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TEX.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.TEX.Location = New System.Drawing.Point(0, 0)
        Me.TEX.Name = "TEX"
        Me.TEX.Size = New System.Drawing.Size(539, 530)
        Me.TEX.TabIndex = 0
        Me.TEX.Text = "TextControl1"
        Me.TEX.UserNames = Nothing
        Me.TEX.ViewMode = CType(512, NorvoZo.ViewMode)
        '
        'Form_ReplaceAllOver
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(539, 530)
        Me.Controls.Add(Me.TEX)
        Me.Location = New System.Drawing.Point(-50000, -50000)
        Me.Name = "Form_ReplaceAllOver"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Text ersetzen im gesamten Manuskript"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TEX As NorvoZo.TextControl
End Class
