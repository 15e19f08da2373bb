' Builds a calendar timeline window with a horizontal strip of year buttons for the current
' project's calendar and, for one year, a vertical list of month panels holding day panels with
' that day's events. Load_Zeitstrahl picks the calendar, or opens the calendar dialog when none
' exists. It lays out one button per calendar year, sets the two scroll arrows, then shows the
' form and clicks the start year's button. Load_JahresZeitstrahl rebuilds the scroll panel for the
' year of ZeitstrahlStartdatum, reading three recordsets once and handing them to Load_Ereignisse
' for every day of that year. Load_Ereignisse calls EreignisAnzeigen once per matching event and
' stacks the entries by their returned heights. The values written by Load_Zeitstrahl
' (ZeitstrahlStartdatum, KalStart, KalEnde and the calendar id in t_CAL_ID) are the values the
' year build reads back.
Imports TXDrawing
Imports TXSpell
Imports NorvoZo
Imports System.Windows
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Security.Cryptography
Imports System.IO.Compression
Imports System.Math

Module S1_Zeitstrahl

    ' **************************************************************************************************'
    ' Zeitstrahl als Ersatz des vorherigen Kalenders
    '

    Public CH_ID As Long = 0                                                            ' KapitelID für Kapitel-Tooltill 
    ''' <summary>
    ''' Assigned only at the start of Load_Zeitstrahl in this module. Load_JahresZeitstrahl takes
    ''' its Year as the year whose days it lists.
    ''' </summary>
    Public ZeitstrahlStartdatum As Date                                                 ' Datum, mit dem der Zeitstrahl gestartet wurde (nicht aktualisiert)
    Private AnzPanels As Integer
    ''' <summary>
    ''' One tenth of the button strip's width, so ten year buttons fill the strip. It is evaluated
    ''' once, when the module is first used, so later resizing of pan_Buttons does not change it.
    ''' Example: a strip 800 px wide gives 80 px per year. The Double is converted when assigned to
    ''' Integer positions and widths.
    ''' </summary>
    Public BtnBreite As Double = Form_Zeitstrahl.pan_Buttons.Width / 10                 ' für eine 10-Jahres Ansicht
    ''' <summary>
    ''' Colour of the four vertical column separators and of the title row background, both set at
    ''' the end of Load_JahresZeitstrahl.
    ''' </summary>
    Private TrennstrichCol As Color = Color.White                                       ' siehe Sub Load_JahresZeitstrahl
    ''' <summary>
    ''' Set by Load_Zeitstrahl from the calendar record or from the calendar dialog. Only their Year
    ''' parts are used here: for the range of year buttons and for deciding which scroll arrows are
    ''' active.
    ''' </summary>
    Public KalStart As Date                                                             ' Start- und Ende-Jahr des aktuellen Kalenders
    Public KalEnde As Date

    ' **************************************************************************************************'
    ' Zeitstrahl laden und wenig initialisieren
    '
    Public Sub Load_Zeitstrahl(ByVal PRJ_ID As String, ByVal Startdatum As Date, Optional ByVal CAL_ID As Long = 0)

        ' Load_Zeitstrahl turns PRJ_ID into a number with Val and CLng, so a non-numeric id
        ' becomes 0. The year of Startdatum becomes the first visible button and is the year
        ' clicked at the end. A positive CAL_ID restricts the lookup to that calendar.
        Dim SQL As String = ""
        Dim RS As New ADODB.Recordset
        Dim btn As Button = Nothing
        Dim btn_Name As String = ""
        Dim i_StartJahr As Integer
        Dim btn_Jahr As Button
        Dim Left_Pos As Integer = 2
        Dim Kalendername As String = ""
        Dim i_AnzApp As Integer = 0
        Dim PB_Images_Index As Byte

        ' *** Definitionen rücksetzen ***
        ZeitstrahlStartdatum = Startdatum

        ' *** DB öffnen ***
        Call DB_OpenForReading(False, False)

        ' *** feststellen, ob es für das aktuelle Projekt einen Kalender gibt ***
        SQL = "Select * from T04_Kalender where (T04_ProjektRef = " & CLng(Val(PRJ_ID)).ToString & ")" & " and (T04_Filter = 0)"
        If CAL_ID > 0 Then SQL = SQL & " and (T04_ID = " & CAL_ID.ToString & ")"
        ' The result of ACC_ExecSelect is compared with 0 and treated as the number of matching
        ' calendars. Zero sends the user to create one before the timeline can be built.
        If ACC_ExecSelect(SQL, RS) = 0 Then
            MsgBox("Du musst zunächst einen Kalender anlegen!", 0, " * HINWEIS *")
            ' The calendar form is reset first and then shown modally, so its fields are only read
            ' after the dialog has closed.
            Call Clear_KalenderNeu()
            With Form_Kalender
                .ShowDialog()
                ' *** falls Kalender erfasst wurde die Parameter aktualisieren und Form starten ***
                If .t_CAL_ID.Text = "0" Then
                    ' A calendar id of "0" left in the dialog means no calendar was saved. The
                    ' connection opened above is closed before leaving without building anything.
                    Call CloseDBCon()
                    Exit Sub
                Else
                    ' The dialog's dates, name and id are taken over exactly like a database
                    ' record, so the rest of the method runs the same way for a newly created
                    ' calendar.
                    KalStart = .dt_Beginn.Value
                    KalEnde = .dt_Ende.Value
                    Kalendername = .t_Name.Text
                    CAL_ID = CLng(.t_CAL_ID.Text)
                End If
            End With
        Else
            ' Only the current, first record of the result is read. RS is closed afterwards
            ' because the same recordset object is reused in the year loop below.
            KalStart = RS.Fields("T04_Beginn").Value                            ' Realer Beginn
            KalEnde = RS.Fields("T04_Ende").Value                               ' Reales Ende Jahr des aktuellen Kalenders
            Kalendername = RS.Fields("T04_Kalendername").Value.ToString()       ' aktueller Kalender
            CAL_ID = RS.Fields("T04_ID").Value
            Call RS.Close()
        End If
        ' The chosen calendar id is stored on the form. Load_JahresZeitstrahl and the per-year
        ' event queries read it back from there.
        Form_Zeitstrahl.t_CAL_ID.Text = CAL_ID.ToString

        ' *** bestimmen, in welcher Jahresdekade wir uns befinden und Pos erster Button festlegen ***
        i_StartJahr = Startdatum.Year                                           ' **** DAS soll der erste Button nach dem Laden sein ****
        ' The form is hidden while its buttons are rebuilt and is made visible again just before
        ' the start year is clicked.
        Form_Zeitstrahl.Visible = False

        ' *** zunächst mal rücksetzen: alle Buttons entfernen ***
        Form_Zeitstrahl.pan_Buttons.Controls.Clear()

        ' *** Titelzeile festlegen ***
        Form_Zeitstrahl.Text = "Zeitstrahl des Kalenders '" & Kalendername & "'"

        ' *** Buttons zusammenstellen ***
        Dim i_AnzBtns As Integer = KalEnde.Year - KalStart.Year + 1            ' gesamte Jahresanzahl
        ' The first button, the calendar's first year, is placed left of the visible area so that
        ' the start year lands at x = 0. Example: KalStart 2000, start year 2005 and BtnBreite 80
        ' give Left_Pos = -400, which puts 2000 at -400 and 2005 at 0.
        Left_Pos = -(i_StartJahr - KalStart.Year) * BtnBreite

        ' Creates one button per year, with the first and last calendar years included.
        For Knt = KalStart.Year To KalEnde.Year

            ' *** feststellen, ob in diesem Jahr ein Ereignis gespeichert ist ***
            SQL = "Select * from T05_Ereignis where (T05_ProjektRef = " & CLng(Val(Form_Schreibtisch.t_PRJ_ID.Text)).ToString & ") and " &
                        "(T05_KalenderRef = " & CAL_ID.ToString & ") and ((YEAR (T05_DatumVon) = " & Knt.ToString & ") or " &
                        "(YEAR (T05_DatumBis) = " & Knt.ToString & ")) and (T05_PersonRef = 0) and (T05_Filter = 0)"
            ' Counts person-less, unfiltered events of this calendar whose start or end date falls
            ' in year Knt. An event that only spans across a year without beginning or ending in
            ' it does not count for that year. The count only decides the button's text colour.
            Dim ER As Long = ACC_ExecSelect(SQL, RS)
            ' Closed right away because RS is reopened in the next pass of the loop.
            RS.Close()

            ' *** generel JahresButton erzeugen ***
            btn_Jahr = New Button()
            Call Set_ButtonStyle(btn_Jahr)
            btn_Jahr.Name = "Jahr_" & Knt.ToString("0000")
            ' The year itself is kept in Tag as an Integer.
            btn_Jahr.Tag = Knt
            btn_Jahr.AutoSize = False
            btn_Jahr.Text = Knt.ToString                                        ' Jahr einfügen
            btn_Jahr.Left = Left_Pos
            btn_Jahr.Top = -2
            btn_Jahr.Height = 38
            btn_Jahr.Width = BtnBreite
            ' Black text marks a year with at least one event, silver text marks an empty year.
            If ER > 0 Then btn_Jahr.ForeColor = Color.Black Else btn_Jahr.ForeColor = Color.Silver
            btn_Jahr.BackColor = Color.Transparent
            btn_Jahr.TextAlign = ContentAlignment.MiddleCenter
            btn_Jahr.Font = New Font("Calibri", 14)
            btn_Jahr.TabStop = False

            ' *** Anzahl der Apps ermitteln für den ScrollBar ***
            i_AnzApp += 1

            ' *** Button hinzufügen ***
            Form_Zeitstrahl.pan_Buttons.Controls.Add(btn_Jahr)
            AddHandler btn_Jahr.Click, AddressOf Form_Zeitstrahl.btn_Jahr_Click
            ' Each following button starts where the previous one ends, so the buttons form a
            ' gap-free strip BtnBreite wide per year.
            Left_Pos += btn_Jahr.Width
        Next
        Dim pic As PictureBox
        ' Chooses the scroll arrow images. Tag 1 goes with an arrow image (more years lie in that
        ' direction) and Tag 0 with the end image. At the calendar's first year the left arrow is
        ' an end marker, and the right arrow is active only when there are more than ten year
        ' buttons.
        If KalStart.Year = Startdatum.Year Then
            pic = Form_Zeitstrahl.pic_ScrollLeft
            Call Load_Grafik(pic, GraphicsPath & "ScrollEnde.png", PB_Images_Index)                   ' *** Grafik übertragen ***
            ' The PictureBox handed to Load_Grafik is assigned back to the form field, and the Tag
            ' is set on that field.
            Form_Zeitstrahl.pic_ScrollLeft = pic
            Form_Zeitstrahl.pic_ScrollLeft.Tag = 0
            If i_AnzApp > 10 Then
                pic = Form_Zeitstrahl.pic_ScrollRight
                Call Load_Grafik(pic, GraphicsPath & "ScrollRechts.png", PB_Images_Index)
                Form_Zeitstrahl.pic_ScrollRight = pic
                Form_Zeitstrahl.pic_ScrollRight.Tag = 1
            Else
                pic = Form_Zeitstrahl.pic_ScrollRight
                Call Load_Grafik(pic, GraphicsPath & "ScrollEnde.png", PB_Images_Index)
                Form_Zeitstrahl.pic_ScrollRight = pic
                Form_Zeitstrahl.pic_ScrollRight.Tag = 0
            End If
        Else
            pic = Form_Zeitstrahl.pic_ScrollLeft
            Call Load_Grafik(pic, GraphicsPath & "ScrollLinks.png", PB_Images_Index)
            Form_Zeitstrahl.pic_ScrollLeft = pic
            Form_Zeitstrahl.pic_ScrollLeft.Tag = 1

            ' Starting later than the first year, the right arrow stays active while a year beyond
            ' the ten visible ones exists. Example: KalEnde 2020 and start 2010 give 2020 <= 2020,
            ' so 2020 is still hidden and the arrow is active. Start 2011 shows 2011–2020, so the
            ' end image is used.
            If (Startdatum.Year + 10) <= KalEnde.Year Then
                pic = Form_Zeitstrahl.pic_ScrollRight
                Call Load_Grafik(pic, GraphicsPath & "ScrollRechts.png", PB_Images_Index)
                Form_Zeitstrahl.pic_ScrollRight = pic
                Form_Zeitstrahl.pic_ScrollRight.Tag = 1
            Else
                pic = Form_Zeitstrahl.pic_ScrollRight
                Call Load_Grafik(pic, GraphicsPath & "ScrollEnde.png", PB_Images_Index)
                Form_Zeitstrahl.pic_ScrollRight = pic
                Form_Zeitstrahl.pic_ScrollRight.Tag = 0
            End If
        End If

        ' **************************************************************
        ' ***        Kalendarjahr anzeigen und Fenster bereit         ***
        ' **************************************************************

        ' *** Tabellen schliessen ***
        Call CloseDBCon()
        ' Records the start year as the current year before the click below is triggered.
        AktJahr = i_StartJahr

        ' *** zunächst button definieren bevor andere Forms aufgerufen werden ***
        btn_Name = "Jahr_" & i_StartJahr.ToString("0000")
        ' The button is looked up by name in the strip. A start year outside the calendar's range
        ' finds no control, so btn stays Nothing and the focus and click below are skipped.
        btn = DirectCast(Form_Zeitstrahl.pan_Buttons.Controls.Item(btn_Name), Button)

        ' *** demzufolge aktuelles Jahresevent aufrufen und fokussieren (setzt auch aktuelle Form) ***
        Form_Zeitstrahl.Location = WinPos_Zeitstrahl
        ' The form is made visible and shown before the button is focused and clicked, so the
        ' button can take focus and its click handler runs on a displayed form.
        Form_Zeitstrahl.Visible = True
        Form_Zeitstrahl.Show()

        ' *** Button aufrufen ***
        If Not IsNothing(btn) Then Call btn.Focus()
        ' Runs the year button's click handler as a user click on it would.
        If Not IsNothing(btn) Then Call btn.PerformClick()

    End Sub

    ' **************************************************************************************************'
    ' Zeitstrahl laden und die Ereignisse eintragen '
    '
    Public Sub Load_JahresZeitstrahl(Optional ByVal MitTerminen As Boolean = True)

        ' Load_JahresZeitstrahl empties the scroll panel and refills it for the year of
        ' ZeitstrahlStartdatum. It reads three recordsets once and reuses them for every day,
        ' builds month panels and day panels as it goes, and finally draws the column separators
        ' over everything.
        Dim RSGeb As New ADODB.Recordset            ' Ereignis_Geburtstag/Todestag
        Dim RS_ER As New ADODB.Recordset            ' Ereignis-Rahmendaten
        Dim RSLoop As New ADODB.Recordset           ' Loop-Ereignisse
        Dim AnzRecGeb As Long                       ' Ereignistring anzeigen
        Dim AnzRecER As Long                        ' Ereignisse und Person eintragen
        Dim AnzRecLoop As Long
        Dim monatsbutton As Label = Nothing         ' Button zum Anzeigen des Monats in der Tagesliste
        Dim MonatsPanel As Panel = Nothing          ' Panel zum Senken aller Einträge eines Monats
        Dim TagesPanel As Panel                     ' Panel zum Inhalt des jeweiligen Tages eintragen

        ' *** Bildschirm aktualisieren ***
        Form_Zeitstrahl.Cursor = Cursors.WaitCursor
        ' Resets the column header labels to the header colour on each rebuild.
        Form_Zeitstrahl.lbl_Datum.BackColor = Col_SpaltenHeader
        Form_Zeitstrahl.lbl_Ereignis.BackColor = Col_SpaltenHeader
        Form_Zeitstrahl.lbl_Ort.BackColor = Col_SpaltenHeader
        Form_Zeitstrahl.lbl_Beteiligte.BackColor = Col_SpaltenHeader
        Form_Zeitstrahl.lbl_Kapitel.BackColor = Col_SpaltenHeader

        ' *** akt. Ereignissätze aufnehmen ***
        Call DB_OpenForReading(False, False)

        ' Person events are those described exactly as 'Geburtstag/Todestag'. They are joined with
        ' their person row for the name and ordered by date. The project comes from
        ' Form_Schreibtisch and the calendar from Form_Zeitstrahl.t_CAL_ID.
        AnzRecGeb = ACC_ExecSelect("Select * from T05_Ereignis, T10_Person where (T05_ProjektRef = " & CLng(Val(Form_Schreibtisch.t_PRJ_ID.Text)).ToString & ") and " &
                                "(T05_KalenderRef = " & CLng(Val(Form_Zeitstrahl.t_CAL_ID.Text)).ToString & ") and (T05_PersonRef > 0) and " &
                                "(T10_ID = T05_PersonRef) and (T05_Beschreibung = 'Geburtstag/Todestag') and " &
                                "(T05_Filter = 0) and (T10_Filter = 0) order by T05_DatumVon", RSGeb)
        ' Events without a person, ordered by duration type first and then by start. Within a day,
        ' entries therefore appear grouped by T05_Dauer.
        AnzRecER = ACC_ExecSelect("Select * from T05_Ereignis where (T05_ProjektRef = " & CLng(Val(Form_Schreibtisch.t_PRJ_ID.Text)).ToString & ") and " &
                               "(T05_KalenderRef = " & CLng(Val(Form_Zeitstrahl.t_CAL_ID.Text)).ToString & ") and (T05_PersonRef = 0) and " &
                               "(T05_Filter = 0) order by T05_Dauer, T05_DatumVon", RS_ER)
        ' Repeating events, with one row per repetition from T06_Wiederholung, ordered by the
        ' repetition date. Load_Ereignisse checks each row against the day being built.
        AnzRecLoop = ACC_ExecSelect(" Select * from T05_Ereignis, T06_Wiederholung where (T06_EreignisRef = T05_ID) and " &
                                                                        "(T05_KalenderRef = " & CLng(Val(Form_Zeitstrahl.t_CAL_ID.Text)).ToString & ") " &
                                                                        " and (T05_PersonRef = 0) and (T05_Filter = 0) And (T06_Filter = 0) order by T06_Datum", RSLoop)

        ' *** Panel-Tabelle rücksetzen ***
        Form_Zeitstrahl.pan_Scrollpanel.Visible = False
        ' Controls are disposed from the last index down, because disposing a control removes it
        ' from the collection and would shift the indexes of a forward loop. Clear then empties
        ' anything left.
        For i As Integer = Form_Zeitstrahl.pan_Scrollpanel.Controls.Count - 1 To 0 Step -1
            Form_Zeitstrahl.pan_Scrollpanel.Controls(i).Dispose()
        Next
        Form_Zeitstrahl.pan_Scrollpanel.Controls.Clear()

        ' *** Kalenderbeginn in [Jahr], [Monat]-Format umrechnen ***
        Dim Jahr As Integer = ZeitstrahlStartdatum.Year, Monat As Integer = 0
        ' Tagesdatum walks through the year one day at a time. It starts from a dotted
        ' day.month.year string parsed by CDate, so the current culture must accept that form.
        Dim Tagesdatum As Date
        ' p_Top is the running y position across the whole scroll panel and sizes the separators.
        ' p_Monatstop is the running y position inside the current month panel, where day panels
        ' are placed.
        Dim p_Top As Integer = 5
        Dim p_Monatstop As Integer = 0

        ' *** Jedes Tagesdatum in Jahr und Monat zerlegen ***
        Tagesdatum = CDate("01.01." & Jahr.ToString)
        ' The loop ends as soon as the date rolls over into the next year, so it makes 365 or 366
        ' passes.
        Do While Tagesdatum.Year = Jahr
            ' Monat starts at 0, so 1 January always opens January. Each later month change first
            ' closes the previous month panel, giving it the height reached inside it and
            ' recording that height in MonatsPanelHeights by month number.
            If Monat < Tagesdatum.Month Then
                ' *** letzer Tagespanel aufnehmen für anpassen der Höhe nach Monatswechsel ***
                If Not IsNothing(MonatsPanel) Then
                    MonatsPanel.Height = p_Monatstop
                    Form_Zeitstrahl.MonatsPanelHeights(Monat) = MonatsPanel.Height
                End If
                ' *** Monatsbutton und Monatspanel formatieren ***
                p_Top = p_Top + 5
                Monat = Tagesdatum.Month
                MonatsPanel = New Panel()
                MonatsPanel.Name = "Monat_" & Monat.ToString("00")
                MonatsPanel.Left = 0
                MonatsPanel.Top = p_Top
                MonatsPanel.Width = Form_Zeitstrahl.pan_Titelzeile.Width
                MonatsPanel.Height = 30
                MonatsPanel.Text = C_Monat(Monat)
                MonatsPanel.BackColor = Color.Transparent
                MonatsPanel.Tag = -1
                MonatsPanel.Visible = True
                p_Monatstop = p_Top
                Form_Zeitstrahl.pan_Scrollpanel.Controls.Add(MonatsPanel)
                ' *** Monatsbutton im Monatspanel einfügen ***
                monatsbutton = New Label
                monatsbutton.Name = "Monat_" & Monat.ToString("00")
                monatsbutton.Left = 1
                monatsbutton.Top = 1
                monatsbutton.Width = Form_Zeitstrahl.lbl_Datum.Width - 1
                monatsbutton.Height = 28
                monatsbutton.Text = " " & C_Monat(Monat)
                monatsbutton.TextAlign = ContentAlignment.MiddleLeft
                monatsbutton.Font = New Font("Tahoma", 14, System.Drawing.FontStyle.Regular)
                monatsbutton.ForeColor = Color.WhiteSmoke
                monatsbutton.BackColor = Col_MonatsLabelZS
                monatsbutton.Tag = Monat
                monatsbutton.Image = Nothing
                monatsbutton.ImageAlign = ContentAlignment.MiddleRight
                monatsbutton.Visible = True
                ' Days inside a month panel start at y = 35, below the 28 px month label placed at
                ' top 1. The overall p_Top advances by the same 35 px.
                p_Monatstop = 35
                p_Top = p_Top + 35
                MonatsPanel.Controls.Add(monatsbutton)
                ' The month label handles clicks through the form's Monat_Click.
                AddHandler monatsbutton.Click, AddressOf Form_Zeitstrahl.Monat_Click
                MonatsPanel.BringToFront()
                monatsbutton.BringToFront()
            End If
            ' *** ein PANEL pro Tag einfügen ***
            TagesPanel = New Panel()
            With TagesPanel
                ' The panel name includes the short date string, so its exact form follows the
                ' current culture.
                .Name = "Tagespanel_" & Tagesdatum.ToShortDateString
                .Left = 0
                .Top = p_Monatstop
                .Width = Form_Zeitstrahl.pan_Titelzeile.Width - 3
                .Height = 30
                .AutoSize = False
                .ForeColor = Color.Black
                .BackColor = Color.Gainsboro
                ' The date in Tag is read back by EreignisAnzeigen, which compares its year with
                ' an event's year.
                .Tag = Tagesdatum
                .Visible = True
                MonatsPanel.Controls.Add(TagesPanel)
            End With
            ' *** Schriftzug mit Datum '''
            Dim TagesLbl As Label
            ' DayOfWeek as a number, with 0 for Sunday through 6 for Saturday, indexes C_Tag for
            ' the weekday text.
            Dim iTag As Integer = Tagesdatum.DayOfWeek
            TagesLbl = New Label
            TagesLbl.Name = "Datum_" & Tagesdatum.ToShortDateString
            TagesLbl.Left = 3
            TagesLbl.Top = 1
            TagesLbl.Width = Form_Zeitstrahl.lbl_Datum.Width - 6
            TagesLbl.Height = 30
            TagesLbl.AutoSize = False
            TagesLbl.Font = New Font("Tahoma", 12, FontStyle.Regular)
            With TagesLbl
                ' The label shows the weekday text, a comma and a two-digit day with a trailing
                ' dot, right-aligned in the date column.
                .Text = C_Tag(iTag) & ", " & Tagesdatum.Day.ToString("00") & "."
                .TextAlign = ContentAlignment.MiddleRight
                .ForeColor = Color.Black
                .Tag = Tagesdatum
                .Visible = True
                AddHandler .Click, AddressOf Form_Zeitstrahl.Zeitstrahldatum_Click
            End With
            TagesPanel.Controls.Add(TagesLbl)

            ' *** Datensätze vom Anfang anzeigen - für Each Tagesdatum ***
            If AnzRecGeb > 0 Then RSGeb.MoveFirst()
            If AnzRecER > 0 Then RS_ER.MoveFirst()
            If AnzRecLoop > 0 Then RSLoop.MoveFirst()
            ' *** Selektion nach Datum, Trennlinie, Textbox je Ereignis einfügen ***
            Dim TagEndPos As Integer
            ' Load_Ereignisse returns the total height of the entries it created in this day
            ' panel. A return of 0 means nothing was shown for that day.
            TagEndPos = Load_Ereignisse(Tagesdatum, TagesPanel, RSGeb, AnzRecGeb, RS_ER, AnzRecER, RSLoop, AnzRecLoop)
            ' Days without entries are removed and p_Top is not advanced, so only days with events
            ' take up space in the list.
            If TagEndPos = 0 Then
                ' *** leeren Tagespanel löschen ***
                TagesPanel.Dispose()
            Else
                ' The day panel takes exactly the stacked height of its entries, and both running
                ' positions move down by that height.
                TagesPanel.Height = TagEndPos
                ' *** akt. Top für den Folgetag merken ***
                p_Top += TagEndPos
                p_Monatstop += TagEndPos
                ' *** prüfen auf Monatspanel Größe anpassen ***
                If IsNothing(monatsbutton.Image) Then
                    Call Load_Icon(monatsbutton.Image, GraphicsPath & "MonatZuklappen.png")
                    MonatsPanel.Tag = 1
                End If
                ' *** Grauen Streifen als Trennung erstellen und einfügen ***
                Dim DistancePanel As New Panel()
                ' A 3 px white strip below each shown day separates it from the next day. Example:
                ' a day at 35 with height 60 puts the strip at 95 and the next day at 98.
                With DistancePanel
                    .Name = "Distance_" & Tagesdatum.ToShortDateString
                    .Left = 0
                    .Top = p_Monatstop
                    .Width = Form_Zeitstrahl.lbl_Datum.Width
                    .Height = 3
                    .AutoSize = False
                    .BackColor = Color.White
                    .Tag = Tagesdatum
                    .Visible = True
                    MonatsPanel.Controls.Add(DistancePanel)
                End With
                ' *** akt. Top für den Folgetag merken ***
                p_Top += DistancePanel.Height
                p_Monatstop = p_Monatstop + DistancePanel.Height
                ' *** Tagespanel einfügen ***
                MonatsPanel.Controls.Add(TagesPanel)
                TagesPanel.BringToFront()
            End If
            ' Advances one calendar day. Crossing 31 December changes the year and ends the loop.
            Tagesdatum = DateAdd(DateInterval.Day, 1, Tagesdatum)
        Loop
        ' *** letzer Tagespanel aufnehmen für anpassen der Höhe nach Monatswechsel ***
        MonatsPanel.Height = p_Monatstop
        ' December is closed here, because the month-change check in the loop only fires when a
        ' following month begins.
        Form_Zeitstrahl.MonatsPanelHeights(Monat) = MonatsPanel.Height

        ' All three recordsets stay open through the whole day loop and are closed only now.
        Call RSGeb.Close()
        Call RS_ER.Close()
        Call RSLoop.Close()

        ' ***  Vertikale Trennstriche    ***
        With Form_Zeitstrahl.pan_Scrollpanel
            ' The title row gets the separator colour so that the separators appear to run on
            ' through the header.
            Form_Zeitstrahl.pan_Titelzeile.BackColor = TrennstrichCol
            ' *** 1 ***
            Dim VLine As New Panel
            ' Four 4 px separators are placed at the right edge of the Datum, Ereignis, Ort and
            ' Beteiligte header labels. Each one is p_Top high so it covers every month panel, and
            ' is brought to the front so it draws over them.
            VLine.Name = "VLine1"
            ' Left is derived from the header label's position and width, so moving or resizing a
            ' header moves its separator on the next rebuild.
            VLine.Left = Form_Zeitstrahl.lbl_Datum.Left + Form_Zeitstrahl.lbl_Datum.Width
            VLine.Top = 0
            VLine.Width = 4
            VLine.Height = p_Top
            VLine.BackColor = TrennstrichCol
            .Controls.Add(VLine)
            VLine.BringToFront()
            ' 2 * '
            VLine = New Panel
            VLine.Name = "VLine2"
            VLine.Left = Form_Zeitstrahl.lbl_Ereignis.Left + Form_Zeitstrahl.lbl_Ereignis.Width
            VLine.Top = 0
            VLine.Width = 4
            VLine.Height = p_Top
            VLine.BackColor = TrennstrichCol
            .Controls.Add(VLine)
            VLine.BringToFront()
            ' 3 ***' 
            VLine = New Panel
            VLine.Name = "VLine3"
            VLine.Left = Form_Zeitstrahl.lbl_Ort.Left + Form_Zeitstrahl.lbl_Ort.Width
            VLine.Top = 0
            VLine.Width = 4
            VLine.Height = p_Top
            VLine.BackColor = TrennstrichCol
            .Controls.Add(VLine)
            VLine.BringToFront()
            ' 4 ***   ' 
            VLine = New Panel
            VLine.Name = "VLine4"
            VLine.Left = Form_Zeitstrahl.lbl_Beteiligte.Left + Form_Zeitstrahl.lbl_Beteiligte.Width
            VLine.Top = 0
            VLine.Width = 4
            VLine.Height = p_Top
            VLine.BackColor = TrennstrichCol
            .Controls.Add(VLine)
            VLine.BringToFront()
            ' The scroll panel, hidden at the start of the rebuild, is shown again only after all
            ' content is in place.
            .Visible = True
        End With
        ' The connection opened at the start of the rebuild is closed after the last recordset.
        Call CloseDBCon()

        ' *** Bildschirm aktualisieren ***
        Form_Zeitstrahl.Cursor = Cursors.Arrow
    End Sub

    ' **************************************************************************************************'
    ' Ereignisse für den aktuellen Tag anzeigen für Load_JahresZeitstrahl
    '
    Public Function Load_Ereignisse(ByVal Tagesdatum As Date, ByRef TagPanel As Panel, ByRef RSGeb As ADODB.Recordset, ByVal AnzRecGeb As Long,
                       ByRef RS_ER As ADODB.Recordset, ByVal AnzRecER As Long, ByRef RSLoop As ADODB.Recordset, ByVal AnzRecLoop As Long) As Integer

        ' Load_Ereignisse is called once per day. It reads each recordset from its current
        ' position to EOF, relying on the caller's MoveFirst, and calls EreignisAnzeigen for each
        ' matching record at the current y offset. It adds the returned height to that offset and
        ' returns the final offset, which stays 0 when no entry was created.
        Load_Ereignisse = 0

        Dim Datum5 As Date
        Dim Datum6 As Date
        Dim Datum_Von As Date
        Dim Datum_Bis As Date
        Dim i_StartZeit As String
        Dim ereignistext As String = ""
        Dim AnzJahre As Long = 0

        ' *** Anzeigezeitpunkt für Ereignisanzeige setzen ***
        Dim EreignisanzeigeY As Integer = 0

        ' *** Anzahl der erforderlichen Panels für Spaltenhöhe ermitteln ***
        Dim AnzahlEreignisse As Integer = 0             ' = Anzahl des Panels

        ' ***************************************************************************************
        ' *** 1. Geburtstage eintragen - falls Personendetailliste sowie Datum von = Datum bis *** 
        ' ***************************************************************************************
        Dim ER_ID As Long
        Dim PerName As String
        Dim Dauer As Byte

        ' *** gleicher Tag / Monat ? ***
        If AnzRecGeb > 0 Then
            ' Person records produce up to two entries per day: an anniversary entry on the
            ' matching month and day, and a death-day entry only on the exact date of death.
            While Not RSGeb.EOF
                ' Despite its name, AnzahlEreignisse holds the pixel height returned by
                ' EreignisAnzeigen and is added to the y offset.
                AnzahlEreignisse = 0
                ER_ID = RSGeb.Fields("T05_ID").Value                ' EreignisID
                ' Datum5 is the birth date and Datum6 the end date. Equal values stand for a
                ' person with only a birth date recorded.
                Datum5 = RSGeb.Fields("T05_DatumVon").Value         ' Geburts-/Todestag soweit =, als über 1 Tag gemerkt
                Datum6 = RSGeb.Fields("T05_DatumBis").Value
                ' The anniversary is matched by month and day regardless of year. Because
                ' Tagesdatum walks real dates, a 29 February birth date only matches in leap
                ' years.
                If (Datum5.Month = Tagesdatum.Month) And (Datum5.Day = Tagesdatum.Day) Then
                    ' *** jede Geburtstagsperson, die am Tag Geburtstag hat eintragen ***
                    If (Datum5 = Datum6) And Tagesdatum.Year >= Datum5.Year Then
                        ' *** nur Geburtstag ***
                        AnzJahre = Math.Abs(Tagesdatum.Year - Datum5.Year)
                        ' AnzJahre is the year difference. Example: born 12.03.1980 and shown on
                        ' 12.03.2005 gives "25. Geburtstag", and in the birth year itself the
                        ' count is 0.
                        PerName = RSGeb.Fields("T10_Name").Value.ToString
                        ereignistext = PerName & vbNewLine & AnzJahre.ToString & ". " & "Geburtstag"
                        ' JahrExakt is passed as False because Datum5 carries the birth year,
                        ' which usually differs from the displayed year. A year check in
                        ' EreignisAnzeigen would otherwise drop the entry.
                        AnzahlEreignisse = EreignisAnzeigen(Datum5, ER_ID, ereignistext, False, 0, TagPanel, EreignisanzeigeY)                            ' Geburtstag/Todestag 
                        EreignisanzeigeY += AnzahlEreignisse
                    ElseIf (Tagesdatum.Year <= Datum6.Year) And (Tagesdatum.Year >= Datum5.Year) Then               ' *** Geburtstag < Todestag  ***
                        ' *** Zeitstrahl-Events   ***
                        ' *** Todestagsperson nur im Sterbejahr noch mal eintragen ***
                        AnzJahre = Math.Abs(Tagesdatum.Year - Datum5.Year)
                        ' With a distinct end date, the anniversary is only shown from the birth
                        ' year up to and including the year of Datum6.
                        PerName = RSGeb.Fields("T10_Name").Value.ToString
                        ereignistext = PerName & vbNewLine & AnzJahre.ToString & ". " & "Geburtstag"
                        AnzahlEreignisse = EreignisAnzeigen(Datum5, ER_ID, ereignistext, False, 0, TagPanel, EreignisanzeigeY)      ' Geburtstag/Todestag (monatsfoch informativ eintragen)
                        EreignisanzeigeY += AnzahlEreignisse
                    End If
                End If
                ' *** Ereignistag eintragen ***
                If (Datum6.Month = Tagesdatum.Month) And (Datum6.Day = Tagesdatum.Day) And (Tagesdatum.Year = Datum6.Year) Then
                    If Datum5 <> Datum6 Then            ' Todestag, außer für Todestag = Geburtstag
                        AnzJahre = Math.Abs(Tagesdatum.Year - Datum6.Year)
                        PerName = RSGeb.Fields("T10_Name").Value.ToString
                        ereignistext = PerName & vbNewLine & "Todestag"
                        ' Type -1 selects the death-day colour and icon in EreignisAnzeigen.
                        ' Person entries never receive place, participant or chapter rows.
                        AnzahlEreignisse = EreignisAnzeigen(Datum6, ER_ID, ereignistext, False, -1, TagPanel, EreignisanzeigeY)                          ' Todestagsanzeige
                        EreignisanzeigeY += AnzahlEreignisse
                    End If
                End If
                ' ************************************
                ' *** -1 (Todestag) und 0 (Geburtstag)
                ' ************************************
                RSGeb.MoveNext()
            End While
        End If

        ' *****************************************
        ' *** 2. Restliche Tagesereignisse anzeigen ***
        ' *****************************************
        If AnzRecER > 0 Then
            ' Ordinary events come in the T05_Dauer order of the query. Dauer 1 is a time span
            ' within a day, 2 is all day and 3 is multi-day.
            While Not RS_ER.EOF
                AnzahlEreignisse = 0
                ER_ID = RS_ER.Fields("T05_ID").Value                ' EreignisID
                Datum_Von = RS_ER.Fields("T05_DatumVon").Value      ' Beginn
                Datum_Bis = RS_ER.Fields("T05_DatumBis").Value      ' Ende
                Dauer = RS_ER.Fields("T05_Dauer").Value
                ' A Looped value of 1 routes the event to the display types 11 to 13, any other
                ' value to types 1 to 3.
                Dim Looped As Byte = RS_ER.Fields("T05_Looped").Value
                ereignistext = RS_ER.Fields("T05_Beschreibung").Value.ToString

                ' *** welches Ereignis anzeigen, oh über Tage ? ***
                If Tagesdatum.Year >= Datum_Von.Year And Tagesdatum.Year <= Datum_Bis.Year Then
                    ' The day must lie within the event's date range. Comparing .Date ignores the
                    ' time of day on both ends.
                    If Tagesdatum.Date >= Datum_Von.Date Then
                        If Tagesdatum.Date <= Datum_Bis.Date Then

                                    ' Inside the range, an event is shown only if it starts in the
                                    ' displayed year, or if it is multi-day and ends in that year.
                                    ' Example: Dauer 3 from 20.12.2017 to 05.01.2018 appears on
                                    ' 1–5 January when 2018 is built. A Dauer of 1 or 2 only
                                    ' counts its start year.
                                    If (Datum_Von.Year = Tagesdatum.Year) Or ((Dauer = 3) And (Datum_Bis.Year = Tagesdatum.Year)) Then       ' *** 30. 5. 2018 ***

                                        ' *** zuerst Uhrzeit von/bis markieren - null sec. because in -> out -> TimeSpan 00:00:00 failure ***
                                        i_StartZeit = Datum_Von.ToShortTimeString & "-" & Datum_Bis.ToShortTimeString & "  "

                                        ' *** Feiertag in Ereignisstatus prüfen ***
                                        If Looped = 1 Then
                                            ' A Dauer outside 1 to 3 matches no Case, so the
                                            ' height stays 0 and no entry is made.
                                            Select Case Dauer
                                                Case 1 ' tageweise
                                                    ereignistext = i_StartZeit & vbNewLine & ereignistext
                                                    ' Same-day events get a first line with the start
                                                    ' and end times, for example "14:00-15:30", followed
                                                    ' by the description.
                                                    AnzahlEreignisse = EreignisAnzeigen(Datum_Von, ER_ID, ereignistext, True, 11, TagPanel, EreignisanzeigeY)
                                                Case 2 ' ganztägig
                                                    AnzahlEreignisse = EreignisAnzeigen(Datum_Von, ER_ID, ereignistext, True, 12, TagPanel, EreignisanzeigeY)
                                                Case 3 ' mehrtägig
                                                    ' Multi-day types pass JahrExakt False. Datum_Von
                                                    ' can lie in an earlier year than the displayed one,
                                                    ' and EreignisAnzeigen's year check would otherwise
                                                    ' reject the spill-over days.
                                                    AnzahlEreignisse = EreignisAnzeigen(Datum_Von, ER_ID, ereignistext, False, 13, TagPanel, EreignisanzeigeY)
                                            End Select
                                        Else
                                            ' *** normalen Ereignistatus und übergreifende Ereignisse panelweise anzeigen ***
                                            Select Case Dauer
                                                Case 1 ' tageweise
                                                    ereignistext = i_StartZeit & vbNewLine & ereignistext
                                                    ' Types 1 and 2 pass JahrExakt True, so
                                                    ' EreignisAnzeigen shows them only when the day
                                                    ' panel's year equals the year of Datum_Von.
                                                    AnzahlEreignisse = EreignisAnzeigen(Datum_Von, ER_ID, ereignistext, True, 1, TagPanel, EreignisanzeigeY)
                                                Case 2 ' ganztägig
                                                    AnzahlEreignisse = EreignisAnzeigen(Datum_Von, ER_ID, ereignistext, True, 2, TagPanel, EreignisanzeigeY)
                                                Case 3 ' mehrtägig
                                                    AnzahlEreignisse = EreignisAnzeigen(Datum_Von, ER_ID, ereignistext, False, 3, TagPanel, EreignisanzeigeY)
                                            End Select
                                        End If
                                    End If
                                    ' The offset grows by 0 when no Case created an entry, so the
                                    ' next event starts at the same y position.
                                    EreignisanzeigeY += AnzahlEreignisse
                        End If
                    End If
                End If
                RS_ER.MoveNext()
            End While
        End If

        ' *** 3. Loop-Ereignisse (Anrede z.B. Feiertage, Weihnacht, Ostern, ... anzeigen ***
        Dim Datumloop As Date
        Dim Datumloopbis As Date

        If AnzRecLoop > 0 Then
            ' Each repetition row is tested against the day using its own T06 date range, not the
            ' base event's range.
            While Not RSLoop.EOF
                AnzahlEreignisse = 0
                ER_ID = RSLoop.Fields("T05_ID").Value               ' EreignisID
                Datumloop = RSLoop.Fields("T06_Datum").Value
                Datumloopbis = RSLoop.Fields("T06_DatumBis").Value
                Dauer = RSLoop.Fields("T05_Dauer").Value
                ereignistext = RSLoop.Fields("T05_Beschreibung").Value.ToString
                If Tagesdatum.Date >= Datumloop.Date Then
                    If Tagesdatum.Date <= Datumloopbis.Date Then
                        ' The same year rule as for ordinary events applies: the repetition must
                        ' start in the displayed year, or be multi-day and end in it.
                        If (Datumloop.Year = Tagesdatum.Year) Or ((Dauer = 3) And (Datumloopbis.Year = Tagesdatum.Year)) Then ' *** 30. 5. 2018 ***
                            ' **************************************************
                            ' *** Initialisierung IconIndex für Looped Events ***
                            ' *** und Werte zur echten CAL_ER-Tabelle holen ***
                            ' **************************************************
                            Select Case Dauer
                                Case 1 ' tageweise
                                    ' For same-day repetitions the time span is taken from the
                                    ' base event's T05 start and end columns and prefixed to the
                                    ' text as for ordinary events.
                                    Datum_Von = RSLoop.Fields("T05_DatumVon").Value      ' Beginn
                                    Datum_Bis = RSLoop.Fields("T05_DatumBis").Value      ' Ende
                                    Dauer = RSLoop.Fields("T05_Dauer").Value
                                    i_StartZeit = Datum_Von.ToShortTimeString & "-" & Datum_Bis.ToShortTimeString & "  "
                                    ereignistext = i_StartZeit & vbNewLine & ereignistext
                                    ' The repetition's start date is passed, so the JahrExakt year
                                    ' check compares the repetition's year with the day panel's
                                    ' year. Repetitions always use the display types 11 to 13.
                                    AnzahlEreignisse = EreignisAnzeigen(Datumloop, ER_ID, ereignistext, True, 11, TagPanel, EreignisanzeigeY)
                                Case 2 ' ganztägig
                                    AnzahlEreignisse = EreignisAnzeigen(Datumloop, ER_ID, ereignistext, True, 12, TagPanel, EreignisanzeigeY)
                                Case 3 ' mehrtägig
                                    AnzahlEreignisse = EreignisAnzeigen(Datumloop, ER_ID, ereignistext, False, 13, TagPanel, EreignisanzeigeY)
                            End Select
                        End If
                    End If
                End If
                ' The offset grows by the height of this entry, or by 0 when the row did not match
                ' the day.
                EreignisanzeigeY += AnzahlEreignisse
                RSLoop.MoveNext()
            End While
        End If

        ' The returned value is the total height stacked into this day panel.
        ' Load_JahresZeitstrahl sizes the day panel with it or removes the panel when it is 0.
        Return EreignisanzeigeY

    End Function


