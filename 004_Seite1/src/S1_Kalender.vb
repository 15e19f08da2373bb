''' <summary>
''' Stores project calendars in table T04_Kalender, with their events (T05), repetitions (T06) and
''' per-day notes (T43), and draws them in two views: a year overview and a day planner.
''' Load_Jahresübersicht builds a strip of year buttons and scroll arrows, then calls Load_Jahr to
''' fill twelve month grids. Load_Jahr also stores KalenderID and AnzeigeJahr on the form, which
''' Mark_Ereignisse reads when it uses FindTagfeld and MarkDay to circle days and append tooltip
''' lines. Load_Terminkalender rebuilds 24 hour panels, each carrying a ty_Timeslot in its Tag, then
''' adds all-day blocks through Create_GanztagesBlock and timed blocks through Create_Ereignisblock.
''' Module fields hold shared state across calls: the year span, the vertical offset of the next
''' all-day block, and the size of a hovered label.
''' </summary>
Module S1_Kalender

    ''' <summary>
    ''' First date of the calendar shown in the year overview, together with JÜ_KalEnde;
    ''' Load_Jahresübersicht fills both from the calendar record or the new-calendar dialog, and
    ''' their years bound the button strip.
    ''' </summary>
    Public JÜ_KalStart As Date
    Public JÜ_KalEnde As Date
    ''' <summary>
    ''' Set True for the whole run of Load_Terminkalender and back to False at its end, so code
    ''' elsewhere can tell when the planner is being rebuilt.
    ''' </summary>
    Public TerminkalenderLoading As Boolean = False
    ''' <summary>
    ''' Year currently displayed; written by both Load_Jahresübersicht and Load_Jahr.
    ''' </summary>
    Public AktJahr As Integer = 0
    Private GTEventCt As Integer = 0
    ''' <summary>
    ''' Top coordinate for the next all-day block in the planner; reset to 1 per day load and
    ''' advanced by 28 per block (26 px block plus a 2 px gap).
    ''' </summary>
    Private GTPanelTop As Integer = 1
    ''' <summary>
    ''' Size of an event label before Ereignis_MouseHover enlarges it, restored by
    ''' Ereignis_MouseLeave; together with LastWidth it holds one label's size at a time.
    ''' </summary>
    Private LastHeight As Integer = 0
    Private LastWidth As Integer = 0

    Public ShowEvents As Boolean = False


    ''' <summary>
    ''' Puts Form_Kalender into new-calendar state; the ID text "0" is the marker Save_Kalender
    ''' tests to decide whether to create a new record.
    ''' </summary>
    Public Sub Clear_KalenderNeu()

        With Form_Kalender
            .t_CAL_ID.Text = "0"
            .t_Name.Text = ""
            .rb_Real.Checked = True
            ' The string is converted to a Date implicitly, so it is read with the current
            ' culture's date order.
            .dt_Beginn.Value = "1.1.1975"
            .dt_Ende.Value = "1.1.2020"
            .ch_Load_Kalender.Checked = True
            .btn_Save_Kalender.Enabled = True
            .btn_Save_Kalender.Tag = 0
            ' The fictional-calendar option is offered only when ProgramCategory is above 1;
            ' otherwise only the real option remains visible.
            .rb_Fiktiv.Visible = (ProgramCategory > 1)
        End With
    End Sub


    ''' <summary>
    ''' Picks the project's active calendar (T04_Filter = 0) and writes its ID into
    ''' Form_Schreibtisch.t_CAL_ID, which later queries in this module use as the current calendar.
    ''' </summary>
    Public Sub Load_Kalender(PRJ_ID As String)

        Dim Anzahl As Long
        Dim RSKal As New ADODB.Recordset


        DB_OpenForReading(False, False)
        ' The result of ACC_ExecSelect is treated as the row count: exactly 1, more than 1, or
        ' anything else, including 0.
        Anzahl = ACC_ExecSelect("Select * from T04_Kalender where (T04_ProjektRef = " & PRJ_ID & ") and (T04_Filter = 0)", RSKal)

        If Anzahl = 1 Then
            Form_Schreibtisch.t_CAL_ID.Text = RSKal.Fields("T04_ID").Value.ToString
        ElseIf Anzahl > 1 Then
            MsgBox("Mehrere Kalender sind erst mit der Lizenz-Version möglich!", MsgBoxStyle.OkOnly, " * HINWEIS *")
            Form_Schreibtisch.t_CAL_ID.Text = RSKal.Fields("T04_ID").Value.ToString
        Else
            ' No calendar found: "0" is the value the other routines recognise as "no calendar
            ' yet".
            Form_Schreibtisch.t_CAL_ID.Text = "0"
        End If

        CloseDBCon()
    End Sub

    ''' <summary>
    ''' Fills Form_Kalender from one T04 record and then opens it modally; the dialog opens on both
    ''' branches, with the fields left as they were when no record matches.
    ''' </summary>
    Public Sub Load_KalenderData(CAL_ID As Long)

        Dim RS As New ADODB.Recordset
        Dim ErrLage As Integer

        ErrLage = 1
        DB_OpenForReading(False, False)

        ErrLage = 2
        ' Only an exact single match is loaded; any other count takes the message branch and
        ' resets the desk's calendar ID to "0".
        If ACC_ExecSelect("Select * from T04_Kalender where T04_ID = " & CAL_ID.ToString, RS) = 1 Then
            ErrLage = 3

            With Form_Kalender
                .t_Name.Text = RS.Fields("T04_Kalendername").Value.ToString

                ErrLage = 4
                ' T04_Real is stored as a number: 0 clears the real option, any other value sets
                ' it; CByte fails on a null or out-of-range value.
                If CByte(RS.Fields("T04_Real").Value) = 0 Then
                    .rb_Real.Checked = False
                Else
                    .rb_Real.Checked = True
                End If

                ErrLage = 5
                .dt_Beginn.Value = RS.Fields("T04_Beginn").Value
                .dt_Ende.Value = RS.Fields("T04_Ende").Value
                ErrLage = 6
                .t_CAL_ID.Text = CAL_ID.ToString
                .btn_Delete_Kalender.Enabled = True
                .btn_Save_Kalender.Tag = 0
                RS.Close()
            End With
        Else
            MsgBox("Kein Kalender zum Projekt gefunden.", MsgBoxStyle.Exclamation, " * HINWEIS *")
            Form_Schreibtisch.t_CAL_ID.Text = "0"
        End If

        ErrLage = 10
        CloseDBCon()
        Form_Kalender.ShowDialog()
    End Sub

    ''' <summary>
    ''' Writes Form_Kalender back to T04_Kalender, creating the record first when the dialog's ID is
    ''' "0", then refreshes the time-ray and year views if they are open.
    ''' </summary>
    Public Sub Save_Kalender()

        Dim KalId As Long = 0
        Dim RS As New ADODB.Recordset
        Dim Jahr As Integer

        DB_OpenForWriting(False)

        With Form_Kalender
            ' CreateKalenderRec is given the project ID and its return value is used as the new
            ' calendar's ID; writing it back into the dialog means a second save updates instead
            ' of creating again.
            If .t_CAL_ID.Text = "0" Then
                KalId = CreateKalenderRec(CLng(Form_Schreibtisch.t_PRJ_ID.Text))
                .t_CAL_ID.Text = KalId.ToString
            Else
                KalId = CLng(.t_CAL_ID.Text)
            End If

            ' Keeps the desk form's current calendar in step, since the year overview and planner
            ' queries read t_CAL_ID from there.
            Form_Schreibtisch.t_CAL_ID.Text = KalId.ToString

            If ACC_ExecSelect("Select * from T04_Kalender where T04_ID = " & KalId.ToString, RS) = 1 Then
                ' The begin year is stored as the project's T01_LastYearUsed, so a later
                ' Load_Jahresübersicht called without a year opens at this calendar's first year.
                Jahr = Year(.dt_Beginn.Value)
                RS.Fields("T04_Kalendername").Value = .t_Name.Text

                If .rb_Real.Checked Then
                    RS.Fields("T04_Real").Value = 1
                Else
                    RS.Fields("T04_Real").Value = 0
                End If


                RS.Fields("T04_Beginn").Value = .dt_Beginn.Value
                RS.Fields("T04_Ende").Value = .dt_Ende.Value
                RS.Update()
                RS.Close()

                SetDBTableValue1("T01_Projekt", CLng(Form_Schreibtisch.t_PRJ_ID.Text), "T01_LastYearUsed", Jahr, False)
            Else
                ' The record created or referenced was not found, so nothing is written and
                ' T01_LastYearUsed is left unchanged.
                MsgBox("Kalender-Datensatz mit ID=" & KalId.ToString & " konnte nicht gefunden werden!", MsgBoxStyle.Exclamation, " # DATENBANK-FEHLER # ")
            End If

            ' Same Tag value that Clear_KalenderNeu and Load_KalenderData give the save button.
            .btn_Save_Kalender.Tag = 0

            ' The time ray is reloaded only when its form is visible, starting at the calendar's
            ' new begin date.
            If Form_Zeitstrahl.Visible Then
                ZeitstrahlStartdatum = .dt_Beginn.Value
                Load_Zeitstrahl(Form_Schreibtisch.t_PRJ_ID.Text, .dt_Beginn.Value, KalId)
            End If
        End With

        CloseDBCon()

        ' Called after CloseDBCon because Load_Jahresübersicht opens its own reading connection.
        If Form_Jahresübersicht.Visible Then Load_Jahresübersicht(KalId)
    End Sub

    ''' <summary>
    ''' Builds the year overview: one 70 px button per calendar year, black when that year has
    ''' events and silver otherwise, scroll arrows that depend on the shown year, then Load_Jahr for
    ''' the grids. CAL_ID 0 means the project's first active calendar; Jahr 0 means the project's
    ''' last used year.
    ''' </summary>
    Public Sub Load_Jahresübersicht(Optional CAL_ID As Long = 0, Optional Jahr As Integer = 0)

        Dim RSKal As New ADODB.Recordset
        Dim AnzErg As Long = 0
        Dim ButName As String = ""
        Dim SQL As String = ""
        Dim i As Integer
        Dim BtnJahr As Button
        Dim ProjektId As String = Form_Schreibtisch.t_PRJ_ID.Text
        Dim btnLeft As Integer = 2
        Dim JahrBut As Button
        Dim Titel As String = ""
        Dim BtnCt As Integer = 0

        DB_OpenForReading(False, False)

        SQL = "Select * from T04_Kalender where (T04_ProjektRef = " & ProjektId & ") and (T04_Filter = 0)"

        ' A positive CAL_ID narrows the query to that one calendar; otherwise the first active
        ' calendar of the project is taken.
        If (CAL_ID > 0) Then SQL = SQL + " and (T04_ID = " & CAL_ID.ToString & ")"
        ' Variante 1: erster Kalender
        AnzErg = ACC_ExecSelect(SQL, RSKal)

        ' No calendar yet: the empty dialog is opened, and if it is closed with the ID still "0"
        ' (nothing saved) the method returns without building the overview.
        If AnzErg = 0 Then
            MsgBox("Du musst zunächst einen Kalender anlegen!", MsgBoxStyle.OkOnly, " * HINWEIS *")

            Clear_KalenderNeu()

            With Form_Kalender
                .ShowDialog()

                If .t_CAL_ID.Text = "0" Then Exit Sub
                ' The range and title then come from the dialog the user just filled in, not from
                ' the database.
                JÜ_KalStart = .dt_Beginn.Value
                JÜ_KalEnde = .dt_Ende.Value
                Titel = .t_Name.Text
            End With

        Else
            JÜ_KalStart = RSKal.Fields("T04_Beginn").Value
            JÜ_KalEnde = RSKal.Fields("T04_Ende").Value
            Titel = RSKal.Fields("T04_Kalendername").Value.ToString
        End If

        RSKal.Close()


        ' Falls back to the year stored on the project record; Save_Kalender writes that value.
        If Jahr = 0 Then Jahr = GetDBTableValue("T01_Projekt", CLng(ProjektId), "T01_LastYearUsed")
        ' The form is hidden and its button strip emptied so that repeated calls do not stack old
        ' buttons.
        Form_Jahresübersicht.Visible = False
        Form_Jahresübersicht.pan_Buttons.Controls.Clear()
        Form_Jahresübersicht.Text = "Jahresübersicht des Kalenders '" & Titel & "'"

        Dim KalJahre As Integer = JÜ_KalEnde.Year - JÜ_KalStart.Year + 1

        ' Offsets the strip so that the requested year's button lands at x = 0. Example: start
        ' 1975, Jahr 1980 gives the first button at -350 and the 1980 button at -350 + 5*70 = 0.
        btnLeft = (Jahr - JÜ_KalStart.Year) * -70

        For i = JÜ_KalStart.Year To JÜ_KalEnde.Year
            ' Counts events of the current calendar that begin or end in year i; the count only
            ' decides the button colour.
            SQL = "Select * from T05_Ereignis where (T05_ProjektRef = " & Form_Schreibtisch.t_PRJ_ID.Text & ") and (T05_KalenderRef = " & Form_Schreibtisch.t_CAL_ID.Text & ") and ((YEAR (T05_DatumVon) = " & i.ToString & ") or (YEAR (T05_DatumBis) = " & i.ToString & ")) and (T05_Filter = 0)"
            AnzErg = ACC_ExecSelect(SQL, RSKal)
            ' A non-negative count means the recordset was opened and must be closed before the
            ' next iteration; a negative result is shown as a message.
            If AnzErg >= 0 Then
                RSKal.Close()
            Else
                MsgBox(AnzErg.ToString)
            End If

            BtnJahr = New Button

            Set_ButtonStyle(BtnJahr)

            ' The four-digit name such as "Jahr_1980" is the key used to find the button again
            ' further down, and Tag carries the year as an integer for btn_Jahr_Click.
            BtnJahr.Name = "Jahr_" & i.ToString("0000")
            BtnJahr.Tag = i
            BtnJahr.AutoSize = False
            BtnJahr.Text = i.ToString
            BtnJahr.Left = btnLeft
            BtnJahr.Top = -2
            BtnJahr.Height = 38
            BtnJahr.Width = 70
            If AnzErg > 0 Then
                BtnJahr.ForeColor = Color.Black
            Else
                BtnJahr.ForeColor = Color.Silver
            End If
            BtnJahr.BackColor = Color.Transparent
            BtnJahr.TextAlign = ContentAlignment.MiddleCenter
            BtnJahr.Font = New Font("Calibri", 14, FontStyle.Regular)
            BtnJahr.TabStop = False

            BtnCt = BtnCt + 1
            Form_Jahresübersicht.pan_Buttons.Controls.Add(BtnJahr)
            AddHandler BtnJahr.Click, AddressOf Form_Jahresübersicht.btn_Jahr_Click

            btnLeft = btnLeft + BtnJahr.Width
        Next

        ' Jahr is still 0 only when the project record held 0; the first calendar year is then
        ' shown.
        If Jahr = 0 Then Jahr = JÜ_KalStart.Year
        Dim pic As PictureBox


        ' Arrow Tag is 1 when the arrow shows a scroll graphic and 0 when it shows ScrollEnde. At
        ' the first year the left arrow always shows the end graphic.
        If Jahr = JÜ_KalStart.Year Then
            ' -------------------- Anfang
            With Form_Jahresübersicht
                pic = .pic_ScrollLeft
                Call Load_Grafik(pic, GraphicsPath & "ScrollEnde.png", 0)
                .pic_ScrollLeft = pic
            End With

            Form_Jahresübersicht.pic_ScrollLeft.Tag = 0

            ' At the first year the right arrow scrolls only when there are more than ten year
            ' buttons; for example, 1975–1990 gives 16 buttons, so it is active.
            If BtnCt > 10 Then
                With Form_Jahresübersicht
                    pic = .pic_ScrollRight
                    Call Load_Grafik(pic, GraphicsPath & "ScrollRechts.png", 0)
                    .pic_ScrollRight = pic
                End With

                Form_Jahresübersicht.pic_ScrollRight.Tag = 1
            Else
                With Form_Jahresübersicht
                    pic = .pic_ScrollRight
                    Call Load_Grafik(pic, GraphicsPath & "ScrollEnde.png", 0)
                    .pic_ScrollRight = pic
                End With

                Form_Jahresübersicht.pic_ScrollRight.Tag = 0

            End If
            ' -------------------- Ende 
        Else
            With Form_Jahresübersicht
                pic = .pic_ScrollLeft
                Call Load_Grafik(pic, GraphicsPath & "ScrollLinks.png", 0)
                .pic_ScrollLeft = pic
            End With

            Form_Jahresübersicht.pic_ScrollLeft.Tag = 1


            ' For later years the right arrow is active when at least ten more years follow.
            ' Example: Jahr 1980 with end year 1990 gives 1990 >= 1990, so it is active; with end
            ' year 1989 it shows the end graphic.
            If JÜ_KalEnde.Year >= Jahr + 10 Then
                ' -------------------- Anfang
                With Form_Jahresübersicht
                    pic = .pic_ScrollRight
                    Call Load_Grafik(pic, GraphicsPath & "ScrollRechts.png", 0)
                    .pic_ScrollRight = pic
                End With

                Form_Jahresübersicht.pic_ScrollRight.Tag = 1
            Else
                With Form_Jahresübersicht
                    pic = .pic_ScrollRight
                    Call Load_Grafik(pic, GraphicsPath & "ScrollEnde.png", 0)
                    .pic_ScrollRight = pic
                End With

                Form_Jahresübersicht.pic_ScrollRight.Tag = 0
            End If
            ' -------------------- Ende 
        End If

        CloseDBCon()

        AktJahr = Jahr

        ButName = "Jahr_" & Jahr.ToString("0000")
        JahrBut = Form_Jahresübersicht.pan_Buttons.Controls.Item(ButName)

        ' The form is placed at the stored window position, shown, and only then are the month
        ' grids filled by Load_Jahr.
        Form_Jahresübersicht.Location = WinPos_Jahresübersicht
        Form_Jahresübersicht.Visible = True
        Form_Jahresübersicht.Show()
        Call Load_Jahr(Jahr)
    End Sub

    ''' <summary>
    ''' Fills the twelve month panels (pan_1..pan_12) for one year. Each panel holds 42 day labels,
    ''' enough for six weeks of seven days, named lbl_ plus (month index * 50 + position): January
    ''' uses lbl_1..lbl_42 and February lbl_51..lbl_92. Visible labels get their Date in Tag;
    ''' FindTagfeld and MarkDay rely on that.
    ''' </summary>
    Public Sub Load_Jahr(Jahr As Integer)

        Dim MonthPanelName As String
        Dim DayLabelName As String
        Dim TagLabelName As String
        Dim MonthPanel As Panel
        Dim DayLabel As Label
        Dim MonthLabel As Label
        Dim Monat As String
        Dim SerieAkt As Integer = 0
        Dim WT As Integer
        Dim pos As Integer
        Dim FirstDay As DayOfWeek
        Dim tag As Integer
        Dim ErdatDatum As Date
        Dim KalID As Long

        KalID = CLng(Form_Schreibtisch.t_CAL_ID.Text)
        AktJahr = Jahr

        With Form_Jahresübersicht
            .t_CAL_ID.Text = KalID.ToString

            ' Month index i runs 0..11, so Monat is the month number as text, matching the panel
            ' and label names.
            For i = 0 To 11
                Monat = (i + 1).ToString
                MonthPanelName = "pan_" & Monat
                MonthPanel = .Controls.Item(MonthPanelName)
                MonthPanel.BackColor = Col_MonateBG_JÜ
                MonthPanel.ForeColor = Col_MonateText_JÜ

                TagLabelName = "lbl_Tage" & Monat
                MonthLabel = MonthPanel.Controls.Item(TagLabelName)
                MonthLabel.BackColor = Col_TageBG_JÜ
                MonthLabel.ForeColor = Col_TageText_JÜ

                ' All 42 cells are first reset to the plain colours with no border, clearing any
                ' look left from the previous year.
                For pos = 1 To 42
                    SerieAkt = (i * 50) + pos
                    DayLabelName = "lbl_" & SerieAkt.ToString
                    DayLabel = MonthPanel.Controls.Item(DayLabelName)
                    DayLabel.BackColor = Col_MonateBG_JÜ
                    DayLabel.ForeColor = Col_TageText_JÜ
                    DayLabel.BorderStyle = BorderStyle.None
                Next

                ' Erstestag des Monats auslesen und ab hier befüllen
                ErdatDatum = CDate("1." & Monat & "." & Jahr.ToString)

                ' Wochentag finden
                FirstDay = ErdatDatum.DayOfWeek
                ' 0 = Sonntag, 1 = Montag ...
                Select Case FirstDay
                    ' Converts .NET's Sunday-first numbering into a Monday-first column index:
                    ' Monday gives 0 and Sunday gives 6. Example: 1 March 2020 was a Sunday, so WT
                    ' = 6 and six cells stay empty.
                    Case DayOfWeek.Sunday
                        WT = 6
                    Case Else
                        WT = FirstDay - 1
                End Select


                ' Felder vor Monatsbeginn auf Invisble setzen
                For pos = 1 To WT
                    SerieAkt = (i * 50) + pos
                    DayLabelName = "lbl_" & SerieAkt.ToString
                    DayLabel = MonthPanel.Controls.Item(DayLabelName)
                    DayLabel.Tag = Nothing
                    DayLabel.Visible = False
                Next

                ' WT becomes the 1-based position of the first day: in the March 2020 example the
                ' 1st lands in cell 7.
                WT = WT + 1

                tag = 1

                ' ----------- datum berechnen --------
                ErdatDatum = CDate(tag.ToString & "." & Monat & "." & Jahr.ToString)

                ' Tage einsetzen und Visible setzen
                For pos = WT To 42
                    SerieAkt = (i * 50) + pos
                    DayLabelName = "lbl_" & SerieAkt.ToString
                    DayLabel = MonthPanel.Controls.Item(DayLabelName)

                    If ErdatDatum.Month = i + 1 Then
                        DayLabel.Text = tag.ToString
                        tag = tag + 1

                        DayLabel.Tag = ErdatDatum
                        DayLabel.Visible = True
                        ' The tooltip is emptied so that MarkDay, which appends to the existing
                        ' tooltip text, starts from nothing for this year.
                        Form_Jahresübersicht.tt_Kalender.SetToolTip(DayLabel, "")

                    Else
                        DayLabel.Tag = Nothing
                        DayLabel.Visible = False
                    End If

                    ErdatDatum = DateAdd(DateInterval.Day, 1, ErdatDatum)
                Next

                MonthPanel.Visible = True
            Next

            ' KalenderID and AnzeigeJahr are what Mark_Ereignisse filters by; the timer on the
            ' form is switched on only after every grid is filled.
            .KalenderID = KalID
            .AnzeigeJahr = Jahr
            .tim_MarkEvents.Enabled = True
        End With
    End Sub

    ''' <summary>
    ''' Marks the displayed year's days in three passes: repetition dates from T06 (EventTyp 2),
    ''' event records from T05 (EventTyp 1), then birthdays and death days (EventTyp 0). Each
    ''' MarkDay call draws on the day cell and adds one tooltip line, so a day with several events
    ''' lists them all.
    ''' </summary>
    Public Sub Mark_Ereignisse()

        Dim Events As New ADODB.Recordset
        Dim EventsLooped As New ADODB.Recordset
        Dim EventsGeburtstag As New ADODB.Recordset
        Dim ErdatDatum As Date = Nothing
        Dim EvDatumVon As Date
        Dim EvDatumBis As Date
        Dim EvTagVon As Date
        Dim EvTagBis As Date
        Dim GebDatumVon As Date
        Dim GebDatumBis As Date
        Dim DauerText As String = ""
        Dim TextCurr As String = ""
        Dim ZeitText As String
        Dim AlterInJahren As Long
        Dim zTag As Integer
        Dim DauerTyp As Byte


        DB_OpenForReading(False, False)

        If ACC_ExecSelect(" Select * from T05_Ereignis, T06_Wiederholung where (T06_EreignisRef = T05_ID) and (T05_KalenderRef = " & Form_Jahresübersicht.KalenderID.ToString & ") and (T05_Filter = 0) And (T06_Filter = 0) order by T06_Datum", EventsLooped) > 0 Then
            While Not EventsLooped.EOF

                EvTagVon = CDate(EventsLooped.Fields("T06_Datum").Value)
                EvTagBis = CDate(EventsLooped.Fields("T06_DatumBis").Value)
                DauerTyp = EventsLooped.Fields("T05_Dauer").Value

                ' A row counts for the year when it starts in it or, for multi-day events (Dauer
                ' 3), ends in it; this keeps events that run across New Year.
                If EvTagVon.Year = Form_Jahresübersicht.AnzeigeJahr Or
                        (DauerTyp = 3 And EvTagBis.Year = Form_Jahresübersicht.AnzeigeJahr) Then

                    DauerText = EventsLooped.Fields("T05_Beschreibung").Value.ToString
                    ' Longer descriptions are cut to 27 characters plus "...", giving exactly 30.
                    If Len(DauerText) > 30 Then DauerText = Microsoft.VisualBasic.Left(DauerText, 27) & "..."

                    Select Case DauerTyp
                        Case 1
                            ' stundengenau
                            EvDatumVon = CDate(EventsLooped.Fields("T05_DatumVon").Value)
                            EvDatumBis = CDate(EventsLooped.Fields("T05_DatumBis").Value)
                            DauerTyp = EventsLooped.Fields("T05_Dauer").Value
                            ZeitText = EvDatumVon.ToShortTimeString & "-" & EvDatumBis.ToShortTimeString & "  "
                            DauerText = ZeitText & DauerText
                            MarkDay(EvTagVon, DauerText, True, 2)

                        Case 2
                            ' ganztätig
                            DauerText = "Ganztägig: " & DauerText
                            MarkDay(EvTagVon, DauerText, True, 2)

                        Case 3
                            ' mehrtägig
                            DauerText = "Mehrtägig: " & DauerText
                            ' Inclusive day count. Example: 30 Dec to 2 Jan gives DateDiff 3, plus
                            ' 1 = 4 days. Because JahrExakt is True, MarkDay skips the days that
                            ' fall in the other year.
                            Dim TageInsgesamt As Long = DateDiff(DateInterval.Day, EvTagVon, EvTagBis, FirstDayOfWeek.Sunday) + 1
                            ErdatDatum = EvTagVon
                            zTag = 1
                            For D = 1 To TageInsgesamt
                                TextCurr = DauerText & ", " & zTag.ToString & ". Tag"
                                MarkDay(ErdatDatum, TextCurr, True, EventTyp:=2)
                                ErdatDatum = DateAdd(DateInterval.Day, 1, ErdatDatum)
                                zTag = zTag + 1
                            Next
                    End Select
                End If

                EventsLooped.MoveNext()
            End While
            EventsLooped.Close()
        End If

        ' Second pass over the calendar's event records of this project, ordered by start date.
        If ACC_ExecSelect("Select * from T05_Ereignis where (T05_ProjektRef = " & Form_Schreibtisch.t_PRJ_ID.Text & ") and (T05_KalenderRef = " & Form_Jahresübersicht.KalenderID.ToString & ") and (T05_Filter = 0) order by T05_DatumVon", Events) > 0 Then

            While Not Events.EOF

                EvDatumVon = CDate(Events.Fields("T05_DatumVon").Value)
                EvDatumBis = CDate(Events.Fields("T05_DatumBis").Value)
                DauerTyp = Events.Fields("T05_Dauer").Value

                If EvDatumVon.Year = Form_Jahresübersicht.AnzeigeJahr Or
                        (DauerTyp = 3 And EvDatumBis.Year = Form_Jahresübersicht.AnzeigeJahr) Then
                    DauerText = Events.Fields("T05_Beschreibung").Value.ToString
                    If Len(DauerText) > 30 Then DauerText = Microsoft.VisualBasic.Left(DauerText, 27) & "..."

                    ' The time range is built for every row but is only prefixed in the timed case
                    ' (Dauer 1).
                    ZeitText = EvDatumVon.ToShortTimeString & "-" & EvDatumBis.ToShortTimeString & "  "

                    Select Case DauerTyp
                        Case 1
                            DauerText = ZeitText & DauerText
                            MarkDay(EvDatumVon, DauerText, True, 1)

                        Case 2
                            ' ganztätig
                            DauerText = "Ganztägig: " & DauerText
                            MarkDay(EvDatumVon, DauerText, True, 1)

                        Case 3
                            ' mehrtägig
                            DauerText = "Mehrtägig: " & DauerText
                            Dim TageInsgesamt As Long = DateDiff(DateInterval.Day, EvDatumVon, EvDatumBis, FirstDayOfWeek.Sunday) + 1
                            ErdatDatum = EvDatumVon
                            zTag = 1
                            For D = 1 To TageInsgesamt
                                TextCurr = DauerText & ", " & zTag.ToString & ". Tag"
                                MarkDay(ErdatDatum, TextCurr, True, EventTyp:=1)
                                ErdatDatum = DateAdd(DateInterval.Day, 1, ErdatDatum)
                                zTag = zTag + 1
                            Next

                    End Select
                End If
                Events.MoveNext()
            End While

            Events.Close()
        End If

        ' alle Geburtstage verodern
        If ACC_ExecSelect("Select * from T05_Ereignis, T10_Person where (T05_ProjektRef = " & Form_Schreibtisch.t_PRJ_ID.Text & ") and (T05_KalenderRef = " & Form_Jahresübersicht.t_CAL_ID.Text & ") and (T05_PersonRef > 0) and (T10_ID = T05_PersonRef) and (T05_Beschreibung = 'Geburtstag/Todestag') and (T05_Filter = 0) order by T05_DatumVon", EventsGeburtstag) > 0 Then

            While Not EventsGeburtstag.EOF

                GebDatumVon = CDate(EventsGeburtstag.Fields("T05_DatumVon").Value)
                GebDatumBis = CDate(EventsGeburtstag.Fields("T05_DatumBis").Value)

                ' Equal start and end dates mean no death date: a birthday is marked in every
                ' displayed year from the birth year on. JahrExakt is False, so the cell with the
                ' same month and day in the displayed year is used. Example: born 1950, shown year
                ' 2000 gives "50. Geburtstag".
                If (GebDatumVon = GebDatumBis) And (Form_Jahresübersicht.AnzeigeJahr >= GebDatumVon.Year) Then
                    AlterInJahren = Math.Abs(Form_Jahresübersicht.AnzeigeJahr - GebDatumVon.Year)
                    DauerText = EventsGeburtstag.Fields("T10_Name").Value.ToString & ", " & AlterInJahren.ToString & ". Geburtstag"
                    MarkDay(GebDatumVon, DauerText, False, EventTyp:=0)
                Else
                    ' With a death date the birthday is marked only for years from birth to death
                    ' inclusive.
                    If Form_Jahresübersicht.AnzeigeJahr <= GebDatumBis.Year And Form_Jahresübersicht.AnzeigeJahr >= GebDatumVon.Year Then
                        AlterInJahren = Math.Abs(Form_Jahresübersicht.AnzeigeJahr - GebDatumVon.Year)
                        DauerText = EventsGeburtstag.Fields("T10_Name").Value.ToString & ", " & AlterInJahren.ToString & ". Geburtstag"
                        MarkDay(GebDatumVon, DauerText, False, EventTyp:=0)
                    End If

                    ' The death day is marked only in the year of death itself.
                    If Form_Jahresübersicht.AnzeigeJahr = GebDatumBis.Year Then
                        AlterInJahren = Math.Abs(Form_Jahresübersicht.AnzeigeJahr - GebDatumBis.Year)
                        DauerText = EventsGeburtstag.Fields("T10_Name").Value.ToString & ", Todestag"
                        MarkDay(GebDatumBis, DauerText, False, EventTyp:=0)
                    End If
                End If

                EventsGeburtstag.MoveNext()
            End While
        End If

        EventsGeburtstag.Close()

        CloseDBCon()
    End Sub

    ''' <summary>
    ''' Draws a marker on the day cell for Datum and appends Ereignisbeschreibung to its tooltip.
    ''' The drawing goes straight onto the label through CreateGraphics, so the label's own painting
    ''' does not redraw it. JahrExakt rejects a cell whose date year differs from Datum's year.
    ''' </summary>
    Private Sub MarkDay(Datum As Date, Ereignisbeschreibung As String, JahrExakt As Boolean, Optional EventTyp As Integer = 0)

        Dim DayName As Label
        Dim bakText As String
        Dim EvDatum As Date
        Dim G As Graphics
        Dim blackBrushF As New SolidBrush(Color.White)
        Dim redBrushF As New SolidBrush(Color.Yellow)
        Dim EventBrushF As New SolidBrush(Col_Events)
        Dim TeBrushF As New SolidBrush(Col_TageText_JÜ)
        Dim MyPen As New Pen(TeBrushF)
        Dim MyCircle As Rectangle
        Dim MyCircle0 As Rectangle
        Dim MyTextBounds As Rectangle
        Dim MyTextFormat As StringFormat

        MyPen.Width = 1.4
        MyTextFormat = New StringFormat(StringFormatFlags.DisplayFormatControl)
        MyTextFormat.LineAlignment = StringAlignment.Center
        MyTextFormat.Alignment = StringAlignment.Center
        ' The filled circle and the outline are 21 px; the outline rectangle sits one pixel higher
        ' than the fill.
        MyCircle = New Rectangle(2, 2, 21, 21)
        MyCircle0 = New Rectangle(2, 1, 21, 21)
        MyTextBounds = New Rectangle(2, 2, 22, 22)

        DayName = FindTagfeld(Datum)

        If Not IsNothing(DayName) Then
            G = DayName.CreateGraphics
            G.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            EvDatum = CDate(DayName.Tag)
            ' FindTagfeld matches only month and day, so the year is checked here when the caller
            ' requires it.
            If JahrExakt And (EvDatum.Year <> Microsoft.VisualBasic.Year(Datum)) Then Exit Sub

            bakText = Form_Jahresübersicht.tt_Kalender.GetToolTip(DayName)

            Select Case EventTyp
                Case 0
                    ' A birthday on a day that already has a tooltip line only gets an outline, so
                    ' the earlier event's filled circle stays visible; on an empty day it gets a
                    ' white circle with the bold day number.
                    If bakText > "" Then
                        ' Nur Ereignisbeschreibung eintragen
                        G.DrawEllipse(MyPen, MyCircle0)
                    Else
                        G.FillEllipse(blackBrushF, MyCircle)
                        G.DrawEllipse(MyPen, MyCircle0)
                        G.DrawString(Datum.Day.ToString, New Font("Calibri", 11, FontStyle.Bold), TeBrushF, MyTextBounds, MyTextFormat)
                    End If

                ' Types 1 and 2 are drawn the same way: a circle filled with Col_Events and the
                ' day number on top.
                Case 1
                    G.FillEllipse(EventBrushF, MyCircle)
                    G.DrawString(Datum.Day.ToString, New Font("Segoe UI", 9, FontStyle.Bold), TeBrushF, MyTextBounds, MyTextFormat)

                Case 2
                    ' real
                    G.FillEllipse(EventBrushF, MyCircle)
                    G.DrawString(Datum.Day.ToString, New Font("Segoe UI", 9, FontStyle.Bold), TeBrushF, MyTextBounds, MyTextFormat)


            End Select

            ' Each call adds one line, so the tooltip lists every event marked on that day in call
            ' order.
            bakText = bakText & Ereignisbeschreibung & vbNewLine
            Form_Jahresübersicht.tt_Kalender.SetToolTip(DayName, bakText)
        End If
    End Sub

    ''' <summary>
    ''' Searches the month panel of Datum for the visible cell whose Tag date has the same month and
    ''' day; the year is ignored. It returns Nothing when there is no such cell, for example 29
    ''' February when the shown year is not a leap year.
    ''' </summary>
    Private Function FindTagfeld(Datum As Date) As Label

        Dim Monat As Integer
        Dim Monatstext As String
        Dim Tag As Integer
        Dim SerieAkt As Integer
        Dim LabName As String
        Dim PanelName As String
        Dim MonthPanel As Panel
        Dim DayName As Label
        Dim EvDatum As Date


        Monat = Datum.Month
        Monatstext = Monat.ToString
        PanelName = "pan_" & Monatstext
        MonthPanel = Form_Jahresübersicht.Controls.Item(PanelName)

        For Tag = 1 To 42
            SerieAkt = ((Monat - 1) * 50) + Tag
            LabName = "lbl_" & SerieAkt.ToString
            DayName = MonthPanel.Controls.Item(LabName)
            ' Hidden cells carry Tag Nothing, which CDate turns into the default Date; the Visible
            ' test stops them from matching.
            EvDatum = CDate(DayName.Tag)
            If DayName.Visible And (EvDatum.Month = Datum.Month) And (EvDatum.Day = Datum.Day) Then
                FindTagfeld = DayName
                Exit Function
            End If
        Next


        ' nichts gefunden
        FindTagfeld = Nothing
    End Function

    ''' <summary>
    ''' Rebuilds the day planner for KalTag. It loads the day note, draws 24 empty hour rows, then
    ''' adds person days, single events, multi-day events and repetitions, each query matched on the
    ''' day's date.
    ''' </summary>
    Public Sub Load_Terminkalender(KalTag As Date)

        Dim Anzahl As Long
        Dim SQL As String
        Dim srcKalenderTages As String
        Dim RSTag As New ADODB.Recordset
        Dim RSTage As New ADODB.Recordset
        Dim ZeitSlot As ty_Timeslot
        Dim uLB As Integer
        Dim u As Integer
        Dim y As Integer
        Dim RSEreignisPerson As New ADODB.Recordset
        Dim RSErignisLoop As New ADODB.Recordset
        Dim RSErignis As New ADODB.Recordset
        Dim RSErignisGT As New ADODB.Recordset
        Dim TimerBack As Integer = 60
        Dim TimerTop As Integer = 10
        Dim EName As Label
        Dim EPanel As Panel
        Dim EvStart As Date
        Dim EvEnde As Date
        Dim Beschreibung As String = ""
        Dim PersId As Long = 0
        Dim ErId As Long = 0
        Dim Loop2 As Byte = 0
        Dim EvDauer As Byte

        ' Builds a date literal in #month/day/year# form for the BETWEEN queries. Example: 5 March
        ' 2021 gives " #3/5/2021#".
        srcKalenderTages = " #" & KalTag.Month.ToString & "/" & KalTag.Day.ToString & "/" & KalTag.Year.ToString("0000") & "#"

        TerminkalenderLoading = True

        DB_OpenForReading(False, False)

        SQL = "Select * from T43_Kalendertag where (T43_ProjektRef = " & Form_Schreibtisch.t_PRJ_ID.Text
        SQL = SQL & ") And (T43_KalenderRef = " & Form_Schreibtisch.t_CAL_ID.Text & ")"
        ' The day note is matched on month and day only, not year.
        SQL = SQL & " And (MONTH(T43_Datum) = " & KalTag.Month & ") And (DAY(T43_Datum) = " & KalTag.Day & ")"

        Anzahl = ACC_ExecSelect(SQL, RSTag)


        With Form_Terminkalender
            ' Only a single match is loaded; otherwise the fields are reset and the ID is set to
            ' "0", so that Save_Terminkalender creates a new day record.
            If Anzahl = 1 Then
                .t_TAG_ID.Text = RSTag.Fields("T43_ID").Value.ToString
                .t_Beschreibung.Text = RSTag.Fields("T43_BeschreibungNeu").Value.ToString
                .t_Mondphase.Text = RSTag.Fields("T43_Mondphase").Value.ToString
            Else
                .t_TAG_ID.Text = "0"
                .t_Beschreibung.Text = ""
                .t_Mondphase.Text = "0"
            End If

            RSTag.Close()
            .Location = WinPos_Terminkalender
            .dt_Kalendertag.Value = KalTag
            .pan_Uhrzeiten.Controls.Clear()

            ' ----- leeres Raster ------------

            For u = 0 To 23
                EName = New Label
                EName.Name = "HOUR" & Format(u, "00")
                EName.Text = Format(u, "00") & ":00"
                EName.Font = New System.Drawing.Font("Calibri", 12, FontStyle.Regular)
                EName.BackColor = Color.Transparent
                EName.Top = TimerTop
                EName.Left = 30
                EName.AutoSize = True
                EName.TextAlign = System.Drawing.ContentAlignment.BottomLeft
                .pan_Uhrzeiten.Controls.Add(EName)

                ' alle Slots auf transparent setzen
                ZeitSlot = New ty_Timeslot
                ' Slot(2) gives three columns (0..2); Transparent marks a free column and
                ' Create_Ereignisblock claims one per hour.
                ReDim ZeitSlot.Slot(2)
                ZeitSlot.Stunde = u
                uLB = UBound(ZeitSlot.Slot)
                For y = 0 To uLB
                    ZeitSlot.Slot(y) = Color.Transparent
                Next

                ' Raster zeichnen
                EPanel = New Panel
                EPanel.Name = "ZR" & u.ToString
                ' The slot structure lives in the panel's Tag; its Slot array is a reference, so
                ' later unboxed copies still write into the same array.
                EPanel.Tag = ZeitSlot
                EPanel.Top = TimerTop
                EPanel.Left = 90
                EPanel.Width = 480
                EPanel.Height = TimerBack + 1

                ' Even hours are WhiteSmoke; odd hours from 7 to 17 use the day colour and the
                ' other odd hours are Gainsboro.
                If u Mod 2 = 0 Then
                    EPanel.BackColor = Color.WhiteSmoke
                Else
                    If (u > 5) And (u < 19) Then
                        EPanel.BackColor = Col_TageBG_JÜ
                    Else
                        EPanel.BackColor = Color.Gainsboro
                    End If
                End If

                EPanel.BorderStyle = BorderStyle.FixedSingle
                EPanel.AutoScroll = True
                EPanel.ContextMenuStrip = .cm_Termine

                .pan_Uhrzeiten.Controls.Add(EPanel)
                AddHandler EPanel.Click, AddressOf Form_Terminkalender.pan_Zeitraum_Click

                TimerTop = TimerTop + TimerBack
            Next

            ' The all-day area is cleared and GTPanelTop reset before any Create_GanztagesBlock
            ' call, so the blocks stack from the top again.
            .pan_GanztägigeTermine.Controls.Clear()
            GTPanelTop = 1

            .Show()
        End With

        ' Geburtstage abfragen
        SQL = "Select * from T05_Ereignis, T10_Person where (T05_ProjektRef = " & Form_Schreibtisch.t_PRJ_ID.Text
        ' Person events whose birth or death month and day equal KalTag, in any year.
        SQL = SQL & ") And (T05_KalenderRef = " & Form_Schreibtisch.t_CAL_ID.Text & ") And (T05_PersonRef = T10_ID) And (T05_PersonRef > 0) And (T05_Dauer = 2) And ((MONTH(T05_DatumVon) = " & KalTag.Month.ToString & ") And (DAY(T05_DatumVon) = " & KalTag.Day & ") Or (MONTH(T05_DatumBis) = " & KalTag.Month.ToString & ") And (DAY(T05_DatumBis) = " & KalTag.Day & ")) And (T05_Beschreibung = 'Geburtstag/Todestag') and (T05_Filter = 0) order by T05_DatumVon"

        If ACC_ExecSelect(SQL, RSEreignisPerson) > 0 Then
            Dim Alter As Long

            While Not RSEreignisPerson.EOF
                ' alle Geburtstage / Sterbedaten verodern
                ErId = RSEreignisPerson.Fields("T05_ID").Value
                PersId = RSEreignisPerson.Fields("T05_PersonRef").Value
                EvStart = CDate(RSEreignisPerson.Fields("T05_DatumVon").Value)  ' Geburtstag
                EvEnde = CDate(RSEreignisPerson.Fields("T05_DatumBis").Value)   ' Todestag

                If (EvStart.Month = KalTag.Month) And (EvStart.Day = KalTag.Day) Then
                    ' With no death date a birthday is always shown; otherwise only while KalTag's
                    ' year is not past the death year. The age is the year difference. Example:
                    ' born 12 May 1950, KalTag 12 May 2000 gives 50.
                    If EvStart = EvEnde Then  ' Geburtstag
                        Alter = Math.Abs(DateDiff(DateInterval.Year, KalTag, EvStart, FirstDayOfWeek.Sunday))
                        Beschreibung = RSEreignisPerson.Fields("T10_Name").Value.ToString & ", " & Alter.ToString & ". Geburtstag"
                        Call Create_GanztagesBlock(ErId, 0, Beschreibung, PersonRef:=PersId)
                    ElseIf KalTag.Year <= EvEnde.Year Then
                        Alter = Math.Abs(DateDiff(DateInterval.Year, KalTag, EvStart, FirstDayOfWeek.Sunday))
                        Beschreibung = RSEreignisPerson.Fields("T10_Name").Value.ToString & ", " & Alter.ToString & ". Geburtstag"
                        Call Create_GanztagesBlock(ErId, 0, Beschreibung, PersonRef:=PersId)
                    End If
                End If


                ' The death day block (type 1) appears only in the actual year of death.
                If (EvEnde.Month = KalTag.Month) And (EvEnde.Day = KalTag.Day) And (KalTag.Year = EvEnde.Year) Then
                    Alter = Math.Abs(DateDiff(DateInterval.Year, KalTag, EvEnde, FirstDayOfWeek.Sunday))
                    Beschreibung = RSEreignisPerson.Fields("T10_Name").Value.ToString & ", Todestag"
                    Call Create_GanztagesBlock(ErId, 1, Beschreibung, PersonRef:=PersId)
                End If


                RSEreignisPerson.MoveNext()
            End While

            RSEreignisPerson.Close()
        End If


        ' Ereignisse ohne Wiederholung: ganztätig
        SQL = "Select * from T05_Ereignis where (T05_ProjektRef = " & Form_Schreibtisch.t_PRJ_ID.Text
        ' Non-repeating, non-person events starting exactly on KalTag: Dauer 1 becomes a timed
        ' block, and Dauer 2 becomes an all-day block of type 4 if T05_Looped is set, otherwise
        ' type 2.
        SQL = SQL & ") and (T05_KalenderRef = " & Form_Schreibtisch.t_CAL_ID.Text & ") and (T05_Filter = 0) and (T05_PersonRef = 0) and (T05_Dauer < 3) and (" & KalTag.Year.ToString & "= YEAR(T05_DatumVon)) and (" & KalTag.Month.ToString & "= MONTH(T05_DatumVon)) and (" & KalTag.Day.ToString & "= DAY(T05_DatumVon)) order by T05_DatumVon"
        If ACC_ExecSelect(SQL, RSErignis) > 0 Then
            While Not RSErignis.EOF
                ErId = CLng(RSErignis.Fields("T05_ID").Value)
                Loop2 = RSErignis.Fields("T05_Looped").Value
                EvDauer = RSErignis.Fields("T05_Dauer").Value
                Select Case EvDauer
                    Case 1
                        Call Create_Ereignisblock(RSErignis)

                    Case 2
                        ' ganztägig
                        If Loop2 > 0 Then
                            Call Create_GanztagesBlock(ErId, 4, RSErignis.Fields("T05_Beschreibung").Value.ToString)
                        Else
                            Call Create_GanztagesBlock(ErId, 2, RSErignis.Fields("T05_Beschreibung").Value.ToString)
                        End If
                End Select
                RSErignis.MoveNext()
            End While

            RSErignis.Close()
        End If

        ' Ereignisse ohne Wiederholung: mehrtägig
        SQL = "Select * from T05_Ereignis where (T05_ProjektRef = " & Form_Schreibtisch.t_PRJ_ID.Text
        ' Multi-day events covering KalTag anywhere between start and end date; looped ones get
        ' type 5, the others type 3.
        SQL = SQL & ") and (T05_KalenderRef = " & Form_Schreibtisch.t_CAL_ID.Text & ") And (T05_Filter = 0) And (T05_PersonRef = 0) and (T05_Dauer = 3) and (" & srcKalenderTages & " between T05_DatumVon And T05_DatumBis) order by T05_DatumVon"
        If ACC_ExecSelect(SQL, RSErignisGT) > 0 Then
            While Not RSErignisGT.EOF
                ErId = CLng(RSErignisGT.Fields("T05_ID").Value)
                Loop2 = RSErignisGT.Fields("T05_Looped").Value
                EvDauer = RSErignisGT.Fields("T05_Dauer").Value
                If Loop2 > 0 Then
                    ' gelooptes ganztätiges Ereignis
                    Call Create_GanztagesBlock(ErId, 5, RSErignisGT.Fields("T05_Beschreibung").Value.ToString)
                Else
                    Call Create_GanztagesBlock(ErId, 3, RSErignisGT.Fields("T05_Beschreibung").Value.ToString)
                End If

                RSErignisGT.MoveNext()
            End While

            RSErignisGT.Close()
        End If


        ' Ereignisse mit Wiederholungen: ganztäglich
        SQL = " Select * from T05_Ereignis, T06_Wiederholung where (T06_EreignisRef = T05_ID) And (T05_Looped = 1) and (T05_Dauer < 3) And (T05_KalenderRef = " & Form_Schreibtisch.t_CAL_ID.Text & ") and (" & KalTag.Year.ToString & "= YEAR(T06_Datum)) and (" & KalTag.Month.ToString & "= MONTH(T06_Datum)) and (" & KalTag.Day.ToString & "= DAY(T06_Datum)) And (T05_Filter = 0)  And (T06_Filter = 0) order by T06_Datum"
        If ACC_ExecSelect(SQL, RSErignisLoop) > 0 Then
            While Not RSErignisLoop.EOF
                ErId = CLng(RSErignisLoop.Fields("T05_ID").Value)
                Loop2 = RSErignisLoop.Fields("T05_Looped").Value
                EvDauer = RSErignisLoop.Fields("T05_Dauer").Value
                Select Case EvDauer
                    Case 1
                        'stundengenau

                        Call Create_Ereignisblock(RSErignisLoop)

                    Case 2
                        ' ganztätig
                        If Loop2 > 0 Then
                            Call Create_GanztagesBlock(ErId, 4, RSErignisLoop.Fields("T05_Beschreibung").Value.ToString)
                        Else
                            Call Create_GanztagesBlock(ErId, 2, RSErignisLoop.Fields("T05_Beschreibung").Value.ToString)
                        End If

                End Select
                RSErignisLoop.MoveNext()
            End While

            RSErignisLoop.Close()
        End If


        ' Ereignisse mit Wiederholungen: ganztägig, zweit-... tägig
        SQL = " Select * from T05_Ereignis, T06_Wiederholung where (T06_EreignisRef = T05_ID) And (T05_Looped = 1) and (T05_Dauer = 3) And (T05_KalenderRef = " & Form_Schreibtisch.t_CAL_ID.Text
        ' Multi-day repetitions whose T06 date range contains KalTag.
        SQL = SQL & ") And (" & srcKalenderTages & " between T06_Datum And T06_DatumBis) And (T05_Filter = 0)  And (T06_Filter = 0) order by T06_Datum"
        If ACC_ExecSelect(SQL, RSTage) > 0 Then
            While Not RSTage.EOF
                ErId = CLng(RSTage.Fields("T05_ID").Value)

                Loop2 = RSTage.Fields("T05_Looped").Value
                If Loop2 > 0 Then
                    ' gelooptes ganztätiges Ereignis
                    Call Create_GanztagesBlock(ErId, 5, RSTage.Fields("T05_Beschreibung").Value.ToString)
                Else
                    Call Create_GanztagesBlock(ErId, 3, RSTage.Fields("T05_Beschreibung").Value.ToString)
                End If

                RSTage.MoveNext()
            End While

            RSTage.Close()
        End If

        CloseDBCon()

        ' After loading, the hour panel is scrolled far enough to show HOUR15 on screens below
        ' 1080 px height and HOUR18 otherwise.
        If Windows.Forms.Screen.PrimaryScreen.Bounds.Height < 1080 Then
            Form_Terminkalender.pan_Uhrzeiten.ScrollControlIntoView(Form_Terminkalender.pan_Uhrzeiten.Controls("HOUR15"))
        Else
            Form_Terminkalender.pan_Uhrzeiten.ScrollControlIntoView(Form_Terminkalender.pan_Uhrzeiten.Controls("HOUR18"))
        End If

        TerminkalenderLoading = False
    End Sub

    ''' <summary>
    ''' Adds one 590×26 px row to the all-day area at GTPanelTop: a panel holding an icon and a
    ''' label. Panel, icon and label each carry a copy of the same ty_Ereignis in Tag, so
    ''' Termine_Click receives the event, repetition and person IDs whichever part is clicked.
    ''' </summary>
    Private Sub Create_GanztagesBlock(ER_ID As Long, GT_Typ As Integer, Beschreibung As String, Optional ERLoop_ID As Long = 0, Optional PersonRef As Long = 0)

        Dim EPanel As Panel
        Dim PBox As PictureBox
        Dim ELabel As Label
        Dim PngPath As String = ""
        Dim GTBlock As ty_Ereignis

        GTBlock = New ty_Ereignis

        EPanel = New Panel
        PBox = New PictureBox
        ELabel = New Label
        ELabel.Top = 1

        GTBlock.T05EreignisRef = ER_ID
        GTBlock.T06LoopRef = ERLoop_ID
        GTBlock.T05_PersonRef = PersonRef

        EPanel.Tag = GTBlock

        PBox.Name = "pan_" & GTPanelTop.ToString
        EPanel.Top = GTPanelTop
        EPanel.Height = 26
        EPanel.Width = 590

        PBox.Tag = GTBlock
        PBox.Name = "icn_" & GTPanelTop.ToString
        PBox.Top = 0
        PBox.Height = 26
        PBox.SizeMode = PictureBoxSizeMode.Zoom

        ' GT_Typ selects icon and colour: 0 birthday, 1 death day, 2 all-day, 3 multi-day, 4
        ' looped all-day, 5 looped multi-day. Looped icons are 43 px wide. Any other value leaves
        ' the path empty, so opening the file fails and the Catch branch runs.
        Select Case GT_Typ
            Case 0
                ' Geburtstag
                PngPath = GraphicsPath & "Geburtstag_ZS.png"
                PBox.Width = 26
                EPanel.BackColor = Col_ER_Geburtstag
            Case 1
                ' Todestag
                PngPath = GraphicsPath & "Todestag_ZS.png"
                PBox.Width = 26
                EPanel.BackColor = Col_ER_Todestag
            Case 2
                ' ganztätig
                PngPath = GraphicsPath & "EreignisGanztägig_ZS.png"
                PBox.Width = 26
                EPanel.BackColor = Col_ER_Ganztägig
            Case 3
                ' mehrtägig
                PngPath = GraphicsPath & "EreignisMehrtägig_ZS.png"
                PBox.Width = 26
                EPanel.BackColor = Col_ER_Mehrtägig
            Case 4
                ' ganztätig geloopt
                PngPath = GraphicsPath & "EreignisGanztägigLoop_TK.png"
                PBox.Width = 43
                EPanel.BackColor = Col_ER_Loop2
            Case 5
                ' mehrtägig geloopt
                PngPath = GraphicsPath & "EreignisMehrtägigLoop_TK.png"
                PBox.Width = 43
                EPanel.BackColor = Col_ER_Loop3
        End Select

        Try
            Dim img As System.Drawing.Image
            ' The image is copied into a new Bitmap inside the Using blocks, so the file stream
            ' can be closed; an image taken from FromStream needs its stream open for as long as
            ' the image is used.
            Using stream As System.IO.FileStream = New IO.FileStream(PngPath, IO.FileMode.Open)
                Using SrcImg As System.Drawing.Image = System.Drawing.Image.FromStream(stream)
                    img = New System.Drawing.Bitmap(SrcImg)
                End Using
            End Using
            PBox.Image = img

        Catch ex As Exception
            MsgBox("Die Icon-Datei " & PngPath & " konnte nicht geladen werden.", MsgBoxStyle.Exclamation, " # VERBINDUNGSFEHLER # ")
            ' On a load failure the row still appears, with a Tomato-coloured box instead of the
            ' icon.
            PBox.BackColor = Color.Tomato
        End Try


        ELabel.Tag = GTBlock
        ELabel.Name = "lbl_" & GTPanelTop.ToString
        ELabel.Top = 3
        ELabel.Left = 45
        ELabel.Height = 24
        ELabel.Width = 560
        ELabel.AutoSize = False
        ELabel.Text = Beschreibung
        ELabel.Font = New Font("Calibri", 11, FontStyle.Regular)
        ELabel.ForeColor = Color.Navy

        AddHandler ELabel.MouseHover, AddressOf GanztagesEreignis_MouseHover
        AddHandler ELabel.MouseLeave, AddressOf GanzTagesEreignis_MouseLeave
        AddHandler EPanel.Click, AddressOf Form_Terminkalender.Termine_Click
        AddHandler PBox.Click, AddressOf Form_Terminkalender.Termine_Click
        AddHandler ELabel.Click, AddressOf Form_Terminkalender.Termine_Click

        EPanel.Controls.Add(PBox)
        EPanel.Controls.Add(ELabel)
        Form_Terminkalender.pan_GanztägigeTermine.Controls.Add(EPanel)
        ' Advances by the 26 px block height plus 2 px spacing.
        GTPanelTop = GTPanelTop + 28
    End Sub

    ''' <summary>
    ''' Places a timed event as a label on the hour raster: 1 px per minute, 60 px per hour, 10 px
    ''' top offset, in one of three 160 px columns found through each hour's ty_Timeslot. The Tag
    ''' gets the event ID and, when the row comes from a repetition join, the repetition ID.
    ''' </summary>
    Private Sub Create_Ereignisblock(ByRef RSER As ADODB.Recordset)

        Dim Merker As Integer = 10
        Dim ER As Label
        Dim STVon As Integer
        Dim MiVon As Integer
        Dim STBis As Integer
        Dim MiBis As Integer
        Dim panName As String
        Dim Dauer As Long
        Dim EvDatumVon As Date
        Dim EvDatumBis As Date
        Dim sZeile As String
        Dim ZeitSlot As ty_Timeslot
        Dim Folge As Integer = 0
        Dim UmbruchBreite As Integer = 160
        Dim PixelStunde As Integer = 60
        Dim PixelMinute As Integer = 1
        Dim ERDaten As ty_Ereignis

        ERDaten = New ty_Ereignis

        ' --------------------- Anfang
        EvDatumVon = CDate(RSER.Fields("T05_DatumVon").Value)
        STVon = EvDatumVon.Hour
        MiVon = EvDatumVon.Minute
        EvDatumBis = CDate(RSER.Fields("T05_DatumBis").Value)
        STBis = EvDatumBis.Hour
        MiBis = EvDatumBis.Minute

        ' An end before the start is set to the start, so the duration below is never negative.
        If EvDatumBis < EvDatumVon Then EvDatumBis = EvDatumVon

        ' At least 15 minutes, so very short events stay readable. Example: 14:30 to 16:00 gives
        ' 90 px height.
        Dauer = Math.Max(15, DateDiff(DateInterval.Minute, EvDatumVon, EvDatumBis))

        sZeile = Format(STVon, "00") & Format(MiVon, ":00") & "  -  " & Format(STBis, "00") & Format(MiBis, ":00")

        ER = New Label

        ' Same scale as the hour rows. Example: 14:30 gives 10 + 14*60 + 30 = 880.
        ER.Top = Merker + (STVon * PixelStunde) + (MiVon * PixelMinute)
        ER.Width = UmbruchBreite - 5
        ER.Height = Dauer
        Folge = 0

        ' Every hour from start to end hour is checked, including the end hour even when it ends
        ' on the full hour. Folge is not reset between hours, so the column only moves right and
        ' the block ends up in the first column free in all hours it passes.
        While STVon <= STBis
            panName = "ZR" & STVon.ToString
            ' CType unboxes a copy of the structure, but its Slot array is shared with the panel's
            ' Tag, so marking a slot below is kept for later blocks.
            ZeitSlot = CType(CType(Form_Terminkalender.pan_Uhrzeiten.Controls.Item(panName), Panel).Tag, ty_Timeslot)

            ' Platz in Termin-Linie suchen -----------------------------
            While ZeitSlot.Slot(Folge) <> Color.Transparent
                Folge = Folge + 1
                ' A fourth overlapping event cannot be placed; the method leaves without adding a
                ' label.
                If Folge > 2 Then
                    MsgBox("Mehr als 3 Termine innerhalb einer Stunde können nicht nebeneinander dargestellt werden!", MsgBoxStyle.Exclamation, " ! ! WARNUNG ! !")
                    Exit Sub
                End If
            End While

            ZeitSlot.Slot(Folge) = Color.Khaki
            STVon = STVon + 1
        End While

        ' The block's x position follows its column. Example: column 1 gives 90 + 160 = 250, and
        ' each block is 155 px wide.
        ER.Left = 90 + (Folge * UmbruchBreite)
        ER.AutoSize = False

        ER.Font = New System.Drawing.Font("Tahoma", 8, FontStyle.Regular)
        ER.TextAlign = System.Drawing.ContentAlignment.TopLeft
        ER.BorderStyle = BorderStyle.FixedSingle

        ER.BackColor = Col_Termin
        ER.ForeColor = Col_TerminSchrift

        ERDaten.T05EreignisRef = CLng(RSER.Fields("T05_ID").Value)
        ' T06_ID exists only in recordsets joined with T06_Wiederholung; reading it on a plain T05
        ' row throws, and the Catch builds the text without the repetition line and sets LoopRef
        ' to 0.
        Try
            ER.Text = sZeile & vbNewLine & RSER.Fields("T05_Beschreibung").Value.ToString & vbNewLine & "(Termin-Wiederholung)"
            ERDaten.T06LoopRef = CLng(RSER.Fields("T06_ID").Value)
        Catch
            ER.Text = sZeile & vbNewLine & RSER.Fields("T05_Beschreibung").Value.ToString
            ERDaten.T06LoopRef = 0
        End Try

        ER.Text = ER.Text & Get_BeteiligteAsText(ERDaten.T05EreignisRef.ToString, False)
        ER.Tag = ERDaten
        ER.Enabled = True
        ER.ContextMenuStrip = Form_Terminkalender.cm_Termine

        AddHandler ER.Click, AddressOf Ereignis_Click
        AddHandler ER.MouseHover, AddressOf Ereignis_MouseHover
        AddHandler ER.MouseLeave, AddressOf Ereignis_MouseLeave
        If Not IsNothing(Form_Terminkalender.pan_Uhrzeiten) Then
            Form_Terminkalender.pan_Uhrzeiten.Controls.Add(ER)
            ER.BringToFront()
        End If

        ' -------------------- Ende 
    End Sub


    ''' <summary>
    ''' Stores the planner's day note and moon phase in T43_Kalendertag; ID 0 means a new day record
    ''' is made first with CreateKalendertagRec, before the write connection opens.
    ''' </summary>
    Public Sub Save_Terminkalender()

        Dim RSTag As New ADODB.Recordset
        Dim KaTagId As Long = 0

        With Form_Terminkalender
            KaTagId = CLng(.t_TAG_ID.Text)

            If KaTagId = 0 Then
                ' Neuer Kalendertag
                KaTagId = CreateKalendertagRec(.dt_Kalendertag.Value)
            End If

            DB_OpenForWriting(False)

            If ACC_ExecSelect("Select * from T43_Kalendertag where (T43_ID = " & KaTagId.ToString & ") And (T43_Filter = 0)", RSTag) = 1 Then
                RSTag.Fields("T43_ProjektRef").Value = CLng(Form_Schreibtisch.t_PRJ_ID.Text)
                RSTag.Fields("T43_KalenderRef").Value = CLng(Form_Schreibtisch.t_CAL_ID.Text)
                RSTag.Fields("T43_BeschreibungNEU").Value = .t_Beschreibung.Text
                ' CInt fails when the moon-phase text is not a number.
                RSTag.Fields("T43_Mondphase").Value = CInt(.t_Mondphase.Text)
                RSTag.Update()
                RSTag.Close()

            End If
        End With

        CloseDBCon()
    End Sub


    ''' <summary>
    ''' Shows the shared lbl_MouseHover just below the hovered all-day label, listing the event's
    ''' participants; it stays hidden when that list is empty.
    ''' </summary>
    Private Sub GanztagesEreignis_MouseHover(sender As Object, e As System.EventArgs)
        Dim EName As Label
        Dim MOver As Label
        Dim erWert As ty_Ereignis
        Dim ErCt As String()

        EName = CType(sender, Label)
        erWert = CType(EName.Tag, ty_Ereignis)

        With Form_Terminkalender.lbl_MouseHover
            ' ------------------------------------------- Personen auflisten -----------------------
            .Text = Get_BeteiligteAsText(erWert.T05EreignisRef.ToString, True)

            If .Text > "" Then
                .Left = Form_Terminkalender.pan_GanztägigeTermine.Left + EName.Left
                .Width = 540
                .Top = Form_Terminkalender.pan_GanztägigeTermine.Top + EName.Top + EName.Height - 2
                ' Height is 19 px per line, counted by splitting on vbCr. Example: three lines
                ' give 57 px.
                ErCt = .Text.Split(vbCr)
                .Height = ErCt.Count * 19
                .AutoSize = False
                .Font = New System.Drawing.Font("Tahoma", 8, FontStyle.Regular)
                .TextAlign = System.Drawing.ContentAlignment.MiddleLeft
                .BorderStyle = BorderStyle.FixedSingle

                .BackColor = Color.LemonChiffon
                .ForeColor = Color.Navy
                .Visible = True
                .BringToFront()
            End If
        End With
    End Sub

    Private Sub GanzTagesEreignis_MouseLeave(sender As Object, e As System.EventArgs)
        Dim EName As Label

        EName = CType(sender, Label)

        With Form_Terminkalender.lbl_MouseHover
            .Visible = False
        End With
    End Sub

    ''' <summary>
    ''' Enlarges a timed block to 480 px wide and 19 px per text line, after saving its size in the
    ''' module fields so MouseLeave can restore it.
    ''' </summary>
    Private Sub Ereignis_MouseHover(sender As Object, e As System.EventArgs)
        Dim EName As Label
        Dim ErCt As String()

        EName = CType(sender, Label)
        LastHeight = EName.Height
        LastWidth = EName.Width

        ErCt = EName.Text.Split(vbCr)

        EName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        EName.Height = ErCt.Count * 19
        EName.Width = 480

        EName.BackColor = Color.LemonChiffon
        EName.ForeColor = Color.Navy
        EName.BringToFront()
    End Sub

    ''' <summary>
    ''' Restores the size saved on hover and the normal colours and text alignment.
    ''' </summary>
    Private Sub Ereignis_MouseLeave(sender As Object, e As System.EventArgs)
        Dim EName As Label

        EName = CType(sender, Label)

        EName.Height = LastHeight
        EName.Width = LastWidth

        EName.BackColor = Col_Termin
        EName.TextAlign = System.Drawing.ContentAlignment.TopLeft
        EName.BringToFront()
        EName.ForeColor = Col_TerminSchrift
    End Sub

    ''' <summary>
    ''' Opens the event behind a timed block in Form_Ereignis, then reloads the planner for the
    ''' event's start date, so changes made in the dialog appear.
    ''' </summary>
    Private Sub Ereignis_Click(sender As Object, e As System.EventArgs)
        Dim EName As Label
        Dim EWert As ty_Ereignis

        EName = CType(sender, Label)
        EWert = CType(EName.Tag, ty_Ereignis)

        Form_Ereignis.Top = Form_Terminkalender.Top + 100
        Form_Ereignis.Left = Form_Terminkalender.Left + 100

        Load_Ereignis(EWert)
        ' The form is shown once so its grids exist and are filled before their selection is
        ' cleared. It is hidden again because ShowDialog cannot be called on a form that is
        ' already visible.
        Form_Ereignis.Show()
        Form_Ereignis.dgv_Beteiligte.ClearSelection()
        Form_Ereignis.dgv_Kapitel.ClearSelection()
        Form_Ereignis.Hide()
        Form_Ereignis.ShowDialog()
        Load_Terminkalender(Form_Ereignis.dt_StartDatum.Value)
    End Sub


    ''' <summary>
    ''' Marks a calendar and everything under it as deleted by setting the Filter columns to 1 and
    ''' blanking the references, then reports the counts. It returns True once it reaches the end.
    ''' </summary>
    Public Function Delete_Kalender(CAL_ID As Long) As Boolean

        Dim RSCal As New ADODB.Recordset
        Dim RSWiederholung As New ADODB.Recordset
        Dim ErId As Long = 0
        Dim AnzEreignis As Integer = 0
        Dim AnzWiederholung As Integer = 0
        Dim AnzTagKal As Integer = 0
        Dim KalName As String = ""

        DB_OpenForWriting(False)

        ' Kalender
        If ACC_ExecSelect("Select * from T04_Kalender where (T04_ID = " & CAL_ID.ToString & " ) And (T04_Filter = 0)", RSCal) = 1 Then
            ' Kalender deaktivieren
            KalName = RSCal.Fields("T04_Kalendername").Value.ToString
            While Not RSCal.EOF
                RSCal.Fields("T04_ProjektRef").Value = 0
                RSCal.Fields("T04_Kalendername").Value = ""
                RSCal.Fields("T04_Real").Value = 0
                RSCal.Fields("T04_Beginn").Value = Today
                RSCal.Fields("T04_Ende").Value = Today
                RSCal.Fields("T04_Filter").Value = 1
                RSCal.MoveNext()
            End While
            RSCal.UpdateBatch(ADODB.AffectEnum.adAffectAll)
        End If
        RSCal.Close()

        ' alle Ereignisse mitsamt Wiederholungen deaktivitern
        If ACC_ExecSelect("Select * from T05_Ereignis where (T05_KalenderRef = " & CAL_ID.ToString & " ) And (T05_Filter = 0)", RSCal) > 0 Then
            While Not RSCal.EOF

                ' The event ID is saved before MoveNext, because the repetition query below needs
                ' it after the cursor has moved on.
                ErId = RSCal.Fields("T05_ID").Value
                Dim Looped As Byte = RSCal.Fields("T05_Looped").Value

                ' Ereignis deaktivieren
                RSCal.Fields("T05_ProjektRef").Value = 0
                RSCal.Fields("T05_KalenderRef").Value = 0
                RSCal.Fields("T05_PersonRef").Value = 0
                RSCal.Fields("T05_OrtRef").Value = 0
                RSCal.Fields("T05_Dauer").Value = 0
                RSCal.Fields("T05_DatumVon").Value = Now
                RSCal.Fields("T05_DatumBis").Value = Now
                RSCal.Fields("T05_Beschreibung").Value = ""
                RSCal.Fields("T05_Wetter").Value = 0
                RSCal.Fields("T05_Looped").Value = 0
                RSCal.Fields("T05_Interval").Value = 0
                RSCal.Fields("T05_LoopCount").Value = 0
                RSCal.Fields("T05_Filter").Value = 1
                RSCal.Fields("T05_ChangedBy").Value = LoginUserId
                RSCal.Fields("T05_ChangedOn").Value = Today
                AnzEreignis = AnzEreignis + 1
                RSCal.Update()


                ' alle zugehörigen Wiederholungen deaktivieren
                RSCal.MoveNext()

                ' The repetitions of that event are walked, given deactivation values and counted
                ' for the message.
                If ACC_ExecSelect("Select * from T06_Wiederholung where (T06_EreignisRef = " & ErId.ToString & " ) And (T06_Filter = 0)", RSWiederholung) > 0 Then
                    While Not RSWiederholung.EOF

                        ' Wiederholung deaktivieren
                        RSWiederholung.Fields("T06_EreignisRef").Value = 0
                        RSWiederholung.Fields("T06_Datum").Value = Today
                        RSWiederholung.Fields("T06_Filter").Value = 1
                        AnzWiederholung = AnzWiederholung + 1
                        RSWiederholung.MoveNext()
                    End While
                End If

                RSWiederholung.Close()
            End While
        End If
        RSCal.Close()

        ' alle Kalendertage deaktivieren
        If ACC_ExecSelect("Select * from T43_Kalendertag where (T43_KalenderRef = " & CAL_ID.ToString & ") And (T43_Filter = 0)", RSCal) > 0 Then

            While Not RSCal.EOF
                ' Kalendertag deaktivieren
                RSCal.Fields("T43_ProjektRef").Value = 0
                RSCal.Fields("T43_KalenderRef").Value = 0
                RSCal.Fields("T43_Beschreibung").Value = ""
                RSCal.Fields("T43_Mondphase").Value = 0
                RSCal.Fields("T43_Filter").Value = 1
                AnzTagKal = AnzTagKal + 1
                RSCal.MoveNext()
            End While
            RSCal.UpdateBatch(ADODB.AffectEnum.adAffectAll)
        End If

        RSCal.Close()
        CloseDBCon()
        MsgBox("Der Kalender '" & KalName & "' mit:" & vbNewLine & vbNewLine & "   " & AnzEreignis.ToString & " Ereignis(sen)" & vbNewLine & "   " & AnzWiederholung.ToString & " Termin-Wiederholung(en)" & vbNewLine & "   " & AnzTagKal.ToString & " Kalendertag-Datensätzen" & vbNewLine & vbNewLine & "wurde vollständig gelöscht.", MsgBoxStyle.OkOnly, " + INFORMATION + ")
        Return True
    End Function


    ''' <summary>
    ''' Writes each active calendar of the project as a text block: a "## KALENDER" line, four
    ''' key=value lines in fixed order, the events written by Backup_Ereignisse, and "## KALENDER
    ''' ENDE". Restore_Kalender reads these lines back in the same order.
    ''' </summary>
    Public Sub Backup_Kalender(ByVal PRJ_ID As Long, ByRef TF As System.IO.StreamWriter)

        Dim RSKal As New ADODB.Recordset
        Dim KAL_ID As Long = 0

        DB_OpenForReading(False, False)

        If ACC_ExecSelect("Select * from T04_Kalender where (T04_ProjektRef = " & PRJ_ID.ToString & ") and (T04_Filter = 0)", RSKal) > 0 Then
            While Not RSKal.EOF

                TF.WriteLine("## KALENDER")
                TF.WriteLine("T04_Kalendername=" & RSKal.Fields("T04_Kalendername").Value.ToString)
                TF.WriteLine("T04_Real=" & RSKal.Fields("T04_Real").Value.ToString)
                TF.WriteLine("T04_Beginn=" & RSKal.Fields("T04_Beginn").Value.ToString)
                TF.WriteLine("T04_Ende=" & RSKal.Fields("T04_Ende").Value.ToString)

                Call Backup_Ereignisse(PRJ_ID.ToString, RSKal.Fields("T04_ID").Value.ToString, TF)
                TF.WriteLine("## KALENDER ENDE")

                RSKal.MoveNext()
            End While
        End If


        CloseDBCon()

    End Sub


    ''' <summary>
    ''' Reads a backup stream until its end. On each "## KALENDER" line it creates a new calendar
    ''' record for NewPRJID and fills it from the following lines through the TFRead_* helpers, in
    ''' the order Backup_Kalender wrote them. After each line read, Restore_Ereignisse is given the
    ''' stream and the most recent calendar ID. It returns True.
    ''' </summary>
    Public Function Restore_Kalender(NewPRJID As Long, ByRef TF As IO.StreamReader)

        Dim RSKal As New ADODB.Recordset
        Dim KalId As Long

        DB_OpenForWriting(False)

        While Not TF.EndOfStream
            If TF.ReadLine = "## KALENDER" Then
                KalId = S1_DBCreation.CreateKalenderRec(NewPRJID)

                If ACC_ExecSelect("Select * from T04_Kalender where (T04_ID = " & KalId.ToString & ")", RSKal) = 1 Then
                    RSKal.Fields("T04_ProjektRef").Value = NewPRJID
                    RSKal.Fields("T04_Kalendername").Value = TFRead_String("T04_Kalendername", TF, "")
                    RSKal.Fields("T04_Real").Value = TFRead_Byte("T04_Real", TF, 0)
                    RSKal.Fields("T04_Beginn").Value = TFRead_Date("T04_Beginn", TF)
                    RSKal.Fields("T04_Ende").Value = TFRead_Date("T04_Ende", TF)
                    RSKal.Fields("T04_Filter").Value = 0

                    RSKal.Fields("T04_ChangedBy").Value = LoginUserId
                    RSKal.Fields("T04_ChangedOn").Value = Today
                End If

                RSKal.UpdateBatch(ADODB.AffectEnum.adAffectAll)
                RSKal.Close()
            End If

            Call Restore_Ereignisse(NewPRJID, KalId, TF)
        End While

        CloseDBCon()
        Return True
    End Function

    ''' <summary>
    ''' Carried in the Tag of planner blocks: the T05 event ID, the T06 repetition ID (0 when the
    ''' block is not a repetition) and the person ID for person days.
    ''' </summary>
    Public Structure ty_Ereignis
        Public T05EreignisRef As Long
        Public T06LoopRef As Long
        Public T05_PersonRef As Long
    End Structure

    ''' <summary>
    ''' State of one hour row in the planner: three column colours (Transparent means free, Khaki
    ''' means taken) and the hour number.
    ''' </summary>
    Public Structure ty_Timeslot
        Public Slot As Color()
        Public Stunde As Integer
    End Structure

End Module
