Partial Class Form_Jahresübersicht
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Jahresübersicht))
        Me.lbl_37.Text = "9"
        Me.lbl_37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_20.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_20.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_20.Location = New System.Drawing.Point(128, 96)
        Me.lbl_20.Name = "lbl_20"
        Me.lbl_20.Size = New System.Drawing.Size(24, 24)
        Me.lbl_20.TabIndex = 1
        Me.lbl_20.Text = "9"
        Me.lbl_20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_18.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_18.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_18.Location = New System.Drawing.Point(78, 96)
        Me.lbl_18.Name = "lbl_18"
        Me.lbl_18.Size = New System.Drawing.Size(24, 24)
        Me.lbl_18.TabIndex = 1
        Me.lbl_18.Text = "9"
        Me.lbl_18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_32.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_32.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_32.Location = New System.Drawing.Point(78, 146)
        Me.lbl_32.Name = "lbl_32"
        Me.lbl_32.Size = New System.Drawing.Size(24, 24)
        Me.lbl_32.TabIndex = 1
        Me.lbl_32.Text = "9"
        Me.lbl_32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_9.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_9.Location = New System.Drawing.Point(28, 71)
        Me.lbl_9.Name = "lbl_9"
        Me.lbl_9.Size = New System.Drawing.Size(24, 24)
        Me.lbl_9.TabIndex = 1
        Me.lbl_9.Text = "9"
        Me.lbl_9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pan_2.BackColor = System.Drawing.Color.OldLace
        Me.pan_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_2.Controls.Add(Me.lbl_Tage2)
        Me.pan_2.Controls.Add(Me.lbl_Monat_2)
        Me.pan_2.Controls.Add(Me.lbl_78)
        Me.pan_2.Controls.Add(Me.lbl_91)
        Me.pan_2.Controls.Add(Me.pic_Zeitlinie_Feb)
        Me.pan_2.Controls.Add(Me.lbl_92)
        Me.pan_2.Controls.Add(Me.lbl_51)
        Me.pan_2.Controls.Add(Me.lbl_64)
        Me.pan_2.Controls.Add(Me.lbl_52)
        Me.pan_2.Controls.Add(Me.lbl_77)
        Me.pan_2.Controls.Add(Me.lbl_79)
        Me.pan_2.Controls.Add(Me.lbl_65)
        Me.pan_2.Controls.Add(Me.lbl_75)
        Me.pan_2.Controls.Add(Me.lbl_80)
        Me.pan_2.Controls.Add(Me.lbl_63)
        Me.pan_2.Controls.Add(Me.lbl_53)
        Me.pan_2.Controls.Add(Me.lbl_89)
        Me.pan_2.Controls.Add(Me.lbl_66)
        Me.pan_2.Controls.Add(Me.lbl_76)
        Me.pan_2.Controls.Add(Me.lbl_81)
        Me.pan_2.Controls.Add(Me.lbl_61)
        Me.pan_2.Controls.Add(Me.lbl_55)
        Me.pan_2.Controls.Add(Me.lbl_90)
        Me.pan_2.Controls.Add(Me.lbl_67)
        Me.pan_2.Controls.Add(Me.lbl_74)
        Me.pan_2.Controls.Add(Me.lbl_83)
        Me.pan_2.Controls.Add(Me.lbl_62)
        Me.pan_2.Controls.Add(Me.lbl_58)
        Me.pan_2.Controls.Add(Me.lbl_88)
        Me.pan_2.Controls.Add(Me.lbl_69)
        Me.pan_2.Controls.Add(Me.lbl_71)
        Me.pan_2.Controls.Add(Me.lbl_86)
        Me.pan_2.Controls.Add(Me.lbl_60)
        Me.pan_2.Controls.Add(Me.lbl_56)
        Me.pan_2.Controls.Add(Me.lbl_85)
        Me.pan_2.Controls.Add(Me.lbl_72)
        Me.pan_2.Controls.Add(Me.lbl_73)
        Me.pan_2.Controls.Add(Me.lbl_84)
        Me.pan_2.Controls.Add(Me.lbl_57)
        Me.pan_2.Controls.Add(Me.lbl_54)
        Me.pan_2.Controls.Add(Me.lbl_87)
        Me.pan_2.Controls.Add(Me.lbl_70)
        Me.pan_2.Controls.Add(Me.lbl_68)
        Me.pan_2.Controls.Add(Me.lbl_82)
        Me.pan_2.Controls.Add(Me.lbl_59)
        Me.pan_2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.pan_2.Location = New System.Drawing.Point(200, 81)
        Me.pan_2.Name = "pan_2"
        Me.pan_2.Size = New System.Drawing.Size(182, 200)
        Me.pan_2.TabIndex = 0
        Me.lbl_Tage2.AutoSize = True
        Me.lbl_Tage2.BackColor = System.Drawing.Color.SpringGreen
        Me.lbl_Tage2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Tage2.ForeColor = System.Drawing.Color.Black
        Me.lbl_Tage2.Location = New System.Drawing.Point(3, 28)
        Me.lbl_Tage2.Name = "lbl_Tage2"
        Me.lbl_Tage2.Size = New System.Drawing.Size(174, 16)
        Me.lbl_Tage2.TabIndex = 3
        Me.lbl_Tage2.Text = "Mo   Di   Mi   Do   Fr   Sa  So"
        Me.lbl_Monat_2.AutoSize = True
        Me.lbl_Monat_2.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Monat_2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Monat_2.ForeColor = System.Drawing.Color.Black
        Me.lbl_Monat_2.Location = New System.Drawing.Point(3, 2)
        Me.lbl_Monat_2.Name = "lbl_Monat_2"
        Me.lbl_Monat_2.Size = New System.Drawing.Size(64, 21)
        Me.lbl_Monat_2.TabIndex = 2
        Me.lbl_Monat_2.Text = "Februar"
        Me.lbl_78.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_78.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_78.Location = New System.Drawing.Point(153, 121)
        Me.lbl_78.Name = "lbl_78"
        Me.lbl_78.Size = New System.Drawing.Size(24, 24)
        Me.lbl_78.TabIndex = 1
        Me.lbl_78.Text = "9"
        Me.lbl_78.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_91.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_91.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_91.Location = New System.Drawing.Point(128, 171)
        Me.lbl_91.Name = "lbl_91"
        Me.lbl_91.Size = New System.Drawing.Size(24, 24)
        Me.lbl_91.TabIndex = 1
        Me.lbl_91.Text = "9"
        Me.lbl_91.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pic_Zeitlinie_Feb.BackColor = System.Drawing.Color.Transparent
        Me.pic_Zeitlinie_Feb.Image = CType(resources.GetObject("pic_Zeitlinie_Feb.Image"), System.Drawing.Image)
        Me.pic_Zeitlinie_Feb.Location = New System.Drawing.Point(153, 2)
        Me.pic_Zeitlinie_Feb.Name = "pic_Zeitlinie_Feb"
        Me.pic_Zeitlinie_Feb.Size = New System.Drawing.Size(24, 24)
        Me.pic_Zeitlinie_Feb.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Zeitlinie_Feb.TabIndex = 214
        Me.pic_Zeitlinie_Feb.TabStop = False
        Me.pic_Zeitlinie_Feb.Visible = False
        Me.lbl_92.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_92.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_92.Location = New System.Drawing.Point(153, 171)
        Me.lbl_92.Name = "lbl_92"
        Me.lbl_92.Size = New System.Drawing.Size(24, 24)
        Me.lbl_92.TabIndex = 1
        Me.lbl_92.Text = "9"
        Me.lbl_92.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_51.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_51.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_51.Location = New System.Drawing.Point(3, 46)
        Me.lbl_51.Name = "lbl_51"
        Me.lbl_51.Size = New System.Drawing.Size(24, 24)
        Me.lbl_51.TabIndex = 1
        Me.lbl_51.Text = "9"
        Me.lbl_51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_64.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_64.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_64.Location = New System.Drawing.Point(153, 71)
        Me.lbl_64.Name = "lbl_64"
        Me.lbl_64.Size = New System.Drawing.Size(24, 24)
        Me.lbl_64.TabIndex = 1
        Me.lbl_64.Text = "9"
        Me.lbl_64.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_52.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_52.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_52.Location = New System.Drawing.Point(28, 46)
        Me.lbl_52.Name = "lbl_52"
        Me.lbl_52.Size = New System.Drawing.Size(24, 24)
        Me.lbl_52.TabIndex = 1
        Me.lbl_52.Text = "9"
        Me.lbl_52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_77.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_77.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_77.Location = New System.Drawing.Point(128, 121)
        Me.lbl_77.Name = "lbl_77"
        Me.lbl_77.Size = New System.Drawing.Size(24, 24)
        Me.lbl_77.TabIndex = 1
        Me.lbl_77.Text = "9"
        Me.lbl_77.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_79.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_79.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_79.Location = New System.Drawing.Point(3, 146)
        Me.lbl_79.Name = "lbl_79"
        Me.lbl_79.Size = New System.Drawing.Size(24, 24)
        Me.lbl_79.TabIndex = 1
        Me.lbl_79.Text = "9"
        Me.lbl_79.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_65.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_65.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_65.Location = New System.Drawing.Point(3, 96)
        Me.lbl_65.Name = "lbl_65"
        Me.lbl_65.Size = New System.Drawing.Size(24, 24)
        Me.lbl_65.TabIndex = 1
        Me.lbl_65.Text = "9"
        Me.lbl_65.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_75.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_75.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_75.Location = New System.Drawing.Point(78, 121)
        Me.lbl_75.Name = "lbl_75"
        Me.lbl_75.Size = New System.Drawing.Size(24, 24)
        Me.lbl_75.TabIndex = 1
        Me.lbl_75.Text = "9"
        Me.lbl_75.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_80.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_80.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_80.Location = New System.Drawing.Point(28, 146)
        Me.lbl_80.Name = "lbl_80"
        Me.lbl_80.Size = New System.Drawing.Size(24, 24)
        Me.lbl_80.TabIndex = 1
        Me.lbl_80.Text = "9"
        Me.lbl_80.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_63.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_63.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_63.Location = New System.Drawing.Point(128, 71)
        Me.lbl_63.Name = "lbl_63"
        Me.lbl_63.Size = New System.Drawing.Size(24, 24)
        Me.lbl_63.TabIndex = 1
        Me.lbl_63.Text = "9"
        Me.lbl_63.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_53.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_53.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_53.Location = New System.Drawing.Point(53, 46)
        Me.lbl_53.Name = "lbl_53"
        Me.lbl_53.Size = New System.Drawing.Size(24, 24)
        Me.lbl_53.TabIndex = 1
        Me.lbl_53.Text = "9"
        Me.lbl_53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_89.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_89.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_89.Location = New System.Drawing.Point(78, 171)
        Me.lbl_89.Name = "lbl_89"
        Me.lbl_89.Size = New System.Drawing.Size(24, 24)
        Me.lbl_89.TabIndex = 1
        Me.lbl_89.Text = "9"
        Me.lbl_89.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_66.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_66.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_66.Location = New System.Drawing.Point(28, 96)
        Me.lbl_66.Name = "lbl_66"
        Me.lbl_66.Size = New System.Drawing.Size(24, 24)
        Me.lbl_66.TabIndex = 1
        Me.lbl_66.Text = "9"
        Me.lbl_66.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_76.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_76.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_76.Location = New System.Drawing.Point(103, 121)
        Me.lbl_76.Name = "lbl_76"
        Me.lbl_76.Size = New System.Drawing.Size(24, 24)
        Me.lbl_76.TabIndex = 1
        Me.lbl_76.Text = "9"
        Me.lbl_76.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_81.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_81.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_81.Location = New System.Drawing.Point(53, 146)
        Me.lbl_81.Name = "lbl_81"
        Me.lbl_81.Size = New System.Drawing.Size(24, 24)
        Me.lbl_81.TabIndex = 1
        Me.lbl_81.Text = "9"
        Me.lbl_81.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_61.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_61.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_61.Location = New System.Drawing.Point(78, 71)
        Me.lbl_61.Name = "lbl_61"
        Me.lbl_61.Size = New System.Drawing.Size(24, 24)
        Me.lbl_61.TabIndex = 1
        Me.lbl_61.Text = "9"
        Me.lbl_61.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_55.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_55.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_55.Location = New System.Drawing.Point(103, 46)
        Me.lbl_55.Name = "lbl_55"
        Me.lbl_55.Size = New System.Drawing.Size(24, 24)
        Me.lbl_55.TabIndex = 1
        Me.lbl_55.Text = "9"
        Me.lbl_55.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_90.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_90.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_90.Location = New System.Drawing.Point(103, 171)
        Me.lbl_90.Name = "lbl_90"
        Me.lbl_90.Size = New System.Drawing.Size(24, 24)
        Me.lbl_90.TabIndex = 1
        Me.lbl_90.Text = "9"
        Me.lbl_90.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_67.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_67.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_67.Location = New System.Drawing.Point(53, 96)
        Me.lbl_67.Name = "lbl_67"
        Me.lbl_67.Size = New System.Drawing.Size(24, 24)
        Me.lbl_67.TabIndex = 1
        Me.lbl_67.Text = "9"
        Me.lbl_67.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_74.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_74.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_74.Location = New System.Drawing.Point(53, 121)
        Me.lbl_74.Name = "lbl_74"
        Me.lbl_74.Size = New System.Drawing.Size(24, 24)
        Me.lbl_74.TabIndex = 1
        Me.lbl_74.Text = "9"
        Me.lbl_74.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_83.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_83.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_83.Location = New System.Drawing.Point(103, 146)
        Me.lbl_83.Name = "lbl_83"
        Me.lbl_83.Size = New System.Drawing.Size(24, 24)
        Me.lbl_83.TabIndex = 1
        Me.lbl_83.Text = "9"
        Me.lbl_83.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_62.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_62.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_62.Location = New System.Drawing.Point(103, 71)
        Me.lbl_62.Name = "lbl_62"
        Me.lbl_62.Size = New System.Drawing.Size(24, 24)
        Me.lbl_62.TabIndex = 1
        Me.lbl_62.Text = "9"
        Me.lbl_62.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_58.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_58.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_58.Location = New System.Drawing.Point(3, 71)
        Me.lbl_58.Name = "lbl_58"
        Me.lbl_58.Size = New System.Drawing.Size(24, 24)
        Me.lbl_58.TabIndex = 1
        Me.lbl_58.Text = "9"
        Me.lbl_58.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_88.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_88.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_88.Location = New System.Drawing.Point(53, 171)
        Me.lbl_88.Name = "lbl_88"
        Me.lbl_88.Size = New System.Drawing.Size(24, 24)
        Me.lbl_88.TabIndex = 1
        Me.lbl_88.Text = "9"
        Me.lbl_88.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_69.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_69.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_69.Location = New System.Drawing.Point(103, 96)
        Me.lbl_69.Name = "lbl_69"
        Me.lbl_69.Size = New System.Drawing.Size(24, 24)
        Me.lbl_69.TabIndex = 1
        Me.lbl_69.Text = "9"
        Me.lbl_69.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_71.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_71.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_71.Location = New System.Drawing.Point(153, 96)
        Me.lbl_71.Name = "lbl_71"
        Me.lbl_71.Size = New System.Drawing.Size(24, 24)
        Me.lbl_71.TabIndex = 1
        Me.lbl_71.Text = "9"
        Me.lbl_71.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_86.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_86.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_86.Location = New System.Drawing.Point(3, 171)
        Me.lbl_86.Name = "lbl_86"
        Me.lbl_86.Size = New System.Drawing.Size(24, 24)
        Me.lbl_86.TabIndex = 1
        Me.lbl_86.Text = "9"
        Me.lbl_86.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_60.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_60.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_60.Location = New System.Drawing.Point(53, 71)
        Me.lbl_60.Name = "lbl_60"
        Me.lbl_60.Size = New System.Drawing.Size(24, 24)
        Me.lbl_60.TabIndex = 1
        Me.lbl_60.Text = "9"
        Me.lbl_60.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_56.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_56.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_56.Location = New System.Drawing.Point(128, 46)
        Me.lbl_56.Name = "lbl_56"
        Me.lbl_56.Size = New System.Drawing.Size(24, 24)
        Me.lbl_56.TabIndex = 1
        Me.lbl_56.Text = "9"
        Me.lbl_56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_85.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_85.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_85.Location = New System.Drawing.Point(153, 146)
        Me.lbl_85.Name = "lbl_85"
        Me.lbl_85.Size = New System.Drawing.Size(24, 24)
        Me.lbl_85.TabIndex = 1
        Me.lbl_85.Text = "9"
        Me.lbl_85.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_72.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_72.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_72.Location = New System.Drawing.Point(3, 121)
        Me.lbl_72.Name = "lbl_72"
        Me.lbl_72.Size = New System.Drawing.Size(24, 24)
        Me.lbl_72.TabIndex = 1
        Me.lbl_72.Text = "9"
        Me.lbl_72.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_73.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_73.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_73.Location = New System.Drawing.Point(28, 121)
        Me.lbl_73.Name = "lbl_73"
        Me.lbl_73.Size = New System.Drawing.Size(24, 24)
        Me.lbl_73.TabIndex = 1
        Me.lbl_73.Text = "9"
        Me.lbl_73.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_84.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_84.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_84.Location = New System.Drawing.Point(128, 146)
        Me.lbl_84.Name = "lbl_84"
        Me.lbl_84.Size = New System.Drawing.Size(24, 24)
        Me.lbl_84.TabIndex = 1
        Me.lbl_84.Text = "9"
        Me.lbl_84.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_57.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_57.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_57.Location = New System.Drawing.Point(153, 46)
        Me.lbl_57.Name = "lbl_57"
        Me.lbl_57.Size = New System.Drawing.Size(24, 24)
        Me.lbl_57.TabIndex = 1
        Me.lbl_57.Text = "9"
        Me.lbl_57.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_54.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_54.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_54.Location = New System.Drawing.Point(78, 46)
        Me.lbl_54.Name = "lbl_54"
        Me.lbl_54.Size = New System.Drawing.Size(24, 24)
        Me.lbl_54.TabIndex = 1
        Me.lbl_54.Text = "9"
        Me.lbl_54.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_87.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_87.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_87.Location = New System.Drawing.Point(28, 171)
        Me.lbl_87.Name = "lbl_87"
        Me.lbl_87.Size = New System.Drawing.Size(24, 24)
        Me.lbl_87.TabIndex = 1
        Me.lbl_87.Text = "9"
        Me.lbl_87.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_70.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_70.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_70.Location = New System.Drawing.Point(128, 96)
        Me.lbl_70.Name = "lbl_70"
        Me.lbl_70.Size = New System.Drawing.Size(24, 24)
        Me.lbl_70.TabIndex = 1
        Me.lbl_70.Text = "9"
        Me.lbl_70.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_68.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_68.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_68.Location = New System.Drawing.Point(78, 96)
        Me.lbl_68.Name = "lbl_68"
        Me.lbl_68.Size = New System.Drawing.Size(24, 24)
        Me.lbl_68.TabIndex = 1
        Me.lbl_68.Text = "9"
        Me.lbl_68.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_82.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_82.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_82.Location = New System.Drawing.Point(78, 146)
        Me.lbl_82.Name = "lbl_82"
        Me.lbl_82.Size = New System.Drawing.Size(24, 24)
        Me.lbl_82.TabIndex = 1
        Me.lbl_82.Text = "9"
        Me.lbl_82.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_59.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_59.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_59.Location = New System.Drawing.Point(28, 71)
        Me.lbl_59.Name = "lbl_59"
        Me.lbl_59.Size = New System.Drawing.Size(24, 24)
        Me.lbl_59.TabIndex = 1
        Me.lbl_59.Text = "9"
        Me.lbl_59.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pan_3
        '
        Me.pan_3.BackColor = System.Drawing.Color.OldLace
        Me.pan_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_3.Controls.Add(Me.lbl_Tage3)
        Me.pan_3.Controls.Add(Me.lbl_Monat_3)
        Me.pan_3.Controls.Add(Me.lbl_128)
        Me.pan_3.Controls.Add(Me.lbl_141)
        Me.pan_3.Controls.Add(Me.pic_Zeitlinie_Mrz)
        Me.pan_3.Controls.Add(Me.lbl_142)
        Me.pan_3.Controls.Add(Me.lbl_101)
        Me.pan_3.Controls.Add(Me.lbl_114)
        Me.pan_3.Controls.Add(Me.lbl_102)
        Me.pan_3.Controls.Add(Me.lbl_127)
        Me.pan_3.Controls.Add(Me.lbl_129)
        Me.pan_3.Controls.Add(Me.lbl_115)
        Me.pan_3.Controls.Add(Me.lbl_125)
        Me.pan_3.Controls.Add(Me.lbl_130)
        Me.pan_3.Controls.Add(Me.lbl_113)
        Me.pan_3.Controls.Add(Me.lbl_103)
        Me.pan_3.Controls.Add(Me.lbl_139)
        Me.pan_3.Controls.Add(Me.lbl_116)
        Me.pan_3.Controls.Add(Me.lbl_126)
        Me.pan_3.Controls.Add(Me.lbl_131)
        Me.pan_3.Controls.Add(Me.lbl_111)
        Me.pan_3.Controls.Add(Me.lbl_105)
        Me.pan_3.Controls.Add(Me.lbl_140)
        Me.pan_3.Controls.Add(Me.lbl_117)
        Me.pan_3.Controls.Add(Me.lbl_124)
        Me.pan_3.Controls.Add(Me.lbl_133)
        Me.pan_3.Controls.Add(Me.lbl_112)
        Me.pan_3.Controls.Add(Me.lbl_108)
        Me.pan_3.Controls.Add(Me.lbl_138)
        Me.pan_3.Controls.Add(Me.lbl_119)
        Me.pan_3.Controls.Add(Me.lbl_121)
        Me.pan_3.Controls.Add(Me.lbl_136)
        Me.pan_3.Controls.Add(Me.lbl_110)
        Me.pan_3.Controls.Add(Me.lbl_106)
        Me.pan_3.Controls.Add(Me.lbl_135)
        Me.pan_3.Controls.Add(Me.lbl_122)
        Me.pan_3.Controls.Add(Me.lbl_123)
        Me.pan_3.Controls.Add(Me.lbl_134)
        Me.pan_3.Controls.Add(Me.lbl_107)
        Me.pan_3.Controls.Add(Me.lbl_104)
        Me.pan_3.Controls.Add(Me.lbl_137)
        Me.pan_3.Controls.Add(Me.lbl_120)
        Me.pan_3.Controls.Add(Me.lbl_118)
        Me.pan_3.Controls.Add(Me.lbl_132)
        Me.pan_3.Controls.Add(Me.lbl_109)
        Me.pan_3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.pan_3.Location = New System.Drawing.Point(389, 81)
        Me.pan_3.Name = "pan_3"
        Me.pan_3.Size = New System.Drawing.Size(182, 200)
        Me.pan_3.TabIndex = 0
        Me.lbl_Tage3.AutoSize = True
        Me.lbl_Tage3.BackColor = System.Drawing.Color.SpringGreen
        Me.lbl_Tage3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Tage3.ForeColor = System.Drawing.Color.Black
        Me.lbl_Tage3.Location = New System.Drawing.Point(3, 28)
        Me.lbl_Tage3.Name = "lbl_Tage3"
        Me.lbl_Tage3.Size = New System.Drawing.Size(174, 16)
        Me.lbl_Tage3.TabIndex = 3
        Me.lbl_Tage3.Text = "Mo   Di   Mi   Do   Fr   Sa  So"
        Me.lbl_Monat_3.AutoSize = True
        Me.lbl_Monat_3.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Monat_3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Monat_3.ForeColor = System.Drawing.Color.Black
        Me.lbl_Monat_3.Location = New System.Drawing.Point(3, 2)
        Me.lbl_Monat_3.Name = "lbl_Monat_3"
        Me.lbl_Monat_3.Size = New System.Drawing.Size(45, 21)
        Me.lbl_Monat_3.TabIndex = 2
        Me.lbl_Monat_3.Text = "März"
        Me.lbl_128.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_128.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_128.Location = New System.Drawing.Point(153, 121)
        Me.lbl_128.Name = "lbl_128"
        Me.lbl_128.Size = New System.Drawing.Size(24, 24)
        Me.lbl_128.TabIndex = 1
        Me.lbl_128.Text = "9"
        Me.lbl_128.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_141.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_141.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_141.Location = New System.Drawing.Point(128, 171)
        Me.lbl_141.Name = "lbl_141"
        Me.lbl_141.Size = New System.Drawing.Size(24, 24)
        Me.lbl_141.TabIndex = 1
        Me.lbl_141.Text = "9"
        Me.lbl_141.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pic_Zeitlinie_Mrz.BackColor = System.Drawing.Color.Transparent
        Me.pic_Zeitlinie_Mrz.Image = CType(resources.GetObject("pic_Zeitlinie_Mrz.Image"), System.Drawing.Image)
        Me.pic_Zeitlinie_Mrz.Location = New System.Drawing.Point(153, 2)
        Me.pic_Zeitlinie_Mrz.Name = "pic_Zeitlinie_Mrz"
        Me.pic_Zeitlinie_Mrz.Size = New System.Drawing.Size(24, 24)
        Me.pic_Zeitlinie_Mrz.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Zeitlinie_Mrz.TabIndex = 214
        Me.pic_Zeitlinie_Mrz.TabStop = False
        Me.pic_Zeitlinie_Mrz.Visible = False
        Me.lbl_142.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_142.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_142.Location = New System.Drawing.Point(153, 171)
        Me.lbl_142.Name = "lbl_142"
        Me.lbl_142.Size = New System.Drawing.Size(24, 24)
        Me.lbl_142.TabIndex = 1
        Me.lbl_142.Text = "9"
        Me.lbl_142.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_101.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_101.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_101.Location = New System.Drawing.Point(3, 46)
        Me.lbl_101.Name = "lbl_101"
        Me.lbl_101.Size = New System.Drawing.Size(24, 24)
        Me.lbl_101.TabIndex = 1
        Me.lbl_101.Text = "9"
        Me.lbl_101.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_114.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_114.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_114.Location = New System.Drawing.Point(153, 71)
        Me.lbl_114.Name = "lbl_114"
        Me.lbl_114.Size = New System.Drawing.Size(24, 24)
        Me.lbl_114.TabIndex = 1
        Me.lbl_114.Text = "9"
        Me.lbl_114.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_102.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_102.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_102.Location = New System.Drawing.Point(28, 46)
        Me.lbl_102.Name = "lbl_102"
        Me.lbl_102.Size = New System.Drawing.Size(24, 24)
        Me.lbl_102.TabIndex = 1
        Me.lbl_102.Text = "9"
        Me.lbl_102.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_127.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_127.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_127.Location = New System.Drawing.Point(128, 121)
        Me.lbl_127.Name = "lbl_127"
        Me.lbl_127.Size = New System.Drawing.Size(24, 24)
        Me.lbl_127.TabIndex = 1
        Me.lbl_127.Text = "9"
        Me.lbl_127.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_129.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_129.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_129.Location = New System.Drawing.Point(3, 146)
        Me.lbl_129.Name = "lbl_129"
        Me.lbl_129.Size = New System.Drawing.Size(24, 24)
        Me.lbl_129.TabIndex = 1
        Me.lbl_129.Text = "9"
        Me.lbl_129.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_115.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_115.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_115.Location = New System.Drawing.Point(3, 96)
        Me.lbl_115.Name = "lbl_115"
        Me.lbl_115.Size = New System.Drawing.Size(24, 24)
        Me.lbl_115.TabIndex = 1
        Me.lbl_115.Text = "9"
        Me.lbl_115.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_125.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_125.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_125.Location = New System.Drawing.Point(78, 121)
        Me.lbl_125.Name = "lbl_125"
        Me.lbl_125.Size = New System.Drawing.Size(24, 24)
        Me.lbl_125.TabIndex = 1
        Me.lbl_125.Text = "9"
        Me.lbl_125.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_130.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_130.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_130.Location = New System.Drawing.Point(28, 146)
        Me.lbl_130.Name = "lbl_130"
        Me.lbl_130.Size = New System.Drawing.Size(24, 24)
        Me.lbl_130.TabIndex = 1
        Me.lbl_130.Text = "9"
        Me.lbl_130.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_113.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_113.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_113.Location = New System.Drawing.Point(128, 71)
        Me.lbl_113.Name = "lbl_113"
        Me.lbl_113.Size = New System.Drawing.Size(24, 24)
        Me.lbl_113.TabIndex = 1
        Me.lbl_113.Text = "9"
        Me.lbl_113.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_103.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_103.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_103.Location = New System.Drawing.Point(53, 46)
        Me.lbl_103.Name = "lbl_103"
        Me.lbl_103.Size = New System.Drawing.Size(24, 24)
        Me.lbl_103.TabIndex = 1
        Me.lbl_103.Text = "9"
        Me.lbl_103.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_139.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_139.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_139.Location = New System.Drawing.Point(78, 171)
        Me.lbl_139.Name = "lbl_139"
        Me.lbl_139.Size = New System.Drawing.Size(24, 24)
        Me.lbl_139.TabIndex = 1
        Me.lbl_139.Text = "9"
        Me.lbl_139.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_116.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_116.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_116.Location = New System.Drawing.Point(28, 96)
        Me.lbl_116.Name = "lbl_116"
        Me.lbl_116.Size = New System.Drawing.Size(24, 24)
        Me.lbl_116.TabIndex = 1
        Me.lbl_116.Text = "9"
        Me.lbl_116.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_126.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_126.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_126.Location = New System.Drawing.Point(103, 121)
        Me.lbl_126.Name = "lbl_126"
        Me.lbl_126.Size = New System.Drawing.Size(24, 24)
        Me.lbl_126.TabIndex = 1
        Me.lbl_126.Text = "9"
        Me.lbl_126.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_131.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_131.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_131.Location = New System.Drawing.Point(53, 146)
        Me.lbl_131.Name = "lbl_131"
        Me.lbl_131.Size = New System.Drawing.Size(24, 24)
        Me.lbl_131.TabIndex = 1
        Me.lbl_131.Text = "9"
        Me.lbl_131.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_111.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_111.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_111.Location = New System.Drawing.Point(78, 71)
        Me.lbl_111.Name = "lbl_111"
        Me.lbl_111.Size = New System.Drawing.Size(24, 24)
        Me.lbl_111.TabIndex = 1
        Me.lbl_111.Text = "9"
        Me.lbl_111.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_105.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_105.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_105.Location = New System.Drawing.Point(103, 46)
        Me.lbl_105.Name = "lbl_105"
        Me.lbl_105.Size = New System.Drawing.Size(24, 24)
        Me.lbl_105.TabIndex = 1
        Me.lbl_105.Text = "9"
        Me.lbl_105.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_140.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_140.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_140.Location = New System.Drawing.Point(103, 171)
        Me.lbl_140.Name = "lbl_140"
        Me.lbl_140.Size = New System.Drawing.Size(24, 24)
        Me.lbl_140.TabIndex = 1
        Me.lbl_140.Text = "9"
        Me.lbl_140.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_117.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_117.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_117.Location = New System.Drawing.Point(53, 96)
        Me.lbl_117.Name = "lbl_117"
        Me.lbl_117.Size = New System.Drawing.Size(24, 24)
        Me.lbl_117.TabIndex = 1
        Me.lbl_117.Text = "9"
        Me.lbl_117.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_124.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_124.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_124.Location = New System.Drawing.Point(53, 121)
        Me.lbl_124.Name = "lbl_124"
        Me.lbl_124.Size = New System.Drawing.Size(24, 24)
        Me.lbl_124.TabIndex = 1
        Me.lbl_124.Text = "9"
        Me.lbl_124.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_133.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_133.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_133.Location = New System.Drawing.Point(103, 146)
        Me.lbl_133.Name = "lbl_133"
        Me.lbl_133.Size = New System.Drawing.Size(24, 24)
        Me.lbl_133.TabIndex = 1
        Me.lbl_133.Text = "9"
        Me.lbl_133.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_112.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_112.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_112.Location = New System.Drawing.Point(103, 71)
        Me.lbl_112.Name = "lbl_112"
        Me.lbl_112.Size = New System.Drawing.Size(24, 24)
        Me.lbl_112.TabIndex = 1
        Me.lbl_112.Text = "9"
        Me.lbl_112.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_108.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_108.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_108.Location = New System.Drawing.Point(3, 71)
        Me.lbl_108.Name = "lbl_108"
        Me.lbl_108.Size = New System.Drawing.Size(24, 24)
        Me.lbl_108.TabIndex = 1
        Me.lbl_108.Text = "9"
        Me.lbl_108.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_138.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_138.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_138.Location = New System.Drawing.Point(53, 171)
        Me.lbl_138.Name = "lbl_138"
        Me.lbl_138.Size = New System.Drawing.Size(24, 24)
        Me.lbl_138.TabIndex = 1
        Me.lbl_138.Text = "9"
        Me.lbl_138.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_119.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_119.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_119.Location = New System.Drawing.Point(103, 96)
        Me.lbl_119.Name = "lbl_119"
        Me.lbl_119.Size = New System.Drawing.Size(24, 24)
        Me.lbl_119.TabIndex = 1
        Me.lbl_119.Text = "9"
        Me.lbl_119.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_121.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_121.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_121.Location = New System.Drawing.Point(153, 96)
        Me.lbl_121.Name = "lbl_121"
        Me.lbl_121.Size = New System.Drawing.Size(24, 24)
        Me.lbl_121.TabIndex = 1
        Me.lbl_121.Text = "9"
        Me.lbl_121.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_136.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_136.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_136.Location = New System.Drawing.Point(3, 171)
        Me.lbl_136.Name = "lbl_136"
        Me.lbl_136.Size = New System.Drawing.Size(24, 24)
        Me.lbl_136.TabIndex = 1
        Me.lbl_136.Text = "9"
        Me.lbl_136.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_110.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_110.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_110.Location = New System.Drawing.Point(53, 71)
        Me.lbl_110.Name = "lbl_110"
        Me.lbl_110.Size = New System.Drawing.Size(24, 24)
        Me.lbl_110.TabIndex = 1
        Me.lbl_110.Text = "9"
        Me.lbl_110.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_106.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_106.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_106.Location = New System.Drawing.Point(128, 46)
        Me.lbl_106.Name = "lbl_106"
        Me.lbl_106.Size = New System.Drawing.Size(24, 24)
        Me.lbl_106.TabIndex = 1
        Me.lbl_106.Text = "9"
        Me.lbl_106.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_135.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_135.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_135.Location = New System.Drawing.Point(153, 146)
        Me.lbl_135.Name = "lbl_135"
        Me.lbl_135.Size = New System.Drawing.Size(24, 24)
        Me.lbl_135.TabIndex = 1
        Me.lbl_135.Text = "9"
        Me.lbl_135.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_122.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_122.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_122.Location = New System.Drawing.Point(3, 121)
        Me.lbl_122.Name = "lbl_122"
        Me.lbl_122.Size = New System.Drawing.Size(24, 24)
        Me.lbl_122.TabIndex = 1
        Me.lbl_122.Text = "9"
        Me.lbl_122.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_123.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_123.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_123.Location = New System.Drawing.Point(28, 121)
        Me.lbl_123.Name = "lbl_123"
        Me.lbl_123.Size = New System.Drawing.Size(24, 24)
        Me.lbl_123.TabIndex = 1
        Me.lbl_123.Text = "9"
        Me.lbl_123.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_134.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_134.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_134.Location = New System.Drawing.Point(128, 146)
        Me.lbl_134.Name = "lbl_134"
        Me.lbl_134.Size = New System.Drawing.Size(24, 24)
        Me.lbl_134.TabIndex = 1
        Me.lbl_134.Text = "9"
        Me.lbl_134.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_107.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_107.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_107.Location = New System.Drawing.Point(153, 46)
        Me.lbl_107.Name = "lbl_107"
        Me.lbl_107.Size = New System.Drawing.Size(24, 24)
        Me.lbl_107.TabIndex = 1
        Me.lbl_107.Text = "9"
        Me.lbl_107.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_104.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_104.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_104.Location = New System.Drawing.Point(78, 46)
        Me.lbl_104.Name = "lbl_104"
        Me.lbl_104.Size = New System.Drawing.Size(24, 24)
        Me.lbl_104.TabIndex = 1
        Me.lbl_104.Text = "9"
        Me.lbl_104.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_137.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_137.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_137.Location = New System.Drawing.Point(28, 171)
        Me.lbl_137.Name = "lbl_137"
        Me.lbl_137.Size = New System.Drawing.Size(24, 24)
        Me.lbl_137.TabIndex = 1
        Me.lbl_137.Text = "9"
        Me.lbl_137.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_120.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_120.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_120.Location = New System.Drawing.Point(128, 96)
        Me.lbl_120.Name = "lbl_120"
        Me.lbl_120.Size = New System.Drawing.Size(24, 24)
        Me.lbl_120.TabIndex = 1
        Me.lbl_120.Text = "9"
        Me.lbl_120.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_118.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_118.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_118.Location = New System.Drawing.Point(78, 96)
        Me.lbl_118.Name = "lbl_118"
        Me.lbl_118.Size = New System.Drawing.Size(24, 24)
        Me.lbl_118.TabIndex = 1
        Me.lbl_118.Text = "9"
        Me.lbl_118.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_132.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_132.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_132.Location = New System.Drawing.Point(78, 146)
        Me.lbl_132.Name = "lbl_132"
        Me.lbl_132.Size = New System.Drawing.Size(24, 24)
        Me.lbl_132.TabIndex = 1
        Me.lbl_132.Text = "9"
        Me.lbl_132.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_109.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_109.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_109.Location = New System.Drawing.Point(28, 71)
        Me.lbl_109.Name = "lbl_109"
        Me.lbl_109.Size = New System.Drawing.Size(24, 24)
        Me.lbl_109.TabIndex = 1
        Me.lbl_109.Text = "9"
        Me.lbl_109.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pan_4
        '
        Me.pan_4.BackColor = System.Drawing.Color.OldLace
        Me.pan_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_4.Controls.Add(Me.lbl_Tage4)
        Me.pan_4.Controls.Add(Me.lbl_Monat_4)
        Me.pan_4.Controls.Add(Me.lbl_178)
        Me.pan_4.Controls.Add(Me.lbl_191)
        Me.pan_4.Controls.Add(Me.pic_Zeitlinie_Apr)
        Me.pan_4.Controls.Add(Me.lbl_192)
        Me.pan_4.Controls.Add(Me.lbl_151)
        Me.pan_4.Controls.Add(Me.lbl_164)
        Me.pan_4.Controls.Add(Me.lbl_152)
        Me.pan_4.Controls.Add(Me.lbl_177)
        Me.pan_4.Controls.Add(Me.lbl_179)
        Me.pan_4.Controls.Add(Me.lbl_165)
        Me.pan_4.Controls.Add(Me.lbl_175)
        Me.pan_4.Controls.Add(Me.lbl_180)
        Me.pan_4.Controls.Add(Me.lbl_163)
        Me.pan_4.Controls.Add(Me.lbl_153)
        Me.pan_4.Controls.Add(Me.lbl_189)
        Me.pan_4.Controls.Add(Me.lbl_166)
        Me.pan_4.Controls.Add(Me.lbl_176)
        Me.pan_4.Controls.Add(Me.lbl_181)
        Me.pan_4.Controls.Add(Me.lbl_161)
        Me.pan_4.Controls.Add(Me.lbl_155)
        Me.pan_4.Controls.Add(Me.lbl_190)
        Me.pan_4.Controls.Add(Me.lbl_167)
        Me.pan_4.Controls.Add(Me.lbl_174)
        Me.pan_4.Controls.Add(Me.lbl_183)
        Me.pan_4.Controls.Add(Me.lbl_162)
    End Sub
End Class
