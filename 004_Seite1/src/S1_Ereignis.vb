Imports ADODB
Module S1_Ereignis

    ''' <summary>
    ''' Set to True at the start of Load_Ereignis and back to False only after that routine has
    ''' filled the form successfully.
    ''' </summary>
    Public EreignisLoading As Boolean = False
    ' T48_Tabelle of an event's links: 1 character, 2 place, 3 chapter (en_Beziehung.Kapitel), as the timeline
    ' and the storyline read them.

    Public Sub Clear_EreignisMask(ByVal Bezeichnung As String)
        Dim KeinDatum As Date = "1.1.2010"

        With Form_Ereignis
            ' The text "0" is what Save_Ereignis checks to create a new T05 record instead of
            ' updating an existing one.
            .t_ER_ID.Text = "0"
            .t_ERLoop_ID.Text = "0"
            .t_CAL_ID.Text = Form_Schreibtisch.t_CAL_ID.Text
            .t_Ereignis.Text = Bezeichnung
            .t_Ort_ID.Text = "0"
            .rb_Dummy1.Checked = True
            .rb_Tagesabschnitt.Checked = True
            .cb_ZeitVon.SelectedIndex = 8
            .cb_MinuteVon.SelectedIndex = 0
            .cb_ZeitBis.SelectedIndex = 8
            .cb_MinuteBis.SelectedIndex = 10
            ' A DateTimePicker rejects a Value outside MinDate and MaxDate, so both bounds are set
            ' before the value; they match the control's own widest range.
            .dt_StartDatum.MinDate = "1.1.1753"
            .dt_StartDatum.MaxDate = "31.12.9998"
            .dt_StartDatum.Value = KeinDatum
            .dt_EndDatum.MinDate = "1.1.1753"
            .dt_EndDatum.MaxDate = "31.12.9998"
            .dt_EndDatum.Value = KeinDatum
            ' Setting True and then False leaves the box unchecked while raising its
            ' CheckedChanged event at least once, whatever its earlier state was.
            .ch_Loop.Checked = True
            .ch_Loop.Checked = False
            .lbl_LoopCreate.Visible = False
            .pb_LoopCreate.Visible = False
            .dgv_Beteiligte.Rows.Clear()
            .dgv_Charaktere.Rows.Clear()
            .dgv_Orte.Rows.Clear()
            .dgv_Kapitel.Rows.Clear()
            .dgv_Kapitelliste.Rows.Clear()
            .pan_Uhrzeit.Visible = True
            .pan_Enddatum.Visible = False
            .pan_RadioLoop.Visible = False
            .pan_RadioEndLoop.Visible = False
            .pan_Anzeige.Visible = True
            .pan_Auswahl.Visible = False
            ' Tag 0 on btn_Select marks display mode; Load_AuswahllistenBeteiligte switches it to
            ' 1 together with the selection panel.
            .btn_Select.Text = "Auswahl ändern"
            .btn_Select.Visible = True
            .btn_Select.Tag = 0
            .btn_Delete_Ereignis.Enabled = False
            .btn_Save_Ereignis.Enabled = True
            ' Every load, save and delete in this module resets the save button's Tag to 0.
            .btn_Save_Ereignis.Tag = 0
        End With

    End Sub

    ''' <summary>
    ''' Builds a readable summary of an event's links, for example characters A and B, place P and
    ''' chapter 3 "Start" give "Beteiligte: A, B", then "Ort: P" and "Kapitel: 3 Start" on their own
    ''' lines; it returns an empty string when the event has no active links, and NoCrLf drops the
    ''' leading line break.
    ''' </summary>
    Public Function Get_BeteiligteAsText(ByVal ER_ID As String,
                                    Optional NoCrLf As Boolean = False) As String
        Dim strValue As String
        Dim strKapitel As String
        Dim lngReferenzID As Long
        Dim TS_Beteiligte As New ADODB.Recordset
        Dim Result As String = ""
        Dim CloseDBConAtEnd As Boolean = False

        ' A state of 0 means no connection is open, so one is opened for reading and closed again
        ' at the end; an open connection of the caller is left as it is.
        If DBConIsOpen = 0 Then
            DB_OpenForReading(False, False)
            CloseDBConAtEnd = True
        End If
        ' Sorting by T48_Tabelle brings characters first, then the place, then chapters, and the
        ' text layout below depends on that order.
        If ACC_ExecSelect("Select * from T48_CrossRefEreignis where T48_EreignisRef = " & CLng(Val(ER_ID)) & " and (T48_Filter = 0) " &
                          "order by T48_Tabelle", TS_Beteiligte) > 0 Then
            If NoCrLf Then
                Result = "Beteiligte: "
            Else
                Result = vbCrLf & "Beteiligte: "
            End If
            While Not TS_Beteiligte.EOF
                lngReferenzID = CLng(TS_Beteiligte.Fields("T48_ReferenzID").Value)
                Select Case CByte(TS_Beteiligte.Fields("T48_Tabelle").Value)
                    Case CByte(1)
                        strValue = GetDBTableValue("T10_Person", lngReferenzID, "T10_Name").ToString
                        Result = Result & strValue & ", "
                    Case CByte(2)
                        strValue = GetDBTableValue("T20_Ort", lngReferenzID, "T20_Bezeichnung").ToString
                        ' The place case first cuts the trailing ", " after the last character
                        ' name, then starts the place and chapter lines, so chapters are listed
                        ' after "Kapitel: ".
                        Result = Left(Result, Len(Result) - 2)
                        Result = Result & vbCrLf & "Ort: " & strValue & vbCrLf & "Kapitel: "
                    Case CByte(en_Beziehung.Kapitel)
                        strKapitel = GetDBTableValue("T02_Kapitel", lngReferenzID, "T02_KapitelNr").ToString
                        strValue = GetDBTableValue("T02_Kapitel", lngReferenzID, "T02_Titel").ToString
                        Result = Result & strKapitel & " " & strValue & ", "
                End Select
                TS_Beteiligte.MoveNext()
            End While
            ' Cuts the ", " left after the last listed entry.
            Result = Left(Result, Len(Result) - 2)
            TS_Beteiligte.Close()
        End If
        If CloseDBConAtEnd Then CloseDBCon()
        Return Result

    End Function

    ''' <summary>
    ''' Fills dgv_Orte straight from the query, with T20_ID in column 0 and the name in column 1,
    ''' which the selection code and Save_Ereignis read; returns True when the project has at least
    ''' one active place.
    ''' </summary>
    Public Function Load_OrteAuswahlliste() As Boolean
        Dim DS_Orte As New ADODB.Recordset
        Dim lngCount As Long

        DB_OpenForReading(False, False)
        ' Val and CLng turn an empty or non-numeric project id into 0, so the query then finds no
        ' rows instead of failing.
        lngCount = ACC_ExecSelect("Select T20_ID, T20_Bezeichnung, T20_ProjektRef, T20_Filter from T20_Ort " &
                                  "where (T20_ProjektRef = " & CLng(Val(Form_Schreibtisch.t_PRJ_ID.Text)) & ") " &
                                  "And (T20_Filter = 0) " &
                                  "order by T20_Bezeichnung", Form_Ereignis.dgv_Orte, Nothing)
        CloseDBCon()
        Return CBool(lngCount > 0)

    End Function

    ''' <summary>
    ''' Same as the place list, for the project's active characters from T10_Person, with T10_ID in
    ''' column 0 and the name in column 1.
    ''' </summary>
    Public Function Load_CharaktereAuswahlliste() As Boolean
        Dim DS_Person As New ADODB.Recordset
        Dim lngCount As Long

        DB_OpenForReading(False, False)
        lngCount = ACC_ExecSelect("Select T10_ID, T10_Name, T10_ProjektRef, T10_Filter from T10_Person " &
                                  "where (T10_ProjektRef = " & CLng(Val(Form_Schreibtisch.t_PRJ_ID.Text)) & ") " &
                                  "And (T10_Filter = 0) " &
                                  "order by T10_Name", Form_Ereignis.dgv_Charaktere, Nothing)
        CloseDBCon()
        Return CBool(lngCount > 0)

    End Function

    ''' <summary>
    ''' Fills dgv_Kapitelliste with id, number, title and version, ordered by chapter number and
    ''' then version, so several versions of one chapter appear side by side.
    ''' </summary>
    Public Sub Load_KapitelAuswahlliste()
        Dim DS_Kapitel As New ADODB.Recordset
        Dim lngCount As Long

        DB_OpenForReading(False, False)
        lngCount = ACC_ExecSelect("Select T02_ID, T02_KapitelNr, T02_Titel, T02_Version from T02_Kapitel " &
                                  "where (T02_ProjektRef = " & CLng(Val(Form_Schreibtisch.t_PRJ_ID.Text)) & ") " &
                                  "And (T02_Filter = 0) " &
                                  "order by T02_KapitelNr, T02_Version asc", Form_Ereignis.dgv_Kapitelliste, Nothing)
        CloseDBCon()

    End Sub
    ''' <summary>
    ''' Switches the event form into selection mode and marks in the three full lists every
    ''' character, place and chapter the event is already linked to, so the user edits the current
    ''' choice instead of starting empty.
    ''' </summary>
    Public Sub Load_AuswahllistenBeteiligte()
        Dim DS_Cross As New ADODB.Recordset
        Dim lngAuswahlID As Long
        Dim bytTable As Byte
        Dim CTRL_index As Integer
        Dim i As Integer

        ' Each loader opens and closes the connection itself, so they run before the connection
        ' used further down is opened.
        Load_CharaktereAuswahlliste()
        Load_OrteAuswahlliste()
        Load_KapitelAuswahlliste()

        With Form_Ereignis
            .pan_Anzeige.Visible = False
            ' The selection panel takes the display panel's position, so the two appear to swap in
            ' place.
            .pan_Auswahl.Top = .pan_Anzeige.Top
            .pan_Auswahl.Visible = True
            .btn_Select.Text = "Auswahl übernehmen"
            .btn_Select.Tag = 1
            ' Clears any selection, so that only rows linked to the event end up selected.
            .dgv_Charaktere.ClearSelection()
            .dgv_Orte.ClearSelection()
            .dgv_Kapitelliste.ClearSelection()

            DB_OpenForReading(False, False)
            If ACC_ExecSelect("Select * from T48_CrossRefEreignis where (T48_EreignisRef = " & CLng(Val(.t_ER_ID.Text)) &
                    ") and (T48_Filter = 0) order by T48_Tabelle", DS_Cross) > 0 Then
                While Not DS_Cross.EOF
                    lngAuswahlID = CLng(DS_Cross.Fields("T48_ReferenzID").Value)
                    bytTable = DS_Cross.Fields("T48_Tabelle").Value
                    Select Case bytTable
                        Case CByte(1)
                            ' Linear search by id in column 0; a link whose target is missing from
                            ' the list, for example because it is filtered out, simply stays
                            ' unselected.
                            CTRL_index = .dgv_Charaktere.RowCount - 1
                            For i = 0 To CTRL_index
                                If lngAuswahlID = CLng(.dgv_Charaktere.Rows(i).Cells(0).Value) Then
                                    .dgv_Charaktere.Rows(i).Selected = True
                                    Exit For
                                End If
                            Next
                        Case CByte(2)
                            CTRL_index = .dgv_Orte.RowCount - 1
                            For i = 0 To CTRL_index
                                If lngAuswahlID = CLng(.dgv_Orte.Rows(i).Cells(0).Value) Then
                                    .dgv_Orte.Rows(i).Selected = True
                                    Exit For
                                End If
                            Next
                        Case CByte(en_Beziehung.Kapitel)
                            CTRL_index = .dgv_Kapitelliste.RowCount - 1
                            For i = 0 To CTRL_index
                                If lngAuswahlID = CLng(.dgv_Kapitelliste.Rows(i).Cells(0).Value) Then
                                    .dgv_Kapitelliste.Rows(i).Selected = True
                                    Exit For
                                End If
                            Next
                    End Select
                    DS_Cross.MoveNext()
                End While
                DS_Cross.Close()
            End If
            CloseDBCon()
        End With

    End Sub

    ''' <summary>
    ''' Fills Form_Ereignis from one T05 record and its active links and returns True; it returns
    ''' False when ERIDs points to a character instead, or when the event record is not found.
    ''' </summary>
    Public Function Load_Ereignis(ByVal ERIDs As ty_Ereignis) As Boolean
        Dim DS_Ereignis As New ADODB.Recordset
        Dim strVon As String, strBis As String
        Dim lngCount As Long
        Dim ereignTage As Integer
        Dim bytLooped As Byte
        Dim bytDauer As Byte
        Dim bytInterval As Integer
        Dim lngLoopCount As Integer

        ' An entry with a character reference is opened in the character view and the event form
        ' is left untouched.
        If ERIDs.T05_PersonRef > 0 Then
            Load_Charaktere(ERIDs.T05_PersonRef.ToString)
            Return False
        End If

        EreignisLoading = True
        Clear_EreignisMask("")

        DB_OpenForReading(False, False)
        ' This query has no Filter condition, and only a result of exactly one row counts as
        ' found.
        lngCount = ACC_ExecSelect("Select * from T05_Ereignis where T05_ID = " & ERIDs.T05EreignisRef.ToString, DS_Ereignis)
        With Form_Ereignis
            ' A non-zero T06LoopRef means the user opened one repetition date, which the caption
            ' and Delete_Ereignis treat differently from the original event.
            If ERIDs.T06LoopRef = 0 Then
                .Text = "Ereignis bearbeiten oder löschen"
            Else
                .Text = "Ereignis und/oder Wiederholungstermin(e) bearbeiten oder löschen"
            End If
            If lngCount = 1 Then
                .t_ER_ID.Text = ERIDs.T05EreignisRef.ToString
                .t_ERLoop_ID.Text = ERIDs.T06LoopRef.ToString
                .t_CAL_ID.Text = DS_Ereignis.Fields("T05_KalenderRef").Value.ToString
                .t_Ereignis.Text = DS_Ereignis.Fields("T05_Beschreibung").Value.ToString
                .dt_StartDatum.Value = CDate(DS_Ereignis.Fields("T05_DatumVon").Value)
                .dt_EndDatum.Value = CDate(DS_Ereignis.Fields("T05_DatumBis").Value)
                ' The time part is cut by position and expects the two-digit form hh:mm, e.g.
                ' 14:05 gives 14 for the hour box and 05 for the minute box.
                strVon = .dt_StartDatum.Value.ToShortTimeString
                strBis = .dt_EndDatum.Value.ToShortTimeString
                .cb_ZeitVon.Text = Left(strVon, 2)
                .cb_MinuteVon.Text = Right(strVon, 2)
                .cb_ZeitBis.Text = Left(strBis, 2)
                .cb_MinuteBis.Text = Right(strBis, 2)
                ' Dauer codes: 1 part of a day with clock times, 2 whole day, 3 several days with
                ' an end date; Save_Ereignis writes the same codes.
                bytDauer = CByte(DS_Ereignis.Fields("T05_Dauer").Value)
                Select Case bytDauer
                    Case 1
                        .rb_Tagesabschnitt.Checked = True
                        .pan_Uhrzeit.Visible = True
                    Case 2
                        .rb_ganztägig.Checked = True
                        .pan_Uhrzeit.Visible = False
                    Case 3
                        .rb_mehrtägig.Checked = True
                        .pan_Uhrzeit.Visible = False
                        .pan_Enddatum.Visible = True
                End Select
                bytLooped = CByte(DS_Ereignis.Fields("T05_Looped").Value)
                If bytLooped = 1 Then
                    .ch_Loop.Checked = True
                    .pan_RadioLoop.Visible = True
                    .pan_RadioEndLoop.Visible = True
                    ' A repeating event that lasts a whole day or longer cannot be chosen as
                    ' daily.
                    If bytDauer > 1 Then
                        .rb_täglich.Enabled = False
                    End If
                End If
                bytInterval = CInt(DS_Ereignis.Fields("T05_Interval").Value)
                ' Interval codes: 1 daily, 2 weekly, 3 monthly, 4 yearly, 0 no repetition; larger
                ' values mean every n days stored as n + 10, so 13 shows as every 3 days.
                Select Case bytInterval
                    Case 1
                        .rb_täglich.Checked = True
                    Case 2
                        .rb_wöchentlich.Checked = True
                    Case 3
                        .rb_monatlich.Checked = True
                    Case 4
                        .rb_jährlich.Checked = True
                    ' Code 0 leaves the interval buttons as Clear_EreignisMask set them.
                    Case 0
                    Case Else
                        .rb_X_Tage.Checked = True
                        .nud_X_Tage.Value = CDec(bytInterval - 10)
                End Select
                lngLoopCount = CInt(DS_Ereignis.Fields("T05_LoopCount").Value)
                ' A LoopCount of -1 means repeat up to the end of the calendar; any other value is
                ' the number of dates, shown in nud_LoopCt.
                If lngLoopCount = -1 Then
                    .rb_NoEnd.Checked = True
                    .nud_LoopCt.Value = 0
                Else
                    .rb_EndeNach.Checked = True
                    .nud_LoopCt.Value = CDec(lngLoopCount)
                End If
                DS_Ereignis.Close()
                .btn_Delete_Ereignis.Enabled = True
            Else
                MsgBox("Ereignis-Datensatz mit ID=" & ERIDs.T05EreignisRef.ToString & " konnte nicht gefunden werden!",
                       MsgBoxStyle.Exclamation, " # DATENBANK-FEHLER # ")
                CloseDBCon()
                Return False
            End If

            .t_Ereignis.Focus()
            .t_Ereignis.SelectionLength = 0

            ' The display lists are rebuilt from the links; the place is a single text box, so
            ' with several place links the last one read is shown.
            .dgv_Beteiligte.Rows.Clear()
            .dgv_Kapitel.Rows.Clear()
            .t_EreignisOrt.Text = ""
            .t_Ort_ID.Text = "0"
            ' The recordset closed above is reused for the link query.
            If ACC_ExecSelect("Select * from T48_CrossRefEreignis where T48_EreignisRef = " & ERIDs.T05EreignisRef &
                    " and (T48_Filter = 0) order by T48_Tabelle", DS_Ereignis) > 0 Then
                Dim lngAuswahlID As Long
                Dim Anzeigetext As String
                Dim strKapitel As String
                Dim bytTable As Byte
                While Not DS_Ereignis.EOF
                    lngAuswahlID = CLng(DS_Ereignis.Fields("T48_ReferenzID").Value)
                    bytTable = CByte(DS_Ereignis.Fields("T48_Tabelle").Value)
                    Select Case bytTable
                        Case CByte(1)
                            Anzeigetext = GetDBTableValue("T10_Person", lngAuswahlID, "T10_Name").ToString
                            .dgv_Beteiligte.Rows.Add(lngAuswahlID, Anzeigetext)
                        Case CByte(2)
                            Anzeigetext = GetDBTableValue("T20_Ort", lngAuswahlID, "T20_Bezeichnung").ToString
                            .t_Ort_ID.Text = lngAuswahlID.ToString
                            .t_EreignisOrt.Text = Anzeigetext
                        Case CByte(en_Beziehung.Kapitel)
                            strKapitel = GetDBTableValue("T02_Kapitel", lngAuswahlID, "T02_KapitelNr").ToString
                            Anzeigetext = GetDBTableValue("T02_Kapitel", lngAuswahlID, "T02_Titel").ToString
                            .dgv_Kapitel.Rows.Add(lngAuswahlID, strKapitel, Anzeigetext)
                    End Select
                    DS_Ereignis.MoveNext()
                End While
                DS_Ereignis.Close()
            End If
            ' Both display grids are ordered by their column 1, the character name and the chapter
            ' number.
            .dgv_Beteiligte.Sort(.dgv_Beteiligte.Columns(1), System.ComponentModel.ListSortDirection.Ascending)
            .dgv_Kapitel.Sort(.dgv_Kapitel.Columns(1), System.ComponentModel.ListSortDirection.Ascending)

            .btn_Delete_Ereignis.Enabled = True
            .btn_Delete_Ereignis.Visible = True
            .btn_Save_Ereignis.Tag = 0

        End With
        CloseDBCon()
        EreignisLoading = False
        Return True

    End Function

    ''' <summary>
    ''' Saves the form as a T05 record, replaces its repetition dates in T06, brings the T48 links
    ''' in line with the display lists, then hides the form and refreshes an open year overview or
    ''' timeline; ER_ID must be the event's id when the form holds an existing event.
    ''' </summary>
    Public Sub Save_Ereignis(Optional ByVal ER_ID As Long = 0)
        Dim DS_Ereignis As New ADODB.Recordset
        Dim lngCount As Long
        Dim strVon As String
        Dim strBis As String
        Dim datumVon As String
        Dim datumBis As String
        Dim ereignTage As Long
        Dim lngMaxLoops As Long
        Dim dtStartdate As Date
        Dim dtEnddate As Date
        Dim bytLooped As Byte
        Dim intLoopcount As Integer
        Dim intLoopcountStart As Integer
        Dim intInterval As Integer
        Dim bytDauer As Byte

        With Form_Ereignis
            ' Ereignisbezeichnung checken!
            '-----------------------------
            If .t_Ereignis.Text = "" Then
                MsgBox("Du musst eine Bezeichnung für dieses Ereignis eintragen",
                        MsgBoxStyle.Exclamation, " > FEHLENDE ODER FALSCHE EINGABE <")
                Exit Sub
            End If

            ' Datum und Zeit für DB-Eintrag aufbereiten
            '------------------------------------------
            strVon = .cb_ZeitVon.Text & ":" & .cb_MinuteVon.Text
            strBis = .cb_ZeitBis.Text & ":" & .cb_MinuteBis.Text
            datumVon = .dt_StartDatum.Value.ToShortDateString & " " & strVon
            datumBis = .dt_EndDatum.Value.ToShortDateString & " " & strBis

            ' Dauer checken
            '--------------
            If .rb_Tagesabschnitt.Checked Then
                bytDauer = 1
            ElseIf .rb_ganztägig.Checked Then
                bytDauer = 2
            ElseIf .rb_mehrtägig.Checked Then
                bytDauer = 3
                ' A multi-day event begins with its first day (the day view finds it from that day's 00:00).
                datumVon = .dt_StartDatum.Value.ToShortDateString
            End If
            ' Loop checken
            '-------------
            If .ch_Loop.Checked Then
                bytLooped = 1
                If .rb_NoEnd.Checked Then
                    intLoopcount = -1
                Else
                    intLoopcount = CInt(.nud_LoopCt.Value)
                End If
                If .rb_täglich.Checked Then
                    intInterval = 1
                ElseIf .rb_wöchentlich.Checked Then
                    intInterval = 2
                ElseIf .rb_monatlich.Checked Then
                    intInterval = 3
                ElseIf .rb_jährlich.Checked Then
                    intInterval = 4
                ElseIf .rb_X_Tage.Checked Then
                    ' Every n days is stored as n + 10, e.g. 5 days gives 15, which keeps it apart
                    ' from codes 1 to 4.
                    intInterval = CInt(.nud_X_Tage.Value + 10)
                End If

                ' Loopinterval berechnen
                '-----------------------
                DB_OpenForReading(False, False)
                If .rb_NoEnd.Checked Then
                    ' For no end, dtEnddate becomes the calendar's T04_Ende, which later limits
                    ' how many repetitions are generated.
                    dtEnddate = CDate(GetDBTableValue("T04_Kalender", CLng(Form_Schreibtisch.t_CAL_ID.Text), "T04_Ende"))
                    ereignTage = Math.Abs(DateDiff(DateInterval.Day, .dt_StartDatum.Value, dtEnddate))
                    Select Case intInterval
                        Case 1 ' täglich
                            lngMaxLoops = ereignTage
                        Case 2 ' wöchentlich
                            lngMaxLoops = ereignTage \ 7
                        Case 3 ' monatlich
                            lngMaxLoops = ereignTage \ 30
                        Case 4 ' jährlich
                            lngMaxLoops = ereignTage \ 365
                        Case Else
                            lngMaxLoops = ereignTage \ CLng(.nud_X_Tage.Value)
                    End Select
                Else ' EndeNach
                    dtStartdate = CDate(datumVon)
                    For intLoopcountStart = 1 To intLoopcount - 1
                        Select Case intInterval
                            Case 1 ' täglich
                                dtStartdate = DateAdd(DateInterval.Day, 1, dtStartdate)
                            Case 2 ' wöchentlich
                                dtStartdate = DateAdd(DateInterval.Day, 7, dtStartdate)
                            Case 3 ' monatlich
                                dtStartdate = DateAdd(DateInterval.Month, 1, dtStartdate)
                            Case 4 ' jährlich
                                dtStartdate = DateAdd(DateInterval.Year, 1, dtStartdate)
                            Case Else
                                dtStartdate = DateAdd(DateInterval.Day, intInterval - 10, dtStartdate)
                        End Select
                    Next
                    dtEnddate = dtStartdate
                End If
                CloseDBCon()

            Else ' NO LOOP:
                bytLooped = 0
                intLoopcount = 0
                intInterval = 0
            End If

            ' Neues vs Ursprungs-Ereignis
            '----------------------------
            DB_OpenForWriting(False)
            ' "0" marks a new event: a new T05 record is created for the project and its id is
            ' written back to the form, so a second save updates it.
            If .t_ER_ID.Text = "0" Then ' neu
                ER_ID = CreateEreignisRec(CLng(Form_Schreibtisch.t_PRJ_ID.Text))
                .t_ER_ID.Text = ER_ID.ToString
            Else
                ' => Ursprungs-Ereignis: existierende Wiederholungen löschen
                '------------------------------------------------------------
                Dim DS_LoopRec As Recordset
                Dim Loopcount As Long

                ' Every active repetition of the event is unhooked (reference 0, date today,
                ' Filter 1) so that the full set can be rebuilt below from the saved settings.
                DS_LoopRec = New Recordset
                Loopcount = ACC_ExecSelect("Select * from T06_Wiederholung where (T06_EreignisRef = " &
                               ER_ID.ToString & " ) and (T06_Filter = 0)", DS_LoopRec)
                If Loopcount > 0 Then
                    While Not DS_LoopRec.EOF
                        DS_LoopRec.Fields("T06_EreignisRef").Value = 0
                        DS_LoopRec.Fields("T06_Datum").Value = Today
                        DS_LoopRec.Fields("T06_Filter").Value = 1
                        DS_LoopRec.MoveNext()
                    End While
                    ' UpdateBatch writes all rows changed in the loop in one call.
                    DS_LoopRec.UpdateBatch()
                End If
                DS_LoopRec.Close()
            End If

            lngCount = ACC_ExecSelect("Select * from T05_Ereignis where T05_ID = " & ER_ID.ToString, DS_Ereignis)
            If lngCount = 1 Then
                DS_Ereignis.Fields("T05_Beschreibung").Value = .t_Ereignis.Text
                DS_Ereignis.Fields("T05_ProjektRef").Value = CLng(Form_Schreibtisch.t_PRJ_ID.Text)
                DS_Ereignis.Fields("T05_KalenderRef").Value = CLng(Form_Schreibtisch.t_CAL_ID.Text)
                ' Person and place references on the event itself are set to 0; the place lives in
                ' T48, and Load_Ereignis will not send this event to the character view.
                DS_Ereignis.Fields("T05_PersonRef").Value = 0
                DS_Ereignis.Fields("T05_OrtRef").Value = 0
                DS_Ereignis.Fields("T05_DatumVon").Value = CDate(datumVon)
                DS_Ereignis.Fields("T05_DatumBis").Value = CDate(datumBis)
                DS_Ereignis.Fields("T05_Dauer").Value = bytDauer
                DS_Ereignis.Fields("T05_Looped").Value = bytLooped
                DS_Ereignis.Fields("T05_Interval").Value = intInterval
                DS_Ereignis.Fields("T05_LoopCount").Value = intLoopcount
                DS_Ereignis.Fields("T05_Wetter").Value = 0
                DS_Ereignis.Fields("T05_Filter").Value = 0
                DS_Ereignis.Fields("T05_ChangedBy").Value = LoginUserId
                DS_Ereignis.Fields("T05_ChangedOn").Value = Today
                ' The span in days of the original event, e.g. from day 3 to day 5 gives 2, so
                ' every repetition also lasts from its date to two days later.
                ereignTage = DateDiff(DateInterval.Day, CDate(DS_Ereignis.Fields("T05_DatumVon").Value),
                                      CDate(DS_Ereignis.Fields("T05_DatumBis").Value))
                DS_Ereignis.Update()
                DS_Ereignis.Close()

                ' Any non-zero count counts as True, so -1 and positive counts create repetitions
                ' while no loop or a count of 0 creates none.
                If intLoopcount Then ' Neue Terminwiederholungen erstellen:
                    ' loopcount checken und ggf anpassen:
                    '------------------------------------
                    dtStartdate = CDate(datumVon)
                    ' Counts the dates from the start that lie before dtEnddate, the start included,
                    ' as a count given for "Ende nach" does.
                    If intLoopcount = -1 Then
                        ' For example daily from day 1 with the calendar ending on day 5 counts
                        ' days 1 to 4, giving 4.
                        intLoopcount = 0
                        While dtStartdate < dtEnddate
                            intLoopcount += 1
                            Select Case intInterval
                                Case 1 ' täglich
                                    dtStartdate = DateAdd(DateInterval.Day, 1, dtStartdate)
                                Case 2 ' wöchentlich
                                    dtStartdate = DateAdd(DateInterval.Day, 7, dtStartdate)
                                Case 3 ' monatlich
                                    dtStartdate = DateAdd(DateInterval.Month, 1, dtStartdate)
                                Case 4 ' jährlich
                                    dtStartdate = DateAdd(DateInterval.Year, 1, dtStartdate)
                                Case Else
                                    dtStartdate = DateAdd(DateInterval.Day, intInterval - 10, dtStartdate)
                            End Select
                        End While
                    End If

                    ' Neue Terminwiederholungen erstellen
                    '------------------------------------
                    intLoopcount -= 1
                    dtStartdate = CDate(datumVon)
                    Form_Ereignis.pb_LoopCreate.Minimum = 0
                    ' The progress label is shown and the bar's maximum set only above 100
                    ' repetitions.
                    If intLoopcount > 100 Then
                        Form_Ereignis.lbl_LoopCreate.Visible = True
                        Form_Ereignis.pb_LoopCreate.Maximum = intLoopcount
                    End If
                    ' Each step starts from the previous date, so for monthly steps a start on day
                    ' 31 moves to the last day of a shorter month and later steps keep that
                    ' smaller day.
                    For intLoopcountStart = 1 To intLoopcount
                        Select Case intInterval
                            Case 1 ' täglich
                                dtStartdate = DateAdd(DateInterval.Day, 1, dtStartdate)
                            Case 2 ' wöchentlich
                                dtStartdate = DateAdd(DateInterval.Day, 7, dtStartdate)
                            Case 3 ' monatlich
                                dtStartdate = DateAdd(DateInterval.Month, 1, dtStartdate)
                            Case 4 ' jährlich
                                dtStartdate = DateAdd(DateInterval.Year, 1, dtStartdate)
                            Case Else
                                dtStartdate = DateAdd(DateInterval.Day, intInterval - 10, dtStartdate)
                        End Select
                        ' Each repetition gets the span of the original event, from its new start
                        ' plus ereignTage days.
                        CreateWiederholungRec(ER_ID, dtStartdate, DateAdd(DateInterval.Day, ereignTage, dtStartdate))

                        ' update progress bar:
                        If intLoopcount > 100 Then
                            ' The bar is refreshed only every 20th repetition.
                            If intLoopcountStart Mod 20 = 0 Then
                                Form_Ereignis.pb_LoopCreate.Value = intLoopcountStart
                                Form_Ereignis.pb_LoopCreate.Refresh()
                            End If
                        End If
                    Next
                End If

                .btn_Save_Ereignis.Tag = 0
            Else
                MsgBox("Kalender-Datensatz mit ID=" & ER_ID.ToString & " konnte nicht gefunden werden!",
                       MsgBoxStyle.Exclamation, " # DATENBANK-FEHLER # ")
            End If

            Dim i As Integer = 0
            ' When the selection panel is still open, saving takes the current selection over into
            ' the display lists that the link update below works from.
            If .pan_Auswahl.Visible Then
                .dgv_Beteiligte.Rows.Clear()
                For Each row As DataGridViewRow In .dgv_Charaktere.SelectedRows
                    ' Inserting at position 0 puts each row on top, so the display list holds the
                    ' selection in reverse order.
                    .dgv_Beteiligte.Rows.Insert(0, row.Cells(0).Value, row.Cells(1).Value)
                    i += 1
                Next
                i = 0
                .dgv_Kapitel.Rows.Clear()
                For Each row As DataGridViewRow In .dgv_Kapitelliste.SelectedRows
                    .dgv_Kapitel.Rows.Insert(0, row.Cells(0).Value, row.Cells(1).Value, row.Cells(2).Value)
                    i += 1
                Next
                ' The place is taken over only when exactly one place is selected; otherwise the
                ' place shown before is kept.
                If .dgv_Orte.SelectedRows.Count = 1 Then
                    .t_Ort_ID.Text = .dgv_Orte.SelectedRows(0).Cells(0).Value.ToString
                    .t_EreignisOrt.Text = .dgv_Orte.SelectedRows(0).Cells(1).Value.ToString
                End If
                .pan_Anzeige.Visible = True
                .pan_Auswahl.Visible = False
                .btn_Select.Tag = 0
            End If
        End With

        ' Beteiligte and Kapitel collect the ids of the existing character and chapter links, so
        ' that only links not yet stored are created afterwards; Kapitel has 101 slots and
        ' Beteiligte one more than the number of link rows.
        Dim idxBeteiligte As Integer = 0
        Dim Beteiligte() As Long
        Dim idxKapitel As Integer = 0
        Dim Kapitel() As Long
        ReDim Kapitel(100)
        ' This query runs on the write connection opened before the T05 update, which is still
        ' open.
        lngCount = ACC_ExecSelect("Select * from T48_CrossRefEreignis where T48_EreignisRef = " & ER_ID.ToString &
                            " and (T48_Filter = 0) order by T48_Tabelle", DS_Ereignis)
        If lngCount > 0 Then
            Dim lngReferenzID As Long
            Dim bytTable As Byte
            Dim bolFound As Boolean
            Dim bolOrt As Boolean = False
            Dim idx As Integer

            ReDim Beteiligte(lngCount)
            While Not DS_Ereignis.EOF
                ' Links of characters and chapters that are no longer in the display lists get
                ' Filter 1; the place link is rewritten in place with the current t_Ort_ID.
                bytTable = DS_Ereignis.Fields("T48_Tabelle").Value
                Select Case bytTable
                    Case CByte(1) ' Beteiligte
                        Beteiligte(idxBeteiligte) = CLng(DS_Ereignis.Fields("T48_ReferenzID").Value)
                        bolFound = False
                        For idx = 0 To Form_Ereignis.dgv_Beteiligte.RowCount - 1
                            If Beteiligte(idxBeteiligte) = CLng(Form_Ereignis.dgv_Beteiligte.Rows(idx).Cells(0).Value) Then
                                bolFound = True
                                Exit For
                            End If
                        Next
                        If Not bolFound Then DS_Ereignis.Fields("T48_Filter").Value = 1
                        idxBeteiligte += 1
                    Case CByte(2) ' Ort
                        ' The existing place row is reused for whatever place the form now holds,
                        ' instead of adding a new one.
                        DS_Ereignis.Fields("T48_ReferenzID").Value = CLng(Form_Ereignis.t_Ort_ID.Text)
                        bolOrt = True
                    Case CByte(en_Beziehung.Kapitel) ' Kapitel
                        Kapitel(idxKapitel) = CLng(DS_Ereignis.Fields("T48_ReferenzID").Value)
                        bolFound = False
                        For idx = 0 To Form_Ereignis.dgv_Kapitel.RowCount - 1
                            If Kapitel(idxKapitel) = CLng(Form_Ereignis.dgv_Kapitel.Rows(idx).Cells(0).Value) Then
                                bolFound = True
                                Exit For
                            End If
                        Next
                        If Not bolFound Then DS_Ereignis.Fields("T48_Filter").Value = 1
                        idxKapitel += 1
                End Select
                DS_Ereignis.MoveNext()
            End While
            DS_Ereignis.UpdateBatch()
            DS_Ereignis.Close()

            Dim lngEreignisBeteiligter As Long
            Dim bolExists As Boolean
            Dim FormIdx As Integer
            Dim IDs As Integer

            ' Each character in the display list that is not among the existing links gets a new
            ' T48 row.
            For FormIdx = 0 To Form_Ereignis.dgv_Beteiligte.RowCount - 1
                lngEreignisBeteiligter = CLng(Form_Ereignis.dgv_Beteiligte.Rows(FormIdx).Cells(0).Value)
                bolExists = False
                For IDs = 0 To idxBeteiligte - 1
                    If Beteiligte(IDs) = lngEreignisBeteiligter Then
                        bolExists = True
                        Exit For
                    End If
                Next
                If Not bolExists Then Create_CrossRefEreignisRec(ER_ID, CByte(1), lngEreignisBeteiligter)
            Next
            Dim lngKapitel As Long
            ' Same for chapters, with link type en_Beziehung.Kapitel.
            For FormIdx = 0 To Form_Ereignis.dgv_Kapitel.RowCount - 1
                lngKapitel = CLng(Form_Ereignis.dgv_Kapitel.Rows(FormIdx).Cells(0).Value)
                bolExists = False
                For IDs = 0 To idxKapitel - 1
                    If Kapitel(IDs) = lngKapitel Then
                        bolExists = True
                        Exit For
                    End If
                Next
                If Not bolExists Then Create_CrossRefEreignisRec(ER_ID, CByte(en_Beziehung.Kapitel), lngKapitel)
            Next
            ' A place chosen for an event that had links but no place yet gets its row here.
            If Not bolOrt And Form_Ereignis.t_Ort_ID.Text > "0" Then
                Create_CrossRefEreignisRec(ER_ID, CByte(2), CLng(Form_Ereignis.t_Ort_ID.Text))
            End If
        Else
            ' Without any existing links every character, the place and every chapter of the form
            ' gets a new T48 row.
            Dim FormIdx As Integer
            For FormIdx = 0 To Form_Ereignis.dgv_Beteiligte.RowCount - 1
                Create_CrossRefEreignisRec(ER_ID, CByte(1), CLng(Form_Ereignis.dgv_Beteiligte.Rows(FormIdx).Cells(0).Value))
            Next
            ' This is a text comparison, so "0" and an empty box create no place link, while ids
            ' written with a leading digit from 1 to 9 do.
            If Form_Ereignis.t_Ort_ID.Text > "0" Then
                Create_CrossRefEreignisRec(ER_ID, CByte(2), CLng(Form_Ereignis.t_Ort_ID.Text))
            End If
            For FormIdx = 0 To Form_Ereignis.dgv_Kapitel.RowCount - 1
                Create_CrossRefEreignisRec(ER_ID, CByte(en_Beziehung.Kapitel), CLng(Form_Ereignis.dgv_Kapitel.Rows(FormIdx).Cells(0).Value))
            Next
        End If

        ' Closes the write connection opened before the T05 update.
        CloseDBCon()
        Form_Ereignis.btn_Save_Ereignis.Tag = 0
        Form_Ereignis.Hide()

        ' An open year overview is reloaded for the event's start year, and an open timeline is
        ' reloaded as well.
        If Form_Jahresübersicht.Visible Then Load_Jahresübersicht(CLng(Form_Schreibtisch.t_CAL_ID.Text), Form_Ereignis.dt_StartDatum.Value.Year)
        If Form_Zeitstrahl.Visible Then Load_JahresZeitstrahl(True)

    End Sub

    ''' <summary>
    ''' Marks an event, all of its repetitions or just one repetition as deleted after asking the
    ''' user, then closes the form and reloads open overviews; an ER_ID of 0 does nothing.
    ''' </summary>
    Public Sub Delete_Ereignis(ByVal ER_ID As Long, ByVal ERLoop_ID As Long)
        Dim DS_Ereignis As New ADODB.Recordset
        Dim lngCount As Long

        If ER_ID = 0 Then Exit Sub
        ' When a repetition was opened, Yes marks the event and all its repetitions and No marks
        ' only that repetition.
        If ERLoop_ID > 0 Then ' Loop muss als solches gelöscht werden bzw
            If MsgBox("Möchtest Du das Ursprungs-Ereignis und ALLE Wiederholungen löschen (=JA) oder" & vbCrLf &
                      "nur DIESE eine Terminwiederholung (=Nein) ?", MsgBoxStyle.YesNo, "Sicherheitsnachfrage") = MsgBoxResult.Yes Then
                DB_OpenForWriting(False)
                ' Ereignis löschen:
                '------------------
                SetDBTableValue1("T05_Ereignis", ER_ID, "T05_Filter", 1, False)
                ' Alle Loop-Einträge des Ereignis löschen:
                lngCount = ACC_ExecSelect("Select * from T06_Wiederholung where T06_EreignisRef = " & ER_ID.ToString, DS_Ereignis)
                ' The count shown comes from a query without a Filter condition, so repetitions
                ' marked earlier are counted and set again.
                If lngCount > 0 Then
                    MsgBox(lngCount.ToString & " Wiederholungstermine für dieses Ereignis werden gelöscht", MsgBoxStyle.OkOnly,
                           " + INFORMATION + ")
                    While Not DS_Ereignis.EOF
                        DS_Ereignis.Fields("T06_Filter").Value = 1
                        DS_Ereignis.MoveNext()
                    End While
                    DS_Ereignis.UpdateBatch()
                    DS_Ereignis.Close()
                End If
                CloseDBCon()
            Else
                ' Only the opened repetition is marked; the original event and its other dates
                ' stay active.
                DB_OpenForWriting(False)
                SetDBTableValue1("T06_Wiederholung", ERLoop_ID, "T06_Filter", 1, False)
                CloseDBCon()
            End If
        Else ' No Loop, Ereignis wird gelöscht:
            If MsgBox("Möchtest Du dieses Ereignis wirklich löschen?", MsgBoxStyle.YesNo, "Sicherheitsnachfrage") = MsgBoxResult.Yes Then
                DB_OpenForWriting(False)
                SetDBTableValue1("T05_Ereignis", ER_ID, "T05_Filter", 1, False)
                CloseDBCon()
            End If
        End If

        ' The form and overview updates run whether or not the user confirmed.
        Form_Ereignis.btn_Save_Ereignis.Tag = 0
        If Form_Ereignis.Visible Then Form_Ereignis.Close()
        If Form_Jahresübersicht.Visible Then Load_Jahresübersicht(0, 0)
        If Form_Zeitstrahl.Visible Then
            ZeitstrahlStartdatum = Form_Ereignis.dt_StartDatum.Value
            Load_Zeitstrahl(Form_Schreibtisch.t_PRJ_ID.Text, Form_Ereignis.dt_StartDatum.Value, 0)
        End If

    End Sub
    ''' <summary>
    ''' Marks an event and, when Looped &gt; 0, all its repetitions as deleted without asking, and
    ''' returns a report line with the number of repetitions, or an empty string.
    ''' </summary>
    Public Function Delete_Ereignis(ByVal PRJ_ID As Long, ByVal ER_ID As Long, ByVal Looped As Byte) As String
        Dim DS_Ereignis As New ADODB.Recordset
        Dim lngCount As Long = 0
        Dim CloseDBConAtEnd As Boolean = False
        Dim Result As String = ""

        ' A connection state of 2 is taken as an already open write connection and left open;
        ' otherwise one is opened here and closed at the end.
        If DBConIsOpen <> 2 Then
            DB_OpenForWriting(False)
            CloseDBConAtEnd = True
        End If

        SetDBTableValue1("T05_Ereignis", ER_ID, "T05_Filter", 1, False)
        If Looped > 0 Then ' Loop muss als solches gelöscht werden:
            lngCount = ACC_ExecSelect("Select * from T06_Wiederholung where T06_EreignisRef = " & ER_ID.ToString, DS_Ereignis)
            If lngCount > 0 Then
                While Not DS_Ereignis.EOF
                    DS_Ereignis.Fields("T06_Filter").Value = 1
                    DS_Ereignis.MoveNext()
                End While
                DS_Ereignis.UpdateBatch()
                DS_Ereignis.Close()
                ' The returned line starts with spaces and ends with a line break, ready to be
                ' added to a longer report.
                Result = "   Gelöschte Wiederholungstermine: " & lngCount.ToString & vbCrLf
            End If
        End If

        If CloseDBConAtEnd Then CloseDBCon()
        Return Result

    End Function

    ''' <summary>
    ''' Writes each active event of the given project and calendar as a "## EREIGNIS" block of
    ''' key=value lines, followed by its active repetitions and links, and ends it with "## EREIGNIS
    ''' ENDE"; Restore_Ereignisse reads the fields back in exactly this order.
    ''' </summary>
    Public Sub Backup_Ereignisse(ByVal PRJ_ID As String, ByVal CAL_ID As String, ByRef TF As IO.StreamWriter)
        Dim DS_Kalender As New Recordset
        Dim DS_Loop As New Recordset
        Dim DS_CrossRef As New Recordset

        If ACC_ExecSelect("Select * from T05_Ereignis where (T05_ProjektRef = " & CLng(Val(PRJ_ID)) & ") and (T05_KalenderRef = " & CLng(Val(CAL_ID)) &
                              ") and (T05_Filter = 0)", DS_Kalender) > 0 Then
            While Not DS_Kalender.EOF
                ' The event's own T05_ID is not written; a restore creates new ids and ties
                ' repetitions and links to the event block they follow.
                TF.WriteLine("## EREIGNIS")
                TF.WriteLine("T05_PersonRef=" & DS_Kalender.Fields("T05_PersonRef").Value.ToString)
                TF.WriteLine("T05_OrtRef=" & DS_Kalender.Fields("T05_OrtRef").Value.ToString)
                TF.WriteLine("T05_Dauer=" & DS_Kalender.Fields("T05_Dauer").Value.ToString)
                TF.WriteLine("T05_DatumVon=" & DS_Kalender.Fields("T05_DatumVon").Value.ToString)
                TF.WriteLine("T05_DatumBis=" & DS_Kalender.Fields("T05_DatumBis").Value.ToString)
                TF.WriteLine("T05_Beschreibung=" & DS_Kalender.Fields("T05_Beschreibung").Value.ToString)
                TF.WriteLine("T05_Wetter=" & DS_Kalender.Fields("T05_Wetter").Value.ToString)
                TF.WriteLine("T05_Looped=" & DS_Kalender.Fields("T05_Looped").Value.ToString)
                TF.WriteLine("T05_Interval=" & DS_Kalender.Fields("T05_Interval").Value.ToString)
                TF.WriteLine("T05_LoopVon=" & DS_Kalender.Fields("T05_LoopVon").Value.ToString)
                TF.WriteLine("T05_LoopBis=" & DS_Kalender.Fields("T05_LoopBis").Value.ToString)
                TF.WriteLine("T05_LoopCount=" & DS_Kalender.Fields("T05_LoopCount").Value.ToString)

                ' Repetitions and links are written right after their event, so that on restore
                ' they attach to the event created last.
                If ACC_ExecSelect("Select * from T06_Wiederholung where (T06_EreignisRef = " & DS_Kalender.Fields("T05_ID").Value.ToString &
                              ") and (T06_Filter = 0)", DS_Loop) > 0 Then
                    While Not DS_Loop.EOF
                        TF.WriteLine("## WIEDERHOLUNG")
                        TF.WriteLine("T06_Datum=" & DS_Loop.Fields("T06_Datum").Value.ToString)
                        TF.WriteLine("T06_DatumBis=" & DS_Loop.Fields("T06_DatumBis").Value.ToString)
                        DS_Loop.MoveNext()
                    End While
                End If
                DS_Loop.Close()
                If ACC_ExecSelect("Select * from T48_CrossRefEreignis where (T48_EreignisRef = " & DS_Kalender.Fields("T05_ID").Value.ToString &
                              ") and (T48_Filter = 0)", DS_CrossRef) > 0 Then
                    While Not DS_CrossRef.EOF
                        TF.WriteLine("## CROSSREF")
                        TF.WriteLine("T48_Tabelle=" & DS_CrossRef.Fields("T48_Tabelle").Value.ToString)
                        TF.WriteLine("T48_ReferenzID=" & DS_CrossRef.Fields("T48_ReferenzID").Value.ToString)
                        DS_CrossRef.MoveNext()
                    End While
                End If
                DS_CrossRef.Close()
                TF.WriteLine("## EREIGNIS ENDE")
                DS_Kalender.MoveNext()
            End While
        End If
        DS_Kalender.Close()

    End Sub

    ''' <summary>
    ''' Rebuilds events from a backup text into a new project and calendar, creating a new record
    ''' for each "## EREIGNIS" block and attaching the following repetition and link blocks to it;
    ''' lines that are no marker are skipped.
    ''' </summary>
    Public Sub Restore_Ereignisse(ByVal NewPRJ_ID As Long, ByVal NewCAL_ID As Long, ByRef TF As IO.StreamReader)
        Dim DS_Ereignis As New Recordset
        Dim DS_Loop As New Recordset
        Dim DS_CrossRef As New Recordset
        Dim Text As String
        Dim lngER_ID As Long = 0
        Dim lngPerson As Integer
        Dim lngOrt As Integer
        Dim lngDatumvon As Date
        Dim lngDatumBis As Date
        Dim bytTable As Byte
        Dim lngRef As Integer
        Dim lngNewRef As Integer

        While Not TF.EndOfStream
            Text = TF.ReadLine()
            If Text = "## EREIGNIS" Then
                ' lngER_ID keeps the newest event's id, which the repetition and link blocks after
                ' it use.
                lngER_ID = CreateEreignisRec(NewPRJ_ID)
                If ACC_ExecSelect("Select * from T05_Ereignis where (T05_ID = " & lngER_ID.ToString & ")", DS_Ereignis) = 1 Then
                    DS_Ereignis.Fields("T05_ProjektRef").Value = NewPRJ_ID
                    DS_Ereignis.Fields("T05_KalenderRef").Value = NewCAL_ID
                    ' The fields are read in the order Backup_Ereignisse writes them, and stored
                    ' ids of characters, places and chapters are turned into their new ids with
                    ' Find_IndexElement.
                    lngPerson = TFRead_Integer("T05_PersonRef", TF, 0)
                    DS_Ereignis.Fields("T05_PersonRef").Value = Find_IndexElement(en_Beziehung.Charakter, lngPerson)
                    lngOrt = TFRead_Integer("T05_OrtRef", TF, 0)
                    DS_Ereignis.Fields("T05_OrtRef").Value = Find_IndexElement(en_Beziehung.Ort, lngOrt)
                    DS_Ereignis.Fields("T05_Dauer").Value = TFRead_Byte("T05_Dauer", TF, 0)
                    DS_Ereignis.Fields("T05_DatumVon").Value = TFRead_Date("T05_DatumVon", TF)
                    DS_Ereignis.Fields("T05_DatumBis").Value = TFRead_Date("T05_DatumBis", TF)
                    DS_Ereignis.Fields("T05_Beschreibung").Value = TFRead_String("T05_Beschreibung", TF, "")
                    DS_Ereignis.Fields("T05_Wetter").Value = TFRead_Integer("T05_Wetter", TF, 0)
                    DS_Ereignis.Fields("T05_Looped").Value = TFRead_Byte("T05_Looped", TF, 0)
                    DS_Ereignis.Fields("T05_Interval").Value = TFRead_Integer("T05_Interval", TF, 0)
                    DS_Ereignis.Fields("T05_LoopVon").Value = TFRead_Date("T05_LoopVon", TF)
                    DS_Ereignis.Fields("T05_LoopBis").Value = TFRead_Date("T05_LoopBis", TF)
                    DS_Ereignis.Fields("T05_LoopCount").Value = TFRead_Integer("T05_LoopCount", TF, 0)
                    DS_Ereignis.Fields("T05_Filter").Value = 0
                    DS_Ereignis.Fields("T05_ChangedBy").Value = LoginUserId
                    DS_Ereignis.Fields("T05_ChangedOn").Value = Today
                End If
                DS_Ereignis.UpdateBatch()
                DS_Ereignis.Close()
            End If

            ' A repetition is created for the event read last, with its stored start and end.
            If Text = "## WIEDERHOLUNG" Then
                lngDatumvon = TFRead_Date("T06_Datum", TF)
                lngDatumBis = TFRead_Date("T06_DatumBis", TF)
                CreateWiederholungRec(lngER_ID, lngDatumvon, lngDatumBis)
            End If

            If Text = "## CROSSREF" Then
                bytTable = TFRead_Byte("T48_Tabelle", TF, 0)
                lngRef = TFRead_Integer("T48_ReferenzID", TF, 0)
                ' Each link target is mapped to its new id by its type: 1 character, 2 place, or
                ' chapter.
                Select Case bytTable
                    Case CByte(1)
                        lngNewRef = Find_IndexElement(en_Beziehung.Charakter, lngRef)
                    Case CByte(2)
                        lngNewRef = Find_IndexElement(en_Beziehung.Ort, lngRef)
                    Case CByte(en_Beziehung.Kapitel)
                        lngNewRef = Find_IndexElement(en_Beziehung.Kapitel, lngRef)
                End Select
                Create_CrossRefEreignisRec(lngER_ID, bytTable, lngNewRef)
            End If

            ' The loop stops at "## KALENDER ENDE", a marker Backup_Ereignisse itself does not
            ' write; without it, reading goes on to the end of the stream.
            If Text = "## KALENDER ENDE" Then Exit While
        End While

    End Sub

End Module
