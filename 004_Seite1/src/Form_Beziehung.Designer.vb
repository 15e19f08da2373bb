<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Beziehung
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Beziehung))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cb_BeziehungZu = New System.Windows.Forms.ComboBox()
        Me.btn_Save_Beziehung = New System.Windows.Forms.Button()
        Me.t_FromTyp = New System.Windows.Forms.TextBox()
        Me.t_Beschreibung = New System.Windows.Forms.TextBox()
        Me.lbl_Beschreibung = New System.Windows.Forms.Label()
        Me.t_FromRef = New System.Windows.Forms.TextBox()
        Me.t_Bez_ID = New System.Windows.Forms.TextBox()
        Me.btn_Delete_Beziehung = New System.Windows.Forms.Button()
        Me.t_ToRef = New System.Windows.Forms.TextBox()
        Me.lbl_Beschreibung2 = New System.Windows.Forms.Label()
        Me.t_Beschreibung2 = New System.Windows.Forms.TextBox()
        Me.pan_BezTyp = New System.Windows.Forms.Panel()
        Me.rb_Dummy = New System.Windows.Forms.RadioButton()
        Me.rb_Ding = New System.Windows.Forms.RadioButton()
        Me.rb_Ort = New System.Windows.Forms.RadioButton()
        Me.rb_Character = New System.Windows.Forms.RadioButton()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.t_GegenBez_ID = New System.Windows.Forms.TextBox()
        Me.pan_BezTyp.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(15, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(201, 18)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Beziehung erzeugen zu einem :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(14, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(241, 18)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Charakter, Ort oder Objekt auswählen"
        '
        'cb_BeziehungZu
        '
        Me.cb_BeziehungZu.DropDownHeight = 600
        Me.cb_BeziehungZu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_BeziehungZu.FormattingEnabled = True
        Me.cb_BeziehungZu.IntegralHeight = False
        Me.cb_BeziehungZu.Location = New System.Drawing.Point(14, 125)
        Me.cb_BeziehungZu.Name = "cb_BeziehungZu"
        Me.cb_BeziehungZu.Size = New System.Drawing.Size(347, 26)
        Me.cb_BeziehungZu.TabIndex = 4
        Me.cb_BeziehungZu.Tag = "0"
        '
        'btn_Save_Beziehung
        '
        Me.btn_Save_Beziehung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Save_Beziehung.BackColor = System.Drawing.Color.Transparent
        Me.btn_Save_Beziehung.BackgroundImage = CType(resources.GetObject("btn_Save_Beziehung.BackgroundImage"), System.Drawing.Image)
        Me.btn_Save_Beziehung.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Save_Beziehung.FlatAppearance.BorderSize = 0
        Me.btn_Save_Beziehung.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Save_Beziehung.Location = New System.Drawing.Point(251, 417)
        Me.btn_Save_Beziehung.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Save_Beziehung.Name = "btn_Save_Beziehung"
        Me.btn_Save_Beziehung.Size = New System.Drawing.Size(110, 33)
        Me.btn_Save_Beziehung.TabIndex = 9
        Me.btn_Save_Beziehung.Tag = "0"
        Me.btn_Save_Beziehung.Text = "  OK"
        Me.btn_Save_Beziehung.UseVisualStyleBackColor = False
        '
        't_FromTyp
        '
        Me.t_FromTyp.BackColor = System.Drawing.Color.PowderBlue
        Me.t_FromTyp.Enabled = False
        Me.t_FromTyp.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_FromTyp.Location = New System.Drawing.Point(220, 161)
        Me.t_FromTyp.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.t_FromTyp.MaxLength = 6
        Me.t_FromTyp.Name = "t_FromTyp"
        Me.t_FromTyp.Size = New System.Drawing.Size(72, 27)
        Me.t_FromTyp.TabIndex = 112
        Me.t_FromTyp.TabStop = False
        Me.t_FromTyp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't_Beschreibung
        '
        Me.t_Beschreibung.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.t_Beschreibung.Location = New System.Drawing.Point(14, 194)
        Me.t_Beschreibung.Multiline = True
        Me.t_Beschreibung.Name = "t_Beschreibung"
        Me.t_Beschreibung.Size = New System.Drawing.Size(347, 84)
        Me.t_Beschreibung.TabIndex = 5
        Me.t_Beschreibung.Tag = "0"
        '
        'lbl_Beschreibung
        '
        Me.lbl_Beschreibung.AutoSize = True
        Me.lbl_Beschreibung.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Beschreibung.Location = New System.Drawing.Point(14, 174)
        Me.lbl_Beschreibung.Name = "lbl_Beschreibung"
        Me.lbl_Beschreibung.Size = New System.Drawing.Size(184, 18)
        Me.lbl_Beschreibung.TabIndex = 1
        Me.lbl_Beschreibung.Text = "Beschreibung der Beziehung"
        '
        't_FromRef
        '
        Me.t_FromRef.BackColor = System.Drawing.Color.PowderBlue
        Me.t_FromRef.Enabled = False
        Me.t_FromRef.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_FromRef.Location = New System.Drawing.Point(291, 161)
        Me.t_FromRef.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.t_FromRef.MaxLength = 6
        Me.t_FromRef.Name = "t_FromRef"
        Me.t_FromRef.Size = New System.Drawing.Size(72, 27)
        Me.t_FromRef.TabIndex = 112
        Me.t_FromRef.TabStop = False
        Me.t_FromRef.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        't_Bez_ID
        '
        Me.t_Bez_ID.BackColor = System.Drawing.Color.PowderBlue
        Me.t_Bez_ID.Enabled = False
        Me.t_Bez_ID.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_Bez_ID.Location = New System.Drawing.Point(289, 6)
        Me.t_Bez_ID.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.t_Bez_ID.MaxLength = 6
        Me.t_Bez_ID.Name = "t_Bez_ID"
        Me.t_Bez_ID.Size = New System.Drawing.Size(72, 27)
        Me.t_Bez_ID.TabIndex = 112
        Me.t_Bez_ID.TabStop = False
        Me.t_Bez_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btn_Delete_Beziehung
        '
        Me.btn_Delete_Beziehung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btn_Delete_Beziehung.BackColor = System.Drawing.Color.Transparent
        Me.btn_Delete_Beziehung.BackgroundImage = CType(resources.GetObject("btn_Delete_Beziehung.BackgroundImage"), System.Drawing.Image)
        Me.btn_Delete_Beziehung.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Delete_Beziehung.FlatAppearance.BorderSize = 0
        Me.btn_Delete_Beziehung.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Delete_Beziehung.Location = New System.Drawing.Point(15, 417)
        Me.btn_Delete_Beziehung.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Delete_Beziehung.Name = "btn_Delete_Beziehung"
        Me.btn_Delete_Beziehung.Size = New System.Drawing.Size(110, 33)
        Me.btn_Delete_Beziehung.TabIndex = 7
        Me.btn_Delete_Beziehung.Text = "     Löschen"
        Me.btn_Delete_Beziehung.UseVisualStyleBackColor = False
        '
        't_ToRef
        '
        Me.t_ToRef.BackColor = System.Drawing.Color.PowderBlue
        Me.t_ToRef.Enabled = False
        Me.t_ToRef.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_ToRef.Location = New System.Drawing.Point(289, 93)
        Me.t_ToRef.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.t_ToRef.MaxLength = 6
        Me.t_ToRef.Name = "t_ToRef"
        Me.t_ToRef.Size = New System.Drawing.Size(72, 27)
        Me.t_ToRef.TabIndex = 112
        Me.t_ToRef.TabStop = False
        Me.t_ToRef.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_Beschreibung2
        '
        Me.lbl_Beschreibung2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_Beschreibung2.AutoSize = True
        Me.lbl_Beschreibung2.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Beschreibung2.Location = New System.Drawing.Point(14, 296)
        Me.lbl_Beschreibung2.Name = "lbl_Beschreibung2"
        Me.lbl_Beschreibung2.Size = New System.Drawing.Size(271, 18)
        Me.lbl_Beschreibung2.TabIndex = 1
        Me.lbl_Beschreibung2.Text = "Beschreibung der umgekehrten Beziehung"
        '
        't_Beschreibung2
        '
        Me.t_Beschreibung2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.t_Beschreibung2.Location = New System.Drawing.Point(14, 316)
        Me.t_Beschreibung2.Multiline = True
        Me.t_Beschreibung2.Name = "t_Beschreibung2"
        Me.t_Beschreibung2.Size = New System.Drawing.Size(347, 84)
        Me.t_Beschreibung2.TabIndex = 6
        Me.t_Beschreibung2.Tag = "0"
        '
        'pan_BezTyp
        '
        Me.pan_BezTyp.BackColor = System.Drawing.Color.Transparent
        Me.pan_BezTyp.Controls.Add(Me.rb_Dummy)
        Me.pan_BezTyp.Controls.Add(Me.rb_Ding)
        Me.pan_BezTyp.Controls.Add(Me.rb_Ort)
        Me.pan_BezTyp.Controls.Add(Me.rb_Character)
        Me.pan_BezTyp.Location = New System.Drawing.Point(6, 36)
        Me.pan_BezTyp.Name = "pan_BezTyp"
        Me.pan_BezTyp.Size = New System.Drawing.Size(354, 51)
        Me.pan_BezTyp.TabIndex = 113
        '
        'rb_Dummy
        '
        Me.rb_Dummy.AutoSize = True
        Me.rb_Dummy.Checked = True
        Me.rb_Dummy.Location = New System.Drawing.Point(211, 0)
        Me.rb_Dummy.Name = "rb_Dummy"
        Me.rb_Dummy.Size = New System.Drawing.Size(74, 22)
        Me.rb_Dummy.TabIndex = 0
        Me.rb_Dummy.TabStop = True
        Me.rb_Dummy.Text = "Dummy"
        Me.rb_Dummy.UseVisualStyleBackColor = True
        Me.rb_Dummy.Visible = False
        '
        'rb_Ding
        '
        Me.rb_Ding.AutoSize = True
        Me.rb_Ding.Location = New System.Drawing.Point(283, 14)
        Me.rb_Ding.Name = "rb_Ding"
        Me.rb_Ding.Size = New System.Drawing.Size(54, 22)
        Me.rb_Ding.TabIndex = 3
        Me.rb_Ding.Text = "Ding"
        Me.rb_Ding.UseVisualStyleBackColor = True
        '
        'rb_Ort
        '
        Me.rb_Ort.AutoSize = True
        Me.rb_Ort.Location = New System.Drawing.Point(157, 14)
        Me.rb_Ort.Name = "rb_Ort"
        Me.rb_Ort.Size = New System.Drawing.Size(46, 22)
        Me.rb_Ort.TabIndex = 2
        Me.rb_Ort.Text = "Ort"
        Me.rb_Ort.UseVisualStyleBackColor = True
        '
        'rb_Character
        '
        Me.rb_Character.AutoSize = True
        Me.rb_Character.Location = New System.Drawing.Point(14, 14)
        Me.rb_Character.Name = "rb_Character"
        Me.rb_Character.Size = New System.Drawing.Size(86, 22)
        Me.rb_Character.TabIndex = 1
        Me.rb_Character.Text = "Charakter"
        Me.rb_Character.UseVisualStyleBackColor = True
        '
        'btn_Cancel
        '
        Me.btn_Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Cancel.BackColor = System.Drawing.Color.Transparent
        Me.btn_Cancel.BackgroundImage = CType(resources.GetObject("btn_Cancel.BackgroundImage"), System.Drawing.Image)
        Me.btn_Cancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Cancel.FlatAppearance.BorderSize = 0
        Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Cancel.Location = New System.Drawing.Point(133, 417)
        Me.btn_Cancel.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(110, 33)
        Me.btn_Cancel.TabIndex = 8
        Me.btn_Cancel.Text = "     Abbrechen"
        Me.btn_Cancel.UseVisualStyleBackColor = False
        '
        't_GegenBez_ID
        '
        Me.t_GegenBez_ID.BackColor = System.Drawing.Color.PowderBlue
        Me.t_GegenBez_ID.Enabled = False
        Me.t_GegenBez_ID.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_GegenBez_ID.Location = New System.Drawing.Point(288, 287)
        Me.t_GegenBez_ID.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.t_GegenBez_ID.MaxLength = 6
        Me.t_GegenBez_ID.Name = "t_GegenBez_ID"
        Me.t_GegenBez_ID.Size = New System.Drawing.Size(72, 27)
        Me.t_GegenBez_ID.TabIndex = 114
        Me.t_GegenBez_ID.TabStop = False
        Me.t_GegenBez_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Form_Beziehung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(374, 462)
        Me.Controls.Add(Me.t_GegenBez_ID)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.pan_BezTyp)
        Me.Controls.Add(Me.t_Beschreibung2)
        Me.Controls.Add(Me.t_Beschreibung)
        Me.Controls.Add(Me.t_ToRef)
        Me.Controls.Add(Me.t_FromRef)
        Me.Controls.Add(Me.t_Bez_ID)
        Me.Controls.Add(Me.t_FromTyp)
        Me.Controls.Add(Me.btn_Delete_Beziehung)
        Me.Controls.Add(Me.btn_Save_Beziehung)
        Me.Controls.Add(Me.cb_BeziehungZu)
        Me.Controls.Add(Me.lbl_Beschreibung2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbl_Beschreibung)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(390, 900)
        Me.MinimizeBox = False
        Me.Name = "Form_Beziehung"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Beziehungen erzeugen"
        Me.pan_BezTyp.ResumeLayout(False)
        Me.pan_BezTyp.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents cb_BeziehungZu As ComboBox
    Friend WithEvents btn_Save_Beziehung As Button
    Friend WithEvents t_FromTyp As TextBox
    Friend WithEvents t_Beschreibung As TextBox
    Friend WithEvents lbl_Beschreibung As Label
    Friend WithEvents t_FromRef As TextBox
    Friend WithEvents t_Bez_ID As TextBox
    Friend WithEvents btn_Delete_Beziehung As Button
    Friend WithEvents t_ToRef As TextBox
    Friend WithEvents lbl_Beschreibung2 As Label
    Friend WithEvents t_Beschreibung2 As TextBox
    Friend WithEvents pan_BezTyp As Panel
    Friend WithEvents rb_Ding As RadioButton
    Friend WithEvents rb_Ort As RadioButton
    Friend WithEvents rb_Character As RadioButton
    Friend WithEvents rb_Dummy As RadioButton
    Friend WithEvents btn_Cancel As Button
    Friend WithEvents t_GegenBez_ID As TextBox
End Class