#Region "Terminanzeige"

    ' ********************************************************************************************************
    ' Zeitereignis anzeigen:
    '   1. Ganztag (1) oder Zeitabschnitt (-1, 2)
    '   2. einen oder mehrere Orte bzw. leerer String
    '   3. einen oder mehrere Beteiligte bzw. leerer String
    '   4. die Kapitelnummer als Label 
    ' Params: Datum = zu prüfendes Datum, Ereignistext kann mehrzeilig sein
    '           EreignisTyp: -1-Todestag, 0-Geb, 1-Ereignis_komplett, 2-Ereignis_ganztägig, 3-Ereignis_mehrtägig
    ' RC: Höhe des erzeugten Eintrag
    ' ********************************************************************************************************
    Private Function EreignisAnzeigen(ByVal Datum As Date, ByVal ER_ID As Long, ByVal EreignisBeschreibung As String, ByVal JahrExakt As Boolean,
                                 ByVal EreignisTyp As Integer, ByRef TagPanel As Panel, ByVal YOfs_Ereignis As Integer) As Integer

        ' EreignisAnzeigen builds one entry inside TagPanel at y = YOfs_Ereignis: a read-only text
        ' box in the event column, a 30 px icon panel at its right edge coloured by type and, for
        ' types above 0, one row each of places, participants and chapter numbers. It returns the
        ' tallest of these plus a 3 px gap. It returns 0 when the year check rejects the entry,
        ' and 56 + 3 = 59 with nothing created when TagPanel is Nothing.
        EreignisAnzeigen = 0

        ' ********** Positionswerte **********
        Const Icon_Slice As Integer = 17
        Const Icon_lspacing As Integer = 4
        Const Icon_tspacing As Integer = 2
        ' ********** Größendefinitionen **********
        Const lbl_textheight As Integer = 20      ' Ort und Beteiligte

        ' ********** Ausgangswert für jedes erzeugte Element **********

        Dim ev_lbl_top_Ort As Integer = YOfs_Ereignis               ' Ort als Initial = Topstart
        Dim ev_lbl_top_Bet As Integer = YOfs_Ereignis               ' Beteiligte als Initial = Topstart
        Dim ev_lbl_top_KapNr As Integer = YOfs_Ereignis             ' Kapitelnummern als Initial = Topstart
        Dim ev_tx_height As Integer = 56                            ' Initial control height
        Dim Icon_Size As Integer = 20                               ' Breite und Höhe der Icons
        Dim RS As New ADODB.Recordset
        Dim TPTag As Date
        Dim ICO_Index As Byte

        ' *** Textbox mit der Ereignisbeschreibung ***
        Dim EVent_tx As TextBox
        ' ********** Ereignisbeschreibung anzeigen **********
        Dim zeilen() As String
        ' The text is split on carriage returns. A vbNewLine-separated two-line text such as name
        ' and "25. Geburtstag" gives 2 pieces.
        zeilen = EreignisBeschreibung.Split(ControlChars.Cr)

        ' *** Initialisiere jeden Tagespanel für das anzuzeigende Monatspanel ***
        If Not IsNothing(TagPanel) Then

            ' *** bei Jahrexakt prüfen, ob anzuzeigendes Ereignisjahr = aktuelles Panel Jahr ist - falls nicht raus ***
            TPTag = TagPanel.Tag
            ' Only exact-year entries are checked. If the day panel's date year differs from the
            ' year of Datum, 0 is returned and the caller adds no height.
            If JahrExakt Then
                If TPTag.Year <> Year(Datum) Then Return 0
            End If

            EVent_tx = New TextBox
            With EVent_tx
                .Left = Form_Zeitstrahl.lbl_Ereignis.Left
                .Top = YOfs_Ereignis
                ' *** Breite initialisieren ***
                .Width = Form_Zeitstrahl.lbl_Ereignis.Width - 30    ' festsetzen status = Zeitabschnitt, Ganztag od. Mehrtag
                .Multiline = True
                .WordWrap = True
                .ReadOnly = True
                .AutoSize = False
                .BorderStyle = BorderStyle.None
                .Font = New Font("Tahoma", 9, FontStyle.Regular)
                .ForeColor = Color.Black
                .Text = EreignisBeschreibung                    ' erstmal die EV-Beschreibung eintragen und erlaubte Länge setzen
                .TextAlign = HorizontalAlignment.Left
                .Tag = ER_ID
                ' The form's cms_Dummy menu is assigned as the text box's context menu in place of
                ' the default text box menu.
                .ContextMenuStrip = Form_Zeitstrahl.cms_Dummy

                ' *** nach Ereignistyp die Zeichenzahl pro Zeile steuern ***
                Select Case EreignisTyp
                    ' Person entries (0 and -1) are sized by line count: (lines + 1) * 17, so 2
                    ' lines give 51 px. Other types take the larger of that and (characters \ 20 +
                    ' 1) * 17. Example: a one-line text of 70 characters gives max(4 * 17, 2 * 17)
                    ' = 68 px, and any time prefix counts toward the characters.
                    Case Is <= 0
                        ' *** Icon allein oder Todestag ***
                        ev_tx_height = (zeilen.Count + 1) * Icon_Slice
                        AddHandler .Click, AddressOf Form_Zeitstrahl.Ereignis_Click
                    Case Else
                        ev_tx_height = Max(((Len(EreignisBeschreibung)) \ 20 + 1) * Icon_Slice, (zeilen.Count + 1) * Icon_Slice)
                        AddHandler .Click, AddressOf Form_Zeitstrahl.Ereignis_Click
                End Select

                ' *** für alle Typen initialisieren ***
                AddHandler .MouseMove, AddressOf Form_Zeitstrahl.Control_MouseMove
                AddHandler .MouseLeave, AddressOf Form_Zeitstrahl.Control_MouseLeave
                ' This height is the starting value. Place, participant and chapter rows below can
                ' only increase the returned height, never the text box's own height.
                .Height = ev_tx_height
                .Visible = True
            End With   ' Ende Ereignisanzeige

            ' *** Einfügen je Typ ***
            Dim Ereignispanel As New Panel
            Dim Ereignisicon As PictureBox = Nothing
            Dim Geburtsicon As PictureBox = Nothing
            Dim Charicon As PictureBox = Nothing
            Dim Todesicon As PictureBox = Nothing

            With Ereignispanel
                .Name = "Iconpanel"
                ' The icon panel sits flush with the right edge of the event column, covering the
                ' 30 px left free beside the text box, with the same top and height.
                .Left = (Form_Zeitstrahl.lbl_Ereignis.Left + Form_Zeitstrahl.lbl_Ereignis.Width) - 30
                .Top = EVent_tx.Top
                .Width = 30
                .Height = EVent_tx.Height
                Select Case EreignisTyp
                    ' EreignisTyp selects the colour and icon. Type 1 leaves the icon panel
                    ' without its own colour and without an icon. Any type not listed gets a text
                    ' box and a panel with default colours.
                    Case -1
                        EVent_tx.BackColor = Col_ER_Todestag
                        .BackColor = Col_ER_Todestag
                        Todesicon = New PictureBox
                        With Todesicon
                            .Left = Icon_lspacing
                            .Top = Icon_tspacing
                            .Width = Icon_Size
                            .Height = Icon_Size
                            .SizeMode = PictureBoxSizeMode.StretchImage
                            Call Load_Grafik(Todesicon, GraphicsPath & "Todestag_ZS.png", ICO_Index)
                            Ereignispanel.Controls.Add(Todesicon)
                            .BringToFront()
                        End With
                    Case 0
                        EVent_tx.BackColor = Col_ER_Geburtstag
                        .BackColor = Col_ER_Geburtstag
                        Geburtsicon = New PictureBox
                        With Geburtsicon
                            .Left = Icon_lspacing
                            .Top = Icon_tspacing
                            .Width = Icon_Size
                            .Height = Icon_Size
                            .SizeMode = PictureBoxSizeMode.StretchImage
                            Call Load_Grafik(Geburtsicon, GraphicsPath & "Geburtstag_ZS.png", ICO_Index)
                            Ereignispanel.Controls.Add(Geburtsicon)
                            .BringToFront()
                        End With
                    Case 1
                        EVent_tx.BackColor = Col_ER_Tag
                        EVent_tx.Width = Form_Zeitstrahl.lbl_Ereignis.Width
                    Case 2
                        EVent_tx.BackColor = Col_ER_Ganztägig
                        .BackColor = Col_ER_Ganztägig
                        Ereignisicon = New PictureBox
                        With Ereignisicon
                            .Left = Icon_lspacing
                            .Top = Icon_tspacing
                            .Width = Icon_Size
                            .Height = Icon_Size
                            .SizeMode = PictureBoxSizeMode.StretchImage
                            Call Load_Grafik(Ereignisicon, GraphicsPath & "EreignisGanztägig_ZS.png", ICO_Index)
                            Ereignispanel.Controls.Add(Ereignisicon)
                            .BringToFront()
                        End With
                    Case 3
                        EVent_tx.BackColor = Col_ER_Mehrtägig
                        .BackColor = Col_ER_Mehrtägig
                        Ereignisicon = New PictureBox
                        With Ereignisicon
                            .Left = Icon_lspacing
                            .Top = Icon_tspacing
                            .Width = Icon_Size
                            .Height = Icon_Size
                            .SizeMode = PictureBoxSizeMode.StretchImage
                            Call Load_Grafik(Ereignisicon, GraphicsPath & "EreignisMehrtägig_ZS.png", ICO_Index)
                            Ereignispanel.Controls.Add(Ereignisicon)
                            .BringToFront()
                        End With
                    Case 11
                        EVent_tx.BackColor = Col_ER_Loop1
                        .BackColor = Col_ER_Loop1
                        Ereignisicon = New PictureBox
                        With Ereignisicon
                            .Left = Icon_lspacing
                            .Top = Icon_tspacing
                            .Width = Icon_Size
                            .Height = Icon_Size
                            .SizeMode = PictureBoxSizeMode.StretchImage
                            Call Load_Grafik(Ereignisicon, GraphicsPath & "EreignisZeitabschnittLoop_ZS.png", ICO_Index)
                            Ereignispanel.Controls.Add(Ereignisicon)
                            .BringToFront()
                        End With
                    Case 12
                        EVent_tx.BackColor = Col_ER_Loop2
                        .BackColor = Col_ER_Loop2
                        Ereignisicon = New PictureBox
                        With Ereignisicon
                            .Left = Icon_lspacing
                            .Top = Icon_tspacing
                            .Width = Icon_Size
                            ' The repeating types 12 and 13 use an icon 10 px taller than the 20
                            ' px square used by the other types.
                            .Height = Icon_Size + 10
                            .SizeMode = PictureBoxSizeMode.StretchImage
                            Call Load_Grafik(Ereignisicon, GraphicsPath & "EreignisGanztägigLoop_ZS.png", ICO_Index)
                            Ereignispanel.Controls.Add(Ereignisicon)
                            .BringToFront()
                        End With
                    Case 13
                        EVent_tx.BackColor = Col_ER_Loop3
                        .BackColor = Col_ER_Loop3
                        Ereignisicon = New PictureBox
                        With Ereignisicon
                            .Left = Icon_lspacing
                            .Top = Icon_tspacing
                            .Width = Icon_Size
                            .Height = Icon_Size + 10
                            .SizeMode = PictureBoxSizeMode.StretchImage
                            Call Load_Grafik(Ereignisicon, GraphicsPath & "EreignisMehrtägigLoop_ZS.png", ICO_Index)
                            Ereignispanel.Controls.Add(Ereignisicon)
                            .BringToFront()
                        End With
                End Select
            End With
            ' Positions are relative to the day panel, which is why the entries of one day stack
            ' from y = 0 inside it. The following lookups run only for types above 0, so birthdays
            ' and death days end here.
            TagPanel.Controls.Add(EVent_tx)
            TagPanel.Controls.Add(Ereignispanel)

            ' *******************************************************************
            ' *** Orte, Personen und die Kapitelnummer mit Text versenden     ***
            ' *******************************************************************
            If EreignisTyp > 0 Then
                ' ************ Ort asynchron mit Text ************
                Dim Ort_lbl As Label
                Dim PV_lbl As Label
                Dim Kapitelnr As String = ""

                ' *** Orts-Info anzeigen ***
                Dim AnzSaetze As Long = ACC_ExecSelect("Select * from T20_Ort, T48_CrossRefEreignis " &
                                  " where T48_EreignisRef = " & ER_ID.ToString & " and (T48_Filter = 0) and " &
                                  "(T48_ReferenzID = T20_ID) and (T48_Tabelle = 2) order by T20_Bezeichnung", RS)

                ' Each linked place becomes a 20 px label in the Ort column, stacked downward from
                ' the entry's top. The entry height grows to cover them. Example: three places
                ' reach YOfs + 60, so a 51 px text height becomes 60.
                If AnzSaetze > 0 Then
                    While Not RS.EOF
                        ' *** Ort eintragen ***
                        Ort_lbl = New Label
                        With Ort_lbl
                            .Left = Form_Zeitstrahl.lbl_Ort.Left + 2
                            .Top = ev_lbl_top_Ort               ' oberen Ortswert einlesen
                            .Width = Form_Zeitstrahl.lbl_Ort.Width - 4
                            .Height = lbl_textheight
                            .AutoSize = False
                            .Font = New Font("Tahoma", 9, FontStyle.Regular)
                            .ForeColor = Color.Black
                            .Text = RS.Fields("T20_Bezeichnung").Value.ToString
                            .TextAlign = ContentAlignment.MiddleLeft
                            ' The place id is kept in Tag for the Ort_Click handler.
                            .Tag = CLng(RS.Fields("T20_ID").Value)
                            .Visible = True
                            ev_lbl_top_Ort = ev_lbl_top_Ort + .Height
                            ' *** Panelhöhe kopieren ***
                            ev_tx_height = Max(ev_tx_height, ev_lbl_top_Ort - YOfs_Ereignis)
                        End With
                        AddHandler Ort_lbl.Click, AddressOf Form_Zeitstrahl.Ort_Click
                        AddHandler Ort_lbl.MouseMove, AddressOf Form_Zeitstrahl.Control_MouseMove
                        AddHandler Ort_lbl.MouseLeave, AddressOf Form_Zeitstrahl.Control_MouseLeave
                        TagPanel.Controls.Add(Ort_lbl)
                        ' *** akt. Ortsbezeichnung merken ***
                        RS.MoveNext()
                    End While
                End If
                ' RS is closed before it is reused for the participant query.
                Call RS.Close()

                ' ************ Personen asynchron mit Text eintragen ************

                ' *** Charitar anzeigen ***
                AnzSaetze = ACC_ExecSelect("Select * from T10_Person, T48_CrossRefEreignis where " &
                                  "T48_EreignisRef = " & ER_ID.ToString & " and (T48_Filter = 0) and " &
                                  "(T48_ReferenzID = T10_ID) and (T48_Tabelle = 1) order by T10_Name, T10_Vorname", RS)

                ' Each linked person becomes a 24 px label. It is narrowed by 32 px so the 28 px
                ' wide icon at the column's right edge fits beside it, and the icon sits 2 px
                ' lower. Label and icon both carry the person id in Tag.
                If AnzSaetze > 0 Then
                    While Not RS.EOF
                        ' *** Beteiligten eintragen ***
                        PV_lbl = New Label
                        With PV_lbl
                            .Left = Form_Zeitstrahl.lbl_Beteiligte.Left + 2
                            .Top = ev_lbl_top_Bet                   'oberen Beteiligtenwert einlesen
                            .Width = Form_Zeitstrahl.lbl_Beteiligte.Width - 32
                            .Height = lbl_textheight + 4
                            .AutoSize = False
                            .Font = New Font("Tahoma", 9, FontStyle.Regular)
                            .ForeColor = Color.Black
                            .Text = RS.Fields("T10_Name").Value.ToString
                            .TextAlign = ContentAlignment.MiddleLeft
                            .Tag = CLng(RS.Fields("T10_ID").Value)
                            .ContextMenuStrip = Form_Zeitstrahl.cms_Beteiligte
                            .Visible = True
                            ev_lbl_top_Bet = ev_lbl_top_Bet + .Height
                            ' *** Panelhöhe kopieren ***
                            ev_tx_height = Max(ev_tx_height, ev_lbl_top_Bet - YOfs_Ereignis)
                        End With
                        AddHandler PV_lbl.MouseDown, AddressOf Form_Zeitstrahl.Charakter_MouseDown
                        AddHandler PV_lbl.MouseMove, AddressOf Form_Zeitstrahl.Control_MouseMove
                        AddHandler PV_lbl.MouseLeave, AddressOf Form_Zeitstrahl.Control_MouseLeave

                        Charicon = New PictureBox
                        With Charicon
                            .Left = (Form_Zeitstrahl.lbl_Beteiligte.Left + Form_Zeitstrahl.lbl_Beteiligte.Width) - 28
                            .Top = PV_lbl.Top + 2
                            .Width = Icon_Size + 8
                            .Height = Icon_Size
                            .SizeMode = PictureBoxSizeMode.StretchImage
                            Call Load_Grafik(Charicon, GraphicsPath & "Charakter-HS.png", ICO_Index)
                            .Tag = CLng(RS.Fields("T10_ID").Value)
                            AddHandler Charicon.Click, AddressOf Form_Zeitstrahl.ChHSIcon_Click
                            AddHandler Charicon.MouseMove, AddressOf Form_Zeitstrahl.Control_MouseMove
                            AddHandler Charicon.MouseLeave, AddressOf Form_Zeitstrahl.Control_MouseLeave
                            ' Label and icon are added together inside the With block, so each
                            ' person row is complete before the recordset advances.
                            TagPanel.Controls.Add(PV_lbl)
                            TagPanel.Controls.Add(Charicon)
                            RS.MoveNext()
                        End With
                    End While
                End If
                ' RS is closed before it is reused for the chapter query.
                Call RS.Close()


                ' ************ Kapitelbezug als Zahlen-Button ***********************
                ' *** asynchron mit Text einfügen und Zeile erzeugen so weit wie Platz  ***
                Dim i_PosLeft As Integer
                Dim lbl_Left As Integer

                ' *** Kapitelnr anzeigen ***
                AnzSaetze = ACC_ExecSelect("Select * from T02_Kapitel, T48_CrossRefEreignis where " &
                                  "T48_EreignisRef = " & ER_ID.ToString & " and (T48_Filter = 0) and " &
                                  "(T48_ReferenzID = T02_ID) and (T48_Tabelle = 3) order by T02_KapitelNr", RS)

                ' Chapter numbers become 24x24 boxes placed left to right from the column start.
                ' After a box is placed, a right edge of 812 px or more sends the next box to a
                ' new row 26 px lower. Example with the column at 700: boxes at 704, 730, 756 and
                ' 782 end below 812, the box at 810 ends at 834, so the sixth box starts again at
                ' 704 one row down.
                If AnzSaetze > 0 Then
                    i_PosLeft = Form_Zeitstrahl.lbl_Kapitel.Left + 2
                    While Not RS.EOF
                        ' *** kapitelnr als eigener Button mit Icon eintragen ***
                        Kapitelnr = RS.Fields("T02_KapitelNr").Value.ToString
                        Dim btn_KapitelNr As Label
                        btn_KapitelNr = New Label
                        With btn_KapitelNr
                            .Left = i_PosLeft + 2
                            .Top = ev_lbl_top_KapNr
                            .Height = lbl_textheight + 4
                            .Width = lbl_textheight + 4
                            .AutoSize = False
                            .Font = New Font("Tahoma", 9, FontStyle.Regular)
                            .ForeColor = Color.DimGray
                            .BackColor = Color.White
                            .BorderStyle = BorderStyle.FixedSingle
                            .Text = Kapitelnr
                            .TextAlign = ContentAlignment.MiddleCenter
                            ' The chapter's id is kept in Tag while the visible text is its
                            ' chapter number.
                            .Tag = CLng(RS.Fields("T02_ID").Value)
                            .Visible = True
                            ' *** Pr. Faktor berücksichtigen 200 -> 150 -> 8.4.2021 ***
                            lbl_Left = .Left + .Width
                            If lbl_Left < 812 Then
                                i_PosLeft = i_PosLeft + .Width + 2          ' Kapitelnr icon placement
                            Else
                                ev_lbl_top_KapNr = ev_lbl_top_KapNr + (.Height + 2)
                                i_PosLeft = Form_Zeitstrahl.lbl_Kapitel.Left + 2
                            End If
                            ' *** Panelhöhe kopieren ***
                            ev_tx_height = Max(ev_tx_height, .Top + .Height - YOfs_Ereignis)
                        End With
                        ' Chapter boxes react only to mouse move and leave, through the form's
                        ' Kapitel handlers.
                        AddHandler btn_KapitelNr.MouseMove, AddressOf Form_Zeitstrahl.Kapitel_MouseMove
                        AddHandler btn_KapitelNr.MouseLeave, AddressOf Form_Zeitstrahl.Kapitel_MouseLeave
                        TagPanel.Controls.Add(btn_KapitelNr)     ' Kapitelnr anzeigen
                        RS.MoveNext()
                    End While
                End If
                ' The last of the three lookups is closed here, so RS is closed after each lookup.
                Call RS.Close()
            End If

        End If

        ' *** Paneleinträge anzeigen ***
        EreignisAnzeigen = ev_tx_height + 3

    End Function
#End Region


End Module
