' Builds a per-character storyline view on Form_Handlungsstrang: a row of year buttons across the
' character's calendar and, for one year, a vertical list of month and day panels holding the
' character's birthdays, death day, single events and repeated events, each with the linked
' people, places and chapters. Load_Handlungsstrang must run first, because it stores the
' character ID and start date in module fields and the calendar ID in the form's t_CAL_ID, which
' the other methods read. Load_JahresHandlungsstrang loads three recordsets once and then walks
' every day of the year. For each day, Load_Ereignisse scans all three recordsets and calls
' EreignisAnzeigen for each match. EreignisAnzeigen adds the controls and returns their height, so
' the caller can stack entries and drop days that have none. EreignisAnzeigen runs its own queries
' on the connection that Load_JahresHandlungsstrang opened and closes afterwards.
Imports System.Runtime.InteropServices
Imports ADODB
Imports System.Globalization


Module S1_Handlungsstrang

    ''' <summary>
    ''' Start date of the storyline. Load_JahresHandlungsstrang takes only its year to decide which
    ''' year to draw.
    ''' </summary>
    Public HandlungsstrangStartdatum As Date
    Private AnzPanels As Integer
    ''' <summary>
    ''' Colour of the title bar and of the four vertical column lines drawn over the scroll panel.
    ''' </summary>
    Private TrennstrichCol As Color = Color.White
    ''' <summary>
    ''' ID of the character being shown. It is set by Load_Handlungsstrang and used in every later
    ''' query to select the character's events and to leave the character out of the list of other
    ''' participants.
    ''' </summary>
    Private CharakterID As Long = 0
    '***********************************************************************************************************************
    Public Sub Load_Handlungsstrang(ByVal CH_ID As String, ByVal Startdatum As Date, ByVal WinPos As Point, Optional ByVal CAL_ID As Long = 0)
        ' Prepares the storyline window for one character: finds or creates a calendar, fills in
        ' the character's name, builds one button per calendar year and sets the scroll arrows. It
        ' then shows the form and clicks the button of the start year so that year's content gets
        ' loaded.
        Dim SQLStr As String = ""
        Dim RSCal As New ADODB.Recordset    ' record set for tbl CALENDAR
        Dim RS_ER As New ADODB.Recordset
        Dim RSLoop As New ADODB.Recordset   ' record set for tbl CALENDAR
        Dim AnzRecER As Long = 0
        Dim AnzRecLoop As Long = 0
        Dim btn As Button = Nothing
        Dim BtnName As String = ""
        Dim StartJahr As Integer
        Dim btnJahr As Button
        Dim x As Integer = 2
        Dim AnzButtons As Integer = 0
        Dim bmp As Bitmap
        Dim CalStartdatum As Date
        Dim CalEnddatum As Date
        Dim CalName As String
        ' The project ID is read from the desk form's text box. A non-numeric value makes CLng
        ' throw before any database work starts.
        Dim ProjektID As Long = CLng(Form_Schreibtisch.t_PRJ_ID.Text)
        Dim Charakter As String

        ' Both values are kept in module fields because Load_JahresHandlungsstrang and
        ' EreignisAnzeigen have no parameters for them.
        HandlungsstrangStartdatum = Startdatum
        CharakterID = CLng(CH_ID)

        ' The connection stays open through the calendar lookup and the per-year counts. It is
        ' closed either on the cancel path below or after the buttons are built.
        DB_OpenForReading()

        ' Only unfiltered calendars of the current project are considered. A positive CAL_ID
        ' narrows this to one calendar; with 0, the first row returned is used.
        SQLStr = "Select * from T04_Kalender where (T04_ProjektRef = " & ProjektID & ") and (T04_Filter = 0)"
        If (CAL_ID > 0) Then
            SQLStr = SQLStr & " and (T04_ID = " & CAL_ID.ToString & ")"
        End If
        ' With no matching calendar, the user is sent to the calendar dialog, and its fields take
        ' the place of the missing record.
        If (ACC_ExecSelect(SQLStr, RSCal) = 0) Then
            MsgBox("Du musst zunächst einen Kalender anlegen!", , " * HINWEIS *")
            Clear_KalenderNeu()
            With Form_Kalender
                .ShowDialog() ' Projektdaten eingeben und ok -> Daten speichern
                ' A calendar ID of "0" after the dialog means nothing was saved. The connection is
                ' closed and the storyline window is never shown.
                If (.t_CAL_ID.Text = "0") Then
                    CloseDBCon()
                    Exit Sub
                End If
                CalStartdatum = .dt_Beginn.Value
                CalEnddatum = .dt_Ende.Value
                CalName = .t_Name.Text
                CAL_ID = CLng(.t_CAL_ID.Text)
            End With
        Else
            ' Only the current (first) row is read, and the recordset is closed straight away
            ' since nothing else needs it.
            CalStartdatum = RSCal.Fields("T04_Beginn").Value
            CalEnddatum = RSCal.Fields("T04_Ende").Value
            CalName = RSCal.Fields("T04_Kalendername").Value.ToString
            CAL_ID = RSCal.Fields("T04_ID").Value
            RSCal.Close()
        End If


        With Form_Handlungsstrang.lbl_Charaktername
            .Font = New Font("Tahoma", 14, FontStyle.Regular)
            .ForeColor = Color.WhiteSmoke
            .BackColor = Col_MonatsLabelHS
            ' The display name is first name plus surname. Trim removes the stray space when
            ' either part is empty.
            Charakter = GetDBTableValue("T10_Person", CharakterID, "T10_Vorname").ToString
            Charakter = Trim(Charakter & " " & GetDBTableValue("T10_Person", CharakterID, "T10_Name").ToString)
            .Text = Charakter
        End With

        ' The chosen calendar ID is written into the form, where the per-year queries below and
        ' Load_JahresHandlungsstrang read it back.
        Form_Handlungsstrang.t_CAL_ID.Text = CAL_ID.ToString
        StartJahr = Startdatum.Year
        With Form_Handlungsstrang
            ' The form is hidden and the old year buttons are removed, so a second call rebuilds
            ' the row from scratch.
            .Visible = False
            .pan_Buttons.Controls.Clear()
            Dim AnzJahre As Integer = CalEnddatum.Year - CalStartdatum.Year + 1
            ' **********************************************************************
            x = (StartJahr - CalStartdatum.Year) * -80
            ' One 80-pixel button per year from the calendar's first year to its last, inclusive.
            For jahr As Integer = CalStartdatum.Year To CalEnddatum.Year

                ' **** stelle fest, ob heute ein ER anliegt *****************************************************************
                '  1. Kalendereinträge (-> T05_Ereignis)
                SQLStr = "Select * from T05_Ereignis, T48_CrossRefEreignis where (T05_ProjektRef = " & Form_Schreibtisch.t_PRJ_ID.Text & ") and (T05_KalenderRef = " & Form_Handlungsstrang.t_CAL_ID.Text & ") and ((YEAR (T05_DatumVon) = " & jahr.ToString & ") or (YEAR (T05_DatumBis) = " & jahr.ToString & ")) and (T05_PersonRef = 0) and (T05_Filter = 0) and (T48_EreignisRef = T05_ID) and (T48_Filter = 0) and (T48_ReferenzID = " & CharakterID & ") and (T48_Tabelle = 1) and (T05_Filter = 0) order by T05_Dauer, T05_DatumVon"
                ' Only the row count is needed here, which is why the recordset is closed right
                ' after the query.
                AnzRecER = ACC_ExecSelect(SQLStr, RS_ER)
                RS_ER.Close()

                '  3. Kalender-Loop (-> T06_Wiederholung)
                SQLStr = " Select * from T05_Ereignis, T06_Wiederholung, T48_CrossRefEreignis where (T06_EreignisRef = T05_ID) and (T05_KalenderRef = " & Form_Handlungsstrang.t_CAL_ID.Text & ") and ((YEAR (T05_DatumVon) = " & jahr.ToString & ") or (YEAR (T05_DatumBis) = " & jahr.ToString & ")) and (T48_EreignisRef = T05_ID) and (T48_Filter = 0) and (T48_ReferenzID = " & CharakterID & ") and (T48_Tabelle = 1) and (T05_Filter = 0) And (T06_Filter = 0) order by T06_Datum"
                ' Counts the character's repeated occurrences (T06_Wiederholung) whose base event
                ' starts or ends in this year.
                AnzRecLoop = ACC_ExecSelect(SQLStr, RSLoop)
                RSLoop.Close()
                ' ************************************************************************************************************************

                btnJahr = New Button
                Set_ButtonStyle(btnJahr)
                ' The four-digit name pattern "Jahr_yyyy" is how the start-year button is found
                ' again after the loop.
                btnJahr.Name = "Jahr_" & jahr.ToString("0000")
                btnJahr.Tag = jahr
                btnJahr.AutoSize = False
                btnJahr.Text = jahr.ToString
                btnJahr.Left = x
                btnJahr.Top = -2
                btnJahr.Height = 38
                btnJahr.Width = 80
                ' Years holding at least one of the character's events, single or repeated, are
                ' drawn in black; empty years are drawn in silver.
                If (AnzRecER + AnzRecLoop > 0) Then
                    btnJahr.ForeColor = Color.Black
                Else
                    btnJahr.ForeColor = Color.Silver
                End If
                btnJahr.BackColor = Color.Transparent
                btnJahr.TextAlign = ContentAlignment.MiddleCenter
                btnJahr.Font = New Font("Calibri", 14)
                btnJahr.TabStop = False
                AnzButtons += 1

                .pan_Buttons.Controls.Add(btnJahr)
                ' Every year button shares the form's btn_Jahr_Click handler, and the year is kept
                ' in Tag for it to read.
                AddHandler btnJahr.Click, AddressOf Form_Handlungsstrang.btn_Jahr_Click
                ' Each button is placed right after the previous one, so button n sits at the
                ' starting x plus n * 80.
                x = x + btnJahr.Width
            Next

            ' Tag 1 marks an active scroll arrow and Tag 0 marks an end image. The left arrow is
            ' active only when the start year is not the calendar's first year.
            If (CalStartdatum.Year = Startdatum.Year) Then
                Load_Grafik(.pic_ScrollLeft, GraphicsPath & "ScrollEnde.png", 0)
                .pic_ScrollLeft.Tag = 0
                ' When starting at the calendar's first year, scrolling right is offered only if
                ' there are more than ten year buttons.
                If (AnzButtons > 10) Then
                    Load_Grafik(.pic_ScrollRight, GraphicsPath & "ScrollRechts.png", 0)
                    .pic_ScrollRight.Tag = 1
                Else
                    Load_Grafik(.pic_ScrollRight, GraphicsPath & "ScrollEnde.png", 0)
                    .pic_ScrollRight.Tag = 0
                End If
            Else
                Load_Grafik(.pic_ScrollLeft, GraphicsPath & "ScrollLinks.png", 0)
                .pic_ScrollLeft.Tag = 1
                ' Otherwise, the right arrow is active only if ten more years fit before the
                ' calendar ends. A start in 2005 with an end in 2014 gives 2015 > 2014, so the end
                ' image is shown.
                If (Startdatum.Year + 10 <= CalEnddatum.Year) Then
                    Load_Grafik(.pic_ScrollRight, GraphicsPath & "ScrollRechts.png", 0)
                    .pic_ScrollRight.Tag = 1
                Else
                    Load_Grafik(.pic_ScrollRight, GraphicsPath & "ScrollEnde.png", 0)
                    .pic_ScrollRight.Tag = 0
                End If
            End If

        End With
        ' The connection is closed before the form is shown and before the button click below.
        CloseDBCon()
        ' The current year is set to the start year before the click, so the click handler sees a
        ' consistent value.
        AktJahr = StartJahr
        BtnName = "Jahr_" & StartJahr.ToString("0000")
        ' Looks up the start-year button by its name. If the start year lies outside the
        ' calendar's years, no button exists and no click happens.
        btn = Form_Handlungsstrang.pan_Buttons.Controls.Item(BtnName)
        Form_Handlungsstrang.Location = WinPos
        Form_Handlungsstrang.Visible = True
        Form_Handlungsstrang.Show()
        
        If (Not IsNothing(btn)) Then
            btn.Focus()
            ' Clicking the start-year button runs the same handler as a user click, so the year
            ' content is built without duplicating that code here.
            btn.PerformClick()
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the scroll panel for the year of HandlungsstrangStartdatum. It creates one
    ''' collapsible panel per month and one panel per day that has entries, then draws the column
    ''' separators. It requires CharakterID and the form's t_CAL_ID, both set by
    ''' Load_Handlungsstrang.
    ''' </summary>
    Public Sub Load_JahresHandlungsstrang()
        Dim RS_GebTod As New ADODB.Recordset
        Dim RS_ER As New ADODB.Recordset
        Dim RSLoop As New ADODB.Recordset
        Dim AnzRecGeb As Long
        Dim AnzRecER As Long
        Dim AnzRecLoop As Long
        Dim x As Integer
        Dim y As Integer
        Dim MonatsLabel As Label = Nothing
        Dim MonatsPanel As Panel = Nothing
        Dim NewPanel As Panel
        Dim AnzPixelTag As Integer

        ' The wait cursor covers the full rebuild, which runs extra queries for every shown event.
        ' It is reset at the end.
        Form_Handlungsstrang.Cursor = Cursors.WaitCursor

        Form_Handlungsstrang.lbl_Datum.BackColor = Col_SpaltenHeader
        Form_Handlungsstrang.lbl_Ereignis.BackColor = Col_SpaltenHeader
        Form_Handlungsstrang.lbl_Ort.BackColor = Col_SpaltenHeader
        Form_Handlungsstrang.lbl_Beteiligte.BackColor = Col_SpaltenHeader
        Form_Handlungsstrang.lbl_Kapitel.BackColor = Col_SpaltenHeader

        ' This connection must stay open for the whole day loop, because EreignisAnzeigen runs its
        ' own queries through it.
        DB_OpenForReading()

        ' The character's birthday and death day records are marked by the fixed description
        ' 'Geburtstag/Todestag' and linked through T05_PersonRef rather than through the
        ' cross-reference table.
        AnzRecGeb = ACC_ExecSelect("Select * from T05_Ereignis, T10_Person where (T05_ProjektRef = " & Form_Schreibtisch.t_PRJ_ID.Text & ") and (T05_KalenderRef = " & Form_Handlungsstrang.t_CAL_ID.Text & ") and (T05_PersonRef = " & CharakterID & ") and (T10_ID = T05_PersonRef) and (T05_Beschreibung = 'Geburtstag/Todestag') and (T05_Filter = 0) order by T05_DatumVon", RS_GebTod)
        ' Single events linked to the character through T48 (table 1 = persons). They are sorted
        ' by duration type and then by start date, so entries of one day appear in that order.
        AnzRecER = ACC_ExecSelect("Select * from T05_Ereignis, T48_CrossRefEreignis where (T05_ProjektRef = " & Form_Schreibtisch.t_PRJ_ID.Text & ") and (T05_KalenderRef = " & Form_Handlungsstrang.t_CAL_ID.Text & ") and (T48_EreignisRef = T05_ID) and (T48_Filter = 0) and (T48_ReferenzID = " & CharakterID & ") and (T48_Tabelle = 1) and (T05_Filter = 0) order by T05_Dauer, T05_DatumVon", RS_ER)
        ' Repeated occurrences of the character's events, one row per T06 repetition, sorted by
        ' occurrence date.
        AnzRecLoop = ACC_ExecSelect(" Select * from T05_Ereignis, T06_Wiederholung, T48_CrossRefEreignis where (T06_EreignisRef = T05_ID) and (T05_KalenderRef = " & Form_Handlungsstrang.t_CAL_ID.Text & ") and (T48_EreignisRef = T05_ID) and (T48_Filter = 0) and (T48_ReferenzID = " & CharakterID & ") and (T48_Tabelle = 1) and (T05_Filter = 0) And (T06_Filter = 0) order by T06_Datum", RSLoop)

        ' The panel is hidden while it is filled, to avoid redrawing for every added control.
        Form_Handlungsstrang.pan_Scrollpanel.Visible = False
        ' Disposing a child removes it from the collection, so the loop runs backwards to keep the
        ' remaining indexes valid.
        For i As Integer = Form_Handlungsstrang.pan_Scrollpanel.Controls.Count - 1 To 0 Step -1
            Form_Handlungsstrang.pan_Scrollpanel.Controls(i).Dispose()
        Next
        Form_Handlungsstrang.pan_Scrollpanel.Controls.Clear()
        ' ###############################################################################################
        ' *** loope alle Tage des Jahres, für jeden Monat ein Titelpanel einfügen
        ' dabei beachten, ob heute ein GebTag, Ereignisse (Ganztag, über Zeitspanne) oder Kalenderloop-Ereignis ansteht
        Dim Jahr As Integer = HandlungsstrangStartdatum.Year
        ' Starting at 0 means the first day (January 1) always opens a new month panel.
        Dim MonatNr As Integer = 0 ' aktueller Monat
        ' YOfs is the running position in the whole scroll panel and is used for the height of the
        ' vertical lines. yofsMonat is the position inside the current month panel.
        Dim YOfs As Integer = 5
        Dim yofsMonat As Integer = 0
        ' The loop runs over every calendar day of the chosen year, including February 29 in leap
        ' years.
        Dim datum As Date = CDate("01.01." & Jahr.ToString)
        Do While datum.Year = Jahr
            ' A month change is detected when the day's month exceeds the last one handled. The
            ' finished month panel is then given its final height before the next one starts.
            If (MonatNr < datum.Month) Then
                If (Not IsNothing(MonatsPanel)) Then
                    MonatsPanel.Height = yofsMonat
                    ' The height of each month is recorded in the form's array, indexed by month
                    ' number.
                    Form_Handlungsstrang.MonatsPanelHeights(MonatNr) = MonatsPanel.Height
                End If

                ' Leaves a 5-pixel gap above each month panel.
                YOfs = YOfs + 5
                MonatNr = datum.Month
                MonatsPanel = New Panel
                MonatsPanel.Name = "Monat_" & MonatNr.ToString("00")
                MonatsPanel.Left = 0
                MonatsPanel.Top = YOfs
                MonatsPanel.Width = Form_Handlungsstrang.pan_Titelzeile.Width
                MonatsPanel.Height = 30
                MonatsPanel.Text = C_Monat(MonatNr)
                MonatsPanel.BackColor = Color.Transparent
                ' Tag -1 marks a month with no shown days. It becomes 1 once a day with entries is
                ' added.
                MonatsPanel.Tag = -1
                MonatsPanel.Visible = True
                yofsMonat = YOfs
                Form_Handlungsstrang.pan_Scrollpanel.Controls.Add(MonatsPanel)

                '## Panel-Header

                MonatsLabel = New Label
                MonatsLabel.Name = "Monat_" & MonatNr.ToString("00")
                MonatsLabel.Left = 1
                MonatsLabel.Top = 1
                MonatsLabel.Width = Form_Handlungsstrang.lbl_Datum.Width - 1
                MonatsLabel.Height = 28
                MonatsLabel.Text = " " & C_Monat(MonatNr)
                MonatsLabel.TextAlign = ContentAlignment.MiddleLeft
                MonatsLabel.Font = New Font("Tahoma", 14, FontStyle.Regular)
                MonatsLabel.ForeColor = Color.WhiteSmoke
                MonatsLabel.BackColor = Col_MonatsLabelHS
                MonatsLabel.Tag = datum.Month
                MonatsLabel.Image = Nothing
                MonatsLabel.ImageAlign = ContentAlignment.MiddleRight
                MonatsLabel.Visible = True
                ' The 28-pixel header label plus spacing takes the first 35 pixels of the month
                ' panel, so day panels start below it.
                yofsMonat = 35
                YOfs = YOfs + 35
                MonatsPanel.Controls.Add(MonatsLabel)
                ' Clicking the month header goes to the form's Monat_Click, which can use the
                ' label's Tag to know the month.
                AddHandler MonatsLabel.Click, AddressOf Form_Handlungsstrang.Monat_Click
                MonatsPanel.BringToFront()
                MonatsLabel.BringToFront()
            End If

            '####################################################################################################
            ' Anlegen des Tagespanels
            NewPanel = New Panel
            With NewPanel
                ' Day controls are named after the short date string, so names follow the current
                ' culture's date format.
                .Name = "Tagespanel_" & datum.ToShortDateString
                .Left = 0
                ' The day panel is placed at the current position inside the month panel, not
                ' inside the scroll panel.
                .Top = yofsMonat
                .Width = Form_Handlungsstrang.pan_Titelzeile.Width - 3
                .Height = 30
                .AutoSize = False
                .ForeColor = Color.Black
                .BackColor = Color.Gainsboro
                .Tag = datum
                .Visible = True
                MonatsPanel.Controls.Add(NewPanel)
            End With

            ' Eröffnen des Datumslabels
            Dim DatumsLabel As Label
            ' DayOfWeek gives 0 for Sunday through 6 for Saturday, and that number indexes C_Tag
            ' for the weekday name.
            Dim DayNr As Integer = datum.DayOfWeek
            DatumsLabel = New Label
            With DatumsLabel
                .Name = "Datum_" & datum.ToShortDateString
                .Left = 3
                .Top = 1
                .Width = Form_Handlungsstrang.lbl_Datum.Width - 6
                .Height = 30
                .AutoSize = False
                .Font = New Font("Tahoma", 12, FontStyle.Regular)
                ' The label shows the weekday and a two-digit day, for example the weekday name
                ' followed by ", 05." for the fifth.
                .Text = C_Tag(DayNr) & ", " & datum.Day.ToString("00") & "."
                .TextAlign = ContentAlignment.MiddleRight
                .ForeColor = Color.Black
                .Tag = datum
                .Visible = True
                AddHandler DatumsLabel.Click, AddressOf Form_Handlungsstrang.Handlungsstragdatum_Click
                NewPanel.Controls.Add(DatumsLabel)
            End With
            ' **********************************************************************************************
            ' Ereignisse zum Tagespanel hinzufügen
            If (AnzRecGeb > 0) Then RS_GebTod.MoveFirst()
            ' Load_Ereignisse reads each recordset through to EOF, so all three must be rewound
            ' before every day. An empty recordset is skipped because MoveFirst needs a row.
            If (AnzRecER > 0) Then RS_ER.MoveFirst()
            If (AnzRecLoop > 0) Then RSLoop.MoveFirst()

            ' The returned value is the total pixel height of everything added to this day.
            ' EreignisAnzeigen reads the day's date from NewPanel.Tag.
            AnzPixelTag = Load_Ereignisse(datum, NewPanel, RS_GebTod, AnzRecGeb, RS_ER, AnzRecER, RSLoop, AnzRecLoop)
            ' A day with no entries is disposed and takes up no space, so only days with content
            ' appear in the list.
            If (AnzPixelTag = 0) Then
                NewPanel.Dispose()
            Else
                ' The day panel takes exactly the height of its entries, and both offsets move
                ' down by the same amount.
                NewPanel.Height = AnzPixelTag

                YOfs = YOfs + AnzPixelTag
                yofsMonat = yofsMonat + AnzPixelTag
                '### wenn Monat gerade geaddet wurde (Erster Tag in diesem Monat) -> Monatsname einfügen
                If (IsNothing(MonatsLabel.Image)) Then
                    ' The month header has no image until its first non-empty day. That day loads
                    ' the collapse icon and marks the month panel as having content.
                    Load_Icon(MonatsLabel.Image, GraphicsPath & "MonatZuklappenHS.png")
                    MonatsPanel.Tag = 1
                End If
                ' A 3-pixel white strip below each shown day separates it from the next day.
                Dim SeparatorPanel As New Panel
                With SeparatorPanel
                    .Name = "Distance_" & datum.ToShortDateString
                    .Left = 0
                    .Top = yofsMonat
                    .Width = Form_Handlungsstrang.lbl_Datum.Width
                    .Height = 3
                    .AutoSize = False
                    .BackColor = Color.White
                    .Tag = datum
                    .Visible = True
                    MonatsPanel.Controls.Add(SeparatorPanel)
                    YOfs = YOfs + .Height
                    yofsMonat = yofsMonat + .Height
                End With

                ' Tagespanel zum Monatspanel hinzufügen
                MonatsPanel.Controls.Add(NewPanel)
                ' Brought to the front so the day's controls draw above the separator and the
                ' month header.
                NewPanel.BringToFront()
            End If
            ' ####################################################################################################

            datum = DateAdd(DateInterval.Day, 1, datum) ' nächster Tag des Jahres
        Loop

        ' **************************************************************************
        ' *** letztes Monatspanel:
        ' Höhe des letzten Monatspanels übernehmen:
        MonatsPanel.Height = yofsMonat
        ' Only month changes store heights inside the loop, so December's height is stored here
        ' after the last day.
        Form_Handlungsstrang.MonatsPanelHeights(MonatNr) = MonatsPanel.Height
        ' The recordsets are closed only after the whole year is built, since every day reused
        ' them.
        RS_GebTod.Close()
        RS_ER.Close()
        RSLoop.Close()

        With Form_Handlungsstrang.pan_Scrollpanel
            ' The title bar and the vertical lines share one colour, so the column dividers run on
            ' without a break.
            Form_Handlungsstrang.pan_Titelzeile.BackColor = TrennstrichCol
            ' *** vertikale Striche einfügen:
            Dim NewVertLine As New Panel
            ' Four 4-pixel lines are placed at the right edge of the date, event, place and
            ' participant headers. They are as tall as the full content (YOfs) and brought to
            ' front over the month panels.
            With NewVertLine
                .Name = "VLine1"
                .Left = Form_Handlungsstrang.lbl_Datum.Left + Form_Handlungsstrang.lbl_Datum.Width   ' oben vorgegeben
                .Top = 0
                .Width = 4
                .Height = YOfs
                .BackColor = TrennstrichCol
                Form_Handlungsstrang.pan_Scrollpanel.Controls.Add(NewVertLine)
                NewVertLine.BringToFront()
            End With
            ' ********************************************************************
            Dim NewVertLine2 As New Panel
            With NewVertLine2
                .Name = "VLine2"
                .Left = Form_Handlungsstrang.lbl_Ereignis.Left + Form_Handlungsstrang.lbl_Ereignis.Width   ' oben vorgegeben
                .Top = 0
                .Width = 4
                .Height = YOfs
                .BackColor = TrennstrichCol
                Form_Handlungsstrang.pan_Scrollpanel.Controls.Add(NewVertLine2)
                NewVertLine2.BringToFront()
            End With
            ' ********************************************************************
            Dim NewVertLine3 As New Panel
            With NewVertLine3
                .Name = "VLine3"
                .Left = Form_Handlungsstrang.lbl_Ort.Left + Form_Handlungsstrang.lbl_Ort.Width   ' oben vorgegeben
                .Top = 0
                .Width = 4
                .Height = YOfs
                .BackColor = TrennstrichCol
                Form_Handlungsstrang.pan_Scrollpanel.Controls.Add(NewVertLine3)
                NewVertLine3.BringToFront()
            End With
            ' ********************************************************************
            Dim NewVertLine4 As New Panel
            With NewVertLine4
                .Name = "VLine4"
                .Left = Form_Handlungsstrang.lbl_Beteiligte.Left + Form_Handlungsstrang.lbl_Beteiligte.Width   ' oben vorgegeben
                .Top = 0
                .Width = 4
                .Height = YOfs
                .BackColor = TrennstrichCol
                Form_Handlungsstrang.pan_Scrollpanel.Controls.Add(NewVertLine4)
                NewVertLine4.BringToFront()
            End With
            ' The panel is made visible only once all months, days and lines are in place.
            .Visible = True
        End With
        ' Closed here and not earlier, because EreignisAnzeigen queried people, places and
        ' chapters during the loop.
        CloseDBCon()

        Form_Handlungsstrang.Cursor = Cursors.Arrow

    End Sub
    '***********************************************************
    ' füge die Ereignisse zum übergebenen Tagespanel ein:

    Public Function Load_Ereignisse(ByVal Tagesdatum As Date, ByRef TagPanel As Panel, ByRef RSGeb As ADODB.Recordset _
                              , ByVal AnzRecGeb As Long, ByRef RS_ER As ADODB.Recordset _
                              , ByVal AnzRecER As Long, ByRef RSLoop As ADODB.Recordset, ByVal AnzRecLoop As Long) As Integer
        ' Collects every entry for one day from the three recordsets into TagPanel and returns
        ' their summed height, or 0 when nothing matches. Each call to EreignisAnzeigen gets the
        ' height added so far as its top offset, so entries stack in the order birthdays/death
        ' days, single events, repeated events. Each recordset is read from its current row to EOF
        ' and left there, so the caller must rewind it first.
        Dim EreignisKurz As String
        Dim EreignisDatum_Von As Date = Nothing
        Dim EreignisDatum_Bis As Date = Nothing

        Dim E_DatumVonNext As Date
        Dim E_DatumBisNext As Date

        Dim StartDatum As Date
        Dim EndeDatum As Date

        Dim EreignisBeschreibung As String = ""
        Dim Beginnzeit As String
        Dim YOfs As Integer = 0
        Dim AnzPixelEreignis As Integer = 0
        Dim YOfsNextEreignis As Integer = 0
        Dim anzJahre As Integer
        Dim lngER_ID As Long
        Dim EreignisDauer As Byte   ' 1-Zeit/Tag  2-Ganztägig  3-Über Zeitspanne
        ' ***  Vorgehen:
        '  1) wurde der GebTag übergeben -> if Month = Month and Day = Day then fügen ein EreignisPanel ein
        '  2) wurde der _ER-TabellenRecordset übergeben -> if heutiges Datum >= ertDatVon-DD.MM. and heutiges Datum < ertDatbis-DD.MM. then einfügen
        '  3) Kalenderloop-Ereignisse einfügen:
        '     Loop-Ereignisse über Zeitspanne: if heutiges Datum >= ertDatVon-DD.MM. and heutiges Datum <= ertDatbis-DD.MM. then einfügen

        ' *** 1
        ' *** ERSTMAL GEBURTSTAGE / SCHON GESTORBEN
        Dim EreignisTyp As Integer
        Dim EreignisAnzahl As Integer = 0
        Dim PersonRef As Long
        Dim EreignisZeile As Integer = 0
        Dim AnzPixelGesamt_Ereignis As Integer = 0
        ' Each person record provides a birth date in T05_DatumVon and a death date in
        ' T05_DatumBis. Equal values are treated as a record without a separate death date.
        If (AnzRecGeb > 0) Then
            While Not RSGeb.EOF
                EreignisZeile = 0
                PersonRef = RSGeb.Fields("T05_PersonRef").Value
                EreignisDatum_Von = RSGeb.Fields("T05_DatumVon").Value
                EreignisDatum_Bis = RSGeb.Fields("T05_DatumBis").Value
                ' *** wenn GebTag ist, dann Einfügen
                If (EreignisDatum_Von.Month = Tagesdatum.Month And EreignisDatum_Von.Day = Tagesdatum.Day) Then
                    ' With equal dates, a birthday is shown in every year from the birth year on.
                    ' For a birth on 1980-03-15, March 15 of 2005 gives anzJahre = 25 and the text
                    ' "25. Geburtstag"; in 1980 itself it shows 0.
                    If (EreignisDatum_Von = EreignisDatum_Bis And Tagesdatum.Year >= EreignisDatum_Von.Year) Then
                        anzJahre = Math.Abs(Tagesdatum.Year - EreignisDatum_Von.Year)
                        EreignisBeschreibung = RSGeb.Fields("T10_Name").Value.ToString & vbCrLf & anzJahre.ToString & ". Geburtstag"
                        EreignisZeile = EreignisAnzeigen(EreignisDatum_Von, PersonRef, EreignisBeschreibung, False, 0, TagPanel, AnzPixelGesamt_Ereignis)
                    ElseIf (Tagesdatum.Year < EreignisDatum_Bis.Year And Tagesdatum.Year >= EreignisDatum_Von.Year) Then
                        anzJahre = Math.Abs(Tagesdatum.Year - EreignisDatum_Von.Year)
                        EreignisBeschreibung = RSGeb.Fields("T10_Name").Value.ToString & vbCrLf & anzJahre.ToString & ". Geburtstag"
                        EreignisZeile = EreignisAnzeigen(EreignisDatum_Von, PersonRef, EreignisBeschreibung, False, 0, TagPanel, AnzPixelGesamt_Ereignis)
                    End If
                End If
                ' *** wenn Todestag ist, dann Einfügen
                If (EreignisDatum_Bis.Month = Tagesdatum.Month And EreignisDatum_Bis.Day = Tagesdatum.Day) Then
                    If (Tagesdatum.Year = EreignisDatum_Bis.Year) Then
                        ' A death day entry is shown only in the exact year of death, and only
                        ' when that date differs from the birth date.
                        If (EreignisDatum_Von <> EreignisDatum_Bis) Then
                            anzJahre = Math.Abs(Tagesdatum.Year - EreignisDatum_Bis.Year)
                            EreignisBeschreibung = RSGeb.Fields("T10_Name").Value.ToString & vbCrLf & "Todestag"
                            EreignisZeile = EreignisAnzeigen(EreignisDatum_Bis, PersonRef, EreignisBeschreibung, False, -1, TagPanel, AnzPixelGesamt_Ereignis)
                        End If
                    End If
                End If
                ' EreignisZeile stays 0 when neither date matches, so adding it is harmless for
                ' unrelated persons.
                AnzPixelGesamt_Ereignis += EreignisZeile
                RSGeb.MoveNext()
            End While
        End If
        ' *** 2
        ' ***  N  U  N  die Kalendereinträge (singuläre Ereignisse, nicht aber die Loop-Ereignisse aus Tabelle 06 !!):
        Dim lngER_TBL_ID As Long
        ' These are single events only. Repetitions come from the third recordset.
        If (AnzRecER > 0) Then
            While Not RS_ER.EOF
                EreignisZeile = 0
                lngER_TBL_ID = RS_ER.Fields("T05_ID").Value
                EreignisDatum_Von = RS_ER.Fields("T05_DatumVon").Value
                EreignisDatum_Bis = RS_ER.Fields("T05_DatumBis").Value
                EreignisDauer = RS_ER.Fields("T05_Dauer").Value
                ' T05_Looped = 1 switches the entry to the repeated-event styles 11 to 13 even
                ' though it is shown from T05.
                Dim looped As Byte = RS_ER.Fields("T05_Looped").Value

                ' The day must lie within the event's date range. The time part is removed, so a
                ' timed event matches its whole start day.
                If (Tagesdatum.Date >= EreignisDatum_Von.Date _
                    And Tagesdatum.Date <= EreignisDatum_Bis.Date) Then
                    ' And binds tighter than Or here. An entry appears when the event starts in
                    ' this year, or when it is multi-day (3) and ends in this year. An event from
                    ' 2004-12-30 to 2006-01-02 therefore appears only on its days in 2004 and
                    ' 2006.
                    If (EreignisDatum_Von.Year = Tagesdatum.Year Or EreignisDauer = 3 And EreignisDatum_Bis.Year = Tagesdatum.Year) Then

                        EreignisBeschreibung = RS_ER.Fields("T05_Beschreibung").Value.ToString
                        ' The time range is built as the first line of the text, for example
                        ' "09:00-10:30  ". Only duration type 1 uses it.
                        Beginnzeit = EreignisDatum_Von.ToShortTimeString & "-" & EreignisDatum_Bis.ToShortTimeString & "  "
                        If (looped = 1) Then
                            Select Case EreignisDauer
                                Case 1 ' Zeitraum
                                    EreignisBeschreibung = Beginnzeit & vbCrLf & EreignisBeschreibung
                                    ' JahrExakt is True for timed and all-day entries, so
                                    ' EreignisAnzeigen also checks that the event's start year
                                    ' matches the day's year.
                                    EreignisZeile = EreignisAnzeigen(EreignisDatum_Von, lngER_TBL_ID, EreignisBeschreibung, True, 11, TagPanel, AnzPixelGesamt_Ereignis)
                                Case 2 ' ganztägig
                                    EreignisZeile = EreignisAnzeigen(EreignisDatum_Von, lngER_TBL_ID, EreignisBeschreibung, True, 12, TagPanel, AnzPixelGesamt_Ereignis)
                                Case 3 ' mehrtägig / Ereignis über Zeitspanne
                                    ' Multi-day entries pass False, so they are not rejected when
                                    ' the day is in a year other than the event's start year.
                                    EreignisZeile = EreignisAnzeigen(EreignisDatum_Von, lngER_TBL_ID, EreignisBeschreibung, False, 13, TagPanel, AnzPixelGesamt_Ereignis)
                            End Select
                        Else
                            Select Case EreignisDauer
                                Case 1 ' Zeitraum
                                    EreignisBeschreibung = Beginnzeit & vbCrLf & EreignisBeschreibung
                                    EreignisZeile = EreignisAnzeigen(EreignisDatum_Von, lngER_TBL_ID, EreignisBeschreibung, True, 1, TagPanel, AnzPixelGesamt_Ereignis)
                                Case 2 ' ganztägig
                                    EreignisZeile = EreignisAnzeigen(EreignisDatum_Von, lngER_TBL_ID, EreignisBeschreibung, True, 2, TagPanel, AnzPixelGesamt_Ereignis)
                                Case 3 ' mehrtägig / Ereignis über Zeitspanne
                                    EreignisZeile = EreignisAnzeigen(EreignisDatum_Von, lngER_TBL_ID, EreignisBeschreibung, False, 3, TagPanel, AnzPixelGesamt_Ereignis)
                            End Select
                        End If

                    End If

                    ' EreignisZeile is 0 when the year test above failed, so the total only grows
                    ' for entries that were drawn.
                    AnzPixelGesamt_Ereignis += EreignisZeile
                End If
                RS_ER.MoveNext()
            End While
        End If
        ' *** 3   ***************************************************************************************************************************
        ' ***   Kalender-Loop-Ereignisse (Tabelle 06_Wiederholung)  -- nur die aktuell angezeigten Einträge
        If (AnzRecLoop > 0) Then
            ' Each row is one occurrence of a repeated event. The day is matched against the
            ' occurrence's own dates, not the base event's.
            While Not RSLoop.EOF
                EreignisZeile = 0
                lngER_TBL_ID = RSLoop.Fields("T05_ID").Value
                ' CDate converts the raw field values of the occurrence's start and end into Date
                ' for the range test below.
                StartDatum = CDate(RSLoop.Fields("T06_Datum").Value)
                EndeDatum = CDate(RSLoop.Fields("T06_DatumBis").Value)
                ' ****************************************************************************************************************
                EreignisDauer = RSLoop.Fields("T05_Dauer").Value

                If (Tagesdatum.Date >= StartDatum.Date And Tagesdatum.Date <= EndeDatum.Date) Then
                    ' The same year rule as for single events applies, using the occurrence's
                    ' dates.
                    If (StartDatum.Year = Tagesdatum.Year Or EreignisDauer = 3 And EndeDatum.Year = Tagesdatum.Year) Then

                        EreignisBeschreibung = RSLoop.Fields("T05_Beschreibung").Value.ToString
                        Select Case EreignisDauer
                            Case 1 ' Zeitraum
                                ' The clock times shown come from the base event in T05, because
                                ' the occurrence contributes only dates here.
                                EreignisDatum_Von = CDate(RSLoop.Fields("T05_DatumVon").Value)
                                EreignisDatum_Bis = CDate(RSLoop.Fields("T05_DatumBis").Value)
                                EreignisDauer = RSLoop.Fields("T05_Dauer").Value
                                Beginnzeit = EreignisDatum_Von.ToShortTimeString & "-" & EreignisDatum_Bis.ToShortTimeString & "  "
                                EreignisBeschreibung = Beginnzeit & vbCrLf & EreignisBeschreibung
                                ' The occurrence's start date is passed, so the JahrExakt check
                                ' compares the occurrence year, not the base event's year.
                                EreignisZeile = EreignisAnzeigen(StartDatum, lngER_TBL_ID, EreignisBeschreibung, True, 11, TagPanel, AnzPixelGesamt_Ereignis)
                            Case 2 ' ganztägig
                                EreignisZeile = EreignisAnzeigen(StartDatum, lngER_TBL_ID, EreignisBeschreibung, True, 12, TagPanel, AnzPixelGesamt_Ereignis)
                            Case 3 ' mehrtägig / Ereignis über Zeitspanne
                                EreignisZeile = EreignisAnzeigen(StartDatum, lngER_TBL_ID, EreignisBeschreibung, False, 13, TagPanel, AnzPixelGesamt_Ereignis)
                        End Select
                        AnzPixelGesamt_Ereignis += EreignisZeile
                    End If

                End If
                ' ****************************************************************************************************************************************
                RSLoop.MoveNext()
            End While
        End If

        ' A return value of 0 tells the caller to dispose the day panel.
        Return AnzPixelGesamt_Ereignis
    End Function

    ''' <summary>
    ''' Draws one entry in TagPanel at vertical offset YOfs_Ereignis: a read-only text box in the
    ''' event column with a coloured 30-pixel icon panel to its right. For real events (type &gt; 0)
    ''' it also adds labels for the other participants, the places and the chapters from T48 (table
    ''' 1, 2 and 3). The return value is the tallest of these columns plus 3 pixels of spacing, or 0
    ''' when JahrExakt rejects the entry.
    ''' </summary>
    Private Function EreignisAnzeigen(ByVal Datum As Date, ByVal ER_ID As Long, ByVal EreignisBeschreibung As String _
                                                 , ByVal JahrExakt As Boolean, ByVal EreignisTyp As Integer _
                                                 , ByRef TagPanel As Panel, ByVal YOfs_Ereignis As Integer) As Integer
        ' EreignisTyp: 0-Geburtstag  -1-Todestag  1-singulärer Zeitraum  2-singulär ganztägig  3-singulär über Zeitspanne  11-Loop-Zeitraum  12-Loop-ganztägig  13-Loop-Zeitspanne
        '  => Rückgabebe: Anzahl der Pixeleinheiten

        Dim RS As New ADODB.Recordset
        Dim PanelDatum As Date
        Dim EreignisLabel As TextBox
        Dim PicEreignisGanztägig As PictureBox = Nothing
        Dim PicEreignisTag As PictureBox = Nothing
        Dim PicEreignisTodestag As PictureBox = Nothing
        Dim Farbe As Color
        ' A default height of 56 is used only if TagPanel is Nothing. In that case nothing is
        ' drawn and 59 is returned.
        Dim Anzahl_Pixel As Integer = 56
        Dim StrBeschr() As String

        Dim Label As Label
        Dim BeteiligteOfs As Integer
        Dim KapitelOfs As Integer
        Dim icoSize As Integer = 20

        Dim [char] As String = ""
        Dim KapitelNr As String = ""
        ' The participants, places and chapters columns each keep their own running offset,
        ' starting at the entry's top, so they grow side by side.
        Dim YOfs_Charakter As Integer = YOfs_Ereignis
        Dim YOfs_Ort As Integer = YOfs_Ereignis
        Dim YOfs_Kapitel As Integer = YOfs_Ereignis

        ' The number of pieces equals the number of lines in the text, which feeds the height
        ' calculation below.
        StrBeschr = EreignisBeschreibung.Split(vbCrLf)

        If (Not IsNothing(TagPanel)) Then
            ' Überprüfung des Jahres
            PanelDatum = TagPanel.Tag
            ' For timed and all-day entries, a mismatch between the day panel's year and the
            ' entry's date year returns 0 and adds no controls.
            If (JahrExakt) Then ' wenn JahrExakt = TRUE  =>  es muss exakt ins Jahr der Kalenderzelle fallen
                If (Not PanelDatum.Year = Year(Datum)) Then
                    EreignisAnzeigen = 0
                    Exit Function
                End If
            End If      ' ******************************************************************************

            ' A read-only, borderless multiline TextBox is used so that long descriptions wrap.
            EreignisLabel = New TextBox
            With EreignisLabel
                .Left = Form_Handlungsstrang.lbl_Ereignis.Left
                .Top = YOfs_Ereignis
                ' The width leaves 30 pixels on the right for the icon panel.
                .Width = Form_Handlungsstrang.lbl_Ereignis.Width - 30
                .Multiline = True
                .WordWrap = True
                .ReadOnly = True
                .AutoSize = False
                .BorderStyle = BorderStyle.None
                .Font = New Font("Tahoma", 9, FontStyle.Regular)
                .ForeColor = Color.Black
                .BorderStyle = BorderStyle.None
                .Text = EreignisBeschreibung
                .TextAlign = HorizontalAlignment.Left
                ' Tag holds the person ID for birthdays and death days, and the event ID for
                ' events. The click handlers below can read it from there.
                .Tag = ER_ID
                .ContextMenuStrip = Form_Handlungsstrang.cms_Dummy
                ' Birthday and death day height is one 17-pixel row per line plus one extra. The
                ' two-line "Name / 25. Geburtstag" gives (2 + 1) * 17 = 51.
                If (EreignisTyp <= 0) Then
                    Anzahl_Pixel = (StrBeschr.Count + 1) * 17
                    AddHandler EreignisLabel.Click, AddressOf Form_Handlungsstrang.Charakter_Click
                Else
                    ' Event height is the larger of a wrap estimate of about 20 characters per row
                    ' and the line count. A 45-character single line gives max((2 + 1) * 17, 2 *
                    ' 17) = 51.
                    Anzahl_Pixel = System.Math.Max(((Len(EreignisBeschreibung) \ 20) + 1) * 17, (StrBeschr.Count + 1) * 17)
                    AddHandler EreignisLabel.Click, AddressOf Form_Handlungsstrang.Ereignis_Click
                End If
                AddHandler EreignisLabel.MouseMove, AddressOf Form_Handlungsstrang.Control_MouseMove
                AddHandler EreignisLabel.MouseLeave, AddressOf Form_Handlungsstrang.Control_MouseLeave


                ' This is only the text height. Participant, place and chapter labels below can
                ' raise Anzahl_Pixel further, but the text box keeps this height.
                .Height = Anzahl_Pixel
                .Visible = True
                ' The icon panel sits at the right edge of the event column and matches the text
                ' box's top and height.
                Dim IconPanel As New Panel
                With IconPanel
                    .Name = "Iconpanel"
                    .Left = Form_Handlungsstrang.lbl_Ereignis.Left + Form_Handlungsstrang.lbl_Ereignis.Width - 30
                    .Top = EreignisLabel.Top
                    .Width = 30
                    .Height = EreignisLabel.Height
                    ' Background colour and icon are chosen by type: 0 = birthday, -1 = death day,
                    ' 1 to 3 = single events, 11 to 13 = repeated events.
                    Select Case EreignisTyp
                        Case 0 ' Geburtstag
                            EreignisLabel.BackColor = Col_ER_Geburtstag
                            .BackColor = Col_ER_Geburtstag
                            PicEreignisGanztägig = New PictureBox
                            PicEreignisGanztägig.Left = 4
                            PicEreignisGanztägig.Top = 2
                            PicEreignisGanztägig.Width = icoSize
                            PicEreignisGanztägig.Height = icoSize
                            PicEreignisGanztägig.SizeMode = PictureBoxSizeMode.StretchImage
                            Load_Grafik(PicEreignisGanztägig, GraphicsPath & "Geburtstag_ZS.png", 0)
                            .Controls.Add(PicEreignisGanztägig)
                            PicEreignisGanztägig.BringToFront()
                        Case -1 ' Todestag
                            EreignisLabel.BackColor = Col_ER_Todestag
                            .BackColor = Col_ER_Todestag
                            PicEreignisTodestag = New PictureBox
                            PicEreignisTodestag.Left = 4
                            PicEreignisTodestag.Top = 2
                            PicEreignisTodestag.Width = icoSize
                            PicEreignisTodestag.Height = icoSize
                            PicEreignisTodestag.SizeMode = PictureBoxSizeMode.StretchImage
                            Load_Grafik(PicEreignisTodestag, GraphicsPath & "Todestag_ZS.png", 0)
                            .Controls.Add(PicEreignisTodestag)
                            PicEreignisTodestag.BringToFront()
                        ' Timed single events get no icon or panel colour; the text box is widened
                        ' to the full column instead.
                        Case 1 ' singulärer Zeitraum
                            EreignisLabel.BackColor = Col_ER_Tag
                            EreignisLabel.Width = Form_Handlungsstrang.lbl_Ereignis.Width
                        Case 2 ' singulär ganztägig
                            EreignisLabel.BackColor = Col_ER_Ganztägig
                            .BackColor = Col_ER_Ganztägig
                            PicEreignisGanztägig = New PictureBox
                            PicEreignisGanztägig.Left = 4
                            PicEreignisGanztägig.Top = 2
                            PicEreignisGanztägig.Width = icoSize
                            PicEreignisGanztägig.Height = icoSize
                            PicEreignisGanztägig.SizeMode = PictureBoxSizeMode.StretchImage
                            Load_Grafik(PicEreignisGanztägig, GraphicsPath & "EreignisGanztägig_ZS.png", 0)
                            .Controls.Add(PicEreignisGanztägig)
                            PicEreignisGanztägig.BringToFront()
                        Case 3 ' singulär über Zeitspanne
                            EreignisLabel.BackColor = Col_ER_Mehrtägig
                            .BackColor = Col_ER_Mehrtägig
                            PicEreignisGanztägig = New PictureBox
                            PicEreignisGanztägig.Left = 4
                            PicEreignisGanztägig.Top = 2
                            PicEreignisGanztägig.Width = icoSize
                            PicEreignisGanztägig.Height = icoSize
                            PicEreignisGanztägig.SizeMode = PictureBoxSizeMode.StretchImage
                            Load_Grafik(PicEreignisGanztägig, GraphicsPath & "EreignisMehrtägig_ZS.png", 0)
                            .Controls.Add(PicEreignisGanztägig)
                            PicEreignisGanztägig.BringToFront()
                        Case 11 ' Loop - Zeitabschnitt
                            EreignisLabel.BackColor = Col_ER_Loop1
                            .BackColor = Col_ER_Loop1
                            PicEreignisGanztägig = New PictureBox
                            PicEreignisGanztägig.Left = 4
                            PicEreignisGanztägig.Top = 2
                            PicEreignisGanztägig.Width = icoSize
                            PicEreignisGanztägig.Height = icoSize
                            PicEreignisGanztägig.SizeMode = PictureBoxSizeMode.StretchImage
                            Load_Grafik(PicEreignisGanztägig, GraphicsPath & "EreignisZeitabschnittLoop_ZS.png", 0)
                            .Controls.Add(PicEreignisGanztägig)
                            PicEreignisGanztägig.BringToFront()
                        Case 12 ' Loop - ganztägig
                            EreignisLabel.BackColor = Col_ER_Loop2
                            .BackColor = Col_ER_Loop2
                            PicEreignisGanztägig = New PictureBox
                            PicEreignisGanztägig.Left = 4
                            PicEreignisGanztägig.Top = 2
                            PicEreignisGanztägig.Width = icoSize
                            ' Repeated all-day and multi-day icons are 10 pixels taller than the
                            ' others.
                            PicEreignisGanztägig.Height = icoSize + 10
                            PicEreignisGanztägig.SizeMode = PictureBoxSizeMode.StretchImage
                            Load_Grafik(PicEreignisGanztägig, GraphicsPath & "EreignisGanztägigLoop_ZS.png", 0)
                            .Controls.Add(PicEreignisGanztägig)
                            PicEreignisGanztägig.BringToFront()
                        Case 13 ' Loop - über Zeitspanne
                            EreignisLabel.BackColor = Col_ER_Loop3
                            .BackColor = Col_ER_Loop3
                            PicEreignisGanztägig = New PictureBox
                            PicEreignisGanztägig.Left = 4
                            PicEreignisGanztägig.Top = 2
                            PicEreignisGanztägig.Width = icoSize
                            PicEreignisGanztägig.Height = icoSize + 10
                            PicEreignisGanztägig.SizeMode = PictureBoxSizeMode.StretchImage
                            Load_Grafik(PicEreignisGanztägig, GraphicsPath & "EreignisMehrtägigLoop_ZS.png", 0)
                            .Controls.Add(PicEreignisGanztägig)
                            PicEreignisGanztägig.BringToFront()
                    End Select
                End With
                ' The text box is added before the icon panel. For type 1, where the text box
                ' spans the full width, both controls share the same area.
                TagPanel.Controls.Add(EreignisLabel)  ' Datums- und Beschreibungs-Label zum Tagespanel zufügen
                TagPanel.Controls.Add(IconPanel)
                ' ********************************************************************************************************************************************************
                ' *************************************************************************************************************************************************

                ' *** *** Zusatzinfos (Orte, Beteiligte, Kapitel) nur bei Ereignissen und nicht bei Geburts-/Todestagen anzeigen!!
                If (EreignisTyp > 0) Then
                    ' Lists the event's other persons. The viewed character is excluded, since the
                    ' whole view already belongs to that character.
                    If (ACC_ExecSelect("Select * from T10_Person, T48_CrossRefEreignis where T48_EreignisRef = " & ER_ID.ToString & " and (T48_Filter = 0)  and  (T48_ReferenzID = T10_ID) and (T48_ReferenzID <> " & CharakterID.ToString & ") and (T48_Tabelle = 1) order by T10_Name, T10_Vorname", RS) > 0) Then
                        While Not RS.EOF
                            ' **   A   **** Label-Neuanlage: BETEILIGTE   ****************************************************************************** Beteiligte
                            Label = New Label
                            With Label
                                .Left = Form_Handlungsstrang.lbl_Beteiligte.Left + 2
                                .Top = YOfs_Charakter
                                .Width = Form_Handlungsstrang.lbl_Beteiligte.Width - 4
                                .Height = 20
                                .AutoSize = False
                                .Font = New Font("Tahoma", 9, FontStyle.Regular)
                                .ForeColor = Color.Black
                                .Text = RS.Fields("T10_Name").Value.ToString
                                .TextAlign = ContentAlignment.MiddleLeft
                                .Tag = CLng(RS.Fields("T10_ID").Value)
                                .Visible = True
                                ' Each participant takes a 20-pixel row. Four participants reach
                                ' 80 pixels, which beats a 51-pixel text height and makes the
                                ' method return 83.
                                YOfs_Charakter = YOfs_Charakter + .Height
                                Anzahl_Pixel = System.Math.Max(Anzahl_Pixel, YOfs_Charakter - YOfs_Ereignis)
                            End With
                            AddHandler Label.Click, AddressOf Form_Handlungsstrang.Charakter_Click
                            AddHandler Label.MouseMove, AddressOf Form_Handlungsstrang.Control_MouseMove
                            AddHandler Label.MouseLeave, AddressOf Form_Handlungsstrang.Control_MouseLeave
                            TagPanel.Controls.Add(Label)
                            RS.MoveNext()
                        End While
                    End If
                    ' The same recordset object is reused for all three queries, so it is closed
                    ' after each one.
                    RS.Close()
                    '  ******************************************************************************************************************************** Orte
                    If (ACC_ExecSelect("Select * from T20_Ort, T48_CrossRefEreignis  where T48_EreignisRef = " & ER_ID.ToString & " and (T48_Filter = 0) and (T48_ReferenzID = T20_ID) and (T48_Tabelle = 2) order by T20_Bezeichnung", RS) > 0) Then
                        ' **   B   **** Label-Neuanlage: ORTE   ***************************************************************************
                        While Not RS.EOF
                            ' Place labels stack in 20-pixel rows in the place column, independent
                            ' of the participants column.
                            Label = New Label
                            With Label
                                .Left = Form_Handlungsstrang.lbl_Ort.Left + 2
                                .Top = YOfs_Ort
                                .Width = Form_Handlungsstrang.lbl_Ort.Width - 4
                                .Height = 20
                                .AutoSize = False
                                .Font = New Font("Tahoma", 9, FontStyle.Regular)
                                .ForeColor = Color.Black
                                .Text = RS.Fields("T20_Bezeichnung").Value.ToString
                                .TextAlign = ContentAlignment.MiddleLeft
                                .Tag = CLng(RS.Fields("T20_ID").Value)
                                .Visible = True
                                YOfs_Ort = YOfs_Ort + .Height
                                Anzahl_Pixel = System.Math.Max(Anzahl_Pixel, YOfs_Ort - YOfs_Ereignis)
                            End With
                            AddHandler Label.Click, AddressOf Form_Handlungsstrang.Ort_Click
                            AddHandler Label.MouseMove, AddressOf Form_Handlungsstrang.Control_MouseMove
                            AddHandler Label.MouseLeave, AddressOf Form_Handlungsstrang.Control_MouseLeave
                            TagPanel.Controls.Add(Label)
                            RS.MoveNext()
                        End While
                    End If
                    ' Closed before the chapter query reuses RS.
                    RS.Close()
                    ' ********************************************************************************************************************************* Kapitel
                    If (ACC_ExecSelect("Select * from T02_Kapitel, T48_CrossRefEreignis where T48_EreignisRef = " & ER_ID.ToString & " and (T48_Filter = 0) and (T48_ReferenzID = T02_ID) and (T48_Tabelle = 3) order by T02_KapitelNr", RS) > 0) Then
                        ' KapitelOfs is the next box's left edge and moves 26 pixels per box.
                        KapitelOfs = Form_Handlungsstrang.lbl_Kapitel.Left + 2
                        While Not RS.EOF
                            KapitelNr = RS.Fields("T02_KapitelNr").Value.ToString
                            ' ** Label-Neuanlage:
                            Label = New Label
                            With Label
                                .Left = KapitelOfs + 2
                                .Top = YOfs_Kapitel
                                .Height = 24
                                .Width = 24
                                .AutoSize = False
                                .Font = New Font("Tahoma", 9, FontStyle.Regular)
                                .ForeColor = Color.DimGray
                                .BackColor = Color.White
                                .BorderStyle = BorderStyle.FixedSingle
                                .Text = KapitelNr
                                .TextAlign = ContentAlignment.MiddleCenter
                                .Tag = CLng(RS.Fields("T02_ID").Value)
                                .Visible = True
                                ' Once a placed box reaches x = 812 or beyond, the next box starts
                                ' a new row 26 pixels lower at the column's left edge.
                                If (.Left + .Width < 812) Then
                                    KapitelOfs += (.Width + 2)
                                Else
                                    YOfs_Kapitel += (.Height + 2)
                                    KapitelOfs = Form_Handlungsstrang.lbl_Kapitel.Left + 2
                                End If
                                ' The height covers the bottom of the lowest chapter box placed so
                                ' far, measured from the entry's top.
                                Anzahl_Pixel = System.Math.Max(Anzahl_Pixel, .Top + .Height - YOfs_Ereignis)
                            End With
                            AddHandler Label.MouseMove, AddressOf Form_Handlungsstrang.Kapitel_MouseMove
                            AddHandler Label.MouseLeave, AddressOf Form_Handlungsstrang.Kapitel_MouseLeave

                            TagPanel.Controls.Add(Label)
                            RS.MoveNext()
                        End While
                    End If
                    ' When the entry is finished, the function returns Anzahl_Pixel plus 3, and
                    ' the caller adds that amount to its running offset.
                    RS.Close()
                End If
            End With
        End If
        ' *** 
        EreignisAnzeigen = Anzahl_Pixel + 3
    End Function

End Module
