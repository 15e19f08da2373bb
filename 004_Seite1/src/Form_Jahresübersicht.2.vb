' Shows a year overview of a calendar as a Windows Forms window: a row of year buttons in
' pan_Buttons, twelve month timeline pictures and twelve blocks of day labels. Clicking a year
' button stores that year for the current project in the database, highlights the button and hands
' the year to Load_Jahr. Clicking a day label passes the date in its Tag to Form_Terminkalender.
' The two scroll pictures slide the year buttons sideways, bounded by JÜ_KalStart and JÜ_KalEnde.
' Shared module-level state is read and written throughout (ProgramCategory, AktJahr,
' GlobalHelp_ID, WinPos_Jahresübersicht). btn_Jahr_Click and btn_ShowEvents_Click have no Handles
' clause, so they run only for controls attached to them with AddHandler.
Partial Public Class Form_Jahresübersicht
    Inherits System.Windows.Forms.Form


    ' +---------------------------------------------------------------------------------------------------------------------------------------+
    ' ! Das Form dient zur Jahresübersicht über einen bestimmten Kalender.                                                                  !
    ' ! Für jeden Tag in der Übersicht können eigene Ereignisse hinterlegt werden.                                                           !
    ' +---------------------------------------------------------------------------------------------------------------------------------------+

    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' Every KeyDown on the form passes only the key code to ChangeActiveWindow. The Escape key
        ' is also seen separately by Form_KeyPress, which closes the form.
        ChangeActiveWindow(e.KeyCode)
    End Sub
    '#########################################################################################################################################################################################
    '## LOAD FORM
    '#########################################################################################################################################################################################
    Private Sub Form_Jahresübersicht_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' ProgramCategory decides which controls stay visible. 0 or 1 hides all four radio buttons
        ' and the create button, and 2 hides only the second radio pair. Any other value leaves
        ' everything as the designer set it.
        Select Case ProgramCategory

            Case 0, 1

                ' For categories 0 and 1, btn_Create_Kalender is hidden along with the radio
                ' buttons, so btn_Create_Kalender_Click cannot be reached from the user interface.
                rb_Real1.Visible = False
                rb_Real2.Visible = False
                rb_Fiktiv1.Visible = False
                rb_Fiktiv2.Visible = False
                btn_Create_Kalender.Visible = False

            Case 2

                ' Category 2 keeps rb_Real1, rb_Fiktiv1 and the create button visible and removes
                ' only the second pair.
                rb_Real2.Visible = False
                rb_Fiktiv2.Visible = False

        End Select

    End Sub
    '#########################################################################################################################################################################################
    '## CLEAN FORM
    '#########################################################################################################################################################################################
    Private Sub Form_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Me.Paint

    End Sub
    '#########################################################################################################################################################################################
    '## CLOSE FORM
    '#########################################################################################################################################################################################
    Private Sub Form_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress

        'Close on ESC
        If e.KeyChar = Chr(Keys.Escape) Then Me.Close()
    End Sub
    ''' <summary>
    ''' Has the same effect as pressing Escape: the form closes and no data is saved by this
    ''' handler.
    ''' </summary>
    Private Sub btn_Cancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Cancel.Click
        Me.Close()
    End Sub
    '#########################################################################################################################################################################################
    '## FORM EVENTS
    '#########################################################################################################################################################################################

    Private Sub Form_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested

        ' GlobalHelp_ID is copied here and written back after the help window is shown. Whatever
        ' LoadHelpPage or Form_Hilfe does with it in between, it holds its old value once this
        ' handler returns.
        LastHelp_ID = GlobalHelp_ID
#If DEBUG Then  '================================================================================================================================================================================================ D E B U G
        ' The DEBUG and release branches make the identical call, so help behaves the same in both
        ' builds.
        LoadHelpPage(HelpFileID_Details2.Jahresübersicht, True, False)
#Else            '============================================================================================================================================================================================== R E L E A S E 
        LoadHelpPage(HelpFileID_Details2.Jahresübersicht, True, False)
