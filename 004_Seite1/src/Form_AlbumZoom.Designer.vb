<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_AlbumZoom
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
        Me.pic_Zoom = New System.Windows.Forms.PictureBox()
        CType(Me.pic_Zoom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pic_Zoom
        '
        Me.pic_Zoom.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pic_Zoom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_Zoom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pic_Zoom.Location = New System.Drawing.Point(0, 0)
        Me.pic_Zoom.Margin = New System.Windows.Forms.Padding(4)
        Me.pic_Zoom.MinimumSize = New System.Drawing.Size(600, 600)
        Me.pic_Zoom.Name = "pic_Zoom"
        Me.pic_Zoom.Size = New System.Drawing.Size(624, 602)
        Me.pic_Zoom.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pic_Zoom.TabIndex = 0
        Me.pic_Zoom.TabStop = False
        '
        'Form_AlbumZoom
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(624, 602)
        Me.Controls.Add(Me.pic_Zoom)
        Me.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1920, 1080)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(640, 640)
        Me.Name = "Form_AlbumZoom"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bilder-Zoom"
        CType(Me.pic_Zoom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents pic_Zoom As System.Windows.Forms.PictureBox
End Class
