Partial Class Form_Jahresübersicht
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Jahresübersicht))
        Me.pan_1 = New System.Windows.Forms.Panel()
        Me.lbl_Tage1 = New System.Windows.Forms.Label()
        Me.lbl_Monat_1 = New System.Windows.Forms.Label()
        Me.lbl_28 = New System.Windows.Forms.Label()
        Me.lbl_41 = New System.Windows.Forms.Label()
        Me.pic_Zeitlinie_Jan = New System.Windows.Forms.PictureBox()
        Me.lbl_42 = New System.Windows.Forms.Label()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.lbl_14 = New System.Windows.Forms.Label()
        Me.lbl_2 = New System.Windows.Forms.Label()
        Me.lbl_27 = New System.Windows.Forms.Label()
        Me.lbl_29 = New System.Windows.Forms.Label()
        Me.lbl_15 = New System.Windows.Forms.Label()
        Me.lbl_25 = New System.Windows.Forms.Label()
        Me.lbl_30 = New System.Windows.Forms.Label()
        Me.lbl_13 = New System.Windows.Forms.Label()
        Me.lbl_3 = New System.Windows.Forms.Label()
        Me.lbl_39 = New System.Windows.Forms.Label()
        Me.lbl_16 = New System.Windows.Forms.Label()
        Me.lbl_26 = New System.Windows.Forms.Label()
        Me.lbl_31 = New System.Windows.Forms.Label()
        Me.lbl_11 = New System.Windows.Forms.Label()
        Me.lbl_5 = New System.Windows.Forms.Label()
        Me.lbl_40 = New System.Windows.Forms.Label()
        Me.lbl_17 = New System.Windows.Forms.Label()
        Me.lbl_24 = New System.Windows.Forms.Label()
        Me.lbl_33 = New System.Windows.Forms.Label()
        Me.lbl_12 = New System.Windows.Forms.Label()
        Me.lbl_8 = New System.Windows.Forms.Label()
        Me.lbl_38 = New System.Windows.Forms.Label()
        Me.lbl_19 = New System.Windows.Forms.Label()
        Me.lbl_21 = New System.Windows.Forms.Label()
        Me.lbl_36 = New System.Windows.Forms.Label()
        Me.lbl_10 = New System.Windows.Forms.Label()
        Me.lbl_6 = New System.Windows.Forms.Label()
        Me.lbl_35 = New System.Windows.Forms.Label()
        Me.lbl_22 = New System.Windows.Forms.Label()
        Me.lbl_23 = New System.Windows.Forms.Label()
        Me.lbl_34 = New System.Windows.Forms.Label()
        Me.lbl_7 = New System.Windows.Forms.Label()
        Me.lbl_4 = New System.Windows.Forms.Label()
        Me.lbl_37 = New System.Windows.Forms.Label()
        Me.lbl_20 = New System.Windows.Forms.Label()
        Me.lbl_18 = New System.Windows.Forms.Label()
        Me.lbl_32 = New System.Windows.Forms.Label()
        Me.lbl_9 = New System.Windows.Forms.Label()
        Me.pan_2 = New System.Windows.Forms.Panel()
        Me.lbl_Tage2 = New System.Windows.Forms.Label()
        Me.lbl_Monat_2 = New System.Windows.Forms.Label()
        Me.lbl_78 = New System.Windows.Forms.Label()
        Me.lbl_91 = New System.Windows.Forms.Label()
        Me.pic_Zeitlinie_Feb = New System.Windows.Forms.PictureBox()
        Me.lbl_92 = New System.Windows.Forms.Label()
        Me.lbl_51 = New System.Windows.Forms.Label()
        Me.lbl_64 = New System.Windows.Forms.Label()
        Me.lbl_52 = New System.Windows.Forms.Label()
        Me.lbl_77 = New System.Windows.Forms.Label()
        Me.lbl_79 = New System.Windows.Forms.Label()
        Me.lbl_65 = New System.Windows.Forms.Label()
        Me.lbl_75 = New System.Windows.Forms.Label()
        Me.lbl_80 = New System.Windows.Forms.Label()
        Me.lbl_63 = New System.Windows.Forms.Label()
        Me.lbl_53 = New System.Windows.Forms.Label()
        Me.lbl_89 = New System.Windows.Forms.Label()
        Me.lbl_66 = New System.Windows.Forms.Label()
        Me.lbl_76 = New System.Windows.Forms.Label()
        Me.lbl_81 = New System.Windows.Forms.Label()
        Me.lbl_61 = New System.Windows.Forms.Label()
        Me.lbl_55 = New System.Windows.Forms.Label()
        Me.lbl_90 = New System.Windows.Forms.Label()
        Me.lbl_67 = New System.Windows.Forms.Label()
        Me.lbl_74 = New System.Windows.Forms.Label()
        Me.lbl_83 = New System.Windows.Forms.Label()
        Me.lbl_62 = New System.Windows.Forms.Label()
        Me.lbl_58 = New System.Windows.Forms.Label()
        Me.lbl_88 = New System.Windows.Forms.Label()
        Me.lbl_69 = New System.Windows.Forms.Label()
        Me.lbl_71 = New System.Windows.Forms.Label()
        Me.lbl_86 = New System.Windows.Forms.Label()
        Me.lbl_60 = New System.Windows.Forms.Label()
        Me.lbl_56 = New System.Windows.Forms.Label()
        Me.lbl_85 = New System.Windows.Forms.Label()
        Me.lbl_72 = New System.Windows.Forms.Label()
        Me.lbl_73 = New System.Windows.Forms.Label()
        Me.lbl_84 = New System.Windows.Forms.Label()
        Me.lbl_57 = New System.Windows.Forms.Label()
        Me.lbl_54 = New System.Windows.Forms.Label()
        Me.lbl_87 = New System.Windows.Forms.Label()
        Me.lbl_70 = New System.Windows.Forms.Label()
        Me.lbl_68 = New System.Windows.Forms.Label()
        Me.lbl_82 = New System.Windows.Forms.Label()
        Me.lbl_59 = New System.Windows.Forms.Label()
        Me.pan_3 = New System.Windows.Forms.Panel()
        Me.lbl_Tage3 = New System.Windows.Forms.Label()
        Me.lbl_Monat_3 = New System.Windows.Forms.Label()
        Me.lbl_128 = New System.Windows.Forms.Label()
        Me.lbl_141 = New System.Windows.Forms.Label()
        Me.pic_Zeitlinie_Mrz = New System.Windows.Forms.PictureBox()
        Me.lbl_142 = New System.Windows.Forms.Label()
        Me.lbl_101 = New System.Windows.Forms.Label()
        Me.lbl_114 = New System.Windows.Forms.Label()
        Me.lbl_102 = New System.Windows.Forms.Label()
        Me.lbl_127 = New System.Windows.Forms.Label()
        Me.lbl_129 = New System.Windows.Forms.Label()
        Me.lbl_115 = New System.Windows.Forms.Label()
        Me.lbl_125 = New System.Windows.Forms.Label()
        Me.lbl_130 = New System.Windows.Forms.Label()
        Me.lbl_113 = New System.Windows.Forms.Label()
        Me.lbl_103 = New System.Windows.Forms.Label()
        Me.lbl_139 = New System.Windows.Forms.Label()
        Me.lbl_116 = New System.Windows.Forms.Label()
        Me.lbl_126 = New System.Windows.Forms.Label()
        Me.lbl_131 = New System.Windows.Forms.Label()
        Me.lbl_111 = New System.Windows.Forms.Label()
        Me.lbl_105 = New System.Windows.Forms.Label()
        Me.lbl_140 = New System.Windows.Forms.Label()
        Me.lbl_117 = New System.Windows.Forms.Label()
        Me.lbl_124 = New System.Windows.Forms.Label()
        Me.lbl_133 = New System.Windows.Forms.Label()
        Me.lbl_112 = New System.Windows.Forms.Label()
        Me.lbl_108 = New System.Windows.Forms.Label()
        Me.lbl_138 = New System.Windows.Forms.Label()
        Me.lbl_119 = New System.Windows.Forms.Label()
        Me.lbl_121 = New System.Windows.Forms.Label()
        Me.lbl_136 = New System.Windows.Forms.Label()
        Me.lbl_110 = New System.Windows.Forms.Label()
        Me.lbl_106 = New System.Windows.Forms.Label()
        Me.lbl_135 = New System.Windows.Forms.Label()
        Me.lbl_122 = New System.Windows.Forms.Label()
        Me.lbl_123 = New System.Windows.Forms.Label()
        Me.lbl_134 = New System.Windows.Forms.Label()
        Me.lbl_107 = New System.Windows.Forms.Label()
        Me.lbl_104 = New System.Windows.Forms.Label()
        Me.lbl_137 = New System.Windows.Forms.Label()
        Me.lbl_120 = New System.Windows.Forms.Label()
        Me.lbl_118 = New System.Windows.Forms.Label()
        Me.lbl_132 = New System.Windows.Forms.Label()
        Me.lbl_109 = New System.Windows.Forms.Label()
        Me.pan_4 = New System.Windows.Forms.Panel()
        Me.lbl_Tage4 = New System.Windows.Forms.Label()
        Me.lbl_Monat_4 = New System.Windows.Forms.Label()
        Me.lbl_178 = New System.Windows.Forms.Label()
        Me.lbl_191 = New System.Windows.Forms.Label()
        Me.pic_Zeitlinie_Apr = New System.Windows.Forms.PictureBox()
        Me.lbl_192 = New System.Windows.Forms.Label()
        Me.lbl_151 = New System.Windows.Forms.Label()
        Me.lbl_164 = New System.Windows.Forms.Label()
        Me.lbl_152 = New System.Windows.Forms.Label()
        Me.lbl_177 = New System.Windows.Forms.Label()
        Me.lbl_179 = New System.Windows.Forms.Label()
        Me.lbl_165 = New System.Windows.Forms.Label()
        Me.lbl_175 = New System.Windows.Forms.Label()
        Me.lbl_180 = New System.Windows.Forms.Label()
        Me.lbl_163 = New System.Windows.Forms.Label()
        Me.lbl_153 = New System.Windows.Forms.Label()
        Me.lbl_189 = New System.Windows.Forms.Label()
        Me.lbl_166 = New System.Windows.Forms.Label()
        Me.lbl_176 = New System.Windows.Forms.Label()
        Me.lbl_181 = New System.Windows.Forms.Label()
        Me.lbl_161 = New System.Windows.Forms.Label()
        Me.lbl_155 = New System.Windows.Forms.Label()
        Me.lbl_190 = New System.Windows.Forms.Label()
        Me.lbl_167 = New System.Windows.Forms.Label()
        Me.lbl_174 = New System.Windows.Forms.Label()
        Me.lbl_183 = New System.Windows.Forms.Label()
        Me.lbl_162 = New System.Windows.Forms.Label()
        Me.lbl_158 = New System.Windows.Forms.Label()
        Me.lbl_188 = New System.Windows.Forms.Label()
        Me.lbl_169 = New System.Windows.Forms.Label()
        Me.lbl_171 = New System.Windows.Forms.Label()
        Me.lbl_186 = New System.Windows.Forms.Label()
        Me.lbl_160 = New System.Windows.Forms.Label()
        Me.lbl_156 = New System.Windows.Forms.Label()
        Me.lbl_185 = New System.Windows.Forms.Label()
        Me.lbl_172 = New System.Windows.Forms.Label()
        Me.lbl_173 = New System.Windows.Forms.Label()
        Me.lbl_184 = New System.Windows.Forms.Label()
        Me.lbl_157 = New System.Windows.Forms.Label()
        Me.lbl_154 = New System.Windows.Forms.Label()
        Me.lbl_187 = New System.Windows.Forms.Label()
        Me.lbl_170 = New System.Windows.Forms.Label()
        Me.lbl_168 = New System.Windows.Forms.Label()
        Me.lbl_182 = New System.Windows.Forms.Label()
        Me.lbl_159 = New System.Windows.Forms.Label()
        Me.pan_5 = New System.Windows.Forms.Panel()
        Me.lbl_Tage5 = New System.Windows.Forms.Label()
        Me.lbl_Monat_5 = New System.Windows.Forms.Label()
        Me.lbl_228 = New System.Windows.Forms.Label()
        Me.lbl_241 = New System.Windows.Forms.Label()
        Me.pic_Zeitlinie_Mai = New System.Windows.Forms.PictureBox()
        Me.lbl_242 = New System.Windows.Forms.Label()
        Me.lbl_201 = New System.Windows.Forms.Label()
        Me.lbl_214 = New System.Windows.Forms.Label()
        Me.lbl_202 = New System.Windows.Forms.Label()
        Me.lbl_227 = New System.Windows.Forms.Label()
        Me.lbl_229 = New System.Windows.Forms.Label()
        Me.lbl_215 = New System.Windows.Forms.Label()
        Me.lbl_225 = New System.Windows.Forms.Label()
        Me.lbl_230 = New System.Windows.Forms.Label()
        Me.lbl_213 = New System.Windows.Forms.Label()
        Me.lbl_203 = New System.Windows.Forms.Label()
        Me.lbl_239 = New System.Windows.Forms.Label()
        Me.lbl_216 = New System.Windows.Forms.Label()
        Me.lbl_226 = New System.Windows.Forms.Label()
        Me.lbl_231 = New System.Windows.Forms.Label()
        Me.lbl_211 = New System.Windows.Forms.Label()
        Me.lbl_205 = New System.Windows.Forms.Label()
        Me.lbl_240 = New System.Windows.Forms.Label()
        Me.lbl_217 = New System.Windows.Forms.Label()
        Me.lbl_224 = New System.Windows.Forms.Label()
        Me.lbl_233 = New System.Windows.Forms.Label()
        Me.lbl_212 = New System.Windows.Forms.Label()
        Me.lbl_208 = New System.Windows.Forms.Label()
        Me.lbl_238 = New System.Windows.Forms.Label()
        Me.lbl_219 = New System.Windows.Forms.Label()
        Me.lbl_221 = New System.Windows.Forms.Label()
        Me.lbl_236 = New System.Windows.Forms.Label()
        Me.lbl_210 = New System.Windows.Forms.Label()
        Me.lbl_206 = New System.Windows.Forms.Label()
        Me.lbl_235 = New System.Windows.Forms.Label()
        Me.lbl_222 = New System.Windows.Forms.Label()
        Me.lbl_223 = New System.Windows.Forms.Label()
        Me.lbl_234 = New System.Windows.Forms.Label()
        Me.lbl_207 = New System.Windows.Forms.Label()
        Me.lbl_204 = New System.Windows.Forms.Label()
        Me.lbl_237 = New System.Windows.Forms.Label()
        Me.lbl_220 = New System.Windows.Forms.Label()
        Me.lbl_218 = New System.Windows.Forms.Label()
        Me.lbl_232 = New System.Windows.Forms.Label()
        Me.lbl_209 = New System.Windows.Forms.Label()
        Me.pan_6 = New System.Windows.Forms.Panel()
        Me.lbl_Tage6 = New System.Windows.Forms.Label()
        Me.lbl_Monat_6 = New System.Windows.Forms.Label()
        Me.lbl_278 = New System.Windows.Forms.Label()
        Me.lbl_291 = New System.Windows.Forms.Label()
        Me.pic_Zeitlinie_Jun = New System.Windows.Forms.PictureBox()
        Me.lbl_292 = New System.Windows.Forms.Label()
        Me.lbl_251 = New System.Windows.Forms.Label()
        Me.lbl_264 = New System.Windows.Forms.Label()
        Me.lbl_252 = New System.Windows.Forms.Label()
        Me.lbl_277 = New System.Windows.Forms.Label()
        Me.lbl_279 = New System.Windows.Forms.Label()
        Me.lbl_265 = New System.Windows.Forms.Label()
        Me.lbl_275 = New System.Windows.Forms.Label()
        Me.lbl_280 = New System.Windows.Forms.Label()
        Me.lbl_263 = New System.Windows.Forms.Label()
        Me.lbl_253 = New System.Windows.Forms.Label()
        Me.lbl_289 = New System.Windows.Forms.Label()
        Me.lbl_266 = New System.Windows.Forms.Label()
        Me.lbl_276 = New System.Windows.Forms.Label()
        Me.lbl_281 = New System.Windows.Forms.Label()
        Me.lbl_261 = New System.Windows.Forms.Label()
        Me.lbl_255 = New System.Windows.Forms.Label()
        Me.lbl_290 = New System.Windows.Forms.Label()
        Me.lbl_267 = New System.Windows.Forms.Label()
        Me.lbl_274 = New System.Windows.Forms.Label()
        Me.lbl_283 = New System.Windows.Forms.Label()
        Me.lbl_262 = New System.Windows.Forms.Label()
        Me.lbl_258 = New System.Windows.Forms.Label()
        Me.lbl_288 = New System.Windows.Forms.Label()
        Me.lbl_269 = New System.Windows.Forms.Label()
        Me.lbl_271 = New System.Windows.Forms.Label()
        Me.lbl_286 = New System.Windows.Forms.Label()
        Me.lbl_260 = New System.Windows.Forms.Label()
        Me.lbl_256 = New System.Windows.Forms.Label()
        Me.lbl_285 = New System.Windows.Forms.Label()
        Me.lbl_272 = New System.Windows.Forms.Label()
        Me.lbl_273 = New System.Windows.Forms.Label()
        Me.lbl_284 = New System.Windows.Forms.Label()
        Me.lbl_257 = New System.Windows.Forms.Label()
        Me.lbl_254 = New System.Windows.Forms.Label()
        Me.lbl_287 = New System.Windows.Forms.Label()
        Me.lbl_270 = New System.Windows.Forms.Label()
        Me.lbl_268 = New System.Windows.Forms.Label()
        Me.lbl_282 = New System.Windows.Forms.Label()
        Me.lbl_259 = New System.Windows.Forms.Label()
        Me.pan_7 = New System.Windows.Forms.Panel()
        Me.lbl_Tage7 = New System.Windows.Forms.Label()
        Me.lbl_Monat_7 = New System.Windows.Forms.Label()
        Me.lbl_328 = New System.Windows.Forms.Label()
        Me.lbl_341 = New System.Windows.Forms.Label()
        Me.pic_Zeitlinie_Jul = New System.Windows.Forms.PictureBox()
        Me.lbl_342 = New System.Windows.Forms.Label()
        Me.lbl_301 = New System.Windows.Forms.Label()
        Me.lbl_314 = New System.Windows.Forms.Label()
        Me.lbl_302 = New System.Windows.Forms.Label()
        Me.lbl_327 = New System.Windows.Forms.Label()
        Me.lbl_329 = New System.Windows.Forms.Label()
        Me.lbl_315 = New System.Windows.Forms.Label()
        Me.lbl_325 = New System.Windows.Forms.Label()
        Me.lbl_330 = New System.Windows.Forms.Label()
        Me.lbl_313 = New System.Windows.Forms.Label()
        Me.lbl_303 = New System.Windows.Forms.Label()
        Me.lbl_339 = New System.Windows.Forms.Label()
        Me.lbl_316 = New System.Windows.Forms.Label()
        Me.lbl_326 = New System.Windows.Forms.Label()
        Me.lbl_331 = New System.Windows.Forms.Label()
        Me.lbl_311 = New System.Windows.Forms.Label()
        Me.lbl_305 = New System.Windows.Forms.Label()
        Me.lbl_340 = New System.Windows.Forms.Label()
        Me.lbl_317 = New System.Windows.Forms.Label()
        Me.lbl_324 = New System.Windows.Forms.Label()
        Me.lbl_333 = New System.Windows.Forms.Label()
        Me.lbl_312 = New System.Windows.Forms.Label()
        Me.lbl_308 = New System.Windows.Forms.Label()
        Me.lbl_338 = New System.Windows.Forms.Label()
        Me.lbl_319 = New System.Windows.Forms.Label()
        Me.lbl_321 = New System.Windows.Forms.Label()
        Me.lbl_336 = New System.Windows.Forms.Label()
        Me.lbl_310 = New System.Windows.Forms.Label()
        Me.lbl_306 = New System.Windows.Forms.Label()
        Me.lbl_335 = New System.Windows.Forms.Label()
        Me.lbl_322 = New System.Windows.Forms.Label()
        Me.lbl_323 = New System.Windows.Forms.Label()
        Me.lbl_334 = New System.Windows.Forms.Label()
        Me.lbl_307 = New System.Windows.Forms.Label()
        Me.lbl_304 = New System.Windows.Forms.Label()
        Me.lbl_337 = New System.Windows.Forms.Label()
        Me.lbl_320 = New System.Windows.Forms.Label()
        Me.lbl_318 = New System.Windows.Forms.Label()
        Me.lbl_332 = New System.Windows.Forms.Label()
        Me.lbl_309 = New System.Windows.Forms.Label()
        Me.pan_8 = New System.Windows.Forms.Panel()
        Me.lbl_Tage8 = New System.Windows.Forms.Label()
        Me.lbl_Monat_8 = New System.Windows.Forms.Label()
        Me.lbl_378 = New System.Windows.Forms.Label()
        Me.lbl_391 = New System.Windows.Forms.Label()
        Me.pic_Zeitlinie_Aug = New System.Windows.Forms.PictureBox()
        Me.lbl_392 = New System.Windows.Forms.Label()
        Me.lbl_351 = New System.Windows.Forms.Label()
        Me.lbl_364 = New System.Windows.Forms.Label()
        Me.lbl_352 = New System.Windows.Forms.Label()
        Me.lbl_377 = New System.Windows.Forms.Label()
        Me.lbl_379 = New System.Windows.Forms.Label()
        Me.lbl_365 = New System.Windows.Forms.Label()
        Me.lbl_375 = New System.Windows.Forms.Label()
        Me.lbl_380 = New System.Windows.Forms.Label()
        Me.lbl_363 = New System.Windows.Forms.Label()
        Me.lbl_353 = New System.Windows.Forms.Label()
        Me.lbl_389 = New System.Windows.Forms.Label()
        Me.lbl_366 = New System.Windows.Forms.Label()
        Me.lbl_376 = New System.Windows.Forms.Label()
        Me.lbl_381 = New System.Windows.Forms.Label()
        Me.lbl_361 = New System.Windows.Forms.Label()
        Me.lbl_355 = New System.Windows.Forms.Label()
        Me.lbl_390 = New System.Windows.Forms.Label()
        Me.lbl_367 = New System.Windows.Forms.Label()
        Me.lbl_374 = New System.Windows.Forms.Label()
        Me.lbl_383 = New System.Windows.Forms.Label()
        Me.lbl_362 = New System.Windows.Forms.Label()
        Me.lbl_358 = New System.Windows.Forms.Label()
        Me.lbl_388 = New System.Windows.Forms.Label()
        Me.lbl_369 = New System.Windows.Forms.Label()
        Me.lbl_371 = New System.Windows.Forms.Label()
        Me.lbl_386 = New System.Windows.Forms.Label()
        Me.lbl_360 = New System.Windows.Forms.Label()
        Me.lbl_356 = New System.Windows.Forms.Label()
        Me.lbl_385 = New System.Windows.Forms.Label()
        Me.lbl_372 = New System.Windows.Forms.Label()
        Me.lbl_373 = New System.Windows.Forms.Label()
        Me.lbl_384 = New System.Windows.Forms.Label()
        Me.lbl_357 = New System.Windows.Forms.Label()
        Me.lbl_354 = New System.Windows.Forms.Label()
        Me.lbl_387 = New System.Windows.Forms.Label()
        Me.lbl_370 = New System.Windows.Forms.Label()
        Me.lbl_368 = New System.Windows.Forms.Label()
        Me.lbl_382 = New System.Windows.Forms.Label()
        Me.lbl_359 = New System.Windows.Forms.Label()
        Me.pan_9 = New System.Windows.Forms.Panel()
        Me.lbl_Tage9 = New System.Windows.Forms.Label()
        Me.lbl_Monat_9 = New System.Windows.Forms.Label()
        Me.lbl_428 = New System.Windows.Forms.Label()
        Me.lbl_441 = New System.Windows.Forms.Label()
        Me.pic_Zeitlinie_Sep = New System.Windows.Forms.PictureBox()
        Me.lbl_442 = New System.Windows.Forms.Label()
        Me.lbl_401 = New System.Windows.Forms.Label()
        Me.lbl_414 = New System.Windows.Forms.Label()
        Me.lbl_402 = New System.Windows.Forms.Label()
        Me.lbl_427 = New System.Windows.Forms.Label()
        Me.lbl_429 = New System.Windows.Forms.Label()
        Me.lbl_415 = New System.Windows.Forms.Label()
        Me.lbl_425 = New System.Windows.Forms.Label()
        Me.lbl_430 = New System.Windows.Forms.Label()
        Me.lbl_413 = New System.Windows.Forms.Label()
        Me.lbl_403 = New System.Windows.Forms.Label()
        Me.lbl_439 = New System.Windows.Forms.Label()
        Me.lbl_416 = New System.Windows.Forms.Label()
        Me.lbl_426 = New System.Windows.Forms.Label()
        Me.lbl_431 = New System.Windows.Forms.Label()
        Me.lbl_411 = New System.Windows.Forms.Label()
        Me.lbl_405 = New System.Windows.Forms.Label()
        Me.lbl_440 = New System.Windows.Forms.Label()
        Me.lbl_417 = New System.Windows.Forms.Label()
        Me.lbl_424 = New System.Windows.Forms.Label()
        Me.lbl_433 = New System.Windows.Forms.Label()
        Me.lbl_412 = New System.Windows.Forms.Label()
        Me.lbl_408 = New System.Windows.Forms.Label()
        Me.lbl_438 = New System.Windows.Forms.Label()
        Me.lbl_419 = New System.Windows.Forms.Label()
        Me.lbl_421 = New System.Windows.Forms.Label()
        Me.lbl_436 = New System.Windows.Forms.Label()
        Me.lbl_410 = New System.Windows.Forms.Label()
        Me.lbl_406 = New System.Windows.Forms.Label()
        Me.lbl_435 = New System.Windows.Forms.Label()
        Me.lbl_422 = New System.Windows.Forms.Label()
        Me.lbl_423 = New System.Windows.Forms.Label()
        Me.lbl_434 = New System.Windows.Forms.Label()
        Me.lbl_407 = New System.Windows.Forms.Label()
        Me.lbl_404 = New System.Windows.Forms.Label()
        Me.lbl_437 = New System.Windows.Forms.Label()
        Me.lbl_420 = New System.Windows.Forms.Label()
        Me.lbl_418 = New System.Windows.Forms.Label()
        Me.lbl_432 = New System.Windows.Forms.Label()
        Me.lbl_409 = New System.Windows.Forms.Label()
        Me.pan_10 = New System.Windows.Forms.Panel()
        Me.lbl_Tage10 = New System.Windows.Forms.Label()
        Me.lbl_Monat_10 = New System.Windows.Forms.Label()
        Me.lbl_478 = New System.Windows.Forms.Label()
        Me.lbl_491 = New System.Windows.Forms.Label()
        Me.pic_Zeitlinie_Okt = New System.Windows.Forms.PictureBox()
        Me.lbl_492 = New System.Windows.Forms.Label()
        Me.lbl_451 = New System.Windows.Forms.Label()
        Me.lbl_464 = New System.Windows.Forms.Label()
        Me.lbl_452 = New System.Windows.Forms.Label()
        Me.lbl_477 = New System.Windows.Forms.Label()
        Me.lbl_479 = New System.Windows.Forms.Label()
        Me.lbl_465 = New System.Windows.Forms.Label()
        Me.lbl_475 = New System.Windows.Forms.Label()
        Me.lbl_480 = New System.Windows.Forms.Label()
        Me.lbl_463 = New System.Windows.Forms.Label()
        Me.lbl_453 = New System.Windows.Forms.Label()
        Me.lbl_489 = New System.Windows.Forms.Label()
        Me.lbl_466 = New System.Windows.Forms.Label()
        Me.lbl_476 = New System.Windows.Forms.Label()
        Me.lbl_481 = New System.Windows.Forms.Label()
        Me.lbl_461 = New System.Windows.Forms.Label()
        Me.lbl_455 = New System.Windows.Forms.Label()
        Me.lbl_490 = New System.Windows.Forms.Label()
        Me.lbl_467 = New System.Windows.Forms.Label()
        Me.lbl_474 = New System.Windows.Forms.Label()
        Me.lbl_483 = New System.Windows.Forms.Label()
        Me.lbl_462 = New System.Windows.Forms.Label()
        Me.lbl_458 = New System.Windows.Forms.Label()
        Me.lbl_488 = New System.Windows.Forms.Label()
        Me.lbl_469 = New System.Windows.Forms.Label()
        Me.lbl_471 = New System.Windows.Forms.Label()
        Me.lbl_486 = New System.Windows.Forms.Label()
        Me.lbl_460 = New System.Windows.Forms.Label()
        Me.lbl_456 = New System.Windows.Forms.Label()
        Me.lbl_485 = New System.Windows.Forms.Label()
        Me.lbl_472 = New System.Windows.Forms.Label()
        Me.lbl_473 = New System.Windows.Forms.Label()
        Me.lbl_484 = New System.Windows.Forms.Label()
        Me.lbl_457 = New System.Windows.Forms.Label()
        Me.lbl_454 = New System.Windows.Forms.Label()
        Me.lbl_487 = New System.Windows.Forms.Label()
        Me.lbl_470 = New System.Windows.Forms.Label()
        Me.lbl_468 = New System.Windows.Forms.Label()
        Me.lbl_482 = New System.Windows.Forms.Label()
        Me.lbl_459 = New System.Windows.Forms.Label()
        Me.pan_11 = New System.Windows.Forms.Panel()
        Me.lbl_Tage11 = New System.Windows.Forms.Label()
        Me.lbl_Monat_11 = New System.Windows.Forms.Label()
        Me.lbl_528 = New System.Windows.Forms.Label()
        Me.lbl_541 = New System.Windows.Forms.Label()
        Me.pic_Zeitlinie_Nov = New System.Windows.Forms.PictureBox()
        Me.lbl_542 = New System.Windows.Forms.Label()
        Me.lbl_501 = New System.Windows.Forms.Label()
        Me.lbl_514 = New System.Windows.Forms.Label()
        Me.lbl_502 = New System.Windows.Forms.Label()
        Me.lbl_527 = New System.Windows.Forms.Label()
        Me.lbl_529 = New System.Windows.Forms.Label()
        Me.lbl_515 = New System.Windows.Forms.Label()
        Me.lbl_525 = New System.Windows.Forms.Label()
        Me.lbl_530 = New System.Windows.Forms.Label()
        Me.lbl_513 = New System.Windows.Forms.Label()
        Me.lbl_503 = New System.Windows.Forms.Label()
        Me.lbl_539 = New System.Windows.Forms.Label()
        Me.lbl_516 = New System.Windows.Forms.Label()
        Me.lbl_526 = New System.Windows.Forms.Label()
        Me.lbl_531 = New System.Windows.Forms.Label()
        Me.lbl_511 = New System.Windows.Forms.Label()
        Me.lbl_505 = New System.Windows.Forms.Label()
        Me.lbl_540 = New System.Windows.Forms.Label()
        Me.lbl_517 = New System.Windows.Forms.Label()
        Me.lbl_524 = New System.Windows.Forms.Label()
        Me.lbl_533 = New System.Windows.Forms.Label()
        Me.lbl_512 = New System.Windows.Forms.Label()
        Me.lbl_508 = New System.Windows.Forms.Label()
        Me.lbl_538 = New System.Windows.Forms.Label()
        Me.lbl_519 = New System.Windows.Forms.Label()
        Me.lbl_521 = New System.Windows.Forms.Label()
        Me.lbl_536 = New System.Windows.Forms.Label()
        Me.lbl_510 = New System.Windows.Forms.Label()
        Me.lbl_506 = New System.Windows.Forms.Label()
        Me.lbl_535 = New System.Windows.Forms.Label()
        Me.lbl_522 = New System.Windows.Forms.Label()
        Me.lbl_523 = New System.Windows.Forms.Label()
        Me.lbl_534 = New System.Windows.Forms.Label()
        Me.lbl_507 = New System.Windows.Forms.Label()
        Me.lbl_504 = New System.Windows.Forms.Label()
        Me.lbl_537 = New System.Windows.Forms.Label()
        Me.lbl_520 = New System.Windows.Forms.Label()
        Me.lbl_518 = New System.Windows.Forms.Label()
        Me.lbl_532 = New System.Windows.Forms.Label()
        Me.lbl_509 = New System.Windows.Forms.Label()
        Me.pan_12 = New System.Windows.Forms.Panel()
        Me.lbl_Tage12 = New System.Windows.Forms.Label()
        Me.lbl_Monat_12 = New System.Windows.Forms.Label()
        Me.lbl_578 = New System.Windows.Forms.Label()
        Me.lbl_591 = New System.Windows.Forms.Label()
        Me.pic_Zeitlinie_Dez = New System.Windows.Forms.PictureBox()
        Me.lbl_592 = New System.Windows.Forms.Label()
        Me.lbl_551 = New System.Windows.Forms.Label()
        Me.lbl_564 = New System.Windows.Forms.Label()
        Me.lbl_552 = New System.Windows.Forms.Label()
        Me.lbl_577 = New System.Windows.Forms.Label()
        Me.lbl_579 = New System.Windows.Forms.Label()
        Me.lbl_565 = New System.Windows.Forms.Label()
        Me.lbl_575 = New System.Windows.Forms.Label()
        Me.lbl_580 = New System.Windows.Forms.Label()
        Me.lbl_563 = New System.Windows.Forms.Label()
        Me.lbl_553 = New System.Windows.Forms.Label()
        Me.lbl_589 = New System.Windows.Forms.Label()
        Me.lbl_566 = New System.Windows.Forms.Label()
        Me.lbl_576 = New System.Windows.Forms.Label()
        Me.lbl_581 = New System.Windows.Forms.Label()
        Me.lbl_561 = New System.Windows.Forms.Label()
        Me.lbl_555 = New System.Windows.Forms.Label()
        Me.lbl_590 = New System.Windows.Forms.Label()
        Me.lbl_567 = New System.Windows.Forms.Label()
        Me.lbl_574 = New System.Windows.Forms.Label()
        Me.lbl_583 = New System.Windows.Forms.Label()
        Me.lbl_562 = New System.Windows.Forms.Label()
        Me.lbl_558 = New System.Windows.Forms.Label()
        Me.lbl_588 = New System.Windows.Forms.Label()
        Me.lbl_569 = New System.Windows.Forms.Label()
        Me.lbl_571 = New System.Windows.Forms.Label()
        Me.lbl_586 = New System.Windows.Forms.Label()
        Me.lbl_560 = New System.Windows.Forms.Label()
        Me.lbl_556 = New System.Windows.Forms.Label()
        Me.lbl_585 = New System.Windows.Forms.Label()
        Me.lbl_572 = New System.Windows.Forms.Label()
        Me.lbl_573 = New System.Windows.Forms.Label()
        Me.lbl_584 = New System.Windows.Forms.Label()
        Me.lbl_557 = New System.Windows.Forms.Label()
        Me.lbl_554 = New System.Windows.Forms.Label()
        Me.lbl_587 = New System.Windows.Forms.Label()
        Me.lbl_570 = New System.Windows.Forms.Label()
        Me.lbl_568 = New System.Windows.Forms.Label()
        Me.lbl_582 = New System.Windows.Forms.Label()
        Me.lbl_559 = New System.Windows.Forms.Label()
        Me.pan_Buttons = New System.Windows.Forms.Panel()
        Me.tt_Kalender = New System.Windows.Forms.ToolTip(Me.components)
        Me.rb_Real1 = New System.Windows.Forms.RadioButton()
        Me.rb_Real2 = New System.Windows.Forms.RadioButton()
        Me.rb_Fiktiv1 = New System.Windows.Forms.RadioButton()
        Me.rb_Fiktiv2 = New System.Windows.Forms.RadioButton()
        Me.btn_Create_Kalender = New System.Windows.Forms.Button()
        Me.t_CAL_ID = New System.Windows.Forms.TextBox()
        Me.lbl_Hilfe = New System.Windows.Forms.Label()
        Me.pic_ScrollRight = New System.Windows.Forms.PictureBox()
        Me.pic_ScrollLeft = New System.Windows.Forms.PictureBox()
        Me.btn_Cancel = New System.Windows.Forms.Button()
        Me.btn_Open_Kalender = New System.Windows.Forms.Button()
        Me.pic_ZeitlinieStorybeginn = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tim_MarkEvents = New System.Windows.Forms.Timer(Me.components)
        Me.pan_1.SuspendLayout()
        CType(Me.pic_Zeitlinie_Jan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_2.SuspendLayout()
        CType(Me.pic_Zeitlinie_Feb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_3.SuspendLayout()
        CType(Me.pic_Zeitlinie_Mrz, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_4.SuspendLayout()
        CType(Me.pic_Zeitlinie_Apr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_5.SuspendLayout()
        CType(Me.pic_Zeitlinie_Mai, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_6.SuspendLayout()
        CType(Me.pic_Zeitlinie_Jun, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_7.SuspendLayout()
        CType(Me.pic_Zeitlinie_Jul, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_8.SuspendLayout()
        CType(Me.pic_Zeitlinie_Aug, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_9.SuspendLayout()
        CType(Me.pic_Zeitlinie_Sep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_10.SuspendLayout()
        CType(Me.pic_Zeitlinie_Okt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_11.SuspendLayout()
        CType(Me.pic_Zeitlinie_Nov, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pan_12.SuspendLayout()
        CType(Me.pic_Zeitlinie_Dez, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_ScrollRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_ScrollLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_ZeitlinieStorybeginn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pan_1
        '
        Me.pan_1.BackColor = System.Drawing.Color.OldLace
        Me.pan_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pan_1.Controls.Add(Me.lbl_Tage1)
        Me.pan_1.Controls.Add(Me.lbl_Monat_1)
        Me.pan_1.Controls.Add(Me.lbl_28)
        Me.pan_1.Controls.Add(Me.lbl_41)
        Me.pan_1.Controls.Add(Me.pic_Zeitlinie_Jan)
        Me.pan_1.Controls.Add(Me.lbl_42)
        Me.pan_1.Controls.Add(Me.lbl_1)
        Me.pan_1.Controls.Add(Me.lbl_14)
        Me.pan_1.Controls.Add(Me.lbl_2)
        Me.pan_1.Controls.Add(Me.lbl_27)
        Me.pan_1.Controls.Add(Me.lbl_29)
        Me.pan_1.Controls.Add(Me.lbl_15)
        Me.pan_1.Controls.Add(Me.lbl_25)
        Me.pan_1.Controls.Add(Me.lbl_30)
        Me.pan_1.Controls.Add(Me.lbl_13)
        Me.pan_1.Controls.Add(Me.lbl_3)
        Me.pan_1.Controls.Add(Me.lbl_39)
        Me.pan_1.Controls.Add(Me.lbl_16)
        Me.pan_1.Controls.Add(Me.lbl_26)
        Me.pan_1.Controls.Add(Me.lbl_31)
        Me.pan_1.Controls.Add(Me.lbl_11)
        Me.pan_1.Controls.Add(Me.lbl_5)
        Me.pan_1.Controls.Add(Me.lbl_40)
        Me.pan_1.Controls.Add(Me.lbl_17)
        Me.pan_1.Controls.Add(Me.lbl_24)
        Me.pan_1.Controls.Add(Me.lbl_33)
        Me.pan_1.Controls.Add(Me.lbl_12)
        Me.pan_1.Controls.Add(Me.lbl_8)
        Me.pan_1.Controls.Add(Me.lbl_38)
        Me.pan_1.Controls.Add(Me.lbl_19)
        Me.pan_1.Controls.Add(Me.lbl_21)
        Me.pan_1.Controls.Add(Me.lbl_36)
        Me.pan_1.Controls.Add(Me.lbl_10)
        Me.pan_1.Controls.Add(Me.lbl_6)
        Me.pan_1.Controls.Add(Me.lbl_35)
        Me.pan_1.Controls.Add(Me.lbl_22)
        Me.pan_1.Controls.Add(Me.lbl_23)
        Me.pan_1.Controls.Add(Me.lbl_34)
        Me.pan_1.Controls.Add(Me.lbl_7)
        Me.pan_1.Controls.Add(Me.lbl_4)
        Me.pan_1.Controls.Add(Me.lbl_37)
        Me.pan_1.Controls.Add(Me.lbl_20)
        Me.pan_1.Controls.Add(Me.lbl_18)
        Me.pan_1.Controls.Add(Me.lbl_32)
        Me.pan_1.Controls.Add(Me.lbl_9)
        Me.pan_1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.pan_1.Location = New System.Drawing.Point(11, 81)
        Me.pan_1.Name = "pan_1"
        Me.pan_1.Size = New System.Drawing.Size(182, 200)
        Me.pan_1.TabIndex = 0
        '
        'lbl_Tage1
        '
        Me.lbl_Tage1.AutoSize = True
        Me.lbl_Tage1.BackColor = System.Drawing.Color.SpringGreen
        Me.lbl_Tage1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Tage1.ForeColor = System.Drawing.Color.Black
        Me.lbl_Tage1.Location = New System.Drawing.Point(3, 28)
        Me.lbl_Tage1.Name = "lbl_Tage1"
        Me.lbl_Tage1.Size = New System.Drawing.Size(174, 16)
        Me.lbl_Tage1.TabIndex = 3
        Me.lbl_Tage1.Text = "Mo   Di   Mi   Do   Fr   Sa  So"
        '
        'lbl_Monat_1
        '
        Me.lbl_Monat_1.AutoSize = True
        Me.lbl_Monat_1.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Monat_1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Monat_1.ForeColor = System.Drawing.Color.Black
        Me.lbl_Monat_1.Location = New System.Drawing.Point(3, 2)
        Me.lbl_Monat_1.Name = "lbl_Monat_1"
        Me.lbl_Monat_1.Size = New System.Drawing.Size(56, 21)
        Me.lbl_Monat_1.TabIndex = 2
        Me.lbl_Monat_1.Text = "Januar"
        '
        'lbl_28
        '
        Me.lbl_28.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_28.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_28.Location = New System.Drawing.Point(153, 121)
        Me.lbl_28.Name = "lbl_28"
        Me.lbl_28.Size = New System.Drawing.Size(24, 24)
        Me.lbl_28.TabIndex = 1
        Me.lbl_28.Text = "9"
        Me.lbl_28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_41
        '
        Me.lbl_41.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_41.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_41.Location = New System.Drawing.Point(128, 171)
        Me.lbl_41.Name = "lbl_41"
        Me.lbl_41.Size = New System.Drawing.Size(24, 24)
        Me.lbl_41.TabIndex = 1
        Me.lbl_41.Text = "9"
        Me.lbl_41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pic_Zeitlinie_Jan
        '
        Me.pic_Zeitlinie_Jan.BackColor = System.Drawing.Color.Transparent
        Me.pic_Zeitlinie_Jan.Image = CType(resources.GetObject("pic_Zeitlinie_Jan.Image"), System.Drawing.Image)
        Me.pic_Zeitlinie_Jan.Location = New System.Drawing.Point(153, 2)
        Me.pic_Zeitlinie_Jan.Name = "pic_Zeitlinie_Jan"
        Me.pic_Zeitlinie_Jan.Size = New System.Drawing.Size(24, 24)
        Me.pic_Zeitlinie_Jan.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_Zeitlinie_Jan.TabIndex = 214
        Me.pic_Zeitlinie_Jan.TabStop = False
        Me.pic_Zeitlinie_Jan.Visible = False
        '
        'lbl_42
        '
        Me.lbl_42.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_42.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_42.Location = New System.Drawing.Point(153, 171)
        Me.lbl_42.Name = "lbl_42"
        Me.lbl_42.Size = New System.Drawing.Size(24, 24)
        Me.lbl_42.TabIndex = 1
        Me.lbl_42.Text = "9"
        Me.lbl_42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_1
        '
        Me.lbl_1.BackColor = System.Drawing.Color.LightGray
        Me.lbl_1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_1.Location = New System.Drawing.Point(3, 46)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Size = New System.Drawing.Size(24, 24)
        Me.lbl_1.TabIndex = 1
        Me.lbl_1.Text = "1"
        Me.lbl_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_14
        '
        Me.lbl_14.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_14.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_14.Location = New System.Drawing.Point(153, 71)
        Me.lbl_14.Name = "lbl_14"
        Me.lbl_14.Size = New System.Drawing.Size(24, 24)
        Me.lbl_14.TabIndex = 1
        Me.lbl_14.Text = "14"
        Me.lbl_14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_2
        '
        Me.lbl_2.BackColor = System.Drawing.Color.LightGray
        Me.lbl_2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_2.Location = New System.Drawing.Point(28, 46)
        Me.lbl_2.Name = "lbl_2"
        Me.lbl_2.Size = New System.Drawing.Size(24, 24)
        Me.lbl_2.TabIndex = 1
        Me.lbl_2.Text = "2"
        Me.lbl_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_27
        '
        Me.lbl_27.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_27.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_27.Location = New System.Drawing.Point(128, 121)
        Me.lbl_27.Name = "lbl_27"
        Me.lbl_27.Size = New System.Drawing.Size(24, 24)
        Me.lbl_27.TabIndex = 1
        Me.lbl_27.Text = "9"
        Me.lbl_27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_29
        '
        Me.lbl_29.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_29.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_29.Location = New System.Drawing.Point(3, 146)
        Me.lbl_29.Name = "lbl_29"
        Me.lbl_29.Size = New System.Drawing.Size(24, 24)
        Me.lbl_29.TabIndex = 1
        Me.lbl_29.Text = "9"
        Me.lbl_29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_15
        '
        Me.lbl_15.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_15.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_15.Location = New System.Drawing.Point(3, 96)
        Me.lbl_15.Name = "lbl_15"
        Me.lbl_15.Size = New System.Drawing.Size(24, 24)
        Me.lbl_15.TabIndex = 1
        Me.lbl_15.Text = "9"
        Me.lbl_15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_25
        '
        Me.lbl_25.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_25.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_25.Location = New System.Drawing.Point(78, 121)
        Me.lbl_25.Name = "lbl_25"
        Me.lbl_25.Size = New System.Drawing.Size(24, 24)
        Me.lbl_25.TabIndex = 1
        Me.lbl_25.Text = "9"
        Me.lbl_25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_30
        '
        Me.lbl_30.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_30.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_30.Location = New System.Drawing.Point(28, 146)
        Me.lbl_30.Name = "lbl_30"
        Me.lbl_30.Size = New System.Drawing.Size(24, 24)
        Me.lbl_30.TabIndex = 1
        Me.lbl_30.Text = "9"
        Me.lbl_30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_13
        '
        Me.lbl_13.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_13.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_13.Location = New System.Drawing.Point(128, 71)
        Me.lbl_13.Name = "lbl_13"
        Me.lbl_13.Size = New System.Drawing.Size(24, 24)
        Me.lbl_13.TabIndex = 1
        Me.lbl_13.Text = "13"
        Me.lbl_13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_3
        '
        Me.lbl_3.BackColor = System.Drawing.Color.LightGray
        Me.lbl_3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_3.Location = New System.Drawing.Point(53, 46)
        Me.lbl_3.Name = "lbl_3"
        Me.lbl_3.Size = New System.Drawing.Size(24, 24)
        Me.lbl_3.TabIndex = 1
        Me.lbl_3.Text = "3"
        Me.lbl_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_39
        '
        Me.lbl_39.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_39.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_39.Location = New System.Drawing.Point(78, 171)
        Me.lbl_39.Name = "lbl_39"
        Me.lbl_39.Size = New System.Drawing.Size(24, 24)
        Me.lbl_39.TabIndex = 1
        Me.lbl_39.Text = "9"
        Me.lbl_39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_16
        '
        Me.lbl_16.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_16.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_16.Location = New System.Drawing.Point(28, 96)
        Me.lbl_16.Name = "lbl_16"
        Me.lbl_16.Size = New System.Drawing.Size(24, 24)
        Me.lbl_16.TabIndex = 1
        Me.lbl_16.Text = "9"
        Me.lbl_16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_26
        '
        Me.lbl_26.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_26.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_26.Location = New System.Drawing.Point(103, 121)
        Me.lbl_26.Name = "lbl_26"
        Me.lbl_26.Size = New System.Drawing.Size(24, 24)
        Me.lbl_26.TabIndex = 1
        Me.lbl_26.Text = "9"
        Me.lbl_26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_31
        '
        Me.lbl_31.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_31.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_31.Location = New System.Drawing.Point(53, 146)
        Me.lbl_31.Name = "lbl_31"
        Me.lbl_31.Size = New System.Drawing.Size(24, 24)
        Me.lbl_31.TabIndex = 1
        Me.lbl_31.Text = "9"
        Me.lbl_31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_11
        '
        Me.lbl_11.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_11.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_11.Location = New System.Drawing.Point(78, 71)
        Me.lbl_11.Name = "lbl_11"
        Me.lbl_11.Size = New System.Drawing.Size(24, 24)
        Me.lbl_11.TabIndex = 1
        Me.lbl_11.Text = "11"
        Me.lbl_11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_5
        '
        Me.lbl_5.BackColor = System.Drawing.Color.LightGray
        Me.lbl_5.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_5.Location = New System.Drawing.Point(103, 46)
        Me.lbl_5.Name = "lbl_5"
        Me.lbl_5.Size = New System.Drawing.Size(24, 24)
        Me.lbl_5.TabIndex = 1
        Me.lbl_5.Text = "5"
        Me.lbl_5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_40
        '
        Me.lbl_40.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_40.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_40.Location = New System.Drawing.Point(103, 171)
        Me.lbl_40.Name = "lbl_40"
        Me.lbl_40.Size = New System.Drawing.Size(24, 24)
        Me.lbl_40.TabIndex = 1
        Me.lbl_40.Text = "9"
        Me.lbl_40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_17
        '
        Me.lbl_17.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_17.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_17.Location = New System.Drawing.Point(53, 96)
        Me.lbl_17.Name = "lbl_17"
        Me.lbl_17.Size = New System.Drawing.Size(24, 24)
        Me.lbl_17.TabIndex = 1
        Me.lbl_17.Text = "9"
        Me.lbl_17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_24
        '
        Me.lbl_24.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_24.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_24.Location = New System.Drawing.Point(53, 121)
        Me.lbl_24.Name = "lbl_24"
        Me.lbl_24.Size = New System.Drawing.Size(24, 24)
        Me.lbl_24.TabIndex = 1
        Me.lbl_24.Text = "9"
        Me.lbl_24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_33
        '
        Me.lbl_33.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_33.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_33.Location = New System.Drawing.Point(103, 146)
        Me.lbl_33.Name = "lbl_33"
        Me.lbl_33.Size = New System.Drawing.Size(24, 24)
        Me.lbl_33.TabIndex = 1
        Me.lbl_33.Text = "9"
        Me.lbl_33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_12
        '
        Me.lbl_12.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_12.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_12.Location = New System.Drawing.Point(103, 71)
        Me.lbl_12.Name = "lbl_12"
        Me.lbl_12.Size = New System.Drawing.Size(24, 24)
        Me.lbl_12.TabIndex = 1
        Me.lbl_12.Text = "12"
        Me.lbl_12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_8
        '
        Me.lbl_8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_8.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_8.Location = New System.Drawing.Point(3, 71)
        Me.lbl_8.Name = "lbl_8"
        Me.lbl_8.Size = New System.Drawing.Size(24, 24)
        Me.lbl_8.TabIndex = 1
        Me.lbl_8.Text = "8"
        Me.lbl_8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_38
        '
        Me.lbl_38.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_38.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_38.Location = New System.Drawing.Point(53, 171)
        Me.lbl_38.Name = "lbl_38"
        Me.lbl_38.Size = New System.Drawing.Size(24, 24)
        Me.lbl_38.TabIndex = 1
        Me.lbl_38.Text = "9"
        Me.lbl_38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_19
        '
        Me.lbl_19.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_19.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_19.Location = New System.Drawing.Point(103, 96)
        Me.lbl_19.Name = "lbl_19"
        Me.lbl_19.Size = New System.Drawing.Size(24, 24)
        Me.lbl_19.TabIndex = 1
        Me.lbl_19.Text = "9"
        Me.lbl_19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_21
        '
        Me.lbl_21.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_21.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_21.Location = New System.Drawing.Point(153, 96)
        Me.lbl_21.Name = "lbl_21"
        Me.lbl_21.Size = New System.Drawing.Size(24, 24)
        Me.lbl_21.TabIndex = 1
        Me.lbl_21.Text = "9"
        Me.lbl_21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_36
        '
        Me.lbl_36.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_36.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_36.Location = New System.Drawing.Point(3, 171)
        Me.lbl_36.Name = "lbl_36"
        Me.lbl_36.Size = New System.Drawing.Size(24, 24)
        Me.lbl_36.TabIndex = 1
        Me.lbl_36.Text = "9"
        Me.lbl_36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_10
        '
        Me.lbl_10.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_10.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_10.Location = New System.Drawing.Point(53, 71)
        Me.lbl_10.Name = "lbl_10"
        Me.lbl_10.Size = New System.Drawing.Size(24, 24)
        Me.lbl_10.TabIndex = 1
        Me.lbl_10.Text = "10"
        Me.lbl_10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_6
        '
        Me.lbl_6.BackColor = System.Drawing.Color.LightGray
        Me.lbl_6.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_6.Location = New System.Drawing.Point(128, 46)
        Me.lbl_6.Name = "lbl_6"
        Me.lbl_6.Size = New System.Drawing.Size(24, 24)
        Me.lbl_6.TabIndex = 1
        Me.lbl_6.Text = "6"
        Me.lbl_6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_35
        '
        Me.lbl_35.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_35.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_35.Location = New System.Drawing.Point(153, 146)
        Me.lbl_35.Name = "lbl_35"
        Me.lbl_35.Size = New System.Drawing.Size(24, 24)
        Me.lbl_35.TabIndex = 1
        Me.lbl_35.Text = "9"
        Me.lbl_35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_22
        '
        Me.lbl_22.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_22.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_22.Location = New System.Drawing.Point(3, 121)
        Me.lbl_22.Name = "lbl_22"
        Me.lbl_22.Size = New System.Drawing.Size(24, 24)
        Me.lbl_22.TabIndex = 1
        Me.lbl_22.Text = "9"
        Me.lbl_22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_23
        '
        Me.lbl_23.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_23.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_23.Location = New System.Drawing.Point(28, 121)
        Me.lbl_23.Name = "lbl_23"
        Me.lbl_23.Size = New System.Drawing.Size(24, 24)
        Me.lbl_23.TabIndex = 1
        Me.lbl_23.Text = "9"
        Me.lbl_23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_34
        '
        Me.lbl_34.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_34.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_34.Location = New System.Drawing.Point(128, 146)
        Me.lbl_34.Name = "lbl_34"
        Me.lbl_34.Size = New System.Drawing.Size(24, 24)
        Me.lbl_34.TabIndex = 1
        Me.lbl_34.Text = "9"
        Me.lbl_34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_7
        '
        Me.lbl_7.BackColor = System.Drawing.Color.LightGray
        Me.lbl_7.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_7.Location = New System.Drawing.Point(153, 46)
        Me.lbl_7.Name = "lbl_7"
        Me.lbl_7.Size = New System.Drawing.Size(24, 24)
        Me.lbl_7.TabIndex = 1
        Me.lbl_7.Text = "7"
        Me.lbl_7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_4
        '
        Me.lbl_4.BackColor = System.Drawing.Color.LightGray
        Me.lbl_4.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_4.Location = New System.Drawing.Point(78, 46)
        Me.lbl_4.Name = "lbl_4"
        Me.lbl_4.Size = New System.Drawing.Size(24, 24)
        Me.lbl_4.TabIndex = 1
        Me.lbl_4.Text = "4"
        Me.lbl_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_37
        '
        Me.lbl_37.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_37.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_37.Location = New System.Drawing.Point(28, 171)
        Me.lbl_37.Name = "lbl_37"
        Me.lbl_37.Size = New System.Drawing.Size(24, 24)
        Me.lbl_37.TabIndex = 1
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
    End Sub

End Class
