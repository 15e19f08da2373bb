Partial Class Form_Jahresübersicht
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Jahresübersicht))
        Me.pan_4.Controls.Add(Me.lbl_158)
        Me.pan_4.Controls.Add(Me.lbl_188)
        Me.pan_4.Controls.Add(Me.lbl_169)
        Me.pan_4.Controls.Add(Me.lbl_171)
        Me.pan_4.Controls.Add(Me.lbl_186)
        Me.pan_4.Controls.Add(Me.lbl_160)
        Me.pan_4.Controls.Add(Me.lbl_156)
        Me.pan_4.Controls.Add(Me.lbl_185)
        Me.pan_4.Controls.Add(Me.lbl_172)
        Me.pan_4.Controls.Add(Me.lbl_173)
        Me.pan_4.Controls.Add(Me.lbl_184)
        Me.pan_4.Controls.Add(Me.lbl_157)
        Me.pan_4.Controls.Add(Me.lbl_154)
        Me.pan_4.Controls.Add(Me.lbl_187)
        Me.pan_4.Controls.Add(Me.lbl_170)
        Me.pan_4.Controls.Add(Me.lbl_168)
        Me.pan_4.Controls.Add(Me.lbl_182)
        Me.pan_4.Controls.Add(Me.lbl_159)
        Me.pan_4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.pan_4.Location = New System.Drawing.Point(578, 81)
        Me.pan_4.Name = "pan_4"
        Me.pan_4.Size = New System.Drawing.Size(182, 200)
        Me.pan_4.TabIndex = 0
        '
        'lbl_Tage4
        '
        Me.lbl_Tage4.AutoSize = True
        Me.lbl_Tage4.BackColor = System.Drawing.Color.SpringGreen
        Me.lbl_Tage4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Tage4.ForeColor = System.Drawing.Color.Black
        Me.lbl_Tage4.Location = New System.Drawing.Point(3, 28)
        Me.lbl_Tage4.Name = "lbl_Tage4"
        Me.lbl_Tage4.Size = New System.Drawing.Size(174, 16)
        Me.lbl_Tage4.TabIndex = 3
        Me.lbl_Tage4.Text = "Mo   Di   Mi   Do   Fr   Sa  So"
        '
        'lbl_Monat_4
        '
        Me.lbl_Monat_4.AutoSize = True
        Me.lbl_Monat_4.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Monat_4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Monat_4.ForeColor = System.Drawing.Color.Black
        Me.lbl_Monat_4.Location = New System.Drawing.Point(3, 2)
        Me.lbl_Monat_4.Name = "lbl_Monat_4"
        Me.lbl_Monat_4.Size = New System.Drawing.Size(43, 21)
        Me.lbl_Monat_4.TabIndex = 2
        Me.lbl_Monat_4.Text = "April"
        '
        'lbl_178
        '
        Me.lbl_178.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_178.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_178.Location = New System.Drawing.Point(153, 121)
        Me.lbl_178.Name = "lbl_178"
        Me.lbl_178.Size = New System.Drawing.Size(24, 24)
        Me.lbl_178.TabIndex = 1
        Me.lbl_178.Text = "9"
        Me.lbl_178.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_191
        '
        Me.lbl_191.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_191.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_191.Location = New System.Drawing.Point(128, 171)
        Me.lbl_191.Name = "lbl_191"
        Me.lbl_191.Size = New System.Drawing.Size(24, 24)
        Me.lbl_191.TabIndex = 1
        Me.lbl_191.Text = "9"
        Me.lbl_191.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pic_Zeitlinie_Apr
        '
        Me.pic_Zeitlinie_Apr.BackColor = System.Drawing.Color.Transparent
        Me.pic_Zeitlinie_Apr.Image = CType(resources.GetObject("pic_Zeitlinie_Apr.Image"), System.Drawing.Image)
        Me.pic_Zeitlinie_Apr.Location = New System.Drawing.Point(153, 2)
        Me.pic_Zeitlinie_Apr.Name = "pic_Zeitlinie_Apr"
        Me.pic_Zeitlinie_Apr.Size = New System.Drawing.Size(24, 24)
        Me.pic_Zeitlinie_Apr.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Zeitlinie_Apr.TabIndex = 214
        Me.pic_Zeitlinie_Apr.TabStop = False
        Me.pic_Zeitlinie_Apr.Visible = False
        '
        'lbl_192
        '
        Me.lbl_192.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_192.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_192.Location = New System.Drawing.Point(153, 171)
        Me.lbl_192.Name = "lbl_192"
        Me.lbl_192.Size = New System.Drawing.Size(24, 24)
        Me.lbl_192.TabIndex = 1
        Me.lbl_192.Text = "9"
        Me.lbl_192.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_151
        '
        Me.lbl_151.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_151.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_151.Location = New System.Drawing.Point(3, 46)
        Me.lbl_151.Name = "lbl_151"
        Me.lbl_151.Size = New System.Drawing.Size(24, 24)
        Me.lbl_151.TabIndex = 1
        Me.lbl_151.Text = "9"
        Me.lbl_151.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_164
        '
        Me.lbl_164.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_164.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_164.Location = New System.Drawing.Point(153, 71)
        Me.lbl_164.Name = "lbl_164"
        Me.lbl_164.Size = New System.Drawing.Size(24, 24)
        Me.lbl_164.TabIndex = 1
        Me.lbl_164.Text = "9"
        Me.lbl_164.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_152
        '
        Me.lbl_152.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_152.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_152.Location = New System.Drawing.Point(28, 46)
        Me.lbl_152.Name = "lbl_152"
        Me.lbl_152.Size = New System.Drawing.Size(24, 24)
        Me.lbl_152.TabIndex = 1
        Me.lbl_152.Text = "9"
        Me.lbl_152.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_177
        '
        Me.lbl_177.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_177.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_177.Location = New System.Drawing.Point(128, 121)
        Me.lbl_177.Name = "lbl_177"
        Me.lbl_177.Size = New System.Drawing.Size(24, 24)
        Me.lbl_177.TabIndex = 1
        Me.lbl_177.Text = "9"
        Me.lbl_177.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_179
        '
        Me.lbl_179.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_179.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_179.Location = New System.Drawing.Point(3, 146)
        Me.lbl_179.Name = "lbl_179"
        Me.lbl_179.Size = New System.Drawing.Size(24, 24)
        Me.lbl_179.TabIndex = 1
        Me.lbl_179.Text = "9"
        Me.lbl_179.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_165
        '
        Me.lbl_165.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_165.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_165.Location = New System.Drawing.Point(3, 96)
        Me.lbl_165.Name = "lbl_165"
        Me.lbl_165.Size = New System.Drawing.Size(24, 24)
        Me.lbl_165.TabIndex = 1
        Me.lbl_165.Text = "9"
        Me.lbl_165.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_175
        '
        Me.lbl_175.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_175.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_175.Location = New System.Drawing.Point(78, 121)
        Me.lbl_175.Name = "lbl_175"
        Me.lbl_175.Size = New System.Drawing.Size(24, 24)
        Me.lbl_175.TabIndex = 1
        Me.lbl_175.Text = "9"
        Me.lbl_175.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_180
        '
        Me.lbl_180.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_180.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_180.Location = New System.Drawing.Point(28, 146)
        Me.lbl_180.Name = "lbl_180"
        Me.lbl_180.Size = New System.Drawing.Size(24, 24)
        Me.lbl_180.TabIndex = 1
        Me.lbl_180.Text = "9"
        Me.lbl_180.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_163
        '
        Me.lbl_163.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_163.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_163.Location = New System.Drawing.Point(128, 71)
        Me.lbl_163.Name = "lbl_163"
        Me.lbl_163.Size = New System.Drawing.Size(24, 24)
        Me.lbl_163.TabIndex = 1
        Me.lbl_163.Text = "9"
        Me.lbl_163.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_153
        '
        Me.lbl_153.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_153.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_153.Location = New System.Drawing.Point(53, 46)
        Me.lbl_153.Name = "lbl_153"
        Me.lbl_153.Size = New System.Drawing.Size(24, 24)
        Me.lbl_153.TabIndex = 1
        Me.lbl_153.Text = "9"
        Me.lbl_153.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_189
        '
        Me.lbl_189.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_189.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_189.Location = New System.Drawing.Point(78, 171)
        Me.lbl_189.Name = "lbl_189"
        Me.lbl_189.Size = New System.Drawing.Size(24, 24)
        Me.lbl_189.TabIndex = 1
        Me.lbl_189.Text = "9"
        Me.lbl_189.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_166
        '
        Me.lbl_166.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_166.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_166.Location = New System.Drawing.Point(28, 96)
        Me.lbl_166.Name = "lbl_166"
        Me.lbl_166.Size = New System.Drawing.Size(24, 24)
        Me.lbl_166.TabIndex = 1
        Me.lbl_166.Text = "9"
        Me.lbl_166.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_176
        '
        Me.lbl_176.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_176.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_176.Location = New System.Drawing.Point(103, 121)
        Me.lbl_176.Name = "lbl_176"
        Me.lbl_176.Size = New System.Drawing.Size(24, 24)
        Me.lbl_176.TabIndex = 1
        Me.lbl_176.Text = "9"
        Me.lbl_176.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_181
        '
        Me.lbl_181.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_181.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_181.Location = New System.Drawing.Point(53, 146)
        Me.lbl_181.Name = "lbl_181"
        Me.lbl_181.Size = New System.Drawing.Size(24, 24)
        Me.lbl_181.TabIndex = 1
        Me.lbl_181.Text = "9"
        Me.lbl_181.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_161
        '
        Me.lbl_161.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_161.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_161.Location = New System.Drawing.Point(78, 71)
        Me.lbl_161.Name = "lbl_161"
        Me.lbl_161.Size = New System.Drawing.Size(24, 24)
        Me.lbl_161.TabIndex = 1
        Me.lbl_161.Text = "9"
        Me.lbl_161.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_155
        '
        Me.lbl_155.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_155.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_155.Location = New System.Drawing.Point(103, 46)
        Me.lbl_155.Name = "lbl_155"
        Me.lbl_155.Size = New System.Drawing.Size(24, 24)
        Me.lbl_155.TabIndex = 1
        Me.lbl_155.Text = "9"
        Me.lbl_155.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_190
        '
        Me.lbl_190.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_190.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_190.Location = New System.Drawing.Point(103, 171)
        Me.lbl_190.Name = "lbl_190"
        Me.lbl_190.Size = New System.Drawing.Size(24, 24)
        Me.lbl_190.TabIndex = 1
        Me.lbl_190.Text = "9"
        Me.lbl_190.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_167
        '
        Me.lbl_167.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_167.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_167.Location = New System.Drawing.Point(53, 96)
        Me.lbl_167.Name = "lbl_167"
        Me.lbl_167.Size = New System.Drawing.Size(24, 24)
        Me.lbl_167.TabIndex = 1
        Me.lbl_167.Text = "9"
        Me.lbl_167.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_174
        '
        Me.lbl_174.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_174.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_174.Location = New System.Drawing.Point(53, 121)
        Me.lbl_174.Name = "lbl_174"
        Me.lbl_174.Size = New System.Drawing.Size(24, 24)
        Me.lbl_174.TabIndex = 1
        Me.lbl_174.Text = "9"
        Me.lbl_174.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_183
        '
        Me.lbl_183.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_183.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_183.Location = New System.Drawing.Point(103, 146)
        Me.lbl_183.Name = "lbl_183"
        Me.lbl_183.Size = New System.Drawing.Size(24, 24)
        Me.lbl_183.TabIndex = 1
        Me.lbl_183.Text = "9"
        Me.lbl_183.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_162
        '
        Me.lbl_162.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_162.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_162.Location = New System.Drawing.Point(103, 71)
        Me.lbl_162.Name = "lbl_162"
        Me.lbl_162.Size = New System.Drawing.Size(24, 24)
        Me.lbl_162.TabIndex = 1
        Me.lbl_162.Text = "9"
        Me.lbl_162.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_158
        '
        Me.lbl_158.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_158.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_158.Location = New System.Drawing.Point(3, 71)
        Me.lbl_158.Name = "lbl_158"
        Me.lbl_158.Size = New System.Drawing.Size(24, 24)
        Me.lbl_158.TabIndex = 1
        Me.lbl_158.Text = "9"
        Me.lbl_158.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_188
        '
        Me.lbl_188.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_188.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_188.Location = New System.Drawing.Point(53, 171)
        Me.lbl_188.Name = "lbl_188"
        Me.lbl_188.Size = New System.Drawing.Size(24, 24)
        Me.lbl_188.TabIndex = 1
        Me.lbl_188.Text = "9"
        Me.lbl_188.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_169
        '
        Me.lbl_169.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_169.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_169.Location = New System.Drawing.Point(103, 96)
        Me.lbl_169.Name = "lbl_169"
        Me.lbl_169.Size = New System.Drawing.Size(24, 24)
        Me.lbl_169.TabIndex = 1
        Me.lbl_169.Text = "9"
        Me.lbl_169.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_171
        '
        Me.lbl_171.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_171.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_171.Location = New System.Drawing.Point(153, 96)
        Me.lbl_171.Name = "lbl_171"
        Me.lbl_171.Size = New System.Drawing.Size(24, 24)
        Me.lbl_171.TabIndex = 1
        Me.lbl_171.Text = "9"
        Me.lbl_171.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_186
        '
        Me.lbl_186.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_186.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_186.Location = New System.Drawing.Point(3, 171)
        Me.lbl_186.Name = "lbl_186"
        Me.lbl_186.Size = New System.Drawing.Size(24, 24)
        Me.lbl_186.TabIndex = 1
        Me.lbl_186.Text = "9"
        Me.lbl_186.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_160
        '
        Me.lbl_160.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_160.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_160.Location = New System.Drawing.Point(53, 71)
        Me.lbl_160.Name = "lbl_160"
        Me.lbl_160.Size = New System.Drawing.Size(24, 24)
        Me.lbl_160.TabIndex = 1
        Me.lbl_160.Text = "9"
        Me.lbl_160.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_156
        '
        Me.lbl_156.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_156.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_156.Location = New System.Drawing.Point(128, 46)
        Me.lbl_156.Name = "lbl_156"
        Me.lbl_156.Size = New System.Drawing.Size(24, 24)
        Me.lbl_156.TabIndex = 1
        Me.lbl_156.Text = "9"
        Me.lbl_156.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_185
        '
        Me.lbl_185.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_185.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_185.Location = New System.Drawing.Point(153, 146)
        Me.lbl_185.Name = "lbl_185"
        Me.lbl_185.Size = New System.Drawing.Size(24, 24)
        Me.lbl_185.TabIndex = 1
        Me.lbl_185.Text = "9"
        Me.lbl_185.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_172
        '
        Me.lbl_172.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_172.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_172.Location = New System.Drawing.Point(3, 121)
        Me.lbl_172.Name = "lbl_172"
        Me.lbl_172.Size = New System.Drawing.Size(24, 24)
        Me.lbl_172.TabIndex = 1
        Me.lbl_172.Text = "9"
        Me.lbl_172.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_173
        '
        Me.lbl_173.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_173.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_173.Location = New System.Drawing.Point(28, 121)
        Me.lbl_173.Name = "lbl_173"
        Me.lbl_173.Size = New System.Drawing.Size(24, 24)
        Me.lbl_173.TabIndex = 1
        Me.lbl_173.Text = "9"
        Me.lbl_173.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_184
        '
        Me.lbl_184.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_184.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_184.Location = New System.Drawing.Point(128, 146)
        Me.lbl_184.Name = "lbl_184"
        Me.lbl_184.Size = New System.Drawing.Size(24, 24)
        Me.lbl_184.TabIndex = 1
        Me.lbl_184.Text = "9"
        Me.lbl_184.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_157
        '
        Me.lbl_157.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_157.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_157.Location = New System.Drawing.Point(153, 46)
        Me.lbl_157.Name = "lbl_157"
        Me.lbl_157.Size = New System.Drawing.Size(24, 24)
        Me.lbl_157.TabIndex = 1
        Me.lbl_157.Text = "9"
        Me.lbl_157.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_154
        '
        Me.lbl_154.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_154.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_154.Location = New System.Drawing.Point(78, 46)
        Me.lbl_154.Name = "lbl_154"
        Me.lbl_154.Size = New System.Drawing.Size(24, 24)
        Me.lbl_154.TabIndex = 1
        Me.lbl_154.Text = "9"
        Me.lbl_154.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_187
        '
        Me.lbl_187.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_187.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_187.Location = New System.Drawing.Point(28, 171)
        Me.lbl_187.Name = "lbl_187"
        Me.lbl_187.Size = New System.Drawing.Size(24, 24)
        Me.lbl_187.TabIndex = 1
        Me.lbl_187.Text = "9"
        Me.lbl_187.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_170
        '
        Me.lbl_170.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_170.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_170.Location = New System.Drawing.Point(128, 96)
        Me.lbl_170.Name = "lbl_170"
        Me.lbl_170.Size = New System.Drawing.Size(24, 24)
        Me.lbl_170.TabIndex = 1
        Me.lbl_170.Text = "9"
        Me.lbl_170.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_168
        '
        Me.lbl_168.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_168.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_168.Location = New System.Drawing.Point(78, 96)
        Me.lbl_168.Name = "lbl_168"
        Me.lbl_168.Size = New System.Drawing.Size(24, 24)
        Me.lbl_168.TabIndex = 1
        Me.lbl_168.Text = "9"
        Me.lbl_168.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_182
        '
        Me.lbl_182.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_182.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_182.Location = New System.Drawing.Point(78, 146)
        Me.lbl_182.Name = "lbl_182"
        Me.lbl_182.Size = New System.Drawing.Size(24, 24)
        Me.lbl_182.TabIndex = 1
        Me.lbl_182.Text = "9"
        Me.lbl_182.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_159
        '
        Me.lbl_159.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_159.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_159.Location = New System.Drawing.Point(28, 71)
        Me.lbl_159.Name = "lbl_159"
        Me.lbl_159.Size = New System.Drawing.Size(24, 24)
        Me.lbl_159.TabIndex = 1
        Me.lbl_159.Text = "9"
        Me.lbl_159.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pan_5
        '
        Me.pan_5.BackColor = System.Drawing.Color.OldLace
        Me.pan_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_5.Controls.Add(Me.lbl_Tage5)
        Me.pan_5.Controls.Add(Me.lbl_Monat_5)
        Me.pan_5.Controls.Add(Me.lbl_228)
        Me.pan_5.Controls.Add(Me.lbl_241)
        Me.pan_5.Controls.Add(Me.pic_Zeitlinie_Mai)
        Me.pan_5.Controls.Add(Me.lbl_242)
        Me.pan_5.Controls.Add(Me.lbl_201)
        Me.pan_5.Controls.Add(Me.lbl_214)
        Me.pan_5.Controls.Add(Me.lbl_202)
        Me.pan_5.Controls.Add(Me.lbl_227)
        Me.pan_5.Controls.Add(Me.lbl_229)
        Me.pan_5.Controls.Add(Me.lbl_215)
        Me.pan_5.Controls.Add(Me.lbl_225)
        Me.pan_5.Controls.Add(Me.lbl_230)
        Me.pan_5.Controls.Add(Me.lbl_213)
        Me.pan_5.Controls.Add(Me.lbl_203)
        Me.pan_5.Controls.Add(Me.lbl_239)
        Me.pan_5.Controls.Add(Me.lbl_216)
        Me.pan_5.Controls.Add(Me.lbl_226)
        Me.pan_5.Controls.Add(Me.lbl_231)
        Me.pan_5.Controls.Add(Me.lbl_211)
        Me.pan_5.Controls.Add(Me.lbl_205)
        Me.pan_5.Controls.Add(Me.lbl_240)
        Me.pan_5.Controls.Add(Me.lbl_217)
        Me.pan_5.Controls.Add(Me.lbl_224)
        Me.pan_5.Controls.Add(Me.lbl_233)
        Me.pan_5.Controls.Add(Me.lbl_212)
        Me.pan_5.Controls.Add(Me.lbl_208)
        Me.pan_5.Controls.Add(Me.lbl_238)
        Me.pan_5.Controls.Add(Me.lbl_219)
        Me.pan_5.Controls.Add(Me.lbl_221)
        Me.pan_5.Controls.Add(Me.lbl_236)
        Me.pan_5.Controls.Add(Me.lbl_210)
        Me.pan_5.Controls.Add(Me.lbl_206)
        Me.pan_5.Controls.Add(Me.lbl_235)
        Me.pan_5.Controls.Add(Me.lbl_222)
        Me.pan_5.Controls.Add(Me.lbl_223)
        Me.pan_5.Controls.Add(Me.lbl_234)
        Me.pan_5.Controls.Add(Me.lbl_207)
        Me.pan_5.Controls.Add(Me.lbl_204)
        Me.pan_5.Controls.Add(Me.lbl_237)
        Me.pan_5.Controls.Add(Me.lbl_220)
        Me.pan_5.Controls.Add(Me.lbl_218)
        Me.pan_5.Controls.Add(Me.lbl_232)
        Me.pan_5.Controls.Add(Me.lbl_209)
        Me.pan_5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.pan_5.Location = New System.Drawing.Point(11, 289)
        Me.pan_5.Name = "pan_5"
        Me.pan_5.Size = New System.Drawing.Size(182, 200)
        Me.pan_5.TabIndex = 0
        '
        'lbl_Tage5
        '
        Me.lbl_Tage5.AutoSize = True
        Me.lbl_Tage5.BackColor = System.Drawing.Color.SpringGreen
        Me.lbl_Tage5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Tage5.ForeColor = System.Drawing.Color.Black
        Me.lbl_Tage5.Location = New System.Drawing.Point(3, 28)
        Me.lbl_Tage5.Name = "lbl_Tage5"
        Me.lbl_Tage5.Size = New System.Drawing.Size(174, 16)
        Me.lbl_Tage5.TabIndex = 3
        Me.lbl_Tage5.Text = "Mo   Di   Mi   Do   Fr   Sa  So"
        '
        'lbl_Monat_5
        '
        Me.lbl_Monat_5.AutoSize = True
        Me.lbl_Monat_5.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Monat_5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Monat_5.ForeColor = System.Drawing.Color.Black
        Me.lbl_Monat_5.Location = New System.Drawing.Point(3, 2)
        Me.lbl_Monat_5.Name = "lbl_Monat_5"
        Me.lbl_Monat_5.Size = New System.Drawing.Size(36, 21)
        Me.lbl_Monat_5.TabIndex = 2
        Me.lbl_Monat_5.Text = "Mai"
        '
        'lbl_228
        '
        Me.lbl_228.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_228.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_228.Location = New System.Drawing.Point(153, 121)
        Me.lbl_228.Name = "lbl_228"
        Me.lbl_228.Size = New System.Drawing.Size(24, 24)
        Me.lbl_228.TabIndex = 1
        Me.lbl_228.Text = "9"
        Me.lbl_228.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_241
        '
        Me.lbl_241.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_241.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_241.Location = New System.Drawing.Point(128, 171)
        Me.lbl_241.Name = "lbl_241"
        Me.lbl_241.Size = New System.Drawing.Size(24, 24)
        Me.lbl_241.TabIndex = 1
        Me.lbl_241.Text = "9"
        Me.lbl_241.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pic_Zeitlinie_Mai
        '
        Me.pic_Zeitlinie_Mai.BackColor = System.Drawing.Color.Transparent
        Me.pic_Zeitlinie_Mai.Image = CType(resources.GetObject("pic_Zeitlinie_Mai.Image"), System.Drawing.Image)
        Me.pic_Zeitlinie_Mai.Location = New System.Drawing.Point(153, 2)
        Me.pic_Zeitlinie_Mai.Name = "pic_Zeitlinie_Mai"
        Me.pic_Zeitlinie_Mai.Size = New System.Drawing.Size(24, 24)
        Me.pic_Zeitlinie_Mai.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Zeitlinie_Mai.TabIndex = 214
        Me.pic_Zeitlinie_Mai.TabStop = False
        Me.pic_Zeitlinie_Mai.Visible = False
        '
        'lbl_242
        '
        Me.lbl_242.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_242.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_242.Location = New System.Drawing.Point(153, 171)
        Me.lbl_242.Name = "lbl_242"
        Me.lbl_242.Size = New System.Drawing.Size(24, 24)
        Me.lbl_242.TabIndex = 1
        Me.lbl_242.Text = "9"
        Me.lbl_242.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_201
        '
        Me.lbl_201.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_201.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_201.Location = New System.Drawing.Point(3, 46)
        Me.lbl_201.Name = "lbl_201"
        Me.lbl_201.Size = New System.Drawing.Size(24, 24)
        Me.lbl_201.TabIndex = 1
        Me.lbl_201.Text = "9"
        Me.lbl_201.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_214
        '
        Me.lbl_214.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_214.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_214.Location = New System.Drawing.Point(153, 71)
        Me.lbl_214.Name = "lbl_214"
        Me.lbl_214.Size = New System.Drawing.Size(24, 24)
        Me.lbl_214.TabIndex = 1
        Me.lbl_214.Text = "9"
        Me.lbl_214.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_202
        '
        Me.lbl_202.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_202.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_202.Location = New System.Drawing.Point(28, 46)
        Me.lbl_202.Name = "lbl_202"
        Me.lbl_202.Size = New System.Drawing.Size(24, 24)
        Me.lbl_202.TabIndex = 1
        Me.lbl_202.Text = "9"
        Me.lbl_202.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_227
        '
        Me.lbl_227.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_227.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_227.Location = New System.Drawing.Point(128, 121)
        Me.lbl_227.Name = "lbl_227"
        Me.lbl_227.Size = New System.Drawing.Size(24, 24)
        Me.lbl_227.TabIndex = 1
        Me.lbl_227.Text = "9"
        Me.lbl_227.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_229
        '
        Me.lbl_229.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_229.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_229.Location = New System.Drawing.Point(3, 146)
        Me.lbl_229.Name = "lbl_229"
        Me.lbl_229.Size = New System.Drawing.Size(24, 24)
        Me.lbl_229.TabIndex = 1
        Me.lbl_229.Text = "9"
        Me.lbl_229.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_215
        '
        Me.lbl_215.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_215.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_215.Location = New System.Drawing.Point(3, 96)
        Me.lbl_215.Name = "lbl_215"
        Me.lbl_215.Size = New System.Drawing.Size(24, 24)
        Me.lbl_215.TabIndex = 1
        Me.lbl_215.Text = "9"
        Me.lbl_215.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_225
        '
        Me.lbl_225.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_225.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_225.Location = New System.Drawing.Point(78, 121)
        Me.lbl_225.Name = "lbl_225"
        Me.lbl_225.Size = New System.Drawing.Size(24, 24)
        Me.lbl_225.TabIndex = 1
        Me.lbl_225.Text = "9"
        Me.lbl_225.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_230
        '
        Me.lbl_230.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_230.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_230.Location = New System.Drawing.Point(28, 146)
        Me.lbl_230.Name = "lbl_230"
        Me.lbl_230.Size = New System.Drawing.Size(24, 24)
        Me.lbl_230.TabIndex = 1
        Me.lbl_230.Text = "9"
        Me.lbl_230.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_213
        '
        Me.lbl_213.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_213.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_213.Location = New System.Drawing.Point(128, 71)
        Me.lbl_213.Name = "lbl_213"
        Me.lbl_213.Size = New System.Drawing.Size(24, 24)
        Me.lbl_213.TabIndex = 1
        Me.lbl_213.Text = "9"
        Me.lbl_213.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_203
        '
        Me.lbl_203.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_203.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_203.Location = New System.Drawing.Point(53, 46)
        Me.lbl_203.Name = "lbl_203"
        Me.lbl_203.Size = New System.Drawing.Size(24, 24)
        Me.lbl_203.TabIndex = 1
        Me.lbl_203.Text = "9"
        Me.lbl_203.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_239
        '
        Me.lbl_239.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_239.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_239.Location = New System.Drawing.Point(78, 171)
        Me.lbl_239.Name = "lbl_239"
        Me.lbl_239.Size = New System.Drawing.Size(24, 24)
        Me.lbl_239.TabIndex = 1
        Me.lbl_239.Text = "9"
        Me.lbl_239.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_216
        '
        Me.lbl_216.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_216.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_216.Location = New System.Drawing.Point(28, 96)
        Me.lbl_216.Name = "lbl_216"
        Me.lbl_216.Size = New System.Drawing.Size(24, 24)
        Me.lbl_216.TabIndex = 1
        Me.lbl_216.Text = "9"
        Me.lbl_216.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_226
        '
        Me.lbl_226.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_226.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_226.Location = New System.Drawing.Point(103, 121)
        Me.lbl_226.Name = "lbl_226"
        Me.lbl_226.Size = New System.Drawing.Size(24, 24)
        Me.lbl_226.TabIndex = 1
        Me.lbl_226.Text = "9"
        Me.lbl_226.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_231
        '
        Me.lbl_231.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_231.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_231.Location = New System.Drawing.Point(53, 146)
        Me.lbl_231.Name = "lbl_231"
        Me.lbl_231.Size = New System.Drawing.Size(24, 24)
        Me.lbl_231.TabIndex = 1
        Me.lbl_231.Text = "9"
        Me.lbl_231.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_211
        '
        Me.lbl_211.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_211.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_211.Location = New System.Drawing.Point(78, 71)
        Me.lbl_211.Name = "lbl_211"
        Me.lbl_211.Size = New System.Drawing.Size(24, 24)
        Me.lbl_211.TabIndex = 1
        Me.lbl_211.Text = "9"
        Me.lbl_211.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_205
        '
        Me.lbl_205.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_205.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_205.Location = New System.Drawing.Point(103, 46)
        Me.lbl_205.Name = "lbl_205"
        Me.lbl_205.Size = New System.Drawing.Size(24, 24)
        Me.lbl_205.TabIndex = 1
        Me.lbl_205.Text = "9"
        Me.lbl_205.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_240
        '
        Me.lbl_240.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_240.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_240.Location = New System.Drawing.Point(103, 171)
        Me.lbl_240.Name = "lbl_240"
        Me.lbl_240.Size = New System.Drawing.Size(24, 24)
        Me.lbl_240.TabIndex = 1
        Me.lbl_240.Text = "9"
        Me.lbl_240.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_217
        '
        Me.lbl_217.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_217.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_217.Location = New System.Drawing.Point(53, 96)
        Me.lbl_217.Name = "lbl_217"
        Me.lbl_217.Size = New System.Drawing.Size(24, 24)
        Me.lbl_217.TabIndex = 1
        Me.lbl_217.Text = "9"
        Me.lbl_217.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_224
        '
        Me.lbl_224.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_224.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_224.Location = New System.Drawing.Point(53, 121)
        Me.lbl_224.Name = "lbl_224"
        Me.lbl_224.Size = New System.Drawing.Size(24, 24)
        Me.lbl_224.TabIndex = 1
        Me.lbl_224.Text = "9"
        Me.lbl_224.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_233
        '
        Me.lbl_233.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_233.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_233.Location = New System.Drawing.Point(103, 146)
        Me.lbl_233.Name = "lbl_233"
        Me.lbl_233.Size = New System.Drawing.Size(24, 24)
        Me.lbl_233.TabIndex = 1
        Me.lbl_233.Text = "9"
        Me.lbl_233.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_212
        '
        Me.lbl_212.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_212.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_212.Location = New System.Drawing.Point(103, 71)
        Me.lbl_212.Name = "lbl_212"
        Me.lbl_212.Size = New System.Drawing.Size(24, 24)
        Me.lbl_212.TabIndex = 1
        Me.lbl_212.Text = "9"
        Me.lbl_212.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_208
        '
        Me.lbl_208.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_208.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_208.Location = New System.Drawing.Point(3, 71)
        Me.lbl_208.Name = "lbl_208"
        Me.lbl_208.Size = New System.Drawing.Size(24, 24)
        Me.lbl_208.TabIndex = 1
        Me.lbl_208.Text = "9"
        Me.lbl_208.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_238
        '
        Me.lbl_238.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_238.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_238.Location = New System.Drawing.Point(53, 171)
        Me.lbl_238.Name = "lbl_238"
        Me.lbl_238.Size = New System.Drawing.Size(24, 24)
        Me.lbl_238.TabIndex = 1
        Me.lbl_238.Text = "9"
        Me.lbl_238.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_219
        '
        Me.lbl_219.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_219.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_219.Location = New System.Drawing.Point(103, 96)
        Me.lbl_219.Name = "lbl_219"
        Me.lbl_219.Size = New System.Drawing.Size(24, 24)
        Me.lbl_219.TabIndex = 1
        Me.lbl_219.Text = "9"
        Me.lbl_219.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_221
        '
        Me.lbl_221.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_221.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_221.Location = New System.Drawing.Point(153, 96)
        Me.lbl_221.Name = "lbl_221"
        Me.lbl_221.Size = New System.Drawing.Size(24, 24)
        Me.lbl_221.TabIndex = 1
        Me.lbl_221.Text = "9"
        Me.lbl_221.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_236
        '
        Me.lbl_236.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_236.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_236.Location = New System.Drawing.Point(3, 171)
        Me.lbl_236.Name = "lbl_236"
        Me.lbl_236.Size = New System.Drawing.Size(24, 24)
        Me.lbl_236.TabIndex = 1
        Me.lbl_236.Text = "9"
        Me.lbl_236.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_210
        '
        Me.lbl_210.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_210.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_210.Location = New System.Drawing.Point(53, 71)
        Me.lbl_210.Name = "lbl_210"
        Me.lbl_210.Size = New System.Drawing.Size(24, 24)
        Me.lbl_210.TabIndex = 1
        Me.lbl_210.Text = "9"
        Me.lbl_210.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_206
        '
        Me.lbl_206.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_206.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_206.Location = New System.Drawing.Point(128, 46)
        Me.lbl_206.Name = "lbl_206"
        Me.lbl_206.Size = New System.Drawing.Size(24, 24)
        Me.lbl_206.TabIndex = 1
        Me.lbl_206.Text = "9"
        Me.lbl_206.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_235
        '
        Me.lbl_235.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_235.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_235.Location = New System.Drawing.Point(153, 146)
        Me.lbl_235.Name = "lbl_235"
        Me.lbl_235.Size = New System.Drawing.Size(24, 24)
        Me.lbl_235.TabIndex = 1
        Me.lbl_235.Text = "9"
        Me.lbl_235.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_222
        '
        Me.lbl_222.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_222.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_222.Location = New System.Drawing.Point(3, 121)
        Me.lbl_222.Name = "lbl_222"
        Me.lbl_222.Size = New System.Drawing.Size(24, 24)
        Me.lbl_222.TabIndex = 1
        Me.lbl_222.Text = "9"
        Me.lbl_222.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_223
        '
        Me.lbl_223.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_223.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_223.Location = New System.Drawing.Point(28, 121)
        Me.lbl_223.Name = "lbl_223"
        Me.lbl_223.Size = New System.Drawing.Size(24, 24)
        Me.lbl_223.TabIndex = 1
        Me.lbl_223.Text = "9"
        Me.lbl_223.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_234
        '
        Me.lbl_234.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_234.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_234.Location = New System.Drawing.Point(128, 146)
        Me.lbl_234.Name = "lbl_234"
        Me.lbl_234.Size = New System.Drawing.Size(24, 24)
        Me.lbl_234.TabIndex = 1
        Me.lbl_234.Text = "9"
        Me.lbl_234.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_207
        '
        Me.lbl_207.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_207.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_207.Location = New System.Drawing.Point(153, 46)
        Me.lbl_207.Name = "lbl_207"
        Me.lbl_207.Size = New System.Drawing.Size(24, 24)
        Me.lbl_207.TabIndex = 1
        Me.lbl_207.Text = "9"
        Me.lbl_207.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_204
        '
        Me.lbl_204.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_204.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_204.Location = New System.Drawing.Point(78, 46)
        Me.lbl_204.Name = "lbl_204"
        Me.lbl_204.Size = New System.Drawing.Size(24, 24)
        Me.lbl_204.TabIndex = 1
        Me.lbl_204.Text = "9"
        Me.lbl_204.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_237
        '
        Me.lbl_237.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_237.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_237.Location = New System.Drawing.Point(28, 171)
        Me.lbl_237.Name = "lbl_237"
        Me.lbl_237.Size = New System.Drawing.Size(24, 24)
        Me.lbl_237.TabIndex = 1
        Me.lbl_237.Text = "9"
        Me.lbl_237.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_220
        '
        Me.lbl_220.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_220.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_220.Location = New System.Drawing.Point(128, 96)
        Me.lbl_220.Name = "lbl_220"
        Me.lbl_220.Size = New System.Drawing.Size(24, 24)
        Me.lbl_220.TabIndex = 1
        Me.lbl_220.Text = "9"
        Me.lbl_220.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_218
        '
        Me.lbl_218.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_218.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_218.Location = New System.Drawing.Point(78, 96)
        Me.lbl_218.Name = "lbl_218"
        Me.lbl_218.Size = New System.Drawing.Size(24, 24)
        Me.lbl_218.TabIndex = 1
        Me.lbl_218.Text = "9"
        Me.lbl_218.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_232
        '
        Me.lbl_232.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_232.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_232.Location = New System.Drawing.Point(78, 146)
        Me.lbl_232.Name = "lbl_232"
        Me.lbl_232.Size = New System.Drawing.Size(24, 24)
        Me.lbl_232.TabIndex = 1
        Me.lbl_232.Text = "9"
        Me.lbl_232.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_209
        '
        Me.lbl_209.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_209.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_209.Location = New System.Drawing.Point(28, 71)
        Me.lbl_209.Name = "lbl_209"
        Me.lbl_209.Size = New System.Drawing.Size(24, 24)
        Me.lbl_209.TabIndex = 1
        Me.lbl_209.Text = "9"
        Me.lbl_209.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pan_6
        '
        Me.pan_6.BackColor = System.Drawing.Color.OldLace
        Me.pan_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_6.Controls.Add(Me.lbl_Tage6)
        Me.pan_6.Controls.Add(Me.lbl_Monat_6)
        Me.pan_6.Controls.Add(Me.lbl_278)
        Me.pan_6.Controls.Add(Me.lbl_291)
        Me.pan_6.Controls.Add(Me.pic_Zeitlinie_Jun)
        Me.pan_6.Controls.Add(Me.lbl_292)
        Me.pan_6.Controls.Add(Me.lbl_251)
        Me.pan_6.Controls.Add(Me.lbl_264)
        Me.pan_6.Controls.Add(Me.lbl_252)
        Me.pan_6.Controls.Add(Me.lbl_277)
        Me.pan_6.Controls.Add(Me.lbl_279)
        Me.pan_6.Controls.Add(Me.lbl_265)
        Me.pan_6.Controls.Add(Me.lbl_275)
        Me.pan_6.Controls.Add(Me.lbl_280)
        Me.pan_6.Controls.Add(Me.lbl_263)
        Me.pan_6.Controls.Add(Me.lbl_253)
        Me.pan_6.Controls.Add(Me.lbl_289)
        Me.pan_6.Controls.Add(Me.lbl_266)
        Me.pan_6.Controls.Add(Me.lbl_276)
        Me.pan_6.Controls.Add(Me.lbl_281)
        Me.pan_6.Controls.Add(Me.lbl_261)
        Me.pan_6.Controls.Add(Me.lbl_255)
        Me.pan_6.Controls.Add(Me.lbl_290)
        Me.pan_6.Controls.Add(Me.lbl_267)
        Me.pan_6.Controls.Add(Me.lbl_274)
        Me.pan_6.Controls.Add(Me.lbl_283)
        Me.pan_6.Controls.Add(Me.lbl_262)
        Me.pan_6.Controls.Add(Me.lbl_258)
        Me.pan_6.Controls.Add(Me.lbl_288)
        Me.pan_6.Controls.Add(Me.lbl_269)
        Me.pan_6.Controls.Add(Me.lbl_271)
        Me.pan_6.Controls.Add(Me.lbl_286)
        Me.pan_6.Controls.Add(Me.lbl_260)
        Me.pan_6.Controls.Add(Me.lbl_256)
        Me.pan_6.Controls.Add(Me.lbl_285)
        Me.pan_6.Controls.Add(Me.lbl_272)
        Me.pan_6.Controls.Add(Me.lbl_273)
        Me.pan_6.Controls.Add(Me.lbl_284)
        Me.pan_6.Controls.Add(Me.lbl_257)
        Me.pan_6.Controls.Add(Me.lbl_254)
        Me.pan_6.Controls.Add(Me.lbl_287)
        Me.pan_6.Controls.Add(Me.lbl_270)
        Me.pan_6.Controls.Add(Me.lbl_268)
        Me.pan_6.Controls.Add(Me.lbl_282)
        Me.pan_6.Controls.Add(Me.lbl_259)
        Me.pan_6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.pan_6.Location = New System.Drawing.Point(200, 289)
        Me.pan_6.Name = "pan_6"
        Me.pan_6.Size = New System.Drawing.Size(182, 200)
        Me.pan_6.TabIndex = 0
        '
        'lbl_Tage6
        '
        Me.lbl_Tage6.AutoSize = True
        Me.lbl_Tage6.BackColor = System.Drawing.Color.SpringGreen
        Me.lbl_Tage6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Tage6.ForeColor = System.Drawing.Color.Black
        Me.lbl_Tage6.Location = New System.Drawing.Point(3, 28)
        Me.lbl_Tage6.Name = "lbl_Tage6"
        Me.lbl_Tage6.Size = New System.Drawing.Size(174, 16)
        Me.lbl_Tage6.TabIndex = 3
        Me.lbl_Tage6.Text = "Mo   Di   Mi   Do   Fr   Sa  So"
        '
        'lbl_Monat_6
        '
        Me.lbl_Monat_6.AutoSize = True
        Me.lbl_Monat_6.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Monat_6.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Monat_6.ForeColor = System.Drawing.Color.Black
        Me.lbl_Monat_6.Location = New System.Drawing.Point(3, 2)
        Me.lbl_Monat_6.Name = "lbl_Monat_6"
        Me.lbl_Monat_6.Size = New System.Drawing.Size(38, 21)
        Me.lbl_Monat_6.TabIndex = 2
        Me.lbl_Monat_6.Text = "Juni"
        '
        'lbl_278
        '
        Me.lbl_278.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_278.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_278.Location = New System.Drawing.Point(153, 121)
        Me.lbl_278.Name = "lbl_278"
        Me.lbl_278.Size = New System.Drawing.Size(24, 24)
        Me.lbl_278.TabIndex = 1
        Me.lbl_278.Text = "9"
        Me.lbl_278.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_291
        '
        Me.lbl_291.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_291.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_291.Location = New System.Drawing.Point(128, 171)
        Me.lbl_291.Name = "lbl_291"
        Me.lbl_291.Size = New System.Drawing.Size(24, 24)
        Me.lbl_291.TabIndex = 1
        Me.lbl_291.Text = "9"
        Me.lbl_291.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pic_Zeitlinie_Jun
        '
        Me.pic_Zeitlinie_Jun.BackColor = System.Drawing.Color.Transparent
    End Sub

End Class
