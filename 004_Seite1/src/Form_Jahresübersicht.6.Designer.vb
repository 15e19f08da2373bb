Partial Class Form_Jahresübersicht
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Jahresübersicht))
        Me.lbl_476.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_476.Location = New System.Drawing.Point(103, 121)
        Me.lbl_476.Name = "lbl_476"
        Me.lbl_476.Size = New System.Drawing.Size(24, 24)
        Me.lbl_476.TabIndex = 1
        Me.lbl_476.Text = "9"
        Me.lbl_476.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_481
        '
        Me.lbl_481.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_481.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_481.Location = New System.Drawing.Point(53, 146)
        Me.lbl_481.Name = "lbl_481"
        Me.lbl_481.Size = New System.Drawing.Size(24, 24)
        Me.lbl_481.TabIndex = 1
        Me.lbl_481.Text = "9"
        Me.lbl_481.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_461
        '
        Me.lbl_461.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_461.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_461.Location = New System.Drawing.Point(78, 71)
        Me.lbl_461.Name = "lbl_461"
        Me.lbl_461.Size = New System.Drawing.Size(24, 24)
        Me.lbl_461.TabIndex = 1
        Me.lbl_461.Text = "9"
        Me.lbl_461.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_455
        '
        Me.lbl_455.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_455.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_455.Location = New System.Drawing.Point(103, 46)
        Me.lbl_455.Name = "lbl_455"
        Me.lbl_455.Size = New System.Drawing.Size(24, 24)
        Me.lbl_455.TabIndex = 1
        Me.lbl_455.Text = "9"
        Me.lbl_455.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_490
        '
        Me.lbl_490.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_490.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_490.Location = New System.Drawing.Point(103, 171)
        Me.lbl_490.Name = "lbl_490"
        Me.lbl_490.Size = New System.Drawing.Size(24, 24)
        Me.lbl_490.TabIndex = 1
        Me.lbl_490.Text = "9"
        Me.lbl_490.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_467
        '
        Me.lbl_467.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_467.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_467.Location = New System.Drawing.Point(53, 96)
        Me.lbl_467.Name = "lbl_467"
        Me.lbl_467.Size = New System.Drawing.Size(24, 24)
        Me.lbl_467.TabIndex = 1
        Me.lbl_467.Text = "9"
        Me.lbl_467.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_474
        '
        Me.lbl_474.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_474.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_474.Location = New System.Drawing.Point(53, 121)
        Me.lbl_474.Name = "lbl_474"
        Me.lbl_474.Size = New System.Drawing.Size(24, 24)
        Me.lbl_474.TabIndex = 1
        Me.lbl_474.Text = "9"
        Me.lbl_474.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_483
        '
        Me.lbl_483.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_483.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_483.Location = New System.Drawing.Point(103, 146)
        Me.lbl_483.Name = "lbl_483"
        Me.lbl_483.Size = New System.Drawing.Size(24, 24)
        Me.lbl_483.TabIndex = 1
        Me.lbl_483.Text = "9"
        Me.lbl_483.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_462
        '
        Me.lbl_462.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_462.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_462.Location = New System.Drawing.Point(103, 71)
        Me.lbl_462.Name = "lbl_462"
        Me.lbl_462.Size = New System.Drawing.Size(24, 24)
        Me.lbl_462.TabIndex = 1
        Me.lbl_462.Text = "9"
        Me.lbl_462.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_458
        '
        Me.lbl_458.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_458.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_458.Location = New System.Drawing.Point(3, 71)
        Me.lbl_458.Name = "lbl_458"
        Me.lbl_458.Size = New System.Drawing.Size(24, 24)
        Me.lbl_458.TabIndex = 1
        Me.lbl_458.Text = "9"
        Me.lbl_458.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_488
        '
        Me.lbl_488.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_488.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_488.Location = New System.Drawing.Point(53, 171)
        Me.lbl_488.Name = "lbl_488"
        Me.lbl_488.Size = New System.Drawing.Size(24, 24)
        Me.lbl_488.TabIndex = 1
        Me.lbl_488.Text = "9"
        Me.lbl_488.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_469
        '
        Me.lbl_469.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_469.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_469.Location = New System.Drawing.Point(103, 96)
        Me.lbl_469.Name = "lbl_469"
        Me.lbl_469.Size = New System.Drawing.Size(24, 24)
        Me.lbl_469.TabIndex = 1
        Me.lbl_469.Text = "9"
        Me.lbl_469.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_471
        '
        Me.lbl_471.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_471.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_471.Location = New System.Drawing.Point(153, 96)
        Me.lbl_471.Name = "lbl_471"
        Me.lbl_471.Size = New System.Drawing.Size(24, 24)
        Me.lbl_471.TabIndex = 1
        Me.lbl_471.Text = "9"
        Me.lbl_471.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_486
        '
        Me.lbl_486.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_486.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_486.Location = New System.Drawing.Point(3, 171)
        Me.lbl_486.Name = "lbl_486"
        Me.lbl_486.Size = New System.Drawing.Size(24, 24)
        Me.lbl_486.TabIndex = 1
        Me.lbl_486.Text = "9"
        Me.lbl_486.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_460
        '
        Me.lbl_460.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_460.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_460.Location = New System.Drawing.Point(53, 71)
        Me.lbl_460.Name = "lbl_460"
        Me.lbl_460.Size = New System.Drawing.Size(24, 24)
        Me.lbl_460.TabIndex = 1
        Me.lbl_460.Text = "9"
        Me.lbl_460.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_456
        '
        Me.lbl_456.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_456.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_456.Location = New System.Drawing.Point(128, 46)
        Me.lbl_456.Name = "lbl_456"
        Me.lbl_456.Size = New System.Drawing.Size(24, 24)
        Me.lbl_456.TabIndex = 1
        Me.lbl_456.Text = "9"
        Me.lbl_456.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_485
        '
        Me.lbl_485.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_485.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_485.Location = New System.Drawing.Point(153, 146)
        Me.lbl_485.Name = "lbl_485"
        Me.lbl_485.Size = New System.Drawing.Size(24, 24)
        Me.lbl_485.TabIndex = 1
        Me.lbl_485.Text = "9"
        Me.lbl_485.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_472
        '
        Me.lbl_472.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_472.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_472.Location = New System.Drawing.Point(3, 121)
        Me.lbl_472.Name = "lbl_472"
        Me.lbl_472.Size = New System.Drawing.Size(24, 24)
        Me.lbl_472.TabIndex = 1
        Me.lbl_472.Text = "9"
        Me.lbl_472.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_473
        '
        Me.lbl_473.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_473.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_473.Location = New System.Drawing.Point(28, 121)
        Me.lbl_473.Name = "lbl_473"
        Me.lbl_473.Size = New System.Drawing.Size(24, 24)
        Me.lbl_473.TabIndex = 1
        Me.lbl_473.Text = "9"
        Me.lbl_473.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_484
        '
        Me.lbl_484.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_484.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_484.Location = New System.Drawing.Point(128, 146)
        Me.lbl_484.Name = "lbl_484"
        Me.lbl_484.Size = New System.Drawing.Size(24, 24)
        Me.lbl_484.TabIndex = 1
        Me.lbl_484.Text = "9"
        Me.lbl_484.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_457
        '
        Me.lbl_457.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_457.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_457.Location = New System.Drawing.Point(153, 46)
        Me.lbl_457.Name = "lbl_457"
        Me.lbl_457.Size = New System.Drawing.Size(24, 24)
        Me.lbl_457.TabIndex = 1
        Me.lbl_457.Text = "9"
        Me.lbl_457.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_454
        '
        Me.lbl_454.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_454.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_454.Location = New System.Drawing.Point(78, 46)
        Me.lbl_454.Name = "lbl_454"
        Me.lbl_454.Size = New System.Drawing.Size(24, 24)
        Me.lbl_454.TabIndex = 1
        Me.lbl_454.Text = "9"
        Me.lbl_454.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_487
        '
        Me.lbl_487.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_487.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_487.Location = New System.Drawing.Point(28, 171)
        Me.lbl_487.Name = "lbl_487"
        Me.lbl_487.Size = New System.Drawing.Size(24, 24)
        Me.lbl_487.TabIndex = 1
        Me.lbl_487.Text = "9"
        Me.lbl_487.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_470
        '
        Me.lbl_470.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_470.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_470.Location = New System.Drawing.Point(128, 96)
        Me.lbl_470.Name = "lbl_470"
        Me.lbl_470.Size = New System.Drawing.Size(24, 24)
        Me.lbl_470.TabIndex = 1
        Me.lbl_470.Text = "9"
        Me.lbl_470.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_468
        '
        Me.lbl_468.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_468.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_468.Location = New System.Drawing.Point(78, 96)
        Me.lbl_468.Name = "lbl_468"
        Me.lbl_468.Size = New System.Drawing.Size(24, 24)
        Me.lbl_468.TabIndex = 1
        Me.lbl_468.Text = "9"
        Me.lbl_468.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_482
        '
        Me.lbl_482.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_482.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_482.Location = New System.Drawing.Point(78, 146)
        Me.lbl_482.Name = "lbl_482"
        Me.lbl_482.Size = New System.Drawing.Size(24, 24)
        Me.lbl_482.TabIndex = 1
        Me.lbl_482.Text = "9"
        Me.lbl_482.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_459
        '
        Me.lbl_459.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_459.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_459.Location = New System.Drawing.Point(28, 71)
        Me.lbl_459.Name = "lbl_459"
        Me.lbl_459.Size = New System.Drawing.Size(24, 24)
        Me.lbl_459.TabIndex = 1
        Me.lbl_459.Text = "9"
        Me.lbl_459.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pan_11
        '
        Me.pan_11.BackColor = System.Drawing.Color.OldLace
        Me.pan_11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_11.Controls.Add(Me.Label1)
        Me.pan_11.Controls.Add(Me.lbl_Tage11)
        Me.pan_11.Controls.Add(Me.lbl_Monat_11)
        Me.pan_11.Controls.Add(Me.lbl_528)
        Me.pan_11.Controls.Add(Me.lbl_541)
        Me.pan_11.Controls.Add(Me.pic_Zeitlinie_Nov)
        Me.pan_11.Controls.Add(Me.lbl_542)
        Me.pan_11.Controls.Add(Me.lbl_501)
        Me.pan_11.Controls.Add(Me.lbl_514)
        Me.pan_11.Controls.Add(Me.lbl_502)
        Me.pan_11.Controls.Add(Me.lbl_527)
        Me.pan_11.Controls.Add(Me.lbl_529)
        Me.pan_11.Controls.Add(Me.lbl_515)
        Me.pan_11.Controls.Add(Me.lbl_525)
        Me.pan_11.Controls.Add(Me.lbl_530)
        Me.pan_11.Controls.Add(Me.lbl_513)
        Me.pan_11.Controls.Add(Me.lbl_503)
        Me.pan_11.Controls.Add(Me.lbl_539)
        Me.pan_11.Controls.Add(Me.lbl_516)
        Me.pan_11.Controls.Add(Me.lbl_526)
        Me.pan_11.Controls.Add(Me.lbl_531)
        Me.pan_11.Controls.Add(Me.lbl_511)
        Me.pan_11.Controls.Add(Me.lbl_505)
        Me.pan_11.Controls.Add(Me.lbl_540)
        Me.pan_11.Controls.Add(Me.lbl_517)
        Me.pan_11.Controls.Add(Me.lbl_524)
        Me.pan_11.Controls.Add(Me.lbl_533)
        Me.pan_11.Controls.Add(Me.lbl_512)
        Me.pan_11.Controls.Add(Me.lbl_508)
        Me.pan_11.Controls.Add(Me.lbl_538)
        Me.pan_11.Controls.Add(Me.lbl_519)
        Me.pan_11.Controls.Add(Me.lbl_521)
        Me.pan_11.Controls.Add(Me.lbl_536)
        Me.pan_11.Controls.Add(Me.lbl_510)
        Me.pan_11.Controls.Add(Me.lbl_506)
        Me.pan_11.Controls.Add(Me.lbl_535)
        Me.pan_11.Controls.Add(Me.lbl_522)
        Me.pan_11.Controls.Add(Me.lbl_523)
        Me.pan_11.Controls.Add(Me.lbl_534)
        Me.pan_11.Controls.Add(Me.lbl_507)
        Me.pan_11.Controls.Add(Me.lbl_504)
        Me.pan_11.Controls.Add(Me.lbl_537)
        Me.pan_11.Controls.Add(Me.lbl_520)
        Me.pan_11.Controls.Add(Me.lbl_518)
        Me.pan_11.Controls.Add(Me.lbl_532)
        Me.pan_11.Controls.Add(Me.lbl_509)
        Me.pan_11.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.pan_11.Location = New System.Drawing.Point(389, 497)
        Me.pan_11.Name = "pan_11"
        Me.pan_11.Size = New System.Drawing.Size(182, 200)
        Me.pan_11.TabIndex = 0
        '
        'lbl_Tage11
        '
        Me.lbl_Tage11.AutoSize = True
        Me.lbl_Tage11.BackColor = System.Drawing.Color.SpringGreen
        Me.lbl_Tage11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Tage11.ForeColor = System.Drawing.Color.Black
        Me.lbl_Tage11.Location = New System.Drawing.Point(3, 28)
        Me.lbl_Tage11.Name = "lbl_Tage11"
        Me.lbl_Tage11.Size = New System.Drawing.Size(174, 16)
        Me.lbl_Tage11.TabIndex = 3
        Me.lbl_Tage11.Text = "Mo   Di   Mi   Do   Fr   Sa  So"
        '
        'lbl_Monat_11
        '
        Me.lbl_Monat_11.AutoSize = True
        Me.lbl_Monat_11.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Monat_11.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Monat_11.ForeColor = System.Drawing.Color.Black
        Me.lbl_Monat_11.Location = New System.Drawing.Point(3, 2)
        Me.lbl_Monat_11.Name = "lbl_Monat_11"
        Me.lbl_Monat_11.Size = New System.Drawing.Size(84, 21)
        Me.lbl_Monat_11.TabIndex = 2
        Me.lbl_Monat_11.Text = "November"
        '
        'lbl_528
        '
        Me.lbl_528.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_528.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_528.Location = New System.Drawing.Point(153, 121)
        Me.lbl_528.Name = "lbl_528"
        Me.lbl_528.Size = New System.Drawing.Size(24, 24)
        Me.lbl_528.TabIndex = 1
        Me.lbl_528.Text = "9"
        Me.lbl_528.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_541
        '
        Me.lbl_541.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_541.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_541.Location = New System.Drawing.Point(128, 171)
        Me.lbl_541.Name = "lbl_541"
        Me.lbl_541.Size = New System.Drawing.Size(24, 24)
        Me.lbl_541.TabIndex = 1
        Me.lbl_541.Text = "9"
        Me.lbl_541.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pic_Zeitlinie_Nov
        '
        Me.pic_Zeitlinie_Nov.BackColor = System.Drawing.Color.Transparent
        Me.pic_Zeitlinie_Nov.Image = CType(resources.GetObject("pic_Zeitlinie_Nov.Image"), System.Drawing.Image)
        Me.pic_Zeitlinie_Nov.Location = New System.Drawing.Point(153, 2)
        Me.pic_Zeitlinie_Nov.Name = "pic_Zeitlinie_Nov"
        Me.pic_Zeitlinie_Nov.Size = New System.Drawing.Size(24, 24)
        Me.pic_Zeitlinie_Nov.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Zeitlinie_Nov.TabIndex = 214
        Me.pic_Zeitlinie_Nov.TabStop = False
        Me.pic_Zeitlinie_Nov.Visible = False
        '
        'lbl_542
        '
        Me.lbl_542.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_542.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_542.Location = New System.Drawing.Point(153, 171)
        Me.lbl_542.Name = "lbl_542"
        Me.lbl_542.Size = New System.Drawing.Size(24, 24)
        Me.lbl_542.TabIndex = 1
        Me.lbl_542.Text = "9"
        Me.lbl_542.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_501
        '
        Me.lbl_501.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_501.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_501.Location = New System.Drawing.Point(3, 46)
        Me.lbl_501.Name = "lbl_501"
        Me.lbl_501.Size = New System.Drawing.Size(24, 24)
        Me.lbl_501.TabIndex = 1
        Me.lbl_501.Text = "9"
        Me.lbl_501.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_514
        '
        Me.lbl_514.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_514.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_514.Location = New System.Drawing.Point(153, 71)
        Me.lbl_514.Name = "lbl_514"
        Me.lbl_514.Size = New System.Drawing.Size(24, 24)
        Me.lbl_514.TabIndex = 1
        Me.lbl_514.Text = "9"
        Me.lbl_514.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_502
        '
        Me.lbl_502.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_502.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_502.Location = New System.Drawing.Point(28, 46)
        Me.lbl_502.Name = "lbl_502"
        Me.lbl_502.Size = New System.Drawing.Size(24, 24)
        Me.lbl_502.TabIndex = 1
        Me.lbl_502.Text = "9"
        Me.lbl_502.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_527
        '
        Me.lbl_527.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_527.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_527.Location = New System.Drawing.Point(128, 121)
        Me.lbl_527.Name = "lbl_527"
        Me.lbl_527.Size = New System.Drawing.Size(24, 24)
        Me.lbl_527.TabIndex = 1
        Me.lbl_527.Text = "9"
        Me.lbl_527.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_529
        '
        Me.lbl_529.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_529.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_529.Location = New System.Drawing.Point(3, 146)
        Me.lbl_529.Name = "lbl_529"
        Me.lbl_529.Size = New System.Drawing.Size(24, 24)
        Me.lbl_529.TabIndex = 1
        Me.lbl_529.Text = "9"
        Me.lbl_529.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_515
        '
        Me.lbl_515.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_515.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_515.Location = New System.Drawing.Point(3, 96)
        Me.lbl_515.Name = "lbl_515"
        Me.lbl_515.Size = New System.Drawing.Size(24, 24)
        Me.lbl_515.TabIndex = 1
        Me.lbl_515.Text = "9"
        Me.lbl_515.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_525
        '
        Me.lbl_525.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_525.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_525.Location = New System.Drawing.Point(78, 121)
        Me.lbl_525.Name = "lbl_525"
        Me.lbl_525.Size = New System.Drawing.Size(24, 24)
        Me.lbl_525.TabIndex = 1
        Me.lbl_525.Text = "9"
        Me.lbl_525.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_530
        '
        Me.lbl_530.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_530.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_530.Location = New System.Drawing.Point(28, 146)
        Me.lbl_530.Name = "lbl_530"
        Me.lbl_530.Size = New System.Drawing.Size(24, 24)
        Me.lbl_530.TabIndex = 1
        Me.lbl_530.Text = "9"
        Me.lbl_530.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_513
        '
        Me.lbl_513.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_513.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_513.Location = New System.Drawing.Point(128, 71)
        Me.lbl_513.Name = "lbl_513"
        Me.lbl_513.Size = New System.Drawing.Size(24, 24)
        Me.lbl_513.TabIndex = 1
        Me.lbl_513.Text = "9"
        Me.lbl_513.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_503
        '
        Me.lbl_503.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_503.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_503.Location = New System.Drawing.Point(53, 46)
        Me.lbl_503.Name = "lbl_503"
        Me.lbl_503.Size = New System.Drawing.Size(24, 24)
        Me.lbl_503.TabIndex = 1
        Me.lbl_503.Text = "9"
        Me.lbl_503.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_539
        '
        Me.lbl_539.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_539.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_539.Location = New System.Drawing.Point(78, 171)
        Me.lbl_539.Name = "lbl_539"
        Me.lbl_539.Size = New System.Drawing.Size(24, 24)
        Me.lbl_539.TabIndex = 1
        Me.lbl_539.Text = "9"
        Me.lbl_539.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_516
        '
        Me.lbl_516.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_516.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_516.Location = New System.Drawing.Point(28, 96)
        Me.lbl_516.Name = "lbl_516"
        Me.lbl_516.Size = New System.Drawing.Size(24, 24)
        Me.lbl_516.TabIndex = 1
        Me.lbl_516.Text = "9"
        Me.lbl_516.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_526
        '
        Me.lbl_526.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_526.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_526.Location = New System.Drawing.Point(103, 121)
        Me.lbl_526.Name = "lbl_526"
        Me.lbl_526.Size = New System.Drawing.Size(24, 24)
        Me.lbl_526.TabIndex = 1
        Me.lbl_526.Text = "9"
        Me.lbl_526.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_531
        '
        Me.lbl_531.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_531.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_531.Location = New System.Drawing.Point(53, 146)
        Me.lbl_531.Name = "lbl_531"
        Me.lbl_531.Size = New System.Drawing.Size(24, 24)
        Me.lbl_531.TabIndex = 1
        Me.lbl_531.Text = "9"
        Me.lbl_531.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_511
        '
        Me.lbl_511.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_511.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_511.Location = New System.Drawing.Point(78, 71)
        Me.lbl_511.Name = "lbl_511"
        Me.lbl_511.Size = New System.Drawing.Size(24, 24)
        Me.lbl_511.TabIndex = 1
        Me.lbl_511.Text = "9"
        Me.lbl_511.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_505
        '
        Me.lbl_505.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_505.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_505.Location = New System.Drawing.Point(103, 46)
        Me.lbl_505.Name = "lbl_505"
        Me.lbl_505.Size = New System.Drawing.Size(24, 24)
        Me.lbl_505.TabIndex = 1
        Me.lbl_505.Text = "9"
        Me.lbl_505.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_540
        '
        Me.lbl_540.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_540.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_540.Location = New System.Drawing.Point(103, 171)
        Me.lbl_540.Name = "lbl_540"
        Me.lbl_540.Size = New System.Drawing.Size(24, 24)
        Me.lbl_540.TabIndex = 1
        Me.lbl_540.Text = "9"
        Me.lbl_540.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_517
        '
        Me.lbl_517.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_517.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_517.Location = New System.Drawing.Point(53, 96)
        Me.lbl_517.Name = "lbl_517"
        Me.lbl_517.Size = New System.Drawing.Size(24, 24)
        Me.lbl_517.TabIndex = 1
        Me.lbl_517.Text = "9"
        Me.lbl_517.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_524
        '
        Me.lbl_524.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_524.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_524.Location = New System.Drawing.Point(53, 121)
        Me.lbl_524.Name = "lbl_524"
        Me.lbl_524.Size = New System.Drawing.Size(24, 24)
        Me.lbl_524.TabIndex = 1
        Me.lbl_524.Text = "9"
        Me.lbl_524.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_533
        '
        Me.lbl_533.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_533.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_533.Location = New System.Drawing.Point(103, 146)
        Me.lbl_533.Name = "lbl_533"
        Me.lbl_533.Size = New System.Drawing.Size(24, 24)
        Me.lbl_533.TabIndex = 1
        Me.lbl_533.Text = "9"
        Me.lbl_533.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_512
        '
        Me.lbl_512.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_512.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_512.Location = New System.Drawing.Point(103, 71)
        Me.lbl_512.Name = "lbl_512"
        Me.lbl_512.Size = New System.Drawing.Size(24, 24)
        Me.lbl_512.TabIndex = 1
        Me.lbl_512.Text = "9"
        Me.lbl_512.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_508
        '
        Me.lbl_508.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_508.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_508.Location = New System.Drawing.Point(3, 71)
        Me.lbl_508.Name = "lbl_508"
        Me.lbl_508.Size = New System.Drawing.Size(24, 24)
        Me.lbl_508.TabIndex = 1
        Me.lbl_508.Text = "9"
        Me.lbl_508.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_538
        '
        Me.lbl_538.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_538.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_538.Location = New System.Drawing.Point(53, 171)
        Me.lbl_538.Name = "lbl_538"
        Me.lbl_538.Size = New System.Drawing.Size(24, 24)
        Me.lbl_538.TabIndex = 1
        Me.lbl_538.Text = "9"
        Me.lbl_538.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_519
        '
        Me.lbl_519.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_519.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_519.Location = New System.Drawing.Point(103, 96)
        Me.lbl_519.Name = "lbl_519"
        Me.lbl_519.Size = New System.Drawing.Size(24, 24)
        Me.lbl_519.TabIndex = 1
        Me.lbl_519.Text = "9"
        Me.lbl_519.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_521
        '
        Me.lbl_521.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_521.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_521.Location = New System.Drawing.Point(153, 96)
        Me.lbl_521.Name = "lbl_521"
        Me.lbl_521.Size = New System.Drawing.Size(24, 24)
        Me.lbl_521.TabIndex = 1
        Me.lbl_521.Text = "9"
        Me.lbl_521.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_536
        '
        Me.lbl_536.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_536.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_536.Location = New System.Drawing.Point(3, 171)
        Me.lbl_536.Name = "lbl_536"
        Me.lbl_536.Size = New System.Drawing.Size(24, 24)
        Me.lbl_536.TabIndex = 1
        Me.lbl_536.Text = "9"
        Me.lbl_536.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_510
        '
        Me.lbl_510.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_510.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_510.Location = New System.Drawing.Point(53, 71)
        Me.lbl_510.Name = "lbl_510"
        Me.lbl_510.Size = New System.Drawing.Size(24, 24)
        Me.lbl_510.TabIndex = 1
        Me.lbl_510.Text = "9"
        Me.lbl_510.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_506
        '
        Me.lbl_506.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_506.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_506.Location = New System.Drawing.Point(128, 46)
        Me.lbl_506.Name = "lbl_506"
        Me.lbl_506.Size = New System.Drawing.Size(24, 24)
        Me.lbl_506.TabIndex = 1
        Me.lbl_506.Text = "9"
        Me.lbl_506.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_535
        '
        Me.lbl_535.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_535.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_535.Location = New System.Drawing.Point(153, 146)
        Me.lbl_535.Name = "lbl_535"
        Me.lbl_535.Size = New System.Drawing.Size(24, 24)
        Me.lbl_535.TabIndex = 1
        Me.lbl_535.Text = "9"
        Me.lbl_535.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_522
        '
        Me.lbl_522.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_522.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_522.Location = New System.Drawing.Point(3, 121)
        Me.lbl_522.Name = "lbl_522"
        Me.lbl_522.Size = New System.Drawing.Size(24, 24)
        Me.lbl_522.TabIndex = 1
        Me.lbl_522.Text = "9"
        Me.lbl_522.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_523
        '
        Me.lbl_523.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_523.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_523.Location = New System.Drawing.Point(28, 121)
        Me.lbl_523.Name = "lbl_523"
        Me.lbl_523.Size = New System.Drawing.Size(24, 24)
        Me.lbl_523.TabIndex = 1
        Me.lbl_523.Text = "9"
        Me.lbl_523.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_534
        '
        Me.lbl_534.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_534.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_534.Location = New System.Drawing.Point(128, 146)
        Me.lbl_534.Name = "lbl_534"
        Me.lbl_534.Size = New System.Drawing.Size(24, 24)
        Me.lbl_534.TabIndex = 1
        Me.lbl_534.Text = "9"
        Me.lbl_534.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_507
        '
        Me.lbl_507.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_507.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_507.Location = New System.Drawing.Point(153, 46)
        Me.lbl_507.Name = "lbl_507"
        Me.lbl_507.Size = New System.Drawing.Size(24, 24)
        Me.lbl_507.TabIndex = 1
        Me.lbl_507.Text = "9"
        Me.lbl_507.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_504
        '
        Me.lbl_504.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_504.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_504.Location = New System.Drawing.Point(78, 46)
        Me.lbl_504.Name = "lbl_504"
        Me.lbl_504.Size = New System.Drawing.Size(24, 24)
        Me.lbl_504.TabIndex = 1
        Me.lbl_504.Text = "9"
        Me.lbl_504.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_537
        '
        Me.lbl_537.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_537.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_537.Location = New System.Drawing.Point(28, 171)
        Me.lbl_537.Name = "lbl_537"
        Me.lbl_537.Size = New System.Drawing.Size(24, 24)
        Me.lbl_537.TabIndex = 1
        Me.lbl_537.Text = "9"
        Me.lbl_537.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_520
        '
        Me.lbl_520.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_520.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_520.Location = New System.Drawing.Point(128, 96)
        Me.lbl_520.Name = "lbl_520"
        Me.lbl_520.Size = New System.Drawing.Size(24, 24)
        Me.lbl_520.TabIndex = 1
        Me.lbl_520.Text = "9"
        Me.lbl_520.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_518
        '
        Me.lbl_518.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_518.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_518.Location = New System.Drawing.Point(78, 96)
        Me.lbl_518.Name = "lbl_518"
        Me.lbl_518.Size = New System.Drawing.Size(24, 24)
        Me.lbl_518.TabIndex = 1
        Me.lbl_518.Text = "9"
        Me.lbl_518.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_532
        '
        Me.lbl_532.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_532.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_532.Location = New System.Drawing.Point(78, 146)
        Me.lbl_532.Name = "lbl_532"
        Me.lbl_532.Size = New System.Drawing.Size(24, 24)
        Me.lbl_532.TabIndex = 1
        Me.lbl_532.Text = "9"
        Me.lbl_532.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_509
        '
        Me.lbl_509.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_509.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_509.Location = New System.Drawing.Point(28, 71)
        Me.lbl_509.Name = "lbl_509"
        Me.lbl_509.Size = New System.Drawing.Size(24, 24)
        Me.lbl_509.TabIndex = 1
        Me.lbl_509.Text = "9"
        Me.lbl_509.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pan_12
        '
        Me.pan_12.BackColor = System.Drawing.Color.OldLace
        Me.pan_12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_12.Controls.Add(Me.lbl_Tage12)
        Me.pan_12.Controls.Add(Me.lbl_Monat_12)
        Me.pan_12.Controls.Add(Me.lbl_578)
        Me.pan_12.Controls.Add(Me.lbl_591)
        Me.pan_12.Controls.Add(Me.pic_Zeitlinie_Dez)
        Me.pan_12.Controls.Add(Me.lbl_592)
        Me.pan_12.Controls.Add(Me.lbl_551)
        Me.pan_12.Controls.Add(Me.lbl_564)
        Me.pan_12.Controls.Add(Me.lbl_552)
        Me.pan_12.Controls.Add(Me.lbl_577)
        Me.pan_12.Controls.Add(Me.lbl_579)
        Me.pan_12.Controls.Add(Me.lbl_565)
        Me.pan_12.Controls.Add(Me.lbl_575)
        Me.pan_12.Controls.Add(Me.lbl_580)
        Me.pan_12.Controls.Add(Me.lbl_563)
        Me.pan_12.Controls.Add(Me.lbl_553)
        Me.pan_12.Controls.Add(Me.lbl_589)
        Me.pan_12.Controls.Add(Me.lbl_566)
        Me.pan_12.Controls.Add(Me.lbl_576)
        Me.pan_12.Controls.Add(Me.lbl_581)
        Me.pan_12.Controls.Add(Me.lbl_561)
        Me.pan_12.Controls.Add(Me.lbl_555)
        Me.pan_12.Controls.Add(Me.lbl_590)
        Me.pan_12.Controls.Add(Me.lbl_567)
        Me.pan_12.Controls.Add(Me.lbl_574)
        Me.pan_12.Controls.Add(Me.lbl_583)
        Me.pan_12.Controls.Add(Me.lbl_562)
        Me.pan_12.Controls.Add(Me.lbl_558)
        Me.pan_12.Controls.Add(Me.lbl_588)
        Me.pan_12.Controls.Add(Me.lbl_569)
        Me.pan_12.Controls.Add(Me.lbl_571)
        Me.pan_12.Controls.Add(Me.lbl_586)
        Me.pan_12.Controls.Add(Me.lbl_560)
        Me.pan_12.Controls.Add(Me.lbl_556)
        Me.pan_12.Controls.Add(Me.lbl_585)
        Me.pan_12.Controls.Add(Me.lbl_572)
        Me.pan_12.Controls.Add(Me.lbl_573)
        Me.pan_12.Controls.Add(Me.lbl_584)
        Me.pan_12.Controls.Add(Me.lbl_557)
        Me.pan_12.Controls.Add(Me.lbl_554)
        Me.pan_12.Controls.Add(Me.lbl_587)
        Me.pan_12.Controls.Add(Me.lbl_570)
        Me.pan_12.Controls.Add(Me.lbl_568)
        Me.pan_12.Controls.Add(Me.lbl_582)
        Me.pan_12.Controls.Add(Me.lbl_559)
        Me.pan_12.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.pan_12.Location = New System.Drawing.Point(578, 497)
        Me.pan_12.Name = "pan_12"
        Me.pan_12.Size = New System.Drawing.Size(182, 200)
        Me.pan_12.TabIndex = 0
        '
        'lbl_Tage12
        '
        Me.lbl_Tage12.AutoSize = True
        Me.lbl_Tage12.BackColor = System.Drawing.Color.SpringGreen
        Me.lbl_Tage12.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Tage12.ForeColor = System.Drawing.Color.Black
        Me.lbl_Tage12.Location = New System.Drawing.Point(3, 28)
        Me.lbl_Tage12.Name = "lbl_Tage12"
        Me.lbl_Tage12.Size = New System.Drawing.Size(174, 16)
        Me.lbl_Tage12.TabIndex = 3
        Me.lbl_Tage12.Text = "Mo   Di   Mi   Do   Fr   Sa  So"
        '
        'lbl_Monat_12
        '
        Me.lbl_Monat_12.AutoSize = True
        Me.lbl_Monat_12.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Monat_12.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Monat_12.ForeColor = System.Drawing.Color.Black
        Me.lbl_Monat_12.Location = New System.Drawing.Point(3, 2)
        Me.lbl_Monat_12.Name = "lbl_Monat_12"
        Me.lbl_Monat_12.Size = New System.Drawing.Size(81, 21)
        Me.lbl_Monat_12.TabIndex = 2
        Me.lbl_Monat_12.Text = "Dezember"
        '
        'lbl_578
        '
        Me.lbl_578.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_578.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_578.Location = New System.Drawing.Point(153, 121)
        Me.lbl_578.Name = "lbl_578"
        Me.lbl_578.Size = New System.Drawing.Size(24, 24)
        Me.lbl_578.TabIndex = 1
        Me.lbl_578.Text = "9"
        Me.lbl_578.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_591
        '
        Me.lbl_591.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_591.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_591.Location = New System.Drawing.Point(128, 171)
        Me.lbl_591.Name = "lbl_591"
        Me.lbl_591.Size = New System.Drawing.Size(24, 24)
        Me.lbl_591.TabIndex = 1
        Me.lbl_591.Text = "9"
        Me.lbl_591.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pic_Zeitlinie_Dez
        '
        Me.pic_Zeitlinie_Dez.BackColor = System.Drawing.Color.Transparent
        Me.pic_Zeitlinie_Dez.Image = CType(resources.GetObject("pic_Zeitlinie_Dez.Image"), System.Drawing.Image)
        Me.pic_Zeitlinie_Dez.Location = New System.Drawing.Point(153, 2)
        Me.pic_Zeitlinie_Dez.Name = "pic_Zeitlinie_Dez"
        Me.pic_Zeitlinie_Dez.Size = New System.Drawing.Size(24, 24)
        Me.pic_Zeitlinie_Dez.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Zeitlinie_Dez.TabIndex = 214
        Me.pic_Zeitlinie_Dez.TabStop = False
        Me.pic_Zeitlinie_Dez.Visible = False
        '
        'lbl_592
        '
        Me.lbl_592.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_592.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_592.Location = New System.Drawing.Point(153, 171)
        Me.lbl_592.Name = "lbl_592"
        Me.lbl_592.Size = New System.Drawing.Size(24, 24)
        Me.lbl_592.TabIndex = 1
        Me.lbl_592.Text = "9"
        Me.lbl_592.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_551
        '
        Me.lbl_551.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_551.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_551.Location = New System.Drawing.Point(3, 46)
        Me.lbl_551.Name = "lbl_551"
        Me.lbl_551.Size = New System.Drawing.Size(24, 24)
        Me.lbl_551.TabIndex = 1
        Me.lbl_551.Text = "9"
        Me.lbl_551.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_564
        '
        Me.lbl_564.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_564.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_564.Location = New System.Drawing.Point(153, 71)
        Me.lbl_564.Name = "lbl_564"
        Me.lbl_564.Size = New System.Drawing.Size(24, 24)
        Me.lbl_564.TabIndex = 1
        Me.lbl_564.Text = "9"
        Me.lbl_564.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_552
        '
        Me.lbl_552.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_552.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_552.Location = New System.Drawing.Point(28, 46)
        Me.lbl_552.Name = "lbl_552"
        Me.lbl_552.Size = New System.Drawing.Size(24, 24)
        Me.lbl_552.TabIndex = 1
        Me.lbl_552.Text = "9"
        Me.lbl_552.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_577
        '
        Me.lbl_577.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_577.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_577.Location = New System.Drawing.Point(128, 121)
        Me.lbl_577.Name = "lbl_577"
        Me.lbl_577.Size = New System.Drawing.Size(24, 24)
        Me.lbl_577.TabIndex = 1
        Me.lbl_577.Text = "9"
        Me.lbl_577.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_579
        '
        Me.lbl_579.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_579.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_579.Location = New System.Drawing.Point(3, 146)
        Me.lbl_579.Name = "lbl_579"
        Me.lbl_579.Size = New System.Drawing.Size(24, 24)
        Me.lbl_579.TabIndex = 1
        Me.lbl_579.Text = "9"
        Me.lbl_579.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_565
        '
        Me.lbl_565.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_565.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_565.Location = New System.Drawing.Point(3, 96)
        Me.lbl_565.Name = "lbl_565"
        Me.lbl_565.Size = New System.Drawing.Size(24, 24)
        Me.lbl_565.TabIndex = 1
        Me.lbl_565.Text = "9"
        Me.lbl_565.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_575
        '
        Me.lbl_575.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_575.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_575.Location = New System.Drawing.Point(78, 121)
        Me.lbl_575.Name = "lbl_575"
        Me.lbl_575.Size = New System.Drawing.Size(24, 24)
        Me.lbl_575.TabIndex = 1
        Me.lbl_575.Text = "9"
        Me.lbl_575.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_580
        '
        Me.lbl_580.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_580.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_580.Location = New System.Drawing.Point(28, 146)
        Me.lbl_580.Name = "lbl_580"
        Me.lbl_580.Size = New System.Drawing.Size(24, 24)
        Me.lbl_580.TabIndex = 1
        Me.lbl_580.Text = "9"
        Me.lbl_580.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_563
        '
        Me.lbl_563.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_563.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_563.Location = New System.Drawing.Point(128, 71)
        Me.lbl_563.Name = "lbl_563"
        Me.lbl_563.Size = New System.Drawing.Size(24, 24)
        Me.lbl_563.TabIndex = 1
        Me.lbl_563.Text = "9"
        Me.lbl_563.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_553
        '
        Me.lbl_553.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_553.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_553.Location = New System.Drawing.Point(53, 46)
        Me.lbl_553.Name = "lbl_553"
        Me.lbl_553.Size = New System.Drawing.Size(24, 24)
        Me.lbl_553.TabIndex = 1
        Me.lbl_553.Text = "9"
        Me.lbl_553.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_589
        '
        Me.lbl_589.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_589.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_589.Location = New System.Drawing.Point(78, 171)
        Me.lbl_589.Name = "lbl_589"
        Me.lbl_589.Size = New System.Drawing.Size(24, 24)
        Me.lbl_589.TabIndex = 1
        Me.lbl_589.Text = "9"
        Me.lbl_589.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_566
        '
        Me.lbl_566.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_566.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_566.Location = New System.Drawing.Point(28, 96)
        Me.lbl_566.Name = "lbl_566"
        Me.lbl_566.Size = New System.Drawing.Size(24, 24)
        Me.lbl_566.TabIndex = 1
        Me.lbl_566.Text = "9"
        Me.lbl_566.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_576
        '
        Me.lbl_576.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_576.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_576.Location = New System.Drawing.Point(103, 121)
        Me.lbl_576.Name = "lbl_576"
        Me.lbl_576.Size = New System.Drawing.Size(24, 24)
        Me.lbl_576.TabIndex = 1
        Me.lbl_576.Text = "9"
        Me.lbl_576.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_581
        '
        Me.lbl_581.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_581.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_581.Location = New System.Drawing.Point(53, 146)
        Me.lbl_581.Name = "lbl_581"
        Me.lbl_581.Size = New System.Drawing.Size(24, 24)
        Me.lbl_581.TabIndex = 1
        Me.lbl_581.Text = "9"
        Me.lbl_581.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_561
        '
        Me.lbl_561.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_561.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_561.Location = New System.Drawing.Point(78, 71)
        Me.lbl_561.Name = "lbl_561"
        Me.lbl_561.Size = New System.Drawing.Size(24, 24)
        Me.lbl_561.TabIndex = 1
        Me.lbl_561.Text = "9"
        Me.lbl_561.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_555
        '
        Me.lbl_555.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_555.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_555.Location = New System.Drawing.Point(103, 46)
        Me.lbl_555.Name = "lbl_555"
        Me.lbl_555.Size = New System.Drawing.Size(24, 24)
        Me.lbl_555.TabIndex = 1
        Me.lbl_555.Text = "9"
        Me.lbl_555.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_590
        '
        Me.lbl_590.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_590.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_590.Location = New System.Drawing.Point(103, 171)
        Me.lbl_590.Name = "lbl_590"
        Me.lbl_590.Size = New System.Drawing.Size(24, 24)
        Me.lbl_590.TabIndex = 1
        Me.lbl_590.Text = "9"
        Me.lbl_590.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_567
        '
        Me.lbl_567.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_567.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_567.Location = New System.Drawing.Point(53, 96)
        Me.lbl_567.Name = "lbl_567"
        Me.lbl_567.Size = New System.Drawing.Size(24, 24)
        Me.lbl_567.TabIndex = 1
        Me.lbl_567.Text = "9"
        Me.lbl_567.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_574
        '
        Me.lbl_574.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_574.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_574.Location = New System.Drawing.Point(53, 121)
        Me.lbl_574.Name = "lbl_574"
        Me.lbl_574.Size = New System.Drawing.Size(24, 24)
        Me.lbl_574.TabIndex = 1
        Me.lbl_574.Text = "9"
        Me.lbl_574.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
    End Sub
	
End Class
