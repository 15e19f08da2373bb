' Tracks a writing goal per project. The goal and counting mode live in T01_Projekt and in
' AktPrjData, while word-count snapshots live in T49_Schreibziel. The row dated 01.01.1900 is the
' start marker holding the count when a goal began; rows dated yesterday and today hold daily
' counts. SchreibzieleBearbeiten fills the goal panel from these records, and
' SchreibzieleSpeichern writes the goal, creates or resets the start marker and refreshes the
' three public counters.
Imports ADODB
Imports DataTable = System.Data.DataTable
Module S1_Schreibziel

    Public AnzWorteImProjekt As Integer ' alle Kapitel des Projekts
    Public WortZählerstandGestern As Integer 'aus Tabelle T49 Schreibziel  Stand gestern
    ''' <summary>
    ''' Taken from the start marker via GetStartZählerstand; 0 when that row is missing or
    ''' duplicated.
    ''' </summary>
    Public WortZählerstandStart As Integer 'aus Tabelle T49 Schreibziel   (Projektstart) Z-Stand 

    Public Function IsSchreibzielAktiv(ByVal PRJ_ID As Long) As Boolean
        'Schreibziele sind aktiv, wenn das Projekt eine Zählung "0 = Woche, 1 = Monat" hat und 
        'das Wochenziel > 0 ist
        Dim returnValue As Boolean = False
        ' Decided from the loaded AktPrjData only; PRJ_ID is not read. Any Zaehlung below 10
        ' qualifies, so Zaehlung 1 with Wochenziel 500 gives True, while Zaehlung 10 or Wochenziel
        ' 0 gives False.
        If AktPrjData.T01_Zaehlung < 10 Then
            If AktPrjData.T01_Wochenziel > 0 Then
                returnValue = True
            Else
                returnValue = False
            End If
        Else : returnValue = False
        End If
        Return returnValue
    End Function
    ''' <summary>
    ''' CLng converts the text before delegating, so a non-numeric ID raises a conversion error
    ''' instead of returning False.
    ''' </summary>
    Public Function IsSchreibzielAktiv(ByVal PRJ_ID As String) As Boolean
        'Schreibziele sind aktiv, wenn das Projekt eine Zählung "0 = Woche, 1 = Monat" hat und 
        'das Wochenziel > 0 ist
        Return IsSchreibzielAktiv(CLng(PRJ_ID))
    End Function
    Public Sub SchreibzieleBearbeiten()
        Dim PRJ_ID As Long = Form_Schreibtisch.t_PRJ_ID.Text
        Dim StartDatum As Date
        Dim ZählerStatus As Byte, WochenZiel As Integer
        Dim AdoStatusRS As New ADODB.Recordset
        If Form_Manuskript.Visible Then ' erkennung, ob Manuskript gerade angezeigt wird
            ' An enabled save button marks unsaved manuscript edits, and the goal is refused then
            ' because saving a goal reads chapter word counts from the database.
            If Form_Manuskript.tsbtn_Save.Enabled Then
                MsgBox("Bevor Du Dir ein (neues) Schreibziel setzen kannst, musst Du die aktuellen Änderungen im Manuskript einmal speichern.", MsgBoxStyle.OkOnly, "Neues Schreibziel definieren")
                Exit Sub
            End If
        End If
        DB_OpenForReading(False, False)

        With Form_Schreibtisch
            ' The presence of a start marker, not the T01 values, decides between editing an
            ' existing goal and offering a fresh one.
            If GetZählerStatusRec(PRJ_ID, AdoStatusRS) > 0 Then
                ' hier den Datensatz bearbeiten
                StartDatum = GetDBTableValue("T01_Projekt", PRJ_ID, "T01_Startdatum")
                ZählerStatus = GetDBTableValue("T01_Projekt", PRJ_ID, "T01_Zaehlung")
                WochenZiel = GetDBTableValue("T01_Projekt", PRJ_ID, "T01_Wochenziel")
                .dt_Start.Value = StartDatum
                .lbl_StartdatumHeute.Text = ("Ab " & StartDatum.ToShortDateString)

                ' T01_Wochenziel holds the goal for either period; Zaehlung 0 puts it in the week
                ' box, 1 in the month box, any other value leaves the controls unchanged.
                Select Case ZählerStatus
                    Case 0
                        .nud_Woche.Value = WochenZiel
                        .nud_Monat.Value = 0
                        .rb_7Tage.Checked = True
                    Case 1
                        .nud_Woche.Value = 0
                        .nud_Monat.Value = WochenZiel
                        .rb_30Tage.Checked = True
                End Select
            Else
                ' sonst neuen Eintrag, leere Felder anzeigen 
                .dt_Start.Value = Today
                .nud_Woche.Value = 0
                .nud_Monat.Value = 0
                .rb_7Tage.Checked = True
                .lbl_StartdatumHeute.Text = "Ab " & .dt_Start.Value.ToShortDateString

            End If
            .btn_ToggleDisplay.Visible = True
            .pan_Schreibziel.Visible = True
            .pan_Schreibziel.BringToFront()
        End With
        CloseDBCon()
    End Sub
    Public Sub SchreibzieleSpeichern()
        Dim PRJ_ID As Long = Form_Schreibtisch.t_PRJ_ID.Text
        Dim Temp_Recordset As New ADODB.Recordset
        Dim StartDatum As Date
        Dim ZählerStatus As Byte, Woche As Integer
        With Form_Schreibtisch
            ' The radio button selects both the counting mode and which box supplies the goal; the
            ' other box's value is discarded.
            If .rb_7Tage.Checked Then
                ZählerStatus = 0
                Woche = .nud_Woche.Value
            Else
                ZählerStatus = 1
                Woche = .nud_Monat.Value
            End If
            DB_OpenForWriting(False)
            SetDBTableValues("T01_Projekt", PRJ_ID, "T01_Wochenziel", Woche, "T01_Zaehlung", ZählerStatus)
            SetDBTableValue1("T01_Projekt", PRJ_ID, "T01_Schreibzielanzeige", 1, False)
            With AktPrjData
                .T01_Zaehlung = ZählerStatus
                .T01_Wochenziel = Woche
                .T01_Schreibzielanzeige = 1
            End With
            'vorher Zähler auslesen
            Dim Zählerstand As Integer = 0
            ' Read before the start marker is touched, because this total becomes the marker's
            ' T49_Zählerstand.
            Zählerstand = GetZählerstand(PRJ_ID)


            ' Without a start marker one is created with the current total, and the project start
            ' date becomes today.
            If GetZählerStatusRec(PRJ_ID, Temp_Recordset) = 0 Then
                Create_SchreibzielRec(PRJ_ID, "01.01.1900", Zählerstand)
                SetDBTableValue1("T01_Projekt", PRJ_ID, "T01_Startdatum", Today, False)
                AktPrjData.T01_Startdatum = Today
            Else
                ' On Yes the marker's count is overwritten and the start date reset; on No the new
                ' goal and mode are still saved but counting continues from the old start.
                If MsgBox("Soll eine neue Zählung mit den eingestellten Werten ab HEUTE gestartet werden?", MsgBoxStyle.YesNo, "Sicherheitsnachfrage") = MsgBoxResult.Yes Then
                    Temp_Recordset.Fields("T49_Zählerstand").Value = Zählerstand

                    Temp_Recordset.Update()
                    Temp_Recordset.Close()
                    SetDBTableValue1("T01_Projekt", PRJ_ID, "T01_Startdatum", Today, False)
                    AktPrjData.T01_Startdatum = Today
                End If

            End If
            CloseDBCon()
            ' The counts in memory as a project with a goal sets them when it opens.
            AnzWorteImProjekt = GetZählerstand(PRJ_ID)
            ' Passing today's total means a missing yesterday row is seeded with it, so the day's
            ' progress starts at zero.
            WortZählerstandGestern = GetZählerstandVonGestern(PRJ_ID, AnzWorteImProjekt)
            WortZählerstandStart = GetStartZählerstand(PRJ_ID)
            .pan_Schreibziel.Visible = False
            .Show_Fortschritt()
        End With
    End Sub
    ''' <summary>
    ''' Sums T02_AnzahlWorte over chapters with KapitelNr above 0, leaving chapter 0 out: chapters
    ''' 0, 1, 2 with 300, 1200, 800 words give 2000. It opens the database only when DBConIsOpen is
    ''' below 2 and closes only what it opened.
    ''' </summary>
    Public Function GetZählerstand(ByVal PRJ_ID As Long) As Integer
        Dim AdoRecordset As New ADODB.Recordset
        GetZählerstand = 0
        Dim IsOpen As Boolean = False
        If DBConIsOpen < 2 Then
            DB_OpenForWriting(False)
            IsOpen = True
        End If
        If ACC_ExecSelect("Select * from T02_Kapitel where (T02_ProjektRef = " & PRJ_ID.ToString & _
                         ") and (T02_KapitelNr > 0)", AdoRecordset) > 0 Then
            While Not AdoRecordset.EOF
                GetZählerstand = GetZählerstand + CInt(AdoRecordset.Fields("T02_AnzahlWorte").Value)

                AdoRecordset.MoveNext()
            End While

            AdoRecordset.Close()
        End If
        If IsOpen Then CloseDBCon()
    End Function
    ''' <summary>
    ''' Returns yesterday's stored count, or stores AnzWorte as yesterday's row and returns it. The
    ''' date literal uses the current culture's short date format inside CDate, so lookups depend on
    ''' that format.
    ''' </summary>
    Public Function GetZählerstandVonGestern(ByVal PRJ_ID As Long,
                                              ByVal AnzWorte As Integer) As Integer

        Dim AdoRecordset As New ADODB.Recordset
        Dim Gestern As Date = DateAdd(DateInterval.Day, -1, Today)
        DB_OpenForWriting(False)
        If ACC_ExecSelect("Select * from T49_Schreibziel where (T49_ProjektRef = " & PRJ_ID.ToString & _
                                    ") and (T49_Datum = CDate('" & Gestern.ToShortDateString & "')) and (T49_Filter = 0)", AdoRecordset) = 0 Then
            'anlegen
            Create_SchreibzielRec(PRJ_ID, Gestern, AnzWorte)
        Else
            AnzWorte = AdoRecordset.Fields("T49_Zählerstand").Value
        End If
        CloseDBCon()
        Return AnzWorte
    End Function
    Public Function GetStartZählerstand(ByVal PRJ_ID As Long) As Integer
        ' gibt aus DB die T49_Zählerstand für den Projektstart (Datum = CDate('01.01.1900'))
        ' oder bei keinem Datenzugriff 0
        Dim AdoRecordset As New ADODB.Recordset
        Dim Returnvalue As Integer = 0
        ' Exactly one start marker is required; none or several give 0.
        If ACC_ExecSelect("Select * from T49_Schreibziel where (T49_ProjektRef = " & PRJ_ID.ToString & _
                                                       ") and (T49_Datum = CDate('01.01.1900')) and (T49_Filter = 0)", AdoRecordset) = 1 Then
            Returnvalue = CInt(AdoRecordset.Fields("T49_Zählerstand").Value)
        Else : Returnvalue = 0
        End If

        Return Returnvalue
    End Function
    ''' <summary>
    ''' Returns the row count and leaves RS on the start marker, which callers edit and update in
    ''' place when the count is positive.
    ''' </summary>
    Public Function GetZählerStatusRec(ByVal PRJ_ID As Long,
                                       ByRef RS As Recordset) As Long
        GetZählerStatusRec = ACC_ExecSelect("Select * from T49_Schreibziel where (T49_ProjektRef = " & PRJ_ID.ToString & _
                                                       ") and (T49_Datum = CDate('01.01.1900')) and (T49_Filter = 0)", RS)
    End Function
    ''' <summary>
    ''' Creates today's T49 row with AnzWorte when none exists, otherwise overwrites the count of
    ''' the row found; it opens no connection itself.
    ''' </summary>
    Public Sub UpdateCurrentWordcounter(ByVal PRJ_ID As Long, ByVal AnzWorte As Integer)
        Dim AdoRecordset As New ADODB.Recordset
        If ACC_ExecSelect("Select * from T49_Schreibziel where (T49_ProjektRef = " & PRJ_ID.ToString & _
                                      ") and (T49_Datum = CDate('" & Today.ToShortDateString & "')) and (T49_Filter = 0)", AdoRecordset) = 0 Then
            Create_SchreibzielRec(PRJ_ID, Today, AnzWorte)
        Else
            AdoRecordset.Fields("T49_Zählerstand").Value = AnzWorte
            AdoRecordset.Update()
            AdoRecordset.Close()
        End If

    End Sub


End Module
