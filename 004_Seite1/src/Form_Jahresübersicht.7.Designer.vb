Partial Class Form_Jahresübersicht
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(Form_Jahresübersicht))
        Me.lbl_583.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_583.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_583.Location = New System.Drawing.Point(103, 146)
        Me.lbl_583.Name = "lbl_583"
        Me.lbl_583.Size = New System.Drawing.Size(24, 24)
        Me.lbl_583.TabIndex = 1
        Me.lbl_583.Text = "9"
        Me.lbl_583.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_562
        '
        Me.lbl_562.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_562.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_562.Location = New System.Drawing.Point(103, 71)
        Me.lbl_562.Name = "lbl_562"
        Me.lbl_562.Size = New System.Drawing.Size(24, 24)
        Me.lbl_562.TabIndex = 1
        Me.lbl_562.Text = "9"
        Me.lbl_562.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_558
        '
        Me.lbl_558.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_558.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_558.Location = New System.Drawing.Point(3, 71)
        Me.lbl_558.Name = "lbl_558"
        Me.lbl_558.Size = New System.Drawing.Size(24, 24)
        Me.lbl_558.TabIndex = 1
        Me.lbl_558.Text = "9"
        Me.lbl_558.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_588
        '
        Me.lbl_588.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_588.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_588.Location = New System.Drawing.Point(53, 171)
        Me.lbl_588.Name = "lbl_588"
        Me.lbl_588.Size = New System.Drawing.Size(24, 24)
        Me.lbl_588.TabIndex = 1
        Me.lbl_588.Text = "9"
        Me.lbl_588.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_569
        '
        Me.lbl_569.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_569.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_569.Location = New System.Drawing.Point(103, 96)
        Me.lbl_569.Name = "lbl_569"
        Me.lbl_569.Size = New System.Drawing.Size(24, 24)
        Me.lbl_569.TabIndex = 1
        Me.lbl_569.Text = "9"
        Me.lbl_569.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_571
        '
        Me.lbl_571.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_571.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_571.Location = New System.Drawing.Point(153, 96)
        Me.lbl_571.Name = "lbl_571"
        Me.lbl_571.Size = New System.Drawing.Size(24, 24)
        Me.lbl_571.TabIndex = 1
        Me.lbl_571.Text = "9"
        Me.lbl_571.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_586
        '
        Me.lbl_586.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_586.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_586.Location = New System.Drawing.Point(3, 171)
        Me.lbl_586.Name = "lbl_586"
        Me.lbl_586.Size = New System.Drawing.Size(24, 24)
        Me.lbl_586.TabIndex = 1
        Me.lbl_586.Text = "9"
        Me.lbl_586.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_560
        '
        Me.lbl_560.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_560.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_560.Location = New System.Drawing.Point(53, 71)
        Me.lbl_560.Name = "lbl_560"
        Me.lbl_560.Size = New System.Drawing.Size(24, 24)
        Me.lbl_560.TabIndex = 1
        Me.lbl_560.Text = "9"
        Me.lbl_560.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_556
        '
        Me.lbl_556.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_556.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_556.Location = New System.Drawing.Point(128, 46)
        Me.lbl_556.Name = "lbl_556"
        Me.lbl_556.Size = New System.Drawing.Size(24, 24)
        Me.lbl_556.TabIndex = 1
        Me.lbl_556.Text = "9"
        Me.lbl_556.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_585
        '
        Me.lbl_585.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_585.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_585.Location = New System.Drawing.Point(153, 146)
        Me.lbl_585.Name = "lbl_585"
        Me.lbl_585.Size = New System.Drawing.Size(24, 24)
        Me.lbl_585.TabIndex = 1
        Me.lbl_585.Text = "9"
        Me.lbl_585.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_572
        '
        Me.lbl_572.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_572.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_572.Location = New System.Drawing.Point(3, 121)
        Me.lbl_572.Name = "lbl_572"
        Me.lbl_572.Size = New System.Drawing.Size(24, 24)
        Me.lbl_572.TabIndex = 1
        Me.lbl_572.Text = "9"
        Me.lbl_572.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_573
        '
        Me.lbl_573.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_573.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_573.Location = New System.Drawing.Point(28, 121)
        Me.lbl_573.Name = "lbl_573"
        Me.lbl_573.Size = New System.Drawing.Size(24, 24)
        Me.lbl_573.TabIndex = 1
        Me.lbl_573.Text = "9"
        Me.lbl_573.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_584
        '
        Me.lbl_584.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_584.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_584.Location = New System.Drawing.Point(128, 146)
        Me.lbl_584.Name = "lbl_584"
        Me.lbl_584.Size = New System.Drawing.Size(24, 24)
        Me.lbl_584.TabIndex = 1
        Me.lbl_584.Text = "9"
        Me.lbl_584.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_557
        '
        Me.lbl_557.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_557.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_557.Location = New System.Drawing.Point(153, 46)
        Me.lbl_557.Name = "lbl_557"
        Me.lbl_557.Size = New System.Drawing.Size(24, 24)
        Me.lbl_557.TabIndex = 1
        Me.lbl_557.Text = "9"
        Me.lbl_557.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_554
        '
        Me.lbl_554.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_554.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_554.Location = New System.Drawing.Point(78, 46)
        Me.lbl_554.Name = "lbl_554"
        Me.lbl_554.Size = New System.Drawing.Size(24, 24)
        Me.lbl_554.TabIndex = 1
        Me.lbl_554.Text = "9"
        Me.lbl_554.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_587
        '
        Me.lbl_587.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_587.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_587.Location = New System.Drawing.Point(28, 171)
        Me.lbl_587.Name = "lbl_587"
        Me.lbl_587.Size = New System.Drawing.Size(24, 24)
        Me.lbl_587.TabIndex = 1
        Me.lbl_587.Text = "9"
        Me.lbl_587.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_570
        '
        Me.lbl_570.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_570.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_570.Location = New System.Drawing.Point(128, 96)
        Me.lbl_570.Name = "lbl_570"
        Me.lbl_570.Size = New System.Drawing.Size(24, 24)
        Me.lbl_570.TabIndex = 1
        Me.lbl_570.Text = "9"
        Me.lbl_570.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_568
        '
        Me.lbl_568.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_568.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_568.Location = New System.Drawing.Point(78, 96)
        Me.lbl_568.Name = "lbl_568"
        Me.lbl_568.Size = New System.Drawing.Size(24, 24)
        Me.lbl_568.TabIndex = 1
        Me.lbl_568.Text = "9"
        Me.lbl_568.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_582
        '
        Me.lbl_582.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_582.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_582.Location = New System.Drawing.Point(78, 146)
        Me.lbl_582.Name = "lbl_582"
        Me.lbl_582.Size = New System.Drawing.Size(24, 24)
        Me.lbl_582.TabIndex = 1
        Me.lbl_582.Text = "9"
        Me.lbl_582.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_559
        '
        Me.lbl_559.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_559.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_559.Location = New System.Drawing.Point(28, 71)
        Me.lbl_559.Name = "lbl_559"
        Me.lbl_559.Size = New System.Drawing.Size(24, 24)
        Me.lbl_559.TabIndex = 1
        Me.lbl_559.Text = "9"
        Me.lbl_559.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pan_Buttons
        '
        Me.pan_Buttons.BackColor = System.Drawing.Color.Transparent
        Me.pan_Buttons.ForeColor = System.Drawing.Color.Gray
        Me.pan_Buttons.Location = New System.Drawing.Point(35, 41)
        Me.pan_Buttons.Name = "pan_Buttons"
        Me.pan_Buttons.Size = New System.Drawing.Size(700, 34)
        Me.pan_Buttons.TabIndex = 0
        '
        'rb_Real1
        '
        Me.rb_Real1.AutoSize = True
        Me.rb_Real1.BackColor = System.Drawing.Color.Transparent
        Me.rb_Real1.Location = New System.Drawing.Point(39, 8)
        Me.rb_Real1.Name = "rb_Real1"
        Me.rb_Real1.Size = New System.Drawing.Size(109, 22)
        Me.rb_Real1.TabIndex = 215
        Me.rb_Real1.TabStop = True
        Me.rb_Real1.Text = "Kalender real"
        Me.rb_Real1.UseVisualStyleBackColor = False
        Me.rb_Real1.Visible = False
        '
        'rb_Real2
        '
        Me.rb_Real2.AutoSize = True
        Me.rb_Real2.BackColor = System.Drawing.Color.Transparent
        Me.rb_Real2.Location = New System.Drawing.Point(159, 8)
        Me.rb_Real2.Name = "rb_Real2"
        Me.rb_Real2.Size = New System.Drawing.Size(119, 22)
        Me.rb_Real2.TabIndex = 215
        Me.rb_Real2.TabStop = True
        Me.rb_Real2.Text = "Kalender real 2"
        Me.rb_Real2.UseVisualStyleBackColor = False
        '
        'rb_Fiktiv1
        '
        Me.rb_Fiktiv1.AutoSize = True
        Me.rb_Fiktiv1.BackColor = System.Drawing.Color.Transparent
        Me.rb_Fiktiv1.Location = New System.Drawing.Point(288, 8)
        Me.rb_Fiktiv1.Name = "rb_Fiktiv1"
        Me.rb_Fiktiv1.Size = New System.Drawing.Size(115, 22)
        Me.rb_Fiktiv1.TabIndex = 215
        Me.rb_Fiktiv1.TabStop = True
        Me.rb_Fiktiv1.Text = "Kalender fiktiv"
        Me.rb_Fiktiv1.UseVisualStyleBackColor = False
        '
        'rb_Fiktiv2
        '
        Me.rb_Fiktiv2.AutoSize = True
        Me.rb_Fiktiv2.BackColor = System.Drawing.Color.Transparent
        Me.rb_Fiktiv2.Location = New System.Drawing.Point(416, 8)
        Me.rb_Fiktiv2.Name = "rb_Fiktiv2"
        Me.rb_Fiktiv2.Size = New System.Drawing.Size(125, 22)
        Me.rb_Fiktiv2.TabIndex = 215
        Me.rb_Fiktiv2.TabStop = True
        Me.rb_Fiktiv2.Text = "Kalender fiktiv 2"
        Me.rb_Fiktiv2.UseVisualStyleBackColor = False
        '
        'btn_Create_Kalender
        '
        Me.btn_Create_Kalender.BackColor = System.Drawing.Color.LightGray
        Me.btn_Create_Kalender.Font = New System.Drawing.Font("Cambria", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Create_Kalender.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Create_Kalender.Location = New System.Drawing.Point(715, 3)
        Me.btn_Create_Kalender.Name = "btn_Create_Kalender"
        Me.btn_Create_Kalender.Size = New System.Drawing.Size(30, 30)
        Me.btn_Create_Kalender.TabIndex = 216
        Me.btn_Create_Kalender.Text = "+"
        Me.btn_Create_Kalender.UseVisualStyleBackColor = False
        '
        't_CAL_ID
        '
        Me.t_CAL_ID.BackColor = System.Drawing.Color.PowderBlue
        Me.t_CAL_ID.Enabled = False
        Me.t_CAL_ID.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.t_CAL_ID.Location = New System.Drawing.Point(636, 6)
        Me.t_CAL_ID.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.t_CAL_ID.MaxLength = 6
        Me.t_CAL_ID.Name = "t_CAL_ID"
        Me.t_CAL_ID.Size = New System.Drawing.Size(72, 27)
        Me.t_CAL_ID.TabIndex = 217
        Me.t_CAL_ID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.t_CAL_ID.Visible = False
        '
        'lbl_Hilfe
        '
        Me.lbl_Hilfe.AutoSize = True
        Me.lbl_Hilfe.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Hilfe.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Hilfe.ForeColor = System.Drawing.Color.MediumBlue
        Me.lbl_Hilfe.Location = New System.Drawing.Point(5, 711)
        Me.lbl_Hilfe.Name = "lbl_Hilfe"
        Me.lbl_Hilfe.Size = New System.Drawing.Size(38, 18)
        Me.lbl_Hilfe.TabIndex = 245
        Me.lbl_Hilfe.Text = "Hilfe"
        '
        'pic_ScrollRight
        '
        Me.pic_ScrollRight.BackColor = System.Drawing.Color.Transparent
        Me.pic_ScrollRight.Location = New System.Drawing.Point(736, 41)
        Me.pic_ScrollRight.Name = "pic_ScrollRight"
        Me.pic_ScrollRight.Size = New System.Drawing.Size(34, 34)
        Me.pic_ScrollRight.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pic_ScrollRight.TabIndex = 265
        Me.pic_ScrollRight.TabStop = False
        '
        'pic_ScrollLeft
        '
        Me.pic_ScrollLeft.BackColor = System.Drawing.Color.Transparent
        Me.pic_ScrollLeft.Location = New System.Drawing.Point(0, 41)
        Me.pic_ScrollLeft.Name = "pic_ScrollLeft"
        Me.pic_ScrollLeft.Size = New System.Drawing.Size(34, 34)
        Me.pic_ScrollLeft.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pic_ScrollLeft.TabIndex = 266
        Me.pic_ScrollLeft.TabStop = False
        '
        'btn_Cancel
        '
        Me.btn_Cancel.BackColor = System.Drawing.Color.Transparent
        Me.btn_Cancel.BackgroundImage = CType(resources.GetObject("btn_Cancel.BackgroundImage"), System.Drawing.Image)
        Me.btn_Cancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Cancel.FlatAppearance.BorderSize = 0
        Me.btn_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Cancel.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.Location = New System.Drawing.Point(421, 703)
        Me.btn_Cancel.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(150, 33)
        Me.btn_Cancel.TabIndex = 244
        Me.btn_Cancel.Text = "     Abbrechen"
        Me.btn_Cancel.UseVisualStyleBackColor = False
        '
        'btn_Open_Kalender
        '
        Me.btn_Open_Kalender.BackColor = System.Drawing.Color.Transparent
        Me.btn_Open_Kalender.BackgroundImage = CType(resources.GetObject("btn_Open_Kalender.BackgroundImage"), System.Drawing.Image)
        Me.btn_Open_Kalender.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btn_Open_Kalender.FlatAppearance.BorderSize = 0
        Me.btn_Open_Kalender.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Open_Kalender.Font = New System.Drawing.Font("Calibri", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Open_Kalender.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Open_Kalender.Location = New System.Drawing.Point(610, 703)
        Me.btn_Open_Kalender.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_Open_Kalender.Name = "btn_Open_Kalender"
        Me.btn_Open_Kalender.Size = New System.Drawing.Size(150, 33)
        Me.btn_Open_Kalender.TabIndex = 216
        Me.btn_Open_Kalender.Text = "     Bearbeiten"
        Me.btn_Open_Kalender.UseVisualStyleBackColor = False
        '
        'pic_ZeitlinieStorybeginn
        '
        Me.pic_ZeitlinieStorybeginn.BackColor = System.Drawing.Color.Transparent
        Me.pic_ZeitlinieStorybeginn.Image = My.Resources.Resources.ZeitstrahlManDir2
        Me.pic_ZeitlinieStorybeginn.Location = New System.Drawing.Point(6, 8)
        Me.pic_ZeitlinieStorybeginn.Name = "pic_ZeitlinieStorybeginn"
        Me.pic_ZeitlinieStorybeginn.Size = New System.Drawing.Size(22, 22)
        Me.pic_ZeitlinieStorybeginn.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_ZeitlinieStorybeginn.TabIndex = 214
        Me.pic_ZeitlinieStorybeginn.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.SpringGreen
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(-163, -370)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(176, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Mo   Di   Mi   Do   Fr   Sa  So"
        '
        'Form_Jahresübersicht
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(772, 741)
        Me.Controls.Add(Me.pic_ScrollRight)
        Me.Controls.Add(Me.pic_ScrollLeft)
        Me.Controls.Add(Me.lbl_Hilfe)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.t_CAL_ID)
        Me.Controls.Add(Me.btn_Open_Kalender)
        Me.Controls.Add(Me.btn_Create_Kalender)
        Me.Controls.Add(Me.rb_Fiktiv2)
        Me.Controls.Add(Me.rb_Fiktiv1)
        Me.Controls.Add(Me.rb_Real2)
        Me.Controls.Add(Me.rb_Real1)
        Me.Controls.Add(Me.pic_ZeitlinieStorybeginn)
        Me.Controls.Add(Me.pan_Buttons)
        Me.Controls.Add(Me.pan_12)
        Me.Controls.Add(Me.pan_8)
        Me.Controls.Add(Me.pan_4)
        Me.Controls.Add(Me.pan_11)
        Me.Controls.Add(Me.pan_7)
        Me.Controls.Add(Me.pan_3)
        Me.Controls.Add(Me.pan_10)
        Me.Controls.Add(Me.pan_6)
        Me.Controls.Add(Me.pan_2)
        Me.Controls.Add(Me.pan_9)
        Me.Controls.Add(Me.pan_5)
        Me.Controls.Add(Me.pan_1)
        Me.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(788, 780)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(788, 324)
        Me.Name = "Form_Jahresübersicht"
        Me.ShowIcon = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Kalender-Jahresübersicht"
        Me.pan_1.ResumeLayout(False)
        Me.pan_1.PerformLayout()
        CType(Me.pic_Zeitlinie_Jan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_2.ResumeLayout(False)
        Me.pan_2.PerformLayout()
        CType(Me.pic_Zeitlinie_Feb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_3.ResumeLayout(False)
        Me.pan_3.PerformLayout()
        CType(Me.pic_Zeitlinie_Mrz, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_4.ResumeLayout(False)
        Me.pan_4.PerformLayout()
        CType(Me.pic_Zeitlinie_Apr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_5.ResumeLayout(False)
        Me.pan_5.PerformLayout()
        CType(Me.pic_Zeitlinie_Mai, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_6.ResumeLayout(False)
        Me.pan_6.PerformLayout()
        CType(Me.pic_Zeitlinie_Jun, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_7.ResumeLayout(False)
        Me.pan_7.PerformLayout()
        CType(Me.pic_Zeitlinie_Jul, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_8.ResumeLayout(False)
        Me.pan_8.PerformLayout()
        CType(Me.pic_Zeitlinie_Aug, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_9.ResumeLayout(False)
        Me.pan_9.PerformLayout()
        CType(Me.pic_Zeitlinie_Sep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_10.ResumeLayout(False)
        Me.pan_10.PerformLayout()
        CType(Me.pic_Zeitlinie_Okt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_11.ResumeLayout(False)
        Me.pan_11.PerformLayout()
        CType(Me.pic_Zeitlinie_Nov, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pan_12.ResumeLayout(False)
        Me.pan_12.PerformLayout()
        CType(Me.pic_Zeitlinie_Dez, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_ScrollRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_ScrollLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_ZeitlinieStorybeginn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
