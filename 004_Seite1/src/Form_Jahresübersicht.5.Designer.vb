Partial Class Form_Jahresübersicht
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Jahresübersicht))
        '
        'lbl_365
        '
        Me.lbl_365.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_365.Location = New System.Drawing.Point(3, 96)
        Me.lbl_365.Name = "lbl_365"
        Me.lbl_365.Size = New System.Drawing.Size(24, 24)
        Me.lbl_365.TabIndex = 1
        Me.lbl_365.Text = "9"
        Me.lbl_365.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_375
        '
        Me.lbl_375.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_375.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_375.Location = New System.Drawing.Point(78, 121)
        Me.lbl_375.Name = "lbl_375"
        Me.lbl_375.Size = New System.Drawing.Size(24, 24)
        Me.lbl_375.TabIndex = 1
        Me.lbl_375.Text = "9"
        Me.lbl_375.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_380
        '
        Me.lbl_380.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_380.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_380.Location = New System.Drawing.Point(28, 146)
        Me.lbl_380.Name = "lbl_380"
        Me.lbl_380.Size = New System.Drawing.Size(24, 24)
        Me.lbl_380.TabIndex = 1
        Me.lbl_380.Text = "9"
        Me.lbl_380.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_363
        '
        Me.lbl_363.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_363.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_363.Location = New System.Drawing.Point(128, 71)
        Me.lbl_363.Name = "lbl_363"
        Me.lbl_363.Size = New System.Drawing.Size(24, 24)
        Me.lbl_363.TabIndex = 1
        Me.lbl_363.Text = "9"
        Me.lbl_363.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_353
        '
        Me.lbl_353.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_353.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_353.Location = New System.Drawing.Point(53, 46)
        Me.lbl_353.Name = "lbl_353"
        Me.lbl_353.Size = New System.Drawing.Size(24, 24)
        Me.lbl_353.TabIndex = 1
        Me.lbl_353.Text = "9"
        Me.lbl_353.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_389
        '
        Me.lbl_389.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_389.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_389.Location = New System.Drawing.Point(78, 171)
        Me.lbl_389.Name = "lbl_389"
        Me.lbl_389.Size = New System.Drawing.Size(24, 24)
        Me.lbl_389.TabIndex = 1
        Me.lbl_389.Text = "9"
        Me.lbl_389.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_366
        '
        Me.lbl_366.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_366.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_366.Location = New System.Drawing.Point(28, 96)
        Me.lbl_366.Name = "lbl_366"
        Me.lbl_366.Size = New System.Drawing.Size(24, 24)
        Me.lbl_366.TabIndex = 1
        Me.lbl_366.Text = "9"
        Me.lbl_366.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_376
        '
        Me.lbl_376.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_376.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_376.Location = New System.Drawing.Point(103, 121)
        Me.lbl_376.Name = "lbl_376"
        Me.lbl_376.Size = New System.Drawing.Size(24, 24)
        Me.lbl_376.TabIndex = 1
        Me.lbl_376.Text = "9"
        Me.lbl_376.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_381
        '
        Me.lbl_381.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_381.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_381.Location = New System.Drawing.Point(53, 146)
        Me.lbl_381.Name = "lbl_381"
        Me.lbl_381.Size = New System.Drawing.Size(24, 24)
        Me.lbl_381.TabIndex = 1
        Me.lbl_381.Text = "9"
        Me.lbl_381.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_361
        '
        Me.lbl_361.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_361.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_361.Location = New System.Drawing.Point(78, 71)
        Me.lbl_361.Name = "lbl_361"
        Me.lbl_361.Size = New System.Drawing.Size(24, 24)
        Me.lbl_361.TabIndex = 1
        Me.lbl_361.Text = "9"
        Me.lbl_361.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_355
        '
        Me.lbl_355.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_355.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_355.Location = New System.Drawing.Point(103, 46)
        Me.lbl_355.Name = "lbl_355"
        Me.lbl_355.Size = New System.Drawing.Size(24, 24)
        Me.lbl_355.TabIndex = 1
        Me.lbl_355.Text = "9"
        Me.lbl_355.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_390
        '
        Me.lbl_390.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_390.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_390.Location = New System.Drawing.Point(103, 171)
        Me.lbl_390.Name = "lbl_390"
        Me.lbl_390.Size = New System.Drawing.Size(24, 24)
        Me.lbl_390.TabIndex = 1
        Me.lbl_390.Text = "9"
        Me.lbl_390.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_367
        '
        Me.lbl_367.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_367.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_367.Location = New System.Drawing.Point(53, 96)
        Me.lbl_367.Name = "lbl_367"
        Me.lbl_367.Size = New System.Drawing.Size(24, 24)
        Me.lbl_367.TabIndex = 1
        Me.lbl_367.Text = "9"
        Me.lbl_367.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_374
        '
        Me.lbl_374.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_374.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_374.Location = New System.Drawing.Point(53, 121)
        Me.lbl_374.Name = "lbl_374"
        Me.lbl_374.Size = New System.Drawing.Size(24, 24)
        Me.lbl_374.TabIndex = 1
        Me.lbl_374.Text = "9"
        Me.lbl_374.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_383
        '
        Me.lbl_383.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_383.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_383.Location = New System.Drawing.Point(103, 146)
        Me.lbl_383.Name = "lbl_383"
        Me.lbl_383.Size = New System.Drawing.Size(24, 24)
        Me.lbl_383.TabIndex = 1
        Me.lbl_383.Text = "9"
        Me.lbl_383.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_362
        '
        Me.lbl_362.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_362.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_362.Location = New System.Drawing.Point(103, 71)
        Me.lbl_362.Name = "lbl_362"
        Me.lbl_362.Size = New System.Drawing.Size(24, 24)
        Me.lbl_362.TabIndex = 1
        Me.lbl_362.Text = "9"
        Me.lbl_362.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_358
        '
        Me.lbl_358.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_358.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_358.Location = New System.Drawing.Point(3, 71)
        Me.lbl_358.Name = "lbl_358"
        Me.lbl_358.Size = New System.Drawing.Size(24, 24)
        Me.lbl_358.TabIndex = 1
        Me.lbl_358.Text = "9"
        Me.lbl_358.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_388
        '
        Me.lbl_388.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_388.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_388.Location = New System.Drawing.Point(53, 171)
        Me.lbl_388.Name = "lbl_388"
        Me.lbl_388.Size = New System.Drawing.Size(24, 24)
        Me.lbl_388.TabIndex = 1
        Me.lbl_388.Text = "9"
        Me.lbl_388.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_369
        '
        Me.lbl_369.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_369.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_369.Location = New System.Drawing.Point(103, 96)
        Me.lbl_369.Name = "lbl_369"
        Me.lbl_369.Size = New System.Drawing.Size(24, 24)
        Me.lbl_369.TabIndex = 1
        Me.lbl_369.Text = "9"
        Me.lbl_369.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_371
        '
        Me.lbl_371.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_371.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_371.Location = New System.Drawing.Point(153, 96)
        Me.lbl_371.Name = "lbl_371"
        Me.lbl_371.Size = New System.Drawing.Size(24, 24)
        Me.lbl_371.TabIndex = 1
        Me.lbl_371.Text = "9"
        Me.lbl_371.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_386
        '
        Me.lbl_386.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_386.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_386.Location = New System.Drawing.Point(3, 171)
        Me.lbl_386.Name = "lbl_386"
        Me.lbl_386.Size = New System.Drawing.Size(24, 24)
        Me.lbl_386.TabIndex = 1
        Me.lbl_386.Text = "9"
        Me.lbl_386.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_360
        '
        Me.lbl_360.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_360.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_360.Location = New System.Drawing.Point(53, 71)
        Me.lbl_360.Name = "lbl_360"
        Me.lbl_360.Size = New System.Drawing.Size(24, 24)
        Me.lbl_360.TabIndex = 1
        Me.lbl_360.Text = "9"
        Me.lbl_360.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_356
        '
        Me.lbl_356.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_356.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_356.Location = New System.Drawing.Point(128, 46)
        Me.lbl_356.Name = "lbl_356"
        Me.lbl_356.Size = New System.Drawing.Size(24, 24)
        Me.lbl_356.TabIndex = 1
        Me.lbl_356.Text = "9"
        Me.lbl_356.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_385
        '
        Me.lbl_385.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_385.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_385.Location = New System.Drawing.Point(153, 146)
        Me.lbl_385.Name = "lbl_385"
        Me.lbl_385.Size = New System.Drawing.Size(24, 24)
        Me.lbl_385.TabIndex = 1
        Me.lbl_385.Text = "9"
        Me.lbl_385.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_372
        '
        Me.lbl_372.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_372.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_372.Location = New System.Drawing.Point(3, 121)
        Me.lbl_372.Name = "lbl_372"
        Me.lbl_372.Size = New System.Drawing.Size(24, 24)
        Me.lbl_372.TabIndex = 1
        Me.lbl_372.Text = "9"
        Me.lbl_372.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_373
        '
        Me.lbl_373.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_373.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_373.Location = New System.Drawing.Point(28, 121)
        Me.lbl_373.Name = "lbl_373"
        Me.lbl_373.Size = New System.Drawing.Size(24, 24)
        Me.lbl_373.TabIndex = 1
        Me.lbl_373.Text = "9"
        Me.lbl_373.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_384
        '
        Me.lbl_384.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_384.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_384.Location = New System.Drawing.Point(128, 146)
        Me.lbl_384.Name = "lbl_384"
        Me.lbl_384.Size = New System.Drawing.Size(24, 24)
        Me.lbl_384.TabIndex = 1
        Me.lbl_384.Text = "9"
        Me.lbl_384.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_357
        '
        Me.lbl_357.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_357.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_357.Location = New System.Drawing.Point(153, 46)
        Me.lbl_357.Name = "lbl_357"
        Me.lbl_357.Size = New System.Drawing.Size(24, 24)
        Me.lbl_357.TabIndex = 1
        Me.lbl_357.Text = "9"
        Me.lbl_357.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_354
        '
        Me.lbl_354.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_354.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_354.Location = New System.Drawing.Point(78, 46)
        Me.lbl_354.Name = "lbl_354"
        Me.lbl_354.Size = New System.Drawing.Size(24, 24)
        Me.lbl_354.TabIndex = 1
        Me.lbl_354.Text = "9"
        Me.lbl_354.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_387
        '
        Me.lbl_387.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_387.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_387.Location = New System.Drawing.Point(28, 171)
        Me.lbl_387.Name = "lbl_387"
        Me.lbl_387.Size = New System.Drawing.Size(24, 24)
        Me.lbl_387.TabIndex = 1
        Me.lbl_387.Text = "9"
        Me.lbl_387.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_370
        '
        Me.lbl_370.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_370.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_370.Location = New System.Drawing.Point(128, 96)
        Me.lbl_370.Name = "lbl_370"
        Me.lbl_370.Size = New System.Drawing.Size(24, 24)
        Me.lbl_370.TabIndex = 1
        Me.lbl_370.Text = "9"
        Me.lbl_370.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_368
        '
        Me.lbl_368.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_368.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_368.Location = New System.Drawing.Point(78, 96)
        Me.lbl_368.Name = "lbl_368"
        Me.lbl_368.Size = New System.Drawing.Size(24, 24)
        Me.lbl_368.TabIndex = 1
        Me.lbl_368.Text = "9"
        Me.lbl_368.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_382
        '
        Me.lbl_382.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_382.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_382.Location = New System.Drawing.Point(78, 146)
        Me.lbl_382.Name = "lbl_382"
        Me.lbl_382.Size = New System.Drawing.Size(24, 24)
        Me.lbl_382.TabIndex = 1
        Me.lbl_382.Text = "9"
        Me.lbl_382.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_359
        '
        Me.lbl_359.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_359.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_359.Location = New System.Drawing.Point(28, 71)
        Me.lbl_359.Name = "lbl_359"
        Me.lbl_359.Size = New System.Drawing.Size(24, 24)
        Me.lbl_359.TabIndex = 1
        Me.lbl_359.Text = "9"
        Me.lbl_359.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pan_9
        '
        Me.pan_9.BackColor = System.Drawing.Color.OldLace
        Me.pan_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_9.Controls.Add(Me.lbl_Tage9)
        Me.pan_9.Controls.Add(Me.lbl_Monat_9)
        Me.pan_9.Controls.Add(Me.lbl_428)
        Me.pan_9.Controls.Add(Me.lbl_441)
        Me.pan_9.Controls.Add(Me.pic_Zeitlinie_Sep)
        Me.pan_9.Controls.Add(Me.lbl_442)
        Me.pan_9.Controls.Add(Me.lbl_401)
        Me.pan_9.Controls.Add(Me.lbl_414)
        Me.pan_9.Controls.Add(Me.lbl_402)
        Me.pan_9.Controls.Add(Me.lbl_427)
        Me.pan_9.Controls.Add(Me.lbl_429)
        Me.pan_9.Controls.Add(Me.lbl_415)
        Me.pan_9.Controls.Add(Me.lbl_425)
        Me.pan_9.Controls.Add(Me.lbl_430)
        Me.pan_9.Controls.Add(Me.lbl_413)
        Me.pan_9.Controls.Add(Me.lbl_403)
        Me.pan_9.Controls.Add(Me.lbl_439)
        Me.pan_9.Controls.Add(Me.lbl_416)
        Me.pan_9.Controls.Add(Me.lbl_426)
        Me.pan_9.Controls.Add(Me.lbl_431)
        Me.pan_9.Controls.Add(Me.lbl_411)
        Me.pan_9.Controls.Add(Me.lbl_405)
        Me.pan_9.Controls.Add(Me.lbl_440)
        Me.pan_9.Controls.Add(Me.lbl_417)
        Me.pan_9.Controls.Add(Me.lbl_424)
        Me.pan_9.Controls.Add(Me.lbl_433)
        Me.pan_9.Controls.Add(Me.lbl_412)
        Me.pan_9.Controls.Add(Me.lbl_408)
        Me.pan_9.Controls.Add(Me.lbl_438)
        Me.pan_9.Controls.Add(Me.lbl_419)
        Me.pan_9.Controls.Add(Me.lbl_421)
        Me.pan_9.Controls.Add(Me.lbl_436)
        Me.pan_9.Controls.Add(Me.lbl_410)
        Me.pan_9.Controls.Add(Me.lbl_406)
        Me.pan_9.Controls.Add(Me.lbl_435)
        Me.pan_9.Controls.Add(Me.lbl_422)
        Me.pan_9.Controls.Add(Me.lbl_423)
        Me.pan_9.Controls.Add(Me.lbl_434)
        Me.pan_9.Controls.Add(Me.lbl_407)
        Me.pan_9.Controls.Add(Me.lbl_404)
        Me.pan_9.Controls.Add(Me.lbl_437)
        Me.pan_9.Controls.Add(Me.lbl_420)
        Me.pan_9.Controls.Add(Me.lbl_418)
        Me.pan_9.Controls.Add(Me.lbl_432)
        Me.pan_9.Controls.Add(Me.lbl_409)
        Me.pan_9.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.pan_9.Location = New System.Drawing.Point(11, 497)
        Me.pan_9.Name = "pan_9"
        Me.pan_9.Size = New System.Drawing.Size(182, 200)
        Me.pan_9.TabIndex = 0
        '
        'lbl_Tage9
        '
        Me.lbl_Tage9.AutoSize = True
        Me.lbl_Tage9.BackColor = System.Drawing.Color.SpringGreen
        Me.lbl_Tage9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Tage9.ForeColor = System.Drawing.Color.Black
        Me.lbl_Tage9.Location = New System.Drawing.Point(3, 28)
        Me.lbl_Tage9.Name = "lbl_Tage9"
        Me.lbl_Tage9.Size = New System.Drawing.Size(174, 16)
        Me.lbl_Tage9.TabIndex = 3
        Me.lbl_Tage9.Text = "Mo   Di   Mi   Do   Fr   Sa  So"
        '
        'lbl_Monat_9
        '
        Me.lbl_Monat_9.AutoSize = True
        Me.lbl_Monat_9.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Monat_9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Monat_9.ForeColor = System.Drawing.Color.Black
        Me.lbl_Monat_9.Location = New System.Drawing.Point(3, 2)
        Me.lbl_Monat_9.Name = "lbl_Monat_9"
        Me.lbl_Monat_9.Size = New System.Drawing.Size(86, 21)
        Me.lbl_Monat_9.TabIndex = 2
        Me.lbl_Monat_9.Text = "September"
        '
        'lbl_428
        '
        Me.lbl_428.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_428.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_428.Location = New System.Drawing.Point(153, 121)
        Me.lbl_428.Name = "lbl_428"
        Me.lbl_428.Size = New System.Drawing.Size(24, 24)
        Me.lbl_428.TabIndex = 1
        Me.lbl_428.Text = "9"
        Me.lbl_428.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_441
        '
        Me.lbl_441.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_441.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_441.Location = New System.Drawing.Point(128, 171)
        Me.lbl_441.Name = "lbl_441"
        Me.lbl_441.Size = New System.Drawing.Size(24, 24)
        Me.lbl_441.TabIndex = 1
        Me.lbl_441.Text = "9"
        Me.lbl_441.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pic_Zeitlinie_Sep
        '
        Me.pic_Zeitlinie_Sep.BackColor = System.Drawing.Color.Transparent
        Me.pic_Zeitlinie_Sep.Image = CType(resources.GetObject("pic_Zeitlinie_Sep.Image"), System.Drawing.Image)
        Me.pic_Zeitlinie_Sep.Location = New System.Drawing.Point(153, 2)
        Me.pic_Zeitlinie_Sep.Name = "pic_Zeitlinie_Sep"
        Me.pic_Zeitlinie_Sep.Size = New System.Drawing.Size(24, 24)
        Me.pic_Zeitlinie_Sep.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Zeitlinie_Sep.TabIndex = 214
        Me.pic_Zeitlinie_Sep.TabStop = False
        Me.pic_Zeitlinie_Sep.Visible = False
        '
        'lbl_442
        '
        Me.lbl_442.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_442.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_442.Location = New System.Drawing.Point(153, 171)
        Me.lbl_442.Name = "lbl_442"
        Me.lbl_442.Size = New System.Drawing.Size(24, 24)
        Me.lbl_442.TabIndex = 1
        Me.lbl_442.Text = "9"
        Me.lbl_442.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_401
        '
        Me.lbl_401.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_401.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_401.Location = New System.Drawing.Point(3, 46)
        Me.lbl_401.Name = "lbl_401"
        Me.lbl_401.Size = New System.Drawing.Size(24, 24)
        Me.lbl_401.TabIndex = 1
        Me.lbl_401.Text = "9"
        Me.lbl_401.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_414
        '
        Me.lbl_414.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_414.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_414.Location = New System.Drawing.Point(153, 71)
        Me.lbl_414.Name = "lbl_414"
        Me.lbl_414.Size = New System.Drawing.Size(24, 24)
        Me.lbl_414.TabIndex = 1
        Me.lbl_414.Text = "9"
        Me.lbl_414.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_402
        '
        Me.lbl_402.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_402.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_402.Location = New System.Drawing.Point(28, 46)
        Me.lbl_402.Name = "lbl_402"
        Me.lbl_402.Size = New System.Drawing.Size(24, 24)
        Me.lbl_402.TabIndex = 1
        Me.lbl_402.Text = "9"
        Me.lbl_402.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_427
        '
        Me.lbl_427.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_427.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_427.Location = New System.Drawing.Point(128, 121)
        Me.lbl_427.Name = "lbl_427"
        Me.lbl_427.Size = New System.Drawing.Size(24, 24)
        Me.lbl_427.TabIndex = 1
        Me.lbl_427.Text = "9"
        Me.lbl_427.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_429
        '
        Me.lbl_429.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_429.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_429.Location = New System.Drawing.Point(3, 146)
        Me.lbl_429.Name = "lbl_429"
        Me.lbl_429.Size = New System.Drawing.Size(24, 24)
        Me.lbl_429.TabIndex = 1
        Me.lbl_429.Text = "9"
        Me.lbl_429.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_415
        '
        Me.lbl_415.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_415.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_415.Location = New System.Drawing.Point(3, 96)
        Me.lbl_415.Name = "lbl_415"
        Me.lbl_415.Size = New System.Drawing.Size(24, 24)
        Me.lbl_415.TabIndex = 1
        Me.lbl_415.Text = "9"
        Me.lbl_415.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_425
        '
        Me.lbl_425.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_425.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_425.Location = New System.Drawing.Point(78, 121)
        Me.lbl_425.Name = "lbl_425"
        Me.lbl_425.Size = New System.Drawing.Size(24, 24)
        Me.lbl_425.TabIndex = 1
        Me.lbl_425.Text = "9"
        Me.lbl_425.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_430
        '
        Me.lbl_430.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_430.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_430.Location = New System.Drawing.Point(28, 146)
        Me.lbl_430.Name = "lbl_430"
        Me.lbl_430.Size = New System.Drawing.Size(24, 24)
        Me.lbl_430.TabIndex = 1
        Me.lbl_430.Text = "9"
        Me.lbl_430.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_413
        '
        Me.lbl_413.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_413.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_413.Location = New System.Drawing.Point(128, 71)
        Me.lbl_413.Name = "lbl_413"
        Me.lbl_413.Size = New System.Drawing.Size(24, 24)
        Me.lbl_413.TabIndex = 1
        Me.lbl_413.Text = "9"
        Me.lbl_413.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_403
        '
        Me.lbl_403.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_403.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_403.Location = New System.Drawing.Point(53, 46)
        Me.lbl_403.Name = "lbl_403"
        Me.lbl_403.Size = New System.Drawing.Size(24, 24)
        Me.lbl_403.TabIndex = 1
        Me.lbl_403.Text = "9"
        Me.lbl_403.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_439
        '
        Me.lbl_439.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_439.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_439.Location = New System.Drawing.Point(78, 171)
        Me.lbl_439.Name = "lbl_439"
        Me.lbl_439.Size = New System.Drawing.Size(24, 24)
        Me.lbl_439.TabIndex = 1
        Me.lbl_439.Text = "9"
        Me.lbl_439.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_416
        '
        Me.lbl_416.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_416.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_416.Location = New System.Drawing.Point(28, 96)
        Me.lbl_416.Name = "lbl_416"
        Me.lbl_416.Size = New System.Drawing.Size(24, 24)
        Me.lbl_416.TabIndex = 1
        Me.lbl_416.Text = "9"
        Me.lbl_416.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_426
        '
        Me.lbl_426.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_426.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_426.Location = New System.Drawing.Point(103, 121)
        Me.lbl_426.Name = "lbl_426"
        Me.lbl_426.Size = New System.Drawing.Size(24, 24)
        Me.lbl_426.TabIndex = 1
        Me.lbl_426.Text = "9"
        Me.lbl_426.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_431
        '
        Me.lbl_431.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_431.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_431.Location = New System.Drawing.Point(53, 146)
        Me.lbl_431.Name = "lbl_431"
        Me.lbl_431.Size = New System.Drawing.Size(24, 24)
        Me.lbl_431.TabIndex = 1
        Me.lbl_431.Text = "9"
        Me.lbl_431.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_411
        '
        Me.lbl_411.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_411.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_411.Location = New System.Drawing.Point(78, 71)
        Me.lbl_411.Name = "lbl_411"
        Me.lbl_411.Size = New System.Drawing.Size(24, 24)
        Me.lbl_411.TabIndex = 1
        Me.lbl_411.Text = "9"
        Me.lbl_411.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_405
        '
        Me.lbl_405.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_405.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_405.Location = New System.Drawing.Point(103, 46)
        Me.lbl_405.Name = "lbl_405"
        Me.lbl_405.Size = New System.Drawing.Size(24, 24)
        Me.lbl_405.TabIndex = 1
        Me.lbl_405.Text = "9"
        Me.lbl_405.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_440
        '
        Me.lbl_440.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_440.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_440.Location = New System.Drawing.Point(103, 171)
        Me.lbl_440.Name = "lbl_440"
        Me.lbl_440.Size = New System.Drawing.Size(24, 24)
        Me.lbl_440.TabIndex = 1
        Me.lbl_440.Text = "9"
        Me.lbl_440.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_417
        '
        Me.lbl_417.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_417.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_417.Location = New System.Drawing.Point(53, 96)
        Me.lbl_417.Name = "lbl_417"
        Me.lbl_417.Size = New System.Drawing.Size(24, 24)
        Me.lbl_417.TabIndex = 1
        Me.lbl_417.Text = "9"
        Me.lbl_417.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_424
        '
        Me.lbl_424.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_424.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_424.Location = New System.Drawing.Point(53, 121)
        Me.lbl_424.Name = "lbl_424"
        Me.lbl_424.Size = New System.Drawing.Size(24, 24)
        Me.lbl_424.TabIndex = 1
        Me.lbl_424.Text = "9"
        Me.lbl_424.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_433
        '
        Me.lbl_433.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_433.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_433.Location = New System.Drawing.Point(103, 146)
        Me.lbl_433.Name = "lbl_433"
        Me.lbl_433.Size = New System.Drawing.Size(24, 24)
        Me.lbl_433.TabIndex = 1
        Me.lbl_433.Text = "9"
        Me.lbl_433.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_412
        '
        Me.lbl_412.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_412.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_412.Location = New System.Drawing.Point(103, 71)
        Me.lbl_412.Name = "lbl_412"
        Me.lbl_412.Size = New System.Drawing.Size(24, 24)
        Me.lbl_412.TabIndex = 1
        Me.lbl_412.Text = "9"
        Me.lbl_412.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_408
        '
        Me.lbl_408.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_408.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_408.Location = New System.Drawing.Point(3, 71)
        Me.lbl_408.Name = "lbl_408"
        Me.lbl_408.Size = New System.Drawing.Size(24, 24)
        Me.lbl_408.TabIndex = 1
        Me.lbl_408.Text = "9"
        Me.lbl_408.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_438
        '
        Me.lbl_438.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_438.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_438.Location = New System.Drawing.Point(53, 171)
        Me.lbl_438.Name = "lbl_438"
        Me.lbl_438.Size = New System.Drawing.Size(24, 24)
        Me.lbl_438.TabIndex = 1
        Me.lbl_438.Text = "9"
        Me.lbl_438.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_419
        '
        Me.lbl_419.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_419.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_419.Location = New System.Drawing.Point(103, 96)
        Me.lbl_419.Name = "lbl_419"
        Me.lbl_419.Size = New System.Drawing.Size(24, 24)
        Me.lbl_419.TabIndex = 1
        Me.lbl_419.Text = "9"
        Me.lbl_419.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_421
        '
        Me.lbl_421.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_421.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_421.Location = New System.Drawing.Point(153, 96)
        Me.lbl_421.Name = "lbl_421"
        Me.lbl_421.Size = New System.Drawing.Size(24, 24)
        Me.lbl_421.TabIndex = 1
        Me.lbl_421.Text = "9"
        Me.lbl_421.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_436
        '
        Me.lbl_436.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_436.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_436.Location = New System.Drawing.Point(3, 171)
        Me.lbl_436.Name = "lbl_436"
        Me.lbl_436.Size = New System.Drawing.Size(24, 24)
        Me.lbl_436.TabIndex = 1
        Me.lbl_436.Text = "9"
        Me.lbl_436.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_410
        '
        Me.lbl_410.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_410.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_410.Location = New System.Drawing.Point(53, 71)
        Me.lbl_410.Name = "lbl_410"
        Me.lbl_410.Size = New System.Drawing.Size(24, 24)
        Me.lbl_410.TabIndex = 1
        Me.lbl_410.Text = "9"
        Me.lbl_410.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_406
        '
        Me.lbl_406.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_406.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_406.Location = New System.Drawing.Point(128, 46)
        Me.lbl_406.Name = "lbl_406"
        Me.lbl_406.Size = New System.Drawing.Size(24, 24)
        Me.lbl_406.TabIndex = 1
        Me.lbl_406.Text = "9"
        Me.lbl_406.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_435
        '
        Me.lbl_435.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_435.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_435.Location = New System.Drawing.Point(153, 146)
        Me.lbl_435.Name = "lbl_435"
        Me.lbl_435.Size = New System.Drawing.Size(24, 24)
        Me.lbl_435.TabIndex = 1
        Me.lbl_435.Text = "9"
        Me.lbl_435.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_422
        '
        Me.lbl_422.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_422.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_422.Location = New System.Drawing.Point(3, 121)
        Me.lbl_422.Name = "lbl_422"
        Me.lbl_422.Size = New System.Drawing.Size(24, 24)
        Me.lbl_422.TabIndex = 1
        Me.lbl_422.Text = "9"
        Me.lbl_422.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_423
        '
        Me.lbl_423.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_423.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_423.Location = New System.Drawing.Point(28, 121)
        Me.lbl_423.Name = "lbl_423"
        Me.lbl_423.Size = New System.Drawing.Size(24, 24)
        Me.lbl_423.TabIndex = 1
        Me.lbl_423.Text = "9"
        Me.lbl_423.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_434
        '
        Me.lbl_434.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_434.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_434.Location = New System.Drawing.Point(128, 146)
        Me.lbl_434.Name = "lbl_434"
        Me.lbl_434.Size = New System.Drawing.Size(24, 24)
        Me.lbl_434.TabIndex = 1
        Me.lbl_434.Text = "9"
        Me.lbl_434.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_407
        '
        Me.lbl_407.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_407.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_407.Location = New System.Drawing.Point(153, 46)
        Me.lbl_407.Name = "lbl_407"
        Me.lbl_407.Size = New System.Drawing.Size(24, 24)
        Me.lbl_407.TabIndex = 1
        Me.lbl_407.Text = "9"
        Me.lbl_407.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_404
        '
        Me.lbl_404.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_404.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_404.Location = New System.Drawing.Point(78, 46)
        Me.lbl_404.Name = "lbl_404"
        Me.lbl_404.Size = New System.Drawing.Size(24, 24)
        Me.lbl_404.TabIndex = 1
        Me.lbl_404.Text = "9"
        Me.lbl_404.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_437
        '
        Me.lbl_437.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_437.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_437.Location = New System.Drawing.Point(28, 171)
        Me.lbl_437.Name = "lbl_437"
        Me.lbl_437.Size = New System.Drawing.Size(24, 24)
        Me.lbl_437.TabIndex = 1
        Me.lbl_437.Text = "9"
        Me.lbl_437.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_420
        '
        Me.lbl_420.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_420.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_420.Location = New System.Drawing.Point(128, 96)
        Me.lbl_420.Name = "lbl_420"
        Me.lbl_420.Size = New System.Drawing.Size(24, 24)
        Me.lbl_420.TabIndex = 1
        Me.lbl_420.Text = "9"
        Me.lbl_420.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_418
        '
        Me.lbl_418.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_418.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_418.Location = New System.Drawing.Point(78, 96)
        Me.lbl_418.Name = "lbl_418"
        Me.lbl_418.Size = New System.Drawing.Size(24, 24)
        Me.lbl_418.TabIndex = 1
        Me.lbl_418.Text = "9"
        Me.lbl_418.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_432
        '
        Me.lbl_432.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_432.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_432.Location = New System.Drawing.Point(78, 146)
        Me.lbl_432.Name = "lbl_432"
        Me.lbl_432.Size = New System.Drawing.Size(24, 24)
        Me.lbl_432.TabIndex = 1
        Me.lbl_432.Text = "9"
        Me.lbl_432.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_409
        '
        Me.lbl_409.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_409.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_409.Location = New System.Drawing.Point(28, 71)
        Me.lbl_409.Name = "lbl_409"
        Me.lbl_409.Size = New System.Drawing.Size(24, 24)
        Me.lbl_409.TabIndex = 1
        Me.lbl_409.Text = "9"
        Me.lbl_409.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pan_10
        '
        Me.pan_10.BackColor = System.Drawing.Color.OldLace
        Me.pan_10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_10.Controls.Add(Me.lbl_Tage10)
        Me.pan_10.Controls.Add(Me.lbl_Monat_10)
        Me.pan_10.Controls.Add(Me.lbl_478)
        Me.pan_10.Controls.Add(Me.lbl_491)
        Me.pan_10.Controls.Add(Me.pic_Zeitlinie_Okt)
        Me.pan_10.Controls.Add(Me.lbl_492)
        Me.pan_10.Controls.Add(Me.lbl_451)
        Me.pan_10.Controls.Add(Me.lbl_464)
        Me.pan_10.Controls.Add(Me.lbl_452)
        Me.pan_10.Controls.Add(Me.lbl_477)
        Me.pan_10.Controls.Add(Me.lbl_479)
        Me.pan_10.Controls.Add(Me.lbl_465)
        Me.pan_10.Controls.Add(Me.lbl_475)
        Me.pan_10.Controls.Add(Me.lbl_480)
        Me.pan_10.Controls.Add(Me.lbl_463)
        Me.pan_10.Controls.Add(Me.lbl_453)
        Me.pan_10.Controls.Add(Me.lbl_489)
        Me.pan_10.Controls.Add(Me.lbl_466)
        Me.pan_10.Controls.Add(Me.lbl_476)
        Me.pan_10.Controls.Add(Me.lbl_481)
        Me.pan_10.Controls.Add(Me.lbl_461)
        Me.pan_10.Controls.Add(Me.lbl_455)
        Me.pan_10.Controls.Add(Me.lbl_490)
        Me.pan_10.Controls.Add(Me.lbl_467)
        Me.pan_10.Controls.Add(Me.lbl_474)
        Me.pan_10.Controls.Add(Me.lbl_483)
        Me.pan_10.Controls.Add(Me.lbl_462)
        Me.pan_10.Controls.Add(Me.lbl_458)
        Me.pan_10.Controls.Add(Me.lbl_488)
        Me.pan_10.Controls.Add(Me.lbl_469)
        Me.pan_10.Controls.Add(Me.lbl_471)
        Me.pan_10.Controls.Add(Me.lbl_486)
        Me.pan_10.Controls.Add(Me.lbl_460)
        Me.pan_10.Controls.Add(Me.lbl_456)
        Me.pan_10.Controls.Add(Me.lbl_485)
        Me.pan_10.Controls.Add(Me.lbl_472)
        Me.pan_10.Controls.Add(Me.lbl_473)
        Me.pan_10.Controls.Add(Me.lbl_484)
        Me.pan_10.Controls.Add(Me.lbl_457)
        Me.pan_10.Controls.Add(Me.lbl_454)
        Me.pan_10.Controls.Add(Me.lbl_487)
        Me.pan_10.Controls.Add(Me.lbl_470)
        Me.pan_10.Controls.Add(Me.lbl_468)
        Me.pan_10.Controls.Add(Me.lbl_482)
        Me.pan_10.Controls.Add(Me.lbl_459)
        Me.pan_10.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.pan_10.Location = New System.Drawing.Point(200, 497)
        Me.pan_10.Name = "pan_10"
        Me.pan_10.Size = New System.Drawing.Size(182, 200)
        Me.pan_10.TabIndex = 0
        '
        'lbl_Tage10
        '
        Me.lbl_Tage10.AutoSize = True
        Me.lbl_Tage10.BackColor = System.Drawing.Color.SpringGreen
        Me.lbl_Tage10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Tage10.ForeColor = System.Drawing.Color.Black
        Me.lbl_Tage10.Location = New System.Drawing.Point(3, 28)
        Me.lbl_Tage10.Name = "lbl_Tage10"
        Me.lbl_Tage10.Size = New System.Drawing.Size(174, 16)
        Me.lbl_Tage10.TabIndex = 3
        Me.lbl_Tage10.Text = "Mo   Di   Mi   Do   Fr   Sa  So"
        '
        'lbl_Monat_10
        '
        Me.lbl_Monat_10.AutoSize = True
        Me.lbl_Monat_10.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Monat_10.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Monat_10.ForeColor = System.Drawing.Color.Black
        Me.lbl_Monat_10.Location = New System.Drawing.Point(3, 2)
        Me.lbl_Monat_10.Name = "lbl_Monat_10"
        Me.lbl_Monat_10.Size = New System.Drawing.Size(67, 21)
        Me.lbl_Monat_10.TabIndex = 2
        Me.lbl_Monat_10.Text = "Oktober"
        '
        'lbl_478
        '
        Me.lbl_478.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_478.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_478.Location = New System.Drawing.Point(153, 121)
        Me.lbl_478.Name = "lbl_478"
        Me.lbl_478.Size = New System.Drawing.Size(24, 24)
        Me.lbl_478.TabIndex = 1
        Me.lbl_478.Text = "9"
        Me.lbl_478.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_491
        '
        Me.lbl_491.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_491.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_491.Location = New System.Drawing.Point(128, 171)
        Me.lbl_491.Name = "lbl_491"
        Me.lbl_491.Size = New System.Drawing.Size(24, 24)
        Me.lbl_491.TabIndex = 1
        Me.lbl_491.Text = "9"
        Me.lbl_491.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pic_Zeitlinie_Okt
        '
        Me.pic_Zeitlinie_Okt.BackColor = System.Drawing.Color.Transparent
        Me.pic_Zeitlinie_Okt.Image = CType(resources.GetObject("pic_Zeitlinie_Okt.Image"), System.Drawing.Image)
        Me.pic_Zeitlinie_Okt.Location = New System.Drawing.Point(153, 2)
        Me.pic_Zeitlinie_Okt.Name = "pic_Zeitlinie_Okt"
        Me.pic_Zeitlinie_Okt.Size = New System.Drawing.Size(24, 24)
        Me.pic_Zeitlinie_Okt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Zeitlinie_Okt.TabIndex = 214
        Me.pic_Zeitlinie_Okt.TabStop = False
        Me.pic_Zeitlinie_Okt.Visible = False
        '
        'lbl_492
        '
        Me.lbl_492.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_492.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_492.Location = New System.Drawing.Point(153, 171)
        Me.lbl_492.Name = "lbl_492"
        Me.lbl_492.Size = New System.Drawing.Size(24, 24)
        Me.lbl_492.TabIndex = 1
        Me.lbl_492.Text = "9"
        Me.lbl_492.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_451
        '
        Me.lbl_451.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_451.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_451.Location = New System.Drawing.Point(3, 46)
        Me.lbl_451.Name = "lbl_451"
        Me.lbl_451.Size = New System.Drawing.Size(24, 24)
        Me.lbl_451.TabIndex = 1
        Me.lbl_451.Text = "9"
        Me.lbl_451.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_464
        '
        Me.lbl_464.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_464.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_464.Location = New System.Drawing.Point(153, 71)
        Me.lbl_464.Name = "lbl_464"
        Me.lbl_464.Size = New System.Drawing.Size(24, 24)
        Me.lbl_464.TabIndex = 1
        Me.lbl_464.Text = "9"
        Me.lbl_464.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_452
        '
        Me.lbl_452.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_452.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_452.Location = New System.Drawing.Point(28, 46)
        Me.lbl_452.Name = "lbl_452"
        Me.lbl_452.Size = New System.Drawing.Size(24, 24)
        Me.lbl_452.TabIndex = 1
        Me.lbl_452.Text = "9"
        Me.lbl_452.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_477
        '
        Me.lbl_477.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_477.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_477.Location = New System.Drawing.Point(128, 121)
        Me.lbl_477.Name = "lbl_477"
        Me.lbl_477.Size = New System.Drawing.Size(24, 24)
        Me.lbl_477.TabIndex = 1
        Me.lbl_477.Text = "9"
        Me.lbl_477.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_479
        '
        Me.lbl_479.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_479.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_479.Location = New System.Drawing.Point(3, 146)
        Me.lbl_479.Name = "lbl_479"
        Me.lbl_479.Size = New System.Drawing.Size(24, 24)
        Me.lbl_479.TabIndex = 1
        Me.lbl_479.Text = "9"
        Me.lbl_479.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_465
        '
        Me.lbl_465.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_465.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_465.Location = New System.Drawing.Point(3, 96)
        Me.lbl_465.Name = "lbl_465"
        Me.lbl_465.Size = New System.Drawing.Size(24, 24)
        Me.lbl_465.TabIndex = 1
        Me.lbl_465.Text = "9"
        Me.lbl_465.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_475
        '
        Me.lbl_475.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_475.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_475.Location = New System.Drawing.Point(78, 121)
        Me.lbl_475.Name = "lbl_475"
        Me.lbl_475.Size = New System.Drawing.Size(24, 24)
        Me.lbl_475.TabIndex = 1
        Me.lbl_475.Text = "9"
        Me.lbl_475.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_480
        '
        Me.lbl_480.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_480.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_480.Location = New System.Drawing.Point(28, 146)
        Me.lbl_480.Name = "lbl_480"
        Me.lbl_480.Size = New System.Drawing.Size(24, 24)
        Me.lbl_480.TabIndex = 1
        Me.lbl_480.Text = "9"
        Me.lbl_480.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_463
        '
        Me.lbl_463.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_463.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_463.Location = New System.Drawing.Point(128, 71)
        Me.lbl_463.Name = "lbl_463"
        Me.lbl_463.Size = New System.Drawing.Size(24, 24)
        Me.lbl_463.TabIndex = 1
        Me.lbl_463.Text = "9"
        Me.lbl_463.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_453
        '
        Me.lbl_453.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_453.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_453.Location = New System.Drawing.Point(53, 46)
        Me.lbl_453.Name = "lbl_453"
        Me.lbl_453.Size = New System.Drawing.Size(24, 24)
        Me.lbl_453.TabIndex = 1
        Me.lbl_453.Text = "9"
        Me.lbl_453.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_489
        '
        Me.lbl_489.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_489.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_489.Location = New System.Drawing.Point(78, 171)
        Me.lbl_489.Name = "lbl_489"
        Me.lbl_489.Size = New System.Drawing.Size(24, 24)
        Me.lbl_489.TabIndex = 1
        Me.lbl_489.Text = "9"
        Me.lbl_489.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_466
        '
        Me.lbl_466.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_466.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_466.Location = New System.Drawing.Point(28, 96)
        Me.lbl_466.Name = "lbl_466"
        Me.lbl_466.Size = New System.Drawing.Size(24, 24)
        Me.lbl_466.TabIndex = 1
        Me.lbl_466.Text = "9"
        Me.lbl_466.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_476
        '
        Me.lbl_476.BackColor = System.Drawing.Color.WhiteSmoke
    End Sub

End Class