#End If          '============================================================================================================================================================================================== E N D   I F

        ' Show is non-modal, so the handler goes on at once and restores GlobalHelp_ID while the
        ' help window stays open.
        Form_Hilfe.Show()
        ' Restores the value saved above. Any code that reads GlobalHelp_ID later sees the
        ' pre-help value, not the Jahresübersicht page.
        GlobalHelp_ID = LastHelp_ID

    End Sub
    Private Sub Form_LocationChanged(sender As Object, e As EventArgs) Handles Me.LocationChanged

        ' Runs on every move, so WinPos_Jahresübersicht always holds the form's most recent screen
        ' position, including after the form has closed.
        WinPos_Jahresübersicht = Me.Location

    End Sub
    '#########################################################################################################################################################################################
    '## PICTUREBOX CLICKS
    '#########################################################################################################################################################################################

    Private Sub pic_Zeitlinie_Monat_Click(sender As Object, e As EventArgs) Handles pic_Zeitlinie_Jan.Click,
                                                                                    pic_Zeitlinie_Feb.Click,
                                                                                    pic_Zeitlinie_Mrz.Click,
                                                                                    pic_Zeitlinie_Apr.Click,
                                                                                    pic_Zeitlinie_Mai.Click,
                                                                                    pic_Zeitlinie_Jun.Click,
                                                                                    pic_Zeitlinie_Jul.Click,
                                                                                    pic_Zeitlinie_Aug.Click,
                                                                                    pic_Zeitlinie_Sep.Click,
                                                                                    pic_Zeitlinie_Okt.Click,
                                                                                    pic_Zeitlinie_Nov.Click,
                                                                                    pic_Zeitlinie_Dez.Click

        ' All twelve month pictures share this handler, and the sender is ignored. Every month
        ' therefore shows the same not-implemented message.
        NotImplemented("Zeitlinie des ausgewählten Monats anzeigen (ab Plus-Version)")

    End Sub

    '#########################################################################################################################################################################################
    '## LOAD KALENDER
    '#########################################################################################################################################################################################
    Private Sub btn_Create_Kalender_Click(sender As Object, e As EventArgs) Handles btn_Create_Kalender.Click

        ' ----------------------------------------------------------------------------------------------------
        ' Form leeren (Kalenderdaten)
        ' ----------------------------------------------------------------------------------------------------
        Clear_KalenderNeu()

        ' ----------------------------------------------------------------------------------------------------
        ' Form anzeigen
        ' ----------------------------------------------------------------------------------------------------
        Form_Kalender.Show()

    End Sub
    '#########################################################################################################################################################################################
    '## LOAD KALENDER
    '#########################################################################################################################################################################################
    Private Sub btn_Open_Kalender_Click(sender As Object, e As EventArgs) Handles btn_Open_Kalender.Click

        ' ----------------------------------------------------------------------------------------------------
        ' Form leeren (Kalenderdaten)
        ' ----------------------------------------------------------------------------------------------------
        Clear_KalenderNeu()

        ' ----------------------------------------------------------------------------------------------------
        ' Kalenderdaten laden
        ' ----------------------------------------------------------------------------------------------------
        Load_KalenderData(t_CAL_ID.Text)

    End Sub
    '#########################################################################################################################################################################################
    '## LOAD JAHR
    '#########################################################################################################################################################################################
    Public Sub btn_Jahr_Click(ByVal sender As Object, ByVal e As EventArgs)

        ' The sender must be a Button, and its Tag must convert implicitly to Integer, otherwise
        ' an InvalidCastException is thrown. The local AktJahr hides the AktJahr that
        ' pic_ZeitlinieStorybeginn_Click reads, and this method does not assign that other one
        ' itself.
        Dim AktBtn As Button = CType(sender, Button)
        Dim AktJahr As Integer = AktBtn.Tag

        ' ----------------------------------------------------------------------------------------------------
        ' letztes verwendetes Jahr in DB speichern
        ' ---------------------------------------------------------------------------------------------------- 
        DB_OpenForWriting(False)
        ' Writes the chosen year into column T01_LastYearUsed of the T01_Projekt row whose ID is
        ' the text in Form_Schreibtisch.t_PRJ_ID. The write sits between DB_OpenForWriting and
        ' CloseDBCon, so the connection is opened just for this value and closed before the UI is
        ' updated.
        SetDBTableValue1("T01_Projekt", Form_Schreibtisch.t_PRJ_ID.Text, "T01_LastYearUsed", AktJahr, False)
        CloseDBCon()

        ' ----------------------------------------------------------------------------------------------------
        ' Button aktivieren
        ' ---------------------------------------------------------------------------------------------------- 
        ActivateButton(AktBtn)

        ' ----------------------------------------------------------------------------------------------------
        ' Monate des Jahres farblich anzeigen und klickbar machen, die vorhanden sind
        '   + Grenzen der Tage eines Monats
        '   + Wochentag der Tage eines Monats
        ' ----------------------------------------------------------------------------------------------------
        Load_Jahr(AktJahr)

    End Sub
    ''' <summary>
    ''' Highlights exactly one year button. Every button is first reset to Gainsboro, then only the
    ''' one equal to AktBtn gets Col_SelectedButton, so a previously selected year loses its colour.
    ''' Every control in pan_Buttons must be a Button, because the loop casts each one.
    ''' </summary>
    Private Sub ActivateButton(ByRef AktBtn As Button)

        For Each Btn As Button In Me.pan_Buttons.Controls

            Btn.BackColor = Color.Gainsboro

            If Btn.Equals(AktBtn) Then Btn.BackColor = Col_SelectedButton

        Next

    End Sub
    '#########################################################################################################################################################################################
    '## LOAD ZEITLINIE
    '#########################################################################################################################################################################################
    Private Sub pic_ZeitlinieStorybeginn_Click(sender As Object, e As EventArgs) Handles pic_ZeitlinieStorybeginn.Click

        '----------------------------------------------------------------------------------------------------
        ' Zeitstrahl laden
        '---------------------------------------------------------------------------------------------------
        Load_Zeitstrahl(Form_Schreibtisch.t_PRJ_ID.Text, CDate("01.01." & AktJahr.ToString), 0)

        ' ----------------------------------------------------------------------------------------------------
        ' Form anzeigen
        ' ----------------------------------------------------------------------------------------------------
        Form_Zeitstrahl.Show()

    End Sub
    '#########################################################################################################################################################################################
    '## LABEL KALENDERTAG CLICK
    '#########################################################################################################################################################################################
    Private Sub lbl_Kalendertag_Click(sender As Object, e As EventArgs) Handles lbl_28.Click, lbl_41.Click, lbl_42.Click, lbl_1.Click, lbl_14.Click, lbl_2.Click, lbl_27.Click, lbl_29.Click, lbl_15.Click, lbl_25.Click, lbl_30.Click, lbl_13.Click, lbl_3.Click, lbl_39.Click, lbl_16.Click, lbl_26.Click, lbl_31.Click, lbl_11.Click, lbl_5.Click, lbl_40.Click, lbl_17.Click,
                                                                                lbl_24.Click, lbl_33.Click, lbl_12.Click, lbl_8.Click, lbl_38.Click, lbl_19.Click, lbl_21.Click, lbl_36.Click, lbl_10.Click, lbl_6.Click, lbl_35.Click, lbl_22.Click, lbl_23.Click, lbl_34.Click, lbl_7.Click, lbl_4.Click, lbl_37.Click, lbl_20.Click, lbl_18.Click, lbl_32.Click, lbl_9.Click,
                                                                                lbl_78.Click, lbl_91.Click, lbl_92.Click, lbl_51.Click, lbl_64.Click, lbl_52.Click, lbl_77.Click, lbl_79.Click, lbl_65.Click, lbl_75.Click, lbl_80.Click, lbl_63.Click, lbl_53.Click, lbl_89.Click, lbl_66.Click, lbl_76.Click, lbl_81.Click, lbl_61.Click, lbl_55.Click, lbl_90.Click, lbl_67.Click,
                                                                                lbl_74.Click, lbl_83.Click, lbl_62.Click, lbl_58.Click, lbl_88.Click, lbl_69.Click, lbl_71.Click, lbl_86.Click, lbl_60.Click, lbl_56.Click, lbl_85.Click, lbl_72.Click, lbl_73.Click, lbl_84.Click, lbl_57.Click, lbl_54.Click, lbl_87.Click, lbl_70.Click, lbl_68.Click, lbl_82.Click, lbl_59.Click,
                                                                                lbl_128.Click, lbl_141.Click, lbl_142.Click, lbl_101.Click, lbl_114.Click, lbl_102.Click, lbl_127.Click, lbl_129.Click, lbl_115.Click, lbl_125.Click, lbl_130.Click, lbl_113.Click, lbl_103.Click, lbl_139.Click, lbl_116.Click, lbl_126.Click, lbl_131.Click, lbl_111.Click, lbl_105.Click, lbl_140.Click, lbl_117.Click,
                                                                                lbl_124.Click, lbl_133.Click, lbl_112.Click, lbl_108.Click, lbl_138.Click, lbl_119.Click, lbl_121.Click, lbl_136.Click, lbl_110.Click, lbl_106.Click, lbl_135.Click, lbl_122.Click, lbl_123.Click, lbl_134.Click, lbl_107.Click, lbl_104.Click, lbl_137.Click, lbl_120.Click, lbl_118.Click, lbl_132.Click, lbl_109.Click,
                                                                                lbl_178.Click, lbl_191.Click, lbl_192.Click, lbl_151.Click, lbl_164.Click, lbl_152.Click, lbl_177.Click, lbl_179.Click, lbl_165.Click, lbl_175.Click, lbl_180.Click, lbl_163.Click, lbl_153.Click, lbl_189.Click, lbl_166.Click, lbl_176.Click, lbl_181.Click, lbl_161.Click, lbl_155.Click, lbl_190.Click, lbl_167.Click,
                                                                                lbl_174.Click, lbl_183.Click, lbl_162.Click, lbl_158.Click, lbl_188.Click, lbl_169.Click, lbl_171.Click, lbl_186.Click, lbl_160.Click, lbl_156.Click, lbl_185.Click, lbl_172.Click, lbl_173.Click, lbl_184.Click, lbl_157.Click, lbl_154.Click, lbl_187.Click, lbl_170.Click, lbl_168.Click, lbl_182.Click, lbl_159.Click,
                                                                                lbl_228.Click, lbl_241.Click, lbl_242.Click, lbl_201.Click, lbl_214.Click, lbl_202.Click, lbl_227.Click, lbl_229.Click, lbl_215.Click, lbl_225.Click, lbl_230.Click, lbl_213.Click, lbl_203.Click, lbl_239.Click, lbl_216.Click, lbl_226.Click, lbl_231.Click, lbl_211.Click, lbl_205.Click, lbl_240.Click, lbl_217.Click,
                                                                                lbl_224.Click, lbl_233.Click, lbl_212.Click, lbl_208.Click, lbl_238.Click, lbl_219.Click, lbl_221.Click, lbl_236.Click, lbl_210.Click, lbl_206.Click, lbl_235.Click, lbl_222.Click, lbl_223.Click, lbl_234.Click, lbl_207.Click, lbl_204.Click, lbl_237.Click, lbl_220.Click, lbl_218.Click, lbl_232.Click, lbl_209.Click,
                                                                                lbl_278.Click, lbl_291.Click, lbl_292.Click, lbl_251.Click, lbl_264.Click, lbl_252.Click, lbl_277.Click, lbl_279.Click, lbl_265.Click, lbl_275.Click, lbl_280.Click, lbl_263.Click, lbl_253.Click, lbl_289.Click, lbl_266.Click, lbl_276.Click, lbl_281.Click, lbl_261.Click, lbl_255.Click, lbl_290.Click, lbl_267.Click,
                                                                                lbl_274.Click, lbl_283.Click, lbl_262.Click, lbl_258.Click, lbl_288.Click, lbl_269.Click, lbl_271.Click, lbl_286.Click, lbl_260.Click, lbl_256.Click, lbl_285.Click, lbl_272.Click, lbl_273.Click, lbl_284.Click, lbl_257.Click, lbl_254.Click, lbl_287.Click, lbl_270.Click, lbl_268.Click, lbl_282.Click, lbl_259.Click,
                                                                                lbl_328.Click, lbl_341.Click, lbl_342.Click, lbl_301.Click, lbl_314.Click, lbl_302.Click, lbl_327.Click, lbl_329.Click, lbl_315.Click, lbl_325.Click, lbl_330.Click, lbl_313.Click, lbl_303.Click, lbl_339.Click, lbl_316.Click, lbl_326.Click, lbl_331.Click, lbl_311.Click, lbl_305.Click, lbl_340.Click, lbl_317.Click,
                                                                                lbl_324.Click, lbl_333.Click, lbl_312.Click, lbl_308.Click, lbl_338.Click, lbl_319.Click, lbl_321.Click, lbl_336.Click, lbl_310.Click, lbl_306.Click, lbl_335.Click, lbl_322.Click, lbl_323.Click, lbl_334.Click, lbl_307.Click, lbl_304.Click, lbl_337.Click, lbl_320.Click, lbl_318.Click, lbl_332.Click, lbl_309.Click,
                                                                                lbl_378.Click, lbl_391.Click, lbl_392.Click, lbl_351.Click, lbl_364.Click, lbl_352.Click, lbl_377.Click, lbl_379.Click, lbl_365.Click, lbl_375.Click, lbl_380.Click, lbl_363.Click, lbl_353.Click, lbl_389.Click, lbl_366.Click, lbl_376.Click, lbl_381.Click, lbl_361.Click, lbl_355.Click, lbl_390.Click, lbl_367.Click,
                                                                                lbl_374.Click, lbl_383.Click, lbl_362.Click, lbl_358.Click, lbl_388.Click, lbl_369.Click, lbl_371.Click, lbl_386.Click, lbl_360.Click, lbl_356.Click, lbl_385.Click, lbl_372.Click, lbl_373.Click, lbl_384.Click, lbl_357.Click, lbl_354.Click, lbl_387.Click, lbl_370.Click, lbl_368.Click, lbl_382.Click, lbl_359.Click,
                                                                                lbl_428.Click, lbl_441.Click, lbl_442.Click, lbl_401.Click, lbl_414.Click, lbl_402.Click, lbl_427.Click, lbl_429.Click, lbl_415.Click, lbl_425.Click, lbl_430.Click, lbl_413.Click, lbl_403.Click, lbl_439.Click, lbl_416.Click, lbl_426.Click, lbl_431.Click, lbl_411.Click, lbl_405.Click, lbl_440.Click, lbl_417.Click,
                                                                                lbl_424.Click, lbl_433.Click, lbl_412.Click, lbl_408.Click, lbl_438.Click, lbl_419.Click, lbl_421.Click, lbl_436.Click, lbl_410.Click, lbl_406.Click, lbl_435.Click, lbl_422.Click, lbl_423.Click, lbl_434.Click, lbl_407.Click, lbl_404.Click, lbl_437.Click, lbl_420.Click, lbl_418.Click, lbl_432.Click, lbl_409.Click,
                                                                                lbl_478.Click, lbl_491.Click, lbl_492.Click, lbl_451.Click, lbl_464.Click, lbl_452.Click, lbl_477.Click, lbl_479.Click, lbl_465.Click, lbl_475.Click, lbl_480.Click, lbl_463.Click, lbl_453.Click, lbl_489.Click, lbl_466.Click, lbl_476.Click, lbl_481.Click, lbl_461.Click, lbl_455.Click, lbl_490.Click, lbl_467.Click,
                                                                                lbl_474.Click, lbl_483.Click, lbl_462.Click, lbl_458.Click, lbl_488.Click, lbl_469.Click, lbl_471.Click, lbl_486.Click, lbl_460.Click, lbl_456.Click, lbl_485.Click, lbl_472.Click, lbl_473.Click, lbl_484.Click, lbl_457.Click, lbl_454.Click, lbl_487.Click, lbl_470.Click, lbl_468.Click, lbl_482.Click, lbl_459.Click,
                                                                                lbl_528.Click, lbl_541.Click, lbl_542.Click, lbl_501.Click, lbl_514.Click, lbl_502.Click, lbl_527.Click, lbl_529.Click, lbl_515.Click, lbl_525.Click, lbl_530.Click, lbl_513.Click, lbl_503.Click, lbl_539.Click, lbl_516.Click, lbl_526.Click, lbl_531.Click, lbl_511.Click, lbl_505.Click, lbl_540.Click, lbl_517.Click,
                                                                                lbl_524.Click, lbl_533.Click, lbl_512.Click, lbl_508.Click, lbl_538.Click, lbl_519.Click, lbl_521.Click, lbl_536.Click, lbl_510.Click, lbl_506.Click, lbl_535.Click, lbl_522.Click, lbl_523.Click, lbl_534.Click, lbl_507.Click, lbl_504.Click, lbl_537.Click, lbl_520.Click, lbl_518.Click, lbl_532.Click, lbl_509.Click,
                                                                                lbl_578.Click, lbl_591.Click, lbl_592.Click, lbl_551.Click, lbl_564.Click, lbl_552.Click, lbl_577.Click, lbl_579.Click, lbl_565.Click, lbl_575.Click, lbl_580.Click, lbl_563.Click, lbl_553.Click, lbl_589.Click, lbl_566.Click, lbl_576.Click, lbl_581.Click, lbl_561.Click, lbl_555.Click, lbl_590.Click, lbl_567.Click,
                                                                                lbl_574.Click, lbl_583.Click, lbl_562.Click, lbl_558.Click, lbl_588.Click, lbl_569.Click, lbl_571.Click, lbl_586.Click, lbl_560.Click, lbl_556.Click, lbl_585.Click, lbl_572.Click, lbl_573.Click, lbl_584.Click, lbl_557.Click, lbl_554.Click, lbl_587.Click, lbl_570.Click, lbl_568.Click, lbl_582.Click, lbl_559.Click

        ' Every day label carries its date in Tag, and CType converts it to Date. The handler
        ' serves 504 labels in twelve blocks of 42, with block k numbered 50k+1 to 50k+42 (k = 0
        ' gives lbl_1 to lbl_42, k = 11 gives lbl_551 to lbl_592).
        Dim KalDay As Date = CType(sender, Label).Tag

        ' A DateTimePicker raises no ValueChanged when it is set to the value it already holds. So
        ' when the clicked date is already shown, this branch calls Load_Terminkalender directly.
        If Form_Terminkalender.dt_Kalendertag.Value = KalDay Then

            ' While TerminkalenderLoading is True, clicking the already shown date does nothing,
            ' so no second load starts on top of a running one.
            If TerminkalenderLoading = False Then Load_Terminkalender(KalDay)

        Else

            ' For a different date, this handler only sets the picker's Value and does not call
            ' Load_Terminkalender itself.
            Form_Terminkalender.dt_Kalendertag.Value = KalDay

        End If

    End Sub
    '#########################################################################################################################################################################################
    '## PANEL-VERSCHIEBUNG
    '#########################################################################################################################################################################################
    Private Sub btn_ShiftPanel_Click(sender As Object, e As EventArgs) Handles pic_ScrollLeft.Click, pic_ScrollRight.Click

        '----------------------------------------------------------------------------------------------------
        ' Fill Variables
        '----------------------------------------------------------------------------------------------------
        Dim i As Integer = 0
        ' PanName is filled only in the hiding loop at the end, which builds the names pan_1 to
        ' pan_12.
        Dim PanName As String = ""
        ' Each click moves the year buttons by at most about one panel width, in 10 × 10 steps.
        ' Example: Width 800 gives ShiftPx 80, BtnDegree 8 and ShiftEnd 720, and 100 steps of 8 px
        ' move 800 px. Integer division drops remainders, so Width 805 gives the same values.
        Dim ShiftPx As Integer = pan_Buttons.Width \ 10
        ' BtnDegree is the distance every button moves in one animation step. If pan_Buttons is
        ' narrower than 100 px it becomes 0, and the buttons do not move at all.
        Dim BtnDegree As Integer = ShiftPx \ 10
        ' ShiftEnd is nine tenths of the panel width and serves as the right-scroll limit:
        ' scrolling stops once the last year's button has its left edge at or before this x
        ' position.
        Dim ShiftEnd As Integer = ShiftPx * 9
        ' MovePicture counts the outer rounds and MoveButtons counts the inner steps. Both run
        ' from 1 to 10, giving at most 100 steps per click.
        Dim MovePicture As Integer = 0
        Dim MoveButtons As Integer = 0
        ' ScrollEnd is set inside the step loop and ends both loops as soon as the first or last
        ' year button reaches its limit.
        Dim ScrollEnd As Boolean = False

        ' The sender decides the direction. The left picture moves buttons to the right to reveal
        ' earlier years, and the right picture does the opposite.
        If sender.Equals(pic_ScrollLeft) Then

            ' A Tag of 0 marks the left end as reached, and then the click does nothing. The Tag
            ' must convert to Byte.
            If CByte(pic_ScrollLeft.Tag) <> 0 Then
                MovePicture = 1
                Do
                    MoveButtons = 1
                    Do

                        For Each Btn As Button In pan_Buttons.Controls

                            ' Every button moves by the same amount, so their spacing is kept.
                            Btn.Left += BtnDegree

                            ' Every button's Text must parse as an integer year. The end is
                            ' reached when the button for JÜ_KalStart.Year has Left ≥ 0. The step
                            ' is not undone, so Left can end up to BtnDegree − 1 past 0. Example:
                            ' Left −20 with BtnDegree 8 goes −12, −4, 4 and stops at 4.
                            If CInt(Btn.Text) = JÜ_KalStart.Year And Btn.Left >= 0 Then ScrollEnd = True

                        Next

                        ' The loop runs on the UI thread without giving control back. Refresh
                        ' repaints the panel at once, so each step is drawn and the move shows as
                        ' an animation.
                        pan_Buttons.Refresh()

                        If ScrollEnd Then

                            ' At the left end, the left arrow gets the end graphic and Tag 0,
                            ' which blocks further left clicks until the right-scroll path sets it
                            ' back to 1.
                            Load_Grafik(pic_ScrollLeft, GraphicsPath & "ScrollEnde.png", 0)
                            pic_ScrollLeft.Tag = 0

                            ' Leaves only the inner step loop. The check after the loop then
                            ' leaves the outer loop too.
                            Exit Do

                        Else

                            ' After any step that is not the end, right scrolling is possible
                            ' again, so the right arrow gets its normal graphic and Tag 1. This is
                            ' repeated on every step.
                            Load_Grafik(pic_ScrollRight, GraphicsPath & "ScrollRechts.png", 0)
                            pic_ScrollRight.Tag = 1

                        End If

                        ' Ten inner steps make one outer round. Ten rounds make the full 100-step
                        ' move unless the end comes first.
                        MoveButtons += 1

                    Loop While MoveButtons <= 10

                    ' Needed because Exit Do inside the inner loop leaves only that loop.
                    If ScrollEnd Then Exit Do

                    MovePicture += 1
                Loop While MovePicture <= 10

            End If

            ' The left-scroll path returns here, so only the right-scroll path reaches the panel
            ' hiding below.
            Exit Sub

        ElseIf sender.Equals(pic_ScrollRight) Then

            ' Mirrors the left check: a Tag of 0 marks the right end, and the click is ignored.
            If CByte(pic_ScrollRight.Tag) <> 0 Then
                MovePicture = 1
                Do
                    MoveButtons = 1
                    Do

                        For Each Btn As Button In pan_Buttons.Controls

                            ' Moves every button left by one step, so later years come into view.
                            Btn.Left -= BtnDegree

                            ' The end is reached when the button for JÜ_KalEnde.Year has its left
                            ' edge at or before ShiftEnd. With Width 800 that is x ≤ 720, which
                            ' leaves that button in the last tenth of the panel or before it.
                            If CInt(Btn.Text) = JÜ_KalEnde.Year And Btn.Left <= ShiftEnd Then ScrollEnd = True

                        Next

                        ' Repaints each step for the same reason as in the left branch.
                        pan_Buttons.Refresh()

                        If ScrollEnd Then

                            ' At the right end, the right arrow shows the end graphic and gets Tag
                            ' 0, which blocks further right clicks until a left scroll sets it
                            ' back to 1.
                            Load_Grafik(pic_ScrollRight, GraphicsPath & "ScrollEnde.png", 0)
                            pic_ScrollRight.Tag = 0

                            Exit Do

                        Else

                            ' Any step that is not the end makes left scrolling possible again by
                            ' restoring the left arrow and its Tag.
                            Load_Grafik(pic_ScrollLeft, GraphicsPath & "ScrollLinks.png", 0)
                            pic_ScrollLeft.Tag = 1

                        End If

                        ' The step counter works as in the left branch.
                        MoveButtons += 1

                    Loop While MoveButtons <= 10

                    ' Leaves the outer loop as well once the last year button has reached
                    ' ShiftEnd.
                    If ScrollEnd Then Exit Do

                    ' Starts the next round of ten steps, up to ten rounds.
                    MovePicture += 1
                Loop While MovePicture <= 10

            Else

                ' Reached when the right arrow's Tag is 0. Nothing moves and the panels are left
                ' as they are.
                Exit Sub

            End If

        End If

        ' --------------------------------------------------------------------------------------------------------------------------------
        ' Unsichtbarschalten der Panel, die noch sichtbar sind
        ' --------------------------------------------------------------------------------------------------------------------------------
        i = 1
        ' The loop runs exactly twelve times, for pan_1 to pan_12.
        Do
            ' Builds the names "pan_1" to "pan_12", which must match the designer names exactly.
            PanName = "pan_" & i.ToString
            ' Controls.Item(name) searches only the form's direct children. Each panel must sit
            ' directly on the form, or the lookup returns Nothing and setting Visible throws a
            ' NullReferenceException.
            CType(Me.Controls.Item(PanName), Panel).Visible = False

            i += 1
        Loop While i <= 12

    End Sub
    Private Sub Tipps_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lbl_Hilfe.Click

        ' Only lbl_Hilfe is wired to this handler. The label's Name is used as the help topic key,
        ' so renaming the label would make the Select match nothing.
        Dim lbl As Label = sender
        Dim HelpTopic As String = lbl.Name

        LastHelp_ID = GlobalHelp_ID

        ' Only the "lbl_Hilfe" case loads a page. Any other name skips LoadHelpPage, but
        ' Form_Hilfe is still shown with whatever page it had.
        Select Case HelpTopic

            Case "lbl_Hilfe"

#If DEBUG Then  '================================================================================================================================================================================================ D E B U G
                ' Both build branches load the same Jahresübersicht page with the same flags.
                LoadHelpPage(HelpFileID_Details2.Jahresübersicht, True, False)
#Else            '============================================================================================================================================================================================== R E L E A S E 
                LoadHelpPage(HelpFileID_Details2.Jahresübersicht, True, False)
#End If          '============================================================================================================================================================================================== E N D   I F

        End Select

        ' Shown non-modally, so the restore below runs while the help window is open.
        Form_Hilfe.Show()
        ' Restores the saved ID, so the value is the same before and after this handler.
        GlobalHelp_ID = LastHelp_ID

    End Sub
    Private Sub Tipps_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles lbl_Hilfe.MouseEnter

        ' Sets the form's Cursor, which applies while the mouse is over lbl_Hilfe because the
        ' label does not set its own cursor here. This hints that the label can be clicked.
        Cursor = Cursors.Hand

    End Sub
    Private Sub Tipps_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles lbl_Hilfe.MouseLeave

        ' Restores the normal arrow cursor when the mouse leaves the label.
        Cursor = Cursors.Arrow

    End Sub
    '#########################################################################################################################################################################################
    '## GLOBAL EVENT Mark Ereignisse
    '#########################################################################################################################################################################################
    Private Sub btn_ShowEvents_Click(sender As Object, e As EventArgs)

        ' Has no Handles clause, so it runs only if some button's Click is attached to it with
        ' AddHandler.
        Mark_Ereignisse()

    End Sub
    Private Sub tim_MarkEvents_Tick(sender As Object, e As EventArgs) Handles tim_MarkEvents.Tick

        ' Mark_Ereignisse is called first and the timer is disabled afterwards, so the marking
        ' runs on this tick.
        Mark_Ereignisse()
        ' Makes the timer fire only once: after one tick it stays off until something sets Enabled
        ' to True again.
        tim_MarkEvents.Enabled = False

    End Sub

End Class
