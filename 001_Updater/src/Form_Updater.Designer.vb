<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form_Updater
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Updater))
        Me.btn_Start = New System.Windows.Forms.Button()
        Me.lbl_CurrentVersion = New System.Windows.Forms.Label()
        Me.lbox_Protokoll = New System.Windows.Forms.ListBox()
        Me.btn_Exit = New System.Windows.Forms.Button()
        Me.lb_ActVersion = New System.Windows.Forms.Label()
        Me.RestartProc = New System.Diagnostics.Process()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl_AvailableVersion = New System.Windows.Forms.Label()
        Me.lb_NewVersion = New System.Windows.Forms.Label()
        Me.rtf_Releasenotes = New System.Windows.Forms.RichTextBox()
        Me.lbl_Betriebsart = New System.Windows.Forms.Label()
        Me.lbl_ProgramName = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btn_ShowFTPValues = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btn_Start
        '
        Me.btn_Start.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_Start.BackColor = System.Drawing.Color.LimeGreen
        Me.btn_Start.BackgroundImage = CType(resources.GetObject("btn_Start.BackgroundImage"), System.Drawing.Image)
        Me.btn_Start.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_Start.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Start.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Start.Location = New System.Drawing.Point(478, 654)
        Me.btn_Start.Name = "btn_Start"
        Me.btn_Start.Size = New System.Drawing.Size(184, 31)
        Me.btn_Start.TabIndex = 1
        Me.btn_Start.Text = "Update starten"
        Me.btn_Start.UseVisualStyleBackColor = False
        '
        'lbl_CurrentVersion
        '
        Me.lbl_CurrentVersion.BackColor = System.Drawing.Color.Transparent
        Me.lbl_CurrentVersion.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CurrentVersion.Location = New System.Drawing.Point(168, 20)
        Me.lbl_CurrentVersion.Name = "lbl_CurrentVersion"
        Me.lbl_CurrentVersion.Size = New System.Drawing.Size(165, 18)
        Me.lbl_CurrentVersion.TabIndex = 2
        Me.lbl_CurrentVersion.Text = "Installierte Version:"
        Me.lbl_CurrentVersion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbox_Protokoll
        '
        Me.lbox_Protokoll.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbox_Protokoll.BackColor = System.Drawing.Color.Snow
        Me.lbox_Protokoll.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbox_Protokoll.ForeColor = System.Drawing.Color.Navy
        Me.lbox_Protokoll.FormattingEnabled = True
        Me.lbox_Protokoll.IntegralHeight = False
        Me.lbox_Protokoll.ItemHeight = 15
        Me.lbox_Protokoll.Location = New System.Drawing.Point(668, 74)
        Me.lbox_Protokoll.Name = "lbox_Protokoll"
        Me.lbox_Protokoll.ScrollAlwaysVisible = True
        Me.lbox_Protokoll.Size = New System.Drawing.Size(518, 574)
        Me.lbox_Protokoll.TabIndex = 5
        Me.lbox_Protokoll.TabStop = False
        '
        'btn_Exit
        '
        Me.btn_Exit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_Exit.BackColor = System.Drawing.Color.DarkGray
        Me.btn_Exit.BackgroundImage = CType(resources.GetObject("btn_Exit.BackgroundImage"), System.Drawing.Image)
        Me.btn_Exit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_Exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Exit.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Exit.Location = New System.Drawing.Point(12, 654)
        Me.btn_Exit.Name = "btn_Exit"
        Me.btn_Exit.Size = New System.Drawing.Size(184, 31)
        Me.btn_Exit.TabIndex = 7
        Me.btn_Exit.Text = "Update abbrechen"
        Me.btn_Exit.UseVisualStyleBackColor = False
        '
        'lb_ActVersion
        '
        Me.lb_ActVersion.AutoSize = True
        Me.lb_ActVersion.BackColor = System.Drawing.Color.Transparent
        Me.lb_ActVersion.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_ActVersion.ForeColor = System.Drawing.Color.Navy
        Me.lb_ActVersion.Location = New System.Drawing.Point(337, 15)
        Me.lb_ActVersion.Name = "lb_ActVersion"
        Me.lb_ActVersion.Size = New System.Drawing.Size(30, 23)
        Me.lb_ActVersion.TabIndex = 8
        Me.lb_ActVersion.Text = "...."
        '
        'RestartProc
        '
        Me.RestartProc.StartInfo.Domain = ""
        Me.RestartProc.StartInfo.ErrorDialog = True
        Me.RestartProc.StartInfo.FileName = "C:\EasyCineCalc\Bin\EasyCineCalc.exe"
        Me.RestartProc.StartInfo.LoadUserProfile = True
        Me.RestartProc.StartInfo.Password = Nothing
        Me.RestartProc.StartInfo.StandardErrorEncoding = Nothing
        Me.RestartProc.StartInfo.StandardOutputEncoding = Nothing
        Me.RestartProc.StartInfo.UserName = ""
        Me.RestartProc.SynchronizingObject = Me
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(99, 18)
        Me.Label2.TabIndex = 70
        Me.Label2.Text = "Release-Notes"
        '
        'lbl_AvailableVersion
        '
        Me.lbl_AvailableVersion.AutoSize = True
        Me.lbl_AvailableVersion.BackColor = System.Drawing.Color.Transparent
        Me.lbl_AvailableVersion.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_AvailableVersion.Location = New System.Drawing.Point(413, 18)
        Me.lbl_AvailableVersion.Name = "lbl_AvailableVersion"
        Me.lbl_AvailableVersion.Size = New System.Drawing.Size(131, 18)
        Me.lbl_AvailableVersion.TabIndex = 2
        Me.lbl_AvailableVersion.Text = "Verfügbare Version:"
        '
        'lb_NewVersion
        '
        Me.lb_NewVersion.AutoSize = True
        Me.lb_NewVersion.BackColor = System.Drawing.Color.Transparent
        Me.lb_NewVersion.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_NewVersion.ForeColor = System.Drawing.Color.Navy
        Me.lb_NewVersion.Location = New System.Drawing.Point(549, 15)
        Me.lb_NewVersion.Name = "lb_NewVersion"
        Me.lb_NewVersion.Size = New System.Drawing.Size(30, 23)
        Me.lb_NewVersion.TabIndex = 8
        Me.lb_NewVersion.Text = "...."
        '
        'rtf_Releasenotes
        '
        Me.rtf_Releasenotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rtf_Releasenotes.BackColor = System.Drawing.Color.Snow
        Me.rtf_Releasenotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rtf_Releasenotes.BulletIndent = 5
        Me.rtf_Releasenotes.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtf_Releasenotes.Location = New System.Drawing.Point(12, 74)
        Me.rtf_Releasenotes.Name = "rtf_Releasenotes"
        Me.rtf_Releasenotes.Size = New System.Drawing.Size(650, 574)
        Me.rtf_Releasenotes.TabIndex = 71
        Me.rtf_Releasenotes.TabStop = False
        Me.rtf_Releasenotes.Text = ""
        '
        'lbl_Betriebsart
        '
        Me.lbl_Betriebsart.AutoSize = True
        Me.lbl_Betriebsart.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Betriebsart.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Betriebsart.Location = New System.Drawing.Point(661, 13)
        Me.lbl_Betriebsart.Name = "lbl_Betriebsart"
        Me.lbl_Betriebsart.Size = New System.Drawing.Size(100, 23)
        Me.lbl_Betriebsart.TabIndex = 2
        Me.lbl_Betriebsart.Text = "Betriebsart:"
        '
        'lbl_ProgramName
        '
        Me.lbl_ProgramName.AutoSize = True
        Me.lbl_ProgramName.BackColor = System.Drawing.Color.Transparent
        Me.lbl_ProgramName.Font = New System.Drawing.Font("Calibri", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ProgramName.ForeColor = System.Drawing.Color.Navy
        Me.lbl_ProgramName.Location = New System.Drawing.Point(12, 6)
        Me.lbl_ProgramName.Name = "lbl_ProgramName"
        Me.lbl_ProgramName.Size = New System.Drawing.Size(138, 36)
        Me.lbl_ProgramName.TabIndex = 72
        Me.lbl_ProgramName.Text = "Programm"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(668, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(140, 18)
        Me.Label4.TabIndex = 70
        Me.Label4.Text = "Web-Server Protokoll"
        '
        'btn_ShowFTPValues
        '
        Me.btn_ShowFTPValues.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_ShowFTPValues.BackColor = System.Drawing.Color.LimeGreen
        Me.btn_ShowFTPValues.BackgroundImage = CType(resources.GetObject("btn_ShowFTPValues.BackgroundImage"), System.Drawing.Image)
        Me.btn_ShowFTPValues.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_ShowFTPValues.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_ShowFTPValues.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ShowFTPValues.Location = New System.Drawing.Point(1002, 654)
        Me.btn_ShowFTPValues.Name = "btn_ShowFTPValues"
        Me.btn_ShowFTPValues.Size = New System.Drawing.Size(184, 31)
        Me.btn_ShowFTPValues.TabIndex = 73
        Me.btn_ShowFTPValues.Text = "SFTP-Werte anzeigen"
        Me.btn_ShowFTPValues.UseVisualStyleBackColor = False
        Me.btn_ShowFTPValues.Visible = False
        '
        'Form_Updater
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1198, 688)
        Me.Controls.Add(Me.btn_ShowFTPValues)
        Me.Controls.Add(Me.lbl_ProgramName)
        Me.Controls.Add(Me.rtf_Releasenotes)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lb_NewVersion)
        Me.Controls.Add(Me.lb_ActVersion)
        Me.Controls.Add(Me.btn_Exit)
        Me.Controls.Add(Me.lbox_Protokoll)
        Me.Controls.Add(Me.lbl_Betriebsart)
        Me.Controls.Add(Me.lbl_AvailableVersion)
        Me.Controls.Add(Me.lbl_CurrentVersion)
        Me.Controls.Add(Me.btn_Start)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1400, 1600)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(1000, 500)
        Me.Name = "Form_Updater"
        Me.ShowIcon = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Updater Version 2.6 vom 17.06.2025"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btn_Start As Button
    Friend WithEvents lbl_CurrentVersion As Label
    Friend WithEvents lbox_Protokoll As ListBox
    Friend WithEvents btn_Exit As Button
    Friend WithEvents lb_ActVersion As Label
    Friend WithEvents RestartProc As Process
    Friend WithEvents Label2 As Label
    Friend WithEvents lb_NewVersion As Label
    Friend WithEvents lbl_AvailableVersion As Label
    Friend WithEvents rtf_Releasenotes As RichTextBox
    Friend WithEvents lbl_Betriebsart As Label
    Friend WithEvents lbl_ProgramName As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents btn_ShowFTPValues As Button
End Class
