<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form_SpellCheck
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

    'Hinweis: Die folgende Prozedur ist für den Windows Form Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_SpellCheck))
        Me.lbl_Begriff = New System.Windows.Forms.Label()
        Me.tv_Synonyms = New System.Windows.Forms.TreeView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cb_ThesaurusFiles = New System.Windows.Forms.ComboBox()
        Me.btn_SelectFile = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxSpellChecker1 = New NorvoZo.Proofing.TXSpellChecker()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_Begriff
        '
        Me.lbl_Begriff.BackColor = System.Drawing.Color.White
        Me.lbl_Begriff.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_Begriff.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Begriff.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lbl_Begriff.Location = New System.Drawing.Point(14, 22)
        Me.lbl_Begriff.Name = "lbl_Begriff"
        Me.lbl_Begriff.Size = New System.Drawing.Size(235, 26)
        Me.lbl_Begriff.TabIndex = 1
        Me.lbl_Begriff.Text = "Begriff"
        Me.lbl_Begriff.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tv_Synonyms
        '
        Me.tv_Synonyms.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tv_Synonyms.Location = New System.Drawing.Point(12, 54)
        Me.tv_Synonyms.Name = "tv_Synonyms"
        Me.tv_Synonyms.Size = New System.Drawing.Size(450, 536)
        Me.tv_Synonyms.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(252, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 15)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Thesaurus-Dateien"
        '
        'cb_ThesaurusFiles
        '
        Me.cb_ThesaurusFiles.FormattingEnabled = True
        Me.cb_ThesaurusFiles.Location = New System.Drawing.Point(255, 22)
        Me.cb_ThesaurusFiles.Name = "cb_ThesaurusFiles"
        Me.cb_ThesaurusFiles.Size = New System.Drawing.Size(165, 26)
        Me.cb_ThesaurusFiles.TabIndex = 5
        '
        'btn_SelectFile
        '
        Me.btn_SelectFile.Location = New System.Drawing.Point(429, 21)
        Me.btn_SelectFile.Name = "btn_SelectFile"
        Me.btn_SelectFile.Size = New System.Drawing.Size(32, 26)
        Me.btn_SelectFile.TabIndex = 6
        Me.btn_SelectFile.Text = "..."
        Me.btn_SelectFile.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(14, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 15)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Synonyme für "
        '
        'TxSpellChecker1
        '
        Me.TxSpellChecker1.DetectableLanguageScopes = New System.Globalization.CultureInfo() {New System.Globalization.CultureInfo("ar"), New System.Globalization.CultureInfo("de"), New System.Globalization.CultureInfo("en"), New System.Globalization.CultureInfo("es"), New System.Globalization.CultureInfo("fr"), New System.Globalization.CultureInfo("pt"), New System.Globalization.CultureInfo("ru")}
        '
        'btn_Cancel
        '
        Me.btn_Cancel.BackColor = System.Drawing.Color.Transparent
        Me.btn_Cancel.BackgroundImage = CType(resources.GetObject("btn_Cancel.BackgroundImage"), System.Drawing.Image)
        Me.btn_Cancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Cancel.FlatAppearance.BorderSize = 0
        Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Cancel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Location = New System.Drawing.Point(12, 601)
        Me.btn_Cancel.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(141, 33)
        Me.btn_Cancel.TabIndex = 244
        Me.btn_Cancel.Text = "     Abbrechen"
        Me.btn_Cancel.UseVisualStyleBackColor = False
        '
        'Form_SpellCheck
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(474, 644)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_SelectFile)
        Me.Controls.Add(Me.cb_ThesaurusFiles)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tv_Synonyms)
        Me.Controls.Add(Me.lbl_Begriff)
        Me.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(490, 1050)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(490, 400)
        Me.Name = "Form_SpellCheck"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Seite-1 Thesaurus"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl_Begriff As Label
    Friend WithEvents tv_Synonyms As TreeView
    Friend WithEvents Label1 As Label
    Friend WithEvents cb_ThesaurusFiles As ComboBox
    Friend WithEvents btn_SelectFile As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents TxSpellChecker1 As NorvoZo.Proofing.TXSpellChecker
    Friend WithEvents btn_Cancel As Button
End Class
