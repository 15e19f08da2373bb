<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Sicherung_Auswahl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Sicherung_Auswahl))
        Me.rb_Komplettsicherung = New System.Windows.Forms.RadioButton()
        Me.rb_Projektsicherung = New System.Windows.Forms.RadioButton()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.fbd_SaveBackup = New System.Windows.Forms.FolderBrowserDialog()
        Me.Tab_Sicherung = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.rb_RestoreComplete = New System.Windows.Forms.RadioButton()
        Me.rb_Restore_Projekt = New System.Windows.Forms.RadioButton()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.ofd_Restore = New System.Windows.Forms.OpenFileDialog()
        Me.lbl_Hilfe = New System.Windows.Forms.Label()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.btn_OK = New System.Windows.Forms.Button()
        Me.Tab_Sicherung.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'rb_Komplettsicherung
        '
        Me.rb_Komplettsicherung.AutoSize = True
        Me.rb_Komplettsicherung.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb_Komplettsicherung.Location = New System.Drawing.Point(24, 144)
        Me.rb_Komplettsicherung.Name = "rb_Komplettsicherung"
        Me.rb_Komplettsicherung.Size = New System.Drawing.Size(173, 27)
        Me.rb_Komplettsicherung.TabIndex = 0
        Me.rb_Komplettsicherung.Text = "Komplettsicherung"
        Me.rb_Komplettsicherung.UseVisualStyleBackColor = True
        Me.rb_Komplettsicherung.Visible = False
        '
        'rb_Projektsicherung
        '
        Me.rb_Projektsicherung.AutoSize = True
        Me.rb_Projektsicherung.Checked = True
        Me.rb_Projektsicherung.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb_Projektsicherung.Location = New System.Drawing.Point(24, 20)
        Me.rb_Projektsicherung.Name = "rb_Projektsicherung"
        Me.rb_Projektsicherung.Size = New System.Drawing.Size(159, 27)
        Me.rb_Projektsicherung.TabIndex = 0
        Me.rb_Projektsicherung.TabStop = True
        Me.rb_Projektsicherung.Text = "Projektsicherung"
        Me.rb_Projektsicherung.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.Blue
        Me.TextBox1.Location = New System.Drawing.Point(41, 177)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(495, 63)
        Me.TextBox1.TabIndex = 1
        Me.TextBox1.Text = "Sichert ALLE Projekte mit ALLEN dazugehörigen Elementen (Manuskripte, Karteien, B" &
    "ilder, etc.) in einer Zip-Datei. Den Ort der Sicherung kannst Du auswählen." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.TextBox1.Visible = False
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.ForeColor = System.Drawing.Color.Blue
        Me.TextBox2.Location = New System.Drawing.Point(40, 50)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(495, 90)
        Me.TextBox2.TabIndex = 1
        Me.TextBox2.Text = resources.GetString("TextBox2.Text")
        '
        'fbd_SaveBackup
        '
        Me.fbd_SaveBackup.RootFolder = System.Environment.SpecialFolder.MyComputer
        '
        'Tab_Sicherung
        '
        Me.Tab_Sicherung.Controls.Add(Me.TabPage1)
        Me.Tab_Sicherung.Controls.Add(Me.TabPage2)
        Me.Tab_Sicherung.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tab_Sicherung.HotTrack = True
        Me.Tab_Sicherung.Location = New System.Drawing.Point(13, 12)
        Me.Tab_Sicherung.Name = "Tab_Sicherung"
        Me.Tab_Sicherung.SelectedIndex = 0
        Me.Tab_Sicherung.Size = New System.Drawing.Size(567, 180)
        Me.Tab_Sicherung.TabIndex = 1027
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage1.Controls.Add(Me.rb_Komplettsicherung)
        Me.TabPage1.Controls.Add(Me.rb_Projektsicherung)
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.TabPage1.Controls.Add(Me.TextBox2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 32)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(559, 144)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "     Backup     "
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage2.Controls.Add(Me.rb_RestoreComplete)
        Me.TabPage2.Controls.Add(Me.rb_Restore_Projekt)
        Me.TabPage2.Controls.Add(Me.TextBox3)
        Me.TabPage2.Controls.Add(Me.TextBox4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 32)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(559, 144)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "     Restore     "
        '
        'rb_RestoreComplete
        '
        Me.rb_RestoreComplete.AutoSize = True
        Me.rb_RestoreComplete.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb_RestoreComplete.Location = New System.Drawing.Point(23, 115)
        Me.rb_RestoreComplete.Name = "rb_RestoreComplete"
        Me.rb_RestoreComplete.Size = New System.Drawing.Size(380, 27)
        Me.rb_RestoreComplete.TabIndex = 2
        Me.rb_RestoreComplete.Text = "Wiederherstellung aus der Komplettsicherung"
        Me.rb_RestoreComplete.UseVisualStyleBackColor = True
        Me.rb_RestoreComplete.Visible = False
        '
        'rb_Restore_Projekt
        '
        Me.rb_Restore_Projekt.AutoSize = True
        Me.rb_Restore_Projekt.Checked = True
        Me.rb_Restore_Projekt.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb_Restore_Projekt.Location = New System.Drawing.Point(24, 20)
        Me.rb_Restore_Projekt.Name = "rb_Restore_Projekt"
        Me.rb_Restore_Projekt.Size = New System.Drawing.Size(287, 27)
        Me.rb_Restore_Projekt.TabIndex = 3
        Me.rb_Restore_Projekt.TabStop = True
        Me.rb_Restore_Projekt.Text = "Import eines gesicherten Projekts"
        Me.rb_Restore_Projekt.UseVisualStyleBackColor = True
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox3.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.ForeColor = System.Drawing.Color.Blue
        Me.TextBox3.Location = New System.Drawing.Point(40, 145)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(505, 78)
        Me.TextBox3.TabIndex = 4
        Me.TextBox3.Text = "Stellt ALLE Projekte mit ALLEN dazugehörigen Elementen (Manuskripte, Karteien, Bi" &
    "lder, etc.) wieder her. Ein eventuell bereits bestehendes Verzeichnis ""Userdata"" " &
    "wird automatisch umbenannt."
        Me.TextBox3.Visible = False
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox4.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.ForeColor = System.Drawing.Color.Blue
        Me.TextBox4.Location = New System.Drawing.Point(40, 50)
        Me.TextBox4.Multiline = True
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(458, 64)
        Me.TextBox4.TabIndex = 5
        Me.TextBox4.Text = "Stellt das auszgewählte Projekt mit ALLEN dazugehörigen Elementen (Manuskripte, K" &
    "arteien, Bilder, etc.) wieder her. (Oder importiert es auf einem anderen Rechner" &
    ")" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ofd_Restore
        '
        Me.ofd_Restore.AddExtension = False
        Me.ofd_Restore.Filter = "Zip-Dateien|*.zip"
        Me.ofd_Restore.InitialDirectory = "C:\"
        Me.ofd_Restore.Title = "Bitte Sicherungsdatei auswählen"
        '
        'lbl_Hilfe
        '
        Me.lbl_Hilfe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_Hilfe.AutoSize = True
        Me.lbl_Hilfe.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Hilfe.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Hilfe.ForeColor = System.Drawing.Color.MediumBlue
        Me.lbl_Hilfe.Location = New System.Drawing.Point(14, 211)
        Me.lbl_Hilfe.Name = "lbl_Hilfe"
        Me.lbl_Hilfe.Size = New System.Drawing.Size(38, 18)
        Me.lbl_Hilfe.TabIndex = 266
        Me.lbl_Hilfe.Text = "Hilfe"
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_Cancel.BackColor = System.Drawing.Color.Transparent
        Me.btn_Cancel.BackgroundImage = CType(resources.GetObject("btn_Cancel.BackgroundImage"), System.Drawing.Image)
        Me.btn_Cancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Cancel.FlatAppearance.BorderSize = 0
        Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Cancel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Location = New System.Drawing.Point(279, 204)
        Me.btn_Cancel.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(140, 33)
        Me.btn_Cancel.TabIndex = 1026
        Me.btn_Cancel.Text = "     Abbrechen"
        Me.btn_Cancel.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.btn_Cancel.UseVisualStyleBackColor = False
        '
        'btn_OK
        '
        Me.btn_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_OK.BackColor = System.Drawing.Color.Transparent
        Me.btn_OK.BackgroundImage = CType(resources.GetObject("btn_OK.BackgroundImage"), System.Drawing.Image)
        Me.btn_OK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_OK.FlatAppearance.BorderSize = 0
        Me.btn_OK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_OK.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_OK.Location = New System.Drawing.Point(440, 205)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(140, 33)
        Me.btn_OK.TabIndex = 1022
        Me.btn_OK.Text = "OK"
        Me.btn_OK.UseVisualStyleBackColor = False
        '
        'Form_Sicherung_Auswahl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(592, 250)
        Me.Controls.Add(Me.lbl_Hilfe)
        Me.Controls.Add(Me.Tab_Sicherung)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_OK)
        Me.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Form_Sicherung_Auswahl"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Seite 1 Backup / Restore"
        Me.Tab_Sicherung.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents rb_Komplettsicherung As RadioButton
    Friend WithEvents rb_Projektsicherung As RadioButton
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents btn_OK As Button
    Friend WithEvents btn_Cancel As Button
    Friend WithEvents fbd_SaveBackup As FolderBrowserDialog
    Friend WithEvents Tab_Sicherung As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents rb_RestoreComplete As RadioButton
    Friend WithEvents rb_Restore_Projekt As RadioButton
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents ofd_Restore As OpenFileDialog
    Friend WithEvents lbl_Hilfe As Label
End Class
