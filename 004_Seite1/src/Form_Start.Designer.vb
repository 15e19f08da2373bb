<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Start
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

    'Hinweis: Die folgende Prozedur ist für den Windows Form Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Start))
        Me.pb_Splash = New System.Windows.Forms.ProgressBar()
        Me.lbl_Action = New System.Windows.Forms.Label()
        Me.pgb_Retry = New System.Windows.Forms.ProgressBar()
        Me.SuspendLayout()
        '
        'pb_Splash
        '
        Me.pb_Splash.BackColor = System.Drawing.Color.Sienna
        Me.pb_Splash.ForeColor = System.Drawing.Color.Gold
        Me.pb_Splash.Location = New System.Drawing.Point(23, 210)
        Me.pb_Splash.Maximum = 50
        Me.pb_Splash.Minimum = 1
        Me.pb_Splash.Name = "pb_Splash"
        Me.pb_Splash.Size = New System.Drawing.Size(287, 16)
        Me.pb_Splash.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pb_Splash.TabIndex = 2
        Me.pb_Splash.UseWaitCursor = True
        Me.pb_Splash.Value = 1
        Me.pb_Splash.Visible = False
        '
        'lbl_Action
        '
        Me.lbl_Action.AutoSize = True
        Me.lbl_Action.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Action.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Action.Location = New System.Drawing.Point(26, 229)
        Me.lbl_Action.Name = "lbl_Action"
        Me.lbl_Action.Size = New System.Drawing.Size(122, 18)
        Me.lbl_Action.TabIndex = 3
        Me.lbl_Action.Text = "Action-Description"
        Me.lbl_Action.UseWaitCursor = True
        Me.lbl_Action.Visible = False
        '
        'pgb_Retry
        '
        Me.pgb_Retry.BackColor = System.Drawing.Color.Sienna
        Me.pgb_Retry.ForeColor = System.Drawing.Color.Gold
        Me.pgb_Retry.Location = New System.Drawing.Point(23, 300)
        Me.pgb_Retry.Maximum = 10
        Me.pgb_Retry.Name = "pgb_Retry"
        Me.pgb_Retry.Size = New System.Drawing.Size(287, 16)
        Me.pgb_Retry.Step = 1
        Me.pgb_Retry.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pgb_Retry.TabIndex = 2
        Me.pgb_Retry.UseWaitCursor = True
        Me.pgb_Retry.Value = 10
        Me.pgb_Retry.Visible = False
        '
        'Form_Start
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(655, 438)
        Me.Controls.Add(Me.lbl_Action)
        Me.Controls.Add(Me.pgb_Retry)
        Me.Controls.Add(Me.pb_Splash)
        Me.Font = New System.Drawing.Font("Cambria", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Start"
        Me.ShowIcon = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Seite-1 Programmstart"
        Me.TopMost = True
        Me.UseWaitCursor = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents pb_Splash As ProgressBar
    Friend WithEvents lbl_Action As Label
    Friend WithEvents pgb_Retry As ProgressBar
End Class
