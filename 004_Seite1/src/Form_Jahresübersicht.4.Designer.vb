Partial Class Form_Jahresübersicht
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Jahresübersicht))
        Me.pic_Zeitlinie_Jun.Image = CType(resources.GetObject("pic_Zeitlinie_Jun.Image"), System.Drawing.Image)
        Me.pic_Zeitlinie_Jun.Location = New System.Drawing.Point(153, 2)
        Me.pic_Zeitlinie_Jun.Name = "pic_Zeitlinie_Jun"
        Me.pic_Zeitlinie_Jun.Size = New System.Drawing.Size(24, 24)
        Me.pic_Zeitlinie_Jun.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Zeitlinie_Jun.TabIndex = 214
        Me.pic_Zeitlinie_Jun.TabStop = False
        Me.pic_Zeitlinie_Jun.Visible = False
        '
        'lbl_292
        '
        Me.lbl_292.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_292.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_292.Location = New System.Drawing.Point(153, 171)
        Me.lbl_292.Name = "lbl_292"
        Me.lbl_292.Size = New System.Drawing.Size(24, 24)
        Me.lbl_292.TabIndex = 1
        Me.lbl_292.Text = "9"
        Me.lbl_292.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_251
        '
        Me.lbl_251.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_251.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_251.Location = New System.Drawing.Point(3, 46)
        Me.lbl_251.Name = "lbl_251"
        Me.lbl_251.Size = New System.Drawing.Size(24, 24)
        Me.lbl_251.TabIndex = 1
        Me.lbl_251.Text = "9"
        Me.lbl_251.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_264
        '
        Me.lbl_264.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_264.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_264.Location = New System.Drawing.Point(153, 71)
        Me.lbl_264.Name = "lbl_264"
        Me.lbl_264.Size = New System.Drawing.Size(24, 24)
        Me.lbl_264.TabIndex = 1
        Me.lbl_264.Text = "9"
        Me.lbl_264.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_252
        '
        Me.lbl_252.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_252.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_252.Location = New System.Drawing.Point(28, 46)
        Me.lbl_252.Name = "lbl_252"
        Me.lbl_252.Size = New System.Drawing.Size(24, 24)
        Me.lbl_252.TabIndex = 1
        Me.lbl_252.Text = "9"
        Me.lbl_252.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_277
        '
        Me.lbl_277.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_277.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_277.Location = New System.Drawing.Point(128, 121)
        Me.lbl_277.Name = "lbl_277"
        Me.lbl_277.Size = New System.Drawing.Size(24, 24)
        Me.lbl_277.TabIndex = 1
        Me.lbl_277.Text = "9"
        Me.lbl_277.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_279
        '
        Me.lbl_279.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_279.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_279.Location = New System.Drawing.Point(3, 146)
        Me.lbl_279.Name = "lbl_279"
        Me.lbl_279.Size = New System.Drawing.Size(24, 24)
        Me.lbl_279.TabIndex = 1
        Me.lbl_279.Text = "9"
        Me.lbl_279.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_265
        '
        Me.lbl_265.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_265.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_265.Location = New System.Drawing.Point(3, 96)
        Me.lbl_265.Name = "lbl_265"
        Me.lbl_265.Size = New System.Drawing.Size(24, 24)
        Me.lbl_265.TabIndex = 1
        Me.lbl_265.Text = "9"
        Me.lbl_265.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_275
        '
        Me.lbl_275.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_275.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_275.Location = New System.Drawing.Point(78, 121)
        Me.lbl_275.Name = "lbl_275"
        Me.lbl_275.Size = New System.Drawing.Size(24, 24)
        Me.lbl_275.TabIndex = 1
        Me.lbl_275.Text = "9"
        Me.lbl_275.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_280
        '
        Me.lbl_280.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_280.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_280.Location = New System.Drawing.Point(28, 146)
        Me.lbl_280.Name = "lbl_280"
        Me.lbl_280.Size = New System.Drawing.Size(24, 24)
        Me.lbl_280.TabIndex = 1
        Me.lbl_280.Text = "9"
        Me.lbl_280.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_263
        '
        Me.lbl_263.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_263.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_263.Location = New System.Drawing.Point(128, 71)
        Me.lbl_263.Name = "lbl_263"
        Me.lbl_263.Size = New System.Drawing.Size(24, 24)
        Me.lbl_263.TabIndex = 1
        Me.lbl_263.Text = "9"
        Me.lbl_263.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tt_Kalender.SetToolTip(Me.lbl_263, "Testanzeige Ereignis")
        '
        'lbl_253
        '
        Me.lbl_253.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_253.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_253.Location = New System.Drawing.Point(53, 46)
        Me.lbl_253.Name = "lbl_253"
        Me.lbl_253.Size = New System.Drawing.Size(24, 24)
        Me.lbl_253.TabIndex = 1
        Me.lbl_253.Text = "9"
        Me.lbl_253.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_289
        '
        Me.lbl_289.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_289.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_289.Location = New System.Drawing.Point(78, 171)
        Me.lbl_289.Name = "lbl_289"
        Me.lbl_289.Size = New System.Drawing.Size(24, 24)
        Me.lbl_289.TabIndex = 1
        Me.lbl_289.Text = "9"
        Me.lbl_289.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_266
        '
        Me.lbl_266.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_266.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_266.Location = New System.Drawing.Point(28, 96)
        Me.lbl_266.Name = "lbl_266"
        Me.lbl_266.Size = New System.Drawing.Size(24, 24)
        Me.lbl_266.TabIndex = 1
        Me.lbl_266.Text = "9"
        Me.lbl_266.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_276
        '
        Me.lbl_276.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_276.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_276.Location = New System.Drawing.Point(103, 121)
        Me.lbl_276.Name = "lbl_276"
        Me.lbl_276.Size = New System.Drawing.Size(24, 24)
        Me.lbl_276.TabIndex = 1
        Me.lbl_276.Text = "9"
        Me.lbl_276.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_281
        '
        Me.lbl_281.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_281.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_281.Location = New System.Drawing.Point(53, 146)
        Me.lbl_281.Name = "lbl_281"
        Me.lbl_281.Size = New System.Drawing.Size(24, 24)
        Me.lbl_281.TabIndex = 1
        Me.lbl_281.Text = "9"
        Me.lbl_281.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_261
        '
        Me.lbl_261.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_261.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_261.Location = New System.Drawing.Point(78, 71)
        Me.lbl_261.Name = "lbl_261"
        Me.lbl_261.Size = New System.Drawing.Size(24, 24)
        Me.lbl_261.TabIndex = 1
        Me.lbl_261.Text = "9"
        Me.lbl_261.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_255
        '
        Me.lbl_255.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_255.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_255.Location = New System.Drawing.Point(103, 46)
        Me.lbl_255.Name = "lbl_255"
        Me.lbl_255.Size = New System.Drawing.Size(24, 24)
        Me.lbl_255.TabIndex = 1
        Me.lbl_255.Text = "9"
        Me.lbl_255.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_290
        '
        Me.lbl_290.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_290.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_290.Location = New System.Drawing.Point(103, 171)
        Me.lbl_290.Name = "lbl_290"
        Me.lbl_290.Size = New System.Drawing.Size(24, 24)
        Me.lbl_290.TabIndex = 1
        Me.lbl_290.Text = "9"
        Me.lbl_290.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_267
        '
        Me.lbl_267.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_267.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_267.Location = New System.Drawing.Point(53, 96)
        Me.lbl_267.Name = "lbl_267"
        Me.lbl_267.Size = New System.Drawing.Size(24, 24)
        Me.lbl_267.TabIndex = 1
        Me.lbl_267.Text = "9"
        Me.lbl_267.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_274
        '
        Me.lbl_274.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_274.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_274.Location = New System.Drawing.Point(53, 121)
        Me.lbl_274.Name = "lbl_274"
        Me.lbl_274.Size = New System.Drawing.Size(24, 24)
        Me.lbl_274.TabIndex = 1
        Me.lbl_274.Text = "9"
        Me.lbl_274.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_283
        '
        Me.lbl_283.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_283.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_283.Location = New System.Drawing.Point(103, 146)
        Me.lbl_283.Name = "lbl_283"
        Me.lbl_283.Size = New System.Drawing.Size(24, 24)
        Me.lbl_283.TabIndex = 1
        Me.lbl_283.Text = "9"
        Me.lbl_283.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_262
        '
        Me.lbl_262.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_262.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_262.Location = New System.Drawing.Point(103, 71)
        Me.lbl_262.Name = "lbl_262"
        Me.lbl_262.Size = New System.Drawing.Size(24, 24)
        Me.lbl_262.TabIndex = 1
        Me.lbl_262.Text = "9"
        Me.lbl_262.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_258
        '
        Me.lbl_258.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_258.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_258.Location = New System.Drawing.Point(3, 71)
        Me.lbl_258.Name = "lbl_258"
        Me.lbl_258.Size = New System.Drawing.Size(24, 24)
        Me.lbl_258.TabIndex = 1
        Me.lbl_258.Text = "9"
        Me.lbl_258.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_288
        '
        Me.lbl_288.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_288.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_288.Location = New System.Drawing.Point(53, 171)
        Me.lbl_288.Name = "lbl_288"
        Me.lbl_288.Size = New System.Drawing.Size(24, 24)
        Me.lbl_288.TabIndex = 1
        Me.lbl_288.Text = "9"
        Me.lbl_288.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_269
        '
        Me.lbl_269.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_269.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_269.Location = New System.Drawing.Point(103, 96)
        Me.lbl_269.Name = "lbl_269"
        Me.lbl_269.Size = New System.Drawing.Size(24, 24)
        Me.lbl_269.TabIndex = 1
        Me.lbl_269.Text = "9"
        Me.lbl_269.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_271
        '
        Me.lbl_271.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_271.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_271.Location = New System.Drawing.Point(153, 96)
        Me.lbl_271.Name = "lbl_271"
        Me.lbl_271.Size = New System.Drawing.Size(24, 24)
        Me.lbl_271.TabIndex = 1
        Me.lbl_271.Text = "9"
        Me.lbl_271.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_286
        '
        Me.lbl_286.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_286.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_286.Location = New System.Drawing.Point(3, 171)
        Me.lbl_286.Name = "lbl_286"
        Me.lbl_286.Size = New System.Drawing.Size(24, 24)
        Me.lbl_286.TabIndex = 1
        Me.lbl_286.Text = "9"
        Me.lbl_286.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_260
        '
        Me.lbl_260.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_260.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_260.Location = New System.Drawing.Point(53, 71)
        Me.lbl_260.Name = "lbl_260"
        Me.lbl_260.Size = New System.Drawing.Size(24, 24)
        Me.lbl_260.TabIndex = 1
        Me.lbl_260.Text = "9"
        Me.lbl_260.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_256
        '
        Me.lbl_256.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_256.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_256.Location = New System.Drawing.Point(128, 46)
        Me.lbl_256.Name = "lbl_256"
        Me.lbl_256.Size = New System.Drawing.Size(24, 24)
        Me.lbl_256.TabIndex = 1
        Me.lbl_256.Text = "9"
        Me.lbl_256.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_285
        '
        Me.lbl_285.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_285.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_285.Location = New System.Drawing.Point(153, 146)
        Me.lbl_285.Name = "lbl_285"
        Me.lbl_285.Size = New System.Drawing.Size(24, 24)
        Me.lbl_285.TabIndex = 1
        Me.lbl_285.Text = "9"
        Me.lbl_285.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_272
        '
        Me.lbl_272.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_272.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_272.Location = New System.Drawing.Point(3, 121)
        Me.lbl_272.Name = "lbl_272"
        Me.lbl_272.Size = New System.Drawing.Size(24, 24)
        Me.lbl_272.TabIndex = 1
        Me.lbl_272.Text = "9"
        Me.lbl_272.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_273
        '
        Me.lbl_273.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_273.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_273.Location = New System.Drawing.Point(28, 121)
        Me.lbl_273.Name = "lbl_273"
        Me.lbl_273.Size = New System.Drawing.Size(24, 24)
        Me.lbl_273.TabIndex = 1
        Me.lbl_273.Text = "9"
        Me.lbl_273.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_284
        '
        Me.lbl_284.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_284.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_284.Location = New System.Drawing.Point(128, 146)
        Me.lbl_284.Name = "lbl_284"
        Me.lbl_284.Size = New System.Drawing.Size(24, 24)
        Me.lbl_284.TabIndex = 1
        Me.lbl_284.Text = "9"
        Me.lbl_284.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_257
        '
        Me.lbl_257.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_257.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_257.Location = New System.Drawing.Point(153, 46)
        Me.lbl_257.Name = "lbl_257"
        Me.lbl_257.Size = New System.Drawing.Size(24, 24)
        Me.lbl_257.TabIndex = 1
        Me.lbl_257.Text = "9"
        Me.lbl_257.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_254
        '
        Me.lbl_254.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_254.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_254.Location = New System.Drawing.Point(78, 46)
        Me.lbl_254.Name = "lbl_254"
        Me.lbl_254.Size = New System.Drawing.Size(24, 24)
        Me.lbl_254.TabIndex = 1
        Me.lbl_254.Text = "9"
        Me.lbl_254.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_287
        '
        Me.lbl_287.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_287.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_287.Location = New System.Drawing.Point(28, 171)
        Me.lbl_287.Name = "lbl_287"
        Me.lbl_287.Size = New System.Drawing.Size(24, 24)
        Me.lbl_287.TabIndex = 1
        Me.lbl_287.Text = "9"
        Me.lbl_287.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_270
        '
        Me.lbl_270.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_270.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_270.Location = New System.Drawing.Point(128, 96)
        Me.lbl_270.Name = "lbl_270"
        Me.lbl_270.Size = New System.Drawing.Size(24, 24)
        Me.lbl_270.TabIndex = 1
        Me.lbl_270.Text = "9"
        Me.lbl_270.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_268
        '
        Me.lbl_268.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_268.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_268.Location = New System.Drawing.Point(78, 96)
        Me.lbl_268.Name = "lbl_268"
        Me.lbl_268.Size = New System.Drawing.Size(24, 24)
        Me.lbl_268.TabIndex = 1
        Me.lbl_268.Text = "9"
        Me.lbl_268.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_282
        '
        Me.lbl_282.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_282.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_282.Location = New System.Drawing.Point(78, 146)
        Me.lbl_282.Name = "lbl_282"
        Me.lbl_282.Size = New System.Drawing.Size(24, 24)
        Me.lbl_282.TabIndex = 1
        Me.lbl_282.Text = "9"
        Me.lbl_282.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_259
        '
        Me.lbl_259.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_259.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_259.Location = New System.Drawing.Point(28, 71)
        Me.lbl_259.Name = "lbl_259"
        Me.lbl_259.Size = New System.Drawing.Size(24, 24)
        Me.lbl_259.TabIndex = 1
        Me.lbl_259.Text = "9"
        Me.lbl_259.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pan_7
        '
        Me.pan_7.BackColor = System.Drawing.Color.OldLace
        Me.pan_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_7.Controls.Add(Me.lbl_Tage7)
        Me.pan_7.Controls.Add(Me.lbl_Monat_7)
        Me.pan_7.Controls.Add(Me.lbl_328)
        Me.pan_7.Controls.Add(Me.lbl_341)
        Me.pan_7.Controls.Add(Me.pic_Zeitlinie_Jul)
        Me.pan_7.Controls.Add(Me.lbl_342)
        Me.pan_7.Controls.Add(Me.lbl_301)
        Me.pan_7.Controls.Add(Me.lbl_314)
        Me.pan_7.Controls.Add(Me.lbl_302)
        Me.pan_7.Controls.Add(Me.lbl_327)
        Me.pan_7.Controls.Add(Me.lbl_329)
        Me.pan_7.Controls.Add(Me.lbl_315)
        Me.pan_7.Controls.Add(Me.lbl_325)
        Me.pan_7.Controls.Add(Me.lbl_330)
        Me.pan_7.Controls.Add(Me.lbl_313)
        Me.pan_7.Controls.Add(Me.lbl_303)
        Me.pan_7.Controls.Add(Me.lbl_339)
        Me.pan_7.Controls.Add(Me.lbl_316)
        Me.pan_7.Controls.Add(Me.lbl_326)
        Me.pan_7.Controls.Add(Me.lbl_331)
        Me.pan_7.Controls.Add(Me.lbl_311)
        Me.pan_7.Controls.Add(Me.lbl_305)
        Me.pan_7.Controls.Add(Me.lbl_340)
        Me.pan_7.Controls.Add(Me.lbl_317)
        Me.pan_7.Controls.Add(Me.lbl_324)
        Me.pan_7.Controls.Add(Me.lbl_333)
        Me.pan_7.Controls.Add(Me.lbl_312)
        Me.pan_7.Controls.Add(Me.lbl_308)
        Me.pan_7.Controls.Add(Me.lbl_338)
        Me.pan_7.Controls.Add(Me.lbl_319)
        Me.pan_7.Controls.Add(Me.lbl_321)
        Me.pan_7.Controls.Add(Me.lbl_336)
        Me.pan_7.Controls.Add(Me.lbl_310)
        Me.pan_7.Controls.Add(Me.lbl_306)
        Me.pan_7.Controls.Add(Me.lbl_335)
        Me.pan_7.Controls.Add(Me.lbl_322)
        Me.pan_7.Controls.Add(Me.lbl_323)
        Me.pan_7.Controls.Add(Me.lbl_334)
        Me.pan_7.Controls.Add(Me.lbl_307)
        Me.pan_7.Controls.Add(Me.lbl_304)
        Me.pan_7.Controls.Add(Me.lbl_337)
        Me.pan_7.Controls.Add(Me.lbl_320)
        Me.pan_7.Controls.Add(Me.lbl_318)
        Me.pan_7.Controls.Add(Me.lbl_332)
        Me.pan_7.Controls.Add(Me.lbl_309)
        Me.pan_7.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.pan_7.Location = New System.Drawing.Point(389, 289)
        Me.pan_7.Name = "pan_7"
        Me.pan_7.Size = New System.Drawing.Size(182, 200)
        Me.pan_7.TabIndex = 0
        '
        'lbl_Tage7
        '
        Me.lbl_Tage7.AutoSize = True
        Me.lbl_Tage7.BackColor = System.Drawing.Color.SpringGreen
        Me.lbl_Tage7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Tage7.ForeColor = System.Drawing.Color.Black
        Me.lbl_Tage7.Location = New System.Drawing.Point(3, 28)
        Me.lbl_Tage7.Name = "lbl_Tage7"
        Me.lbl_Tage7.Size = New System.Drawing.Size(174, 16)
        Me.lbl_Tage7.TabIndex = 3
        Me.lbl_Tage7.Text = "Mo   Di   Mi   Do   Fr   Sa  So"
        '
        'lbl_Monat_7
        '
        Me.lbl_Monat_7.AutoSize = True
        Me.lbl_Monat_7.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Monat_7.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Monat_7.ForeColor = System.Drawing.Color.Black
        Me.lbl_Monat_7.Location = New System.Drawing.Point(3, 2)
        Me.lbl_Monat_7.Name = "lbl_Monat_7"
        Me.lbl_Monat_7.Size = New System.Drawing.Size(33, 21)
        Me.lbl_Monat_7.TabIndex = 2
        Me.lbl_Monat_7.Text = "Juli"
        '
        'lbl_328
        '
        Me.lbl_328.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_328.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_328.Location = New System.Drawing.Point(153, 121)
        Me.lbl_328.Name = "lbl_328"
        Me.lbl_328.Size = New System.Drawing.Size(24, 24)
        Me.lbl_328.TabIndex = 1
        Me.lbl_328.Text = "9"
        Me.lbl_328.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_341
        '
        Me.lbl_341.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_341.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_341.Location = New System.Drawing.Point(128, 171)
        Me.lbl_341.Name = "lbl_341"
        Me.lbl_341.Size = New System.Drawing.Size(24, 24)
        Me.lbl_341.TabIndex = 1
        Me.lbl_341.Text = "9"
        Me.lbl_341.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pic_Zeitlinie_Jul
        '
        Me.pic_Zeitlinie_Jul.BackColor = System.Drawing.Color.Transparent
        Me.pic_Zeitlinie_Jul.Image = CType(resources.GetObject("pic_Zeitlinie_Jul.Image"), System.Drawing.Image)
        Me.pic_Zeitlinie_Jul.Location = New System.Drawing.Point(153, 2)
        Me.pic_Zeitlinie_Jul.Name = "pic_Zeitlinie_Jul"
        Me.pic_Zeitlinie_Jul.Size = New System.Drawing.Size(24, 24)
        Me.pic_Zeitlinie_Jul.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Zeitlinie_Jul.TabIndex = 214
        Me.pic_Zeitlinie_Jul.TabStop = False
        Me.pic_Zeitlinie_Jul.Visible = False
        '
        'lbl_342
        '
        Me.lbl_342.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_342.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_342.Location = New System.Drawing.Point(153, 171)
        Me.lbl_342.Name = "lbl_342"
        Me.lbl_342.Size = New System.Drawing.Size(24, 24)
        Me.lbl_342.TabIndex = 1
        Me.lbl_342.Text = "9"
        Me.lbl_342.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_301
        '
        Me.lbl_301.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_301.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_301.Location = New System.Drawing.Point(3, 46)
        Me.lbl_301.Name = "lbl_301"
        Me.lbl_301.Size = New System.Drawing.Size(24, 24)
        Me.lbl_301.TabIndex = 1
        Me.lbl_301.Text = "9"
        Me.lbl_301.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_314
        '
        Me.lbl_314.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_314.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_314.Location = New System.Drawing.Point(153, 71)
        Me.lbl_314.Name = "lbl_314"
        Me.lbl_314.Size = New System.Drawing.Size(24, 24)
        Me.lbl_314.TabIndex = 1
        Me.lbl_314.Text = "9"
        Me.lbl_314.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_302
        '
        Me.lbl_302.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_302.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_302.Location = New System.Drawing.Point(28, 46)
        Me.lbl_302.Name = "lbl_302"
        Me.lbl_302.Size = New System.Drawing.Size(24, 24)
        Me.lbl_302.TabIndex = 1
        Me.lbl_302.Text = "9"
        Me.lbl_302.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_327
        '
        Me.lbl_327.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_327.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_327.Location = New System.Drawing.Point(128, 121)
        Me.lbl_327.Name = "lbl_327"
        Me.lbl_327.Size = New System.Drawing.Size(24, 24)
        Me.lbl_327.TabIndex = 1
        Me.lbl_327.Text = "9"
        Me.lbl_327.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_329
        '
        Me.lbl_329.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_329.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_329.Location = New System.Drawing.Point(3, 146)
        Me.lbl_329.Name = "lbl_329"
        Me.lbl_329.Size = New System.Drawing.Size(24, 24)
        Me.lbl_329.TabIndex = 1
        Me.lbl_329.Text = "9"
        Me.lbl_329.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_315
        '
        Me.lbl_315.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_315.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_315.Location = New System.Drawing.Point(3, 96)
        Me.lbl_315.Name = "lbl_315"
        Me.lbl_315.Size = New System.Drawing.Size(24, 24)
        Me.lbl_315.TabIndex = 1
        Me.lbl_315.Text = "9"
        Me.lbl_315.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_325
        '
        Me.lbl_325.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_325.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_325.Location = New System.Drawing.Point(78, 121)
        Me.lbl_325.Name = "lbl_325"
        Me.lbl_325.Size = New System.Drawing.Size(24, 24)
        Me.lbl_325.TabIndex = 1
        Me.lbl_325.Text = "9"
        Me.lbl_325.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_330
        '
        Me.lbl_330.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_330.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_330.Location = New System.Drawing.Point(28, 146)
        Me.lbl_330.Name = "lbl_330"
        Me.lbl_330.Size = New System.Drawing.Size(24, 24)
        Me.lbl_330.TabIndex = 1
        Me.lbl_330.Text = "9"
        Me.lbl_330.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_313
        '
        Me.lbl_313.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_313.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_313.Location = New System.Drawing.Point(128, 71)
        Me.lbl_313.Name = "lbl_313"
        Me.lbl_313.Size = New System.Drawing.Size(24, 24)
        Me.lbl_313.TabIndex = 1
        Me.lbl_313.Text = "9"
        Me.lbl_313.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_303
        '
        Me.lbl_303.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_303.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_303.Location = New System.Drawing.Point(53, 46)
        Me.lbl_303.Name = "lbl_303"
        Me.lbl_303.Size = New System.Drawing.Size(24, 24)
        Me.lbl_303.TabIndex = 1
        Me.lbl_303.Text = "9"
        Me.lbl_303.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_339
        '
        Me.lbl_339.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_339.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_339.Location = New System.Drawing.Point(78, 171)
        Me.lbl_339.Name = "lbl_339"
        Me.lbl_339.Size = New System.Drawing.Size(24, 24)
        Me.lbl_339.TabIndex = 1
        Me.lbl_339.Text = "9"
        Me.lbl_339.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_316
        '
        Me.lbl_316.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_316.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_316.Location = New System.Drawing.Point(28, 96)
        Me.lbl_316.Name = "lbl_316"
        Me.lbl_316.Size = New System.Drawing.Size(24, 24)
        Me.lbl_316.TabIndex = 1
        Me.lbl_316.Text = "9"
        Me.lbl_316.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_326
        '
        Me.lbl_326.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_326.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_326.Location = New System.Drawing.Point(103, 121)
        Me.lbl_326.Name = "lbl_326"
        Me.lbl_326.Size = New System.Drawing.Size(24, 24)
        Me.lbl_326.TabIndex = 1
        Me.lbl_326.Text = "9"
        Me.lbl_326.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_331
        '
        Me.lbl_331.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_331.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_331.Location = New System.Drawing.Point(53, 146)
        Me.lbl_331.Name = "lbl_331"
        Me.lbl_331.Size = New System.Drawing.Size(24, 24)
        Me.lbl_331.TabIndex = 1
        Me.lbl_331.Text = "9"
        Me.lbl_331.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_311
        '
        Me.lbl_311.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_311.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_311.Location = New System.Drawing.Point(78, 71)
        Me.lbl_311.Name = "lbl_311"
        Me.lbl_311.Size = New System.Drawing.Size(24, 24)
        Me.lbl_311.TabIndex = 1
        Me.lbl_311.Text = "9"
        Me.lbl_311.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_305
        '
        Me.lbl_305.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_305.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_305.Location = New System.Drawing.Point(103, 46)
        Me.lbl_305.Name = "lbl_305"
        Me.lbl_305.Size = New System.Drawing.Size(24, 24)
        Me.lbl_305.TabIndex = 1
        Me.lbl_305.Text = "9"
        Me.lbl_305.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_340
        '
        Me.lbl_340.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_340.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_340.Location = New System.Drawing.Point(103, 171)
        Me.lbl_340.Name = "lbl_340"
        Me.lbl_340.Size = New System.Drawing.Size(24, 24)
        Me.lbl_340.TabIndex = 1
        Me.lbl_340.Text = "9"
        Me.lbl_340.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_317
        '
        Me.lbl_317.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_317.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_317.Location = New System.Drawing.Point(53, 96)
        Me.lbl_317.Name = "lbl_317"
        Me.lbl_317.Size = New System.Drawing.Size(24, 24)
        Me.lbl_317.TabIndex = 1
        Me.lbl_317.Text = "9"
        Me.lbl_317.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_324
        '
        Me.lbl_324.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_324.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_324.Location = New System.Drawing.Point(53, 121)
        Me.lbl_324.Name = "lbl_324"
        Me.lbl_324.Size = New System.Drawing.Size(24, 24)
        Me.lbl_324.TabIndex = 1
        Me.lbl_324.Text = "9"
        Me.lbl_324.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_333
        '
        Me.lbl_333.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_333.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_333.Location = New System.Drawing.Point(103, 146)
        Me.lbl_333.Name = "lbl_333"
        Me.lbl_333.Size = New System.Drawing.Size(24, 24)
        Me.lbl_333.TabIndex = 1
        Me.lbl_333.Text = "9"
        Me.lbl_333.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_312
        '
        Me.lbl_312.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_312.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_312.Location = New System.Drawing.Point(103, 71)
        Me.lbl_312.Name = "lbl_312"
        Me.lbl_312.Size = New System.Drawing.Size(24, 24)
        Me.lbl_312.TabIndex = 1
        Me.lbl_312.Text = "9"
        Me.lbl_312.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_308
        '
        Me.lbl_308.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_308.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_308.Location = New System.Drawing.Point(3, 71)
        Me.lbl_308.Name = "lbl_308"
        Me.lbl_308.Size = New System.Drawing.Size(24, 24)
        Me.lbl_308.TabIndex = 1
        Me.lbl_308.Text = "9"
        Me.lbl_308.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_338
        '
        Me.lbl_338.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_338.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_338.Location = New System.Drawing.Point(53, 171)
        Me.lbl_338.Name = "lbl_338"
        Me.lbl_338.Size = New System.Drawing.Size(24, 24)
        Me.lbl_338.TabIndex = 1
        Me.lbl_338.Text = "9"
        Me.lbl_338.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_319
        '
        Me.lbl_319.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_319.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_319.Location = New System.Drawing.Point(103, 96)
        Me.lbl_319.Name = "lbl_319"
        Me.lbl_319.Size = New System.Drawing.Size(24, 24)
        Me.lbl_319.TabIndex = 1
        Me.lbl_319.Text = "9"
        Me.lbl_319.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_321
        '
        Me.lbl_321.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_321.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_321.Location = New System.Drawing.Point(153, 96)
        Me.lbl_321.Name = "lbl_321"
        Me.lbl_321.Size = New System.Drawing.Size(24, 24)
        Me.lbl_321.TabIndex = 1
        Me.lbl_321.Text = "9"
        Me.lbl_321.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_336
        '
        Me.lbl_336.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_336.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_336.Location = New System.Drawing.Point(3, 171)
        Me.lbl_336.Name = "lbl_336"
        Me.lbl_336.Size = New System.Drawing.Size(24, 24)
        Me.lbl_336.TabIndex = 1
        Me.lbl_336.Text = "9"
        Me.lbl_336.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_310
        '
        Me.lbl_310.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_310.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_310.Location = New System.Drawing.Point(53, 71)
        Me.lbl_310.Name = "lbl_310"
        Me.lbl_310.Size = New System.Drawing.Size(24, 24)
        Me.lbl_310.TabIndex = 1
        Me.lbl_310.Text = "9"
        Me.lbl_310.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_306
        '
        Me.lbl_306.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_306.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_306.Location = New System.Drawing.Point(128, 46)
        Me.lbl_306.Name = "lbl_306"
        Me.lbl_306.Size = New System.Drawing.Size(24, 24)
        Me.lbl_306.TabIndex = 1
        Me.lbl_306.Text = "9"
        Me.lbl_306.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_335
        '
        Me.lbl_335.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_335.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_335.Location = New System.Drawing.Point(153, 146)
        Me.lbl_335.Name = "lbl_335"
        Me.lbl_335.Size = New System.Drawing.Size(24, 24)
        Me.lbl_335.TabIndex = 1
        Me.lbl_335.Text = "9"
        Me.lbl_335.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_322
        '
        Me.lbl_322.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_322.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_322.Location = New System.Drawing.Point(3, 121)
        Me.lbl_322.Name = "lbl_322"
        Me.lbl_322.Size = New System.Drawing.Size(24, 24)
        Me.lbl_322.TabIndex = 1
        Me.lbl_322.Text = "9"
        Me.lbl_322.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_323
        '
        Me.lbl_323.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_323.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_323.Location = New System.Drawing.Point(28, 121)
        Me.lbl_323.Name = "lbl_323"
        Me.lbl_323.Size = New System.Drawing.Size(24, 24)
        Me.lbl_323.TabIndex = 1
        Me.lbl_323.Text = "9"
        Me.lbl_323.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_334
        '
        Me.lbl_334.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_334.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_334.Location = New System.Drawing.Point(128, 146)
        Me.lbl_334.Name = "lbl_334"
        Me.lbl_334.Size = New System.Drawing.Size(24, 24)
        Me.lbl_334.TabIndex = 1
        Me.lbl_334.Text = "9"
        Me.lbl_334.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_307
        '
        Me.lbl_307.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_307.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_307.Location = New System.Drawing.Point(153, 46)
        Me.lbl_307.Name = "lbl_307"
        Me.lbl_307.Size = New System.Drawing.Size(24, 24)
        Me.lbl_307.TabIndex = 1
        Me.lbl_307.Text = "9"
        Me.lbl_307.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_304
        '
        Me.lbl_304.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_304.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_304.Location = New System.Drawing.Point(78, 46)
        Me.lbl_304.Name = "lbl_304"
        Me.lbl_304.Size = New System.Drawing.Size(24, 24)
        Me.lbl_304.TabIndex = 1
        Me.lbl_304.Text = "9"
        Me.lbl_304.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_337
        '
        Me.lbl_337.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_337.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_337.Location = New System.Drawing.Point(28, 171)
        Me.lbl_337.Name = "lbl_337"
        Me.lbl_337.Size = New System.Drawing.Size(24, 24)
        Me.lbl_337.TabIndex = 1
        Me.lbl_337.Text = "9"
        Me.lbl_337.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_320
        '
        Me.lbl_320.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_320.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_320.Location = New System.Drawing.Point(128, 96)
        Me.lbl_320.Name = "lbl_320"
        Me.lbl_320.Size = New System.Drawing.Size(24, 24)
        Me.lbl_320.TabIndex = 1
        Me.lbl_320.Text = "9"
        Me.lbl_320.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_318
        '
        Me.lbl_318.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_318.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_318.Location = New System.Drawing.Point(78, 96)
        Me.lbl_318.Name = "lbl_318"
        Me.lbl_318.Size = New System.Drawing.Size(24, 24)
        Me.lbl_318.TabIndex = 1
        Me.lbl_318.Text = "9"
        Me.lbl_318.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_332
        '
        Me.lbl_332.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_332.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_332.Location = New System.Drawing.Point(78, 146)
        Me.lbl_332.Name = "lbl_332"
        Me.lbl_332.Size = New System.Drawing.Size(24, 24)
        Me.lbl_332.TabIndex = 1
        Me.lbl_332.Text = "9"
        Me.lbl_332.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_309
        '
        Me.lbl_309.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_309.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_309.Location = New System.Drawing.Point(28, 71)
        Me.lbl_309.Name = "lbl_309"
        Me.lbl_309.Size = New System.Drawing.Size(24, 24)
        Me.lbl_309.TabIndex = 1
        Me.lbl_309.Text = "9"
        Me.lbl_309.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pan_8
        '
        Me.pan_8.BackColor = System.Drawing.Color.OldLace
        Me.pan_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_8.Controls.Add(Me.lbl_Tage8)
        Me.pan_8.Controls.Add(Me.lbl_Monat_8)
        Me.pan_8.Controls.Add(Me.lbl_378)
        Me.pan_8.Controls.Add(Me.lbl_391)
        Me.pan_8.Controls.Add(Me.pic_Zeitlinie_Aug)
        Me.pan_8.Controls.Add(Me.lbl_392)
        Me.pan_8.Controls.Add(Me.lbl_351)
        Me.pan_8.Controls.Add(Me.lbl_364)
        Me.pan_8.Controls.Add(Me.lbl_352)
        Me.pan_8.Controls.Add(Me.lbl_377)
        Me.pan_8.Controls.Add(Me.lbl_379)
        Me.pan_8.Controls.Add(Me.lbl_365)
        Me.pan_8.Controls.Add(Me.lbl_375)
        Me.pan_8.Controls.Add(Me.lbl_380)
        Me.pan_8.Controls.Add(Me.lbl_363)
        Me.pan_8.Controls.Add(Me.lbl_353)
        Me.pan_8.Controls.Add(Me.lbl_389)
        Me.pan_8.Controls.Add(Me.lbl_366)
        Me.pan_8.Controls.Add(Me.lbl_376)
        Me.pan_8.Controls.Add(Me.lbl_381)
        Me.pan_8.Controls.Add(Me.lbl_361)
        Me.pan_8.Controls.Add(Me.lbl_355)
        Me.pan_8.Controls.Add(Me.lbl_390)
        Me.pan_8.Controls.Add(Me.lbl_367)
        Me.pan_8.Controls.Add(Me.lbl_374)
        Me.pan_8.Controls.Add(Me.lbl_383)
        Me.pan_8.Controls.Add(Me.lbl_362)
        Me.pan_8.Controls.Add(Me.lbl_358)
        Me.pan_8.Controls.Add(Me.lbl_388)
        Me.pan_8.Controls.Add(Me.lbl_369)
        Me.pan_8.Controls.Add(Me.lbl_371)
        Me.pan_8.Controls.Add(Me.lbl_386)
        Me.pan_8.Controls.Add(Me.lbl_360)
        Me.pan_8.Controls.Add(Me.lbl_356)
        Me.pan_8.Controls.Add(Me.lbl_385)
        Me.pan_8.Controls.Add(Me.lbl_372)
        Me.pan_8.Controls.Add(Me.lbl_373)
        Me.pan_8.Controls.Add(Me.lbl_384)
        Me.pan_8.Controls.Add(Me.lbl_357)
        Me.pan_8.Controls.Add(Me.lbl_354)
        Me.pan_8.Controls.Add(Me.lbl_387)
        Me.pan_8.Controls.Add(Me.lbl_370)
        Me.pan_8.Controls.Add(Me.lbl_368)
        Me.pan_8.Controls.Add(Me.lbl_382)
        Me.pan_8.Controls.Add(Me.lbl_359)
        Me.pan_8.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.pan_8.Location = New System.Drawing.Point(578, 289)
        Me.pan_8.Name = "pan_8"
        Me.pan_8.Size = New System.Drawing.Size(182, 200)
        Me.pan_8.TabIndex = 0
        '
        'lbl_Tage8
        '
        Me.lbl_Tage8.AutoSize = True
        Me.lbl_Tage8.BackColor = System.Drawing.Color.SpringGreen
        Me.lbl_Tage8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Tage8.ForeColor = System.Drawing.Color.Black
        Me.lbl_Tage8.Location = New System.Drawing.Point(3, 28)
        Me.lbl_Tage8.Name = "lbl_Tage8"
        Me.lbl_Tage8.Size = New System.Drawing.Size(174, 16)
        Me.lbl_Tage8.TabIndex = 3
        Me.lbl_Tage8.Text = "Mo   Di   Mi   Do   Fr   Sa  So"
        '
        'lbl_Monat_8
        '
        Me.lbl_Monat_8.AutoSize = True
        Me.lbl_Monat_8.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Monat_8.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Monat_8.ForeColor = System.Drawing.Color.Black
        Me.lbl_Monat_8.Location = New System.Drawing.Point(3, 2)
        Me.lbl_Monat_8.Name = "lbl_Monat_8"
        Me.lbl_Monat_8.Size = New System.Drawing.Size(59, 21)
        Me.lbl_Monat_8.TabIndex = 2
        Me.lbl_Monat_8.Text = "August"
        '
        'lbl_378
        '
        Me.lbl_378.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_378.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_378.Location = New System.Drawing.Point(153, 121)
        Me.lbl_378.Name = "lbl_378"
        Me.lbl_378.Size = New System.Drawing.Size(24, 24)
        Me.lbl_378.TabIndex = 1
        Me.lbl_378.Text = "9"
        Me.lbl_378.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_391
        '
        Me.lbl_391.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_391.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_391.Location = New System.Drawing.Point(128, 171)
        Me.lbl_391.Name = "lbl_391"
        Me.lbl_391.Size = New System.Drawing.Size(24, 24)
        Me.lbl_391.TabIndex = 1
        Me.lbl_391.Text = "9"
        Me.lbl_391.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pic_Zeitlinie_Aug
        '
        Me.pic_Zeitlinie_Aug.BackColor = System.Drawing.Color.Transparent
        Me.pic_Zeitlinie_Aug.Image = CType(resources.GetObject("pic_Zeitlinie_Aug.Image"), System.Drawing.Image)
        Me.pic_Zeitlinie_Aug.Location = New System.Drawing.Point(153, 2)
        Me.pic_Zeitlinie_Aug.Name = "pic_Zeitlinie_Aug"
        Me.pic_Zeitlinie_Aug.Size = New System.Drawing.Size(24, 24)
        Me.pic_Zeitlinie_Aug.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Zeitlinie_Aug.TabIndex = 214
        Me.pic_Zeitlinie_Aug.TabStop = False
        Me.pic_Zeitlinie_Aug.Visible = False
        '
        'lbl_392
        '
        Me.lbl_392.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_392.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_392.Location = New System.Drawing.Point(153, 171)
        Me.lbl_392.Name = "lbl_392"
        Me.lbl_392.Size = New System.Drawing.Size(24, 24)
        Me.lbl_392.TabIndex = 1
        Me.lbl_392.Text = "9"
        Me.lbl_392.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_351
        '
        Me.lbl_351.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_351.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_351.Location = New System.Drawing.Point(3, 46)
        Me.lbl_351.Name = "lbl_351"
        Me.lbl_351.Size = New System.Drawing.Size(24, 24)
        Me.lbl_351.TabIndex = 1
        Me.lbl_351.Text = "9"
        Me.lbl_351.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_364
        '
        Me.lbl_364.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_364.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_364.Location = New System.Drawing.Point(153, 71)
        Me.lbl_364.Name = "lbl_364"
        Me.lbl_364.Size = New System.Drawing.Size(24, 24)
        Me.lbl_364.TabIndex = 1
        Me.lbl_364.Text = "9"
        Me.lbl_364.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_352
        '
        Me.lbl_352.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_352.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_352.Location = New System.Drawing.Point(28, 46)
        Me.lbl_352.Name = "lbl_352"
        Me.lbl_352.Size = New System.Drawing.Size(24, 24)
        Me.lbl_352.TabIndex = 1
        Me.lbl_352.Text = "9"
        Me.lbl_352.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_377
        '
        Me.lbl_377.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_377.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_377.Location = New System.Drawing.Point(128, 121)
        Me.lbl_377.Name = "lbl_377"
        Me.lbl_377.Size = New System.Drawing.Size(24, 24)
        Me.lbl_377.TabIndex = 1
        Me.lbl_377.Text = "9"
        Me.lbl_377.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_379
        '
        Me.lbl_379.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_379.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_379.Location = New System.Drawing.Point(3, 146)
        Me.lbl_379.Name = "lbl_379"
        Me.lbl_379.Size = New System.Drawing.Size(24, 24)
        Me.lbl_379.TabIndex = 1
        Me.lbl_379.Text = "9"
        Me.lbl_379.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_365
        '
        Me.lbl_365.BackColor = System.Drawing.Color.WhiteSmoke

    End Sub

End Class
