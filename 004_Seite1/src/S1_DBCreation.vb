''' <summary>
''' Creates new rows in the application's database tables, one function per table, and returns the
''' key the database assigns to each row. Each function runs the same steps on the shared connection
''' DBConn. It opens a dynamic recordset on the table by name, calls AddNew, fills each listed
''' column with a default or an argument, calls Update, reads the ID column and then closes the
''' recordset. Most functions use DBConn as they find it; the first CreateAliasNameRec overload,
''' CreatePapierformatRec, CreateKalendertagRec and Create_SilbentrennungRec call
''' DB_OpenForWriting(False) first and CloseDBCon last. The IDs returned feed later calls as …Ref or
''' …_ID arguments, with 0 written wherever no link exists yet.
''' </summary>
Module S1_DBCreation

	''' <summary>
	''' Adds a blank help-text row, with empty text and title and T01_Parent 0, and returns its new
	''' T01_ID.
	''' </summary>
	Public Function CreateHilfeRec() As Long
		Dim myRecordset As ADODB._Recordset

		myRecordset = New ADODB.Recordset

		' The table name is passed as the source, so ADO opens the whole table. Pessimistic
		' locking locks the new row at the data source while its fields are edited. An error from
		' Open, such as an unknown table or an unusable DBConn, propagates to the caller, since
		' none of these functions catch errors.
		myRecordset.Open("T01_Helptext", DBConn, ADODB.CursorTypeEnum.adOpenDynamic,
						 ADODB.LockTypeEnum.adLockPessimistic)
		' AddNew only starts a row in the recordset buffer. Nothing reaches the table until
		' Update, so every column the table needs must be set before that call.
		myRecordset.AddNew()
		myRecordset.Fields("T01_Text").Value = ""
		myRecordset.Fields("T01_Parent").Value = 0
		myRecordset.Fields("T01_Title").Value = ""
		myRecordset.Update()
		' The ID is read after Update, once the row has been written and the database has supplied
		' its key. Reading it before Update would not yet give the stored row's key.
		CreateHilfeRec = myRecordset.Fields("T01_ID").Value
		' Closing the recordset releases the row lock. DBConn itself stays open for the caller.
		myRecordset.Close()
	End Function

	''' <summary>
	''' Inserts a project row holding the full set of defaults that a new project starts with: page
	''' layout, fonts, spacing, spell-check switches, writing-goal counters and dashboard settings.
	''' Returns the new T01_ID, which the other functions here take as ProjektRef, PRJ_ID or
	''' PRJ_Ref.
	''' </summary>
	Public Function CreateProjektRec() As Long
		Dim myRecordset As ADODB._Recordset

		myRecordset = New ADODB.Recordset

		myRecordset.Open("T01_Projekt", DBConn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
		myRecordset.AddNew()
		myRecordset.Fields("T01_Bezeichnung").Value = "" 'Bezeichnung
		myRecordset.Fields("T01_LastChapterRef").Value = 0
		myRecordset.Fields("T01_Zaehlung").Value = 0
		myRecordset.Fields("T01_Wochenziel").Value = 0
		myRecordset.Fields("T01_Arbeitstage").Value = 5
		' The start date is today's date with no time part.
		myRecordset.Fields("T01_Startdatum").Value = Today()
		myRecordset.Fields("T01_Schreibzielanzeige").Value = 0
		' Paper format reference 10, size 200 by 300 and margins of 25, 20, 30 and 30 are stored
		' as plain numbers. Nothing here checks them against a paper-format row.
		myRecordset.Fields("T01_PapierformatRef").Value = 10
		myRecordset.Fields("T01_Papierbreite").Value = 200
		myRecordset.Fields("T01_Papierhoehe").Value = 300
		myRecordset.Fields("T01_Papierfarbe").Value = -1
		myRecordset.Fields("T01_Rand_links").Value = 25
		myRecordset.Fields("T01_Rand_rechts").Value = 20
		myRecordset.Fields("T01_Rand_oben").Value = 30
		myRecordset.Fields("T01_Rand_unten").Value = 30
		myRecordset.Fields("T01_ReLi_spiegeln").Value = 0
		myRecordset.Fields("T01_Doppelseite").Value = 30
		myRecordset.Fields("T01_EinzugLinks").Value = 0
		myRecordset.Fields("T01_Anfuehrungszeichen").Value = 0
		myRecordset.Fields("T01_HL_Fontname").Value = "Courier New"
		myRecordset.Fields("T01_HL_FontSize").Value = 14
		myRecordset.Fields("T01_Body_Fontname").Value = "Courier New"
		myRecordset.Fields("T01_Body_FontSize").Value = 10
		myRecordset.Fields("T01_HL_FontStyle").Value = 0
		myRecordset.Fields("T01_HL_Align").Value = 0
		myRecordset.Fields("T01_Zeilenabstand").Value = 150
		myRecordset.Fields("T01_AbsatzAbstandVor").Value = 1
		myRecordset.Fields("T01_AbsatzabstandNach").Value = 0
		myRecordset.Fields("T01_ShowTitle").Value = 1
		myRecordset.Fields("T01_LeerzeilenVorTitel").Value = 1
		myRecordset.Fields("T01_LeerzeilenNachTitel").Value = 1
		myRecordset.Fields("T01_LastCalendarUsed").Value = 0
		myRecordset.Fields("T01_LastYearUsed").Value = 2000
		myRecordset.Fields("T01_Sprache").Value = 0 'Sprache wahlweise 0=GB oder 1=GER
		myRecordset.Fields("T01_IgnoreUpperCase").Value = 1
		myRecordset.Fields("T01_IgnoreWebAdress").Value = 1
		myRecordset.Fields("T01_IgnoreMailAdress").Value = 1
		myRecordset.Fields("T01_MarkRepeatedWords").Value = 1
		myRecordset.Fields("T01_IgnoreNumbers").Value = 1
		myRecordset.Fields("T01_IgnoreCase").Value = 1
		myRecordset.Fields("T01_Wörterbuch").Value = ""
		myRecordset.Fields("T01_Thesaurus").Value = ""
		' The value of the global DashboardCol1 at creation time is copied into the row, so a
		' later change to that global does not alter existing projects.
		myRecordset.Fields("T01_DashBoardFarbe").Value = DashboardCol1
		myRecordset.Fields("T01_DashBoardBild").Value = ""
		myRecordset.Fields("T01_Filter").Value = 0
		' LoginUserId and Today stamp who changed the row and when. Most functions in this module
		' write the same pair, but T06, T49, T51, T52, T53, T54 and the help-text table get no
		' stamp.
		myRecordset.Fields("T01_ChangedBy").Value = LoginUserId
		myRecordset.Fields("T01_ChangedOn").Value = Today
		myRecordset.Update()

		CreateProjektRec = myRecordset.Fields("T01_ID").Value
		myRecordset.Close()
	End Function

	''' <summary>
	''' Inserts a chapter row and returns T02_ID. T02_ProjektRef and T02_KapitelNr are both 0, so
	''' the row belongs to no project until those columns are updated.
	''' </summary>
	Public Function CreateKapitelRec() As Long
		Dim myRecordset As ADODB._Recordset

		myRecordset = New ADODB.Recordset
		myRecordset.Open("T02_Kapitel", DBConn, ADODB.CursorTypeEnum.adOpenDynamic,
						 ADODB.LockTypeEnum.adLockPessimistic)
		myRecordset.AddNew()

		myRecordset.Fields("T02_ProjektRef").Value = 0
		myRecordset.Fields("T02_KapitelNr").Value = 0
		myRecordset.Fields("T02_KapitelColor").Value = 0 'Kapitelfarbe für die DashBoard-Anzeige
		myRecordset.Fields("T02_Titel").Value = ""
		myRecordset.Fields("T02_AnzahlSeiten").Value = 0 'Zähler für die Anzahl Seiten im Writer Kapitel
		' The word and character counters start at 0 and are not computed here.
		myRecordset.Fields("T02_AnzahlWorte").Value = 0 'Kapitel Worte werden incl. Unter-Ebenen gesammelt!
		myRecordset.Fields("T02_AnzahlZeichen").Value = 0 'Kapitel Zeichen werden incl. Unter-Ebenen gesammelt!
		myRecordset.Fields("T02_AngelegtAm").Value = Today
		myRecordset.Fields("T02_Text").Value = ""
		myRecordset.Fields("T02_Kurzfassung").Value = ""
		myRecordset.Fields("T02_Export").Value = 0
		myRecordset.Fields("T02_ShowTitle").Value = 0
		myRecordset.Fields("T02_BlankLineBefore").Value = 0
		myRecordset.Fields("T02_BlankLineAfter").Value = 0
		' The time frame starts as a single day, from today to today.
		myRecordset.Fields("T02_ZeitrahmenVon").Value = Today
		myRecordset.Fields("T02_ZeitrahmenBis").Value = Today
		myRecordset.Fields("T02_Loaded").Value = 0
		' Every new chapter starts in the version named "Basis" and is marked as not finished
		' (T02_Fertig 0).
		myRecordset.Fields("T02_Version").Value = "Basis"
		myRecordset.Fields("T02_Fertig").Value = 0
		myRecordset.Fields("T02_Filter").Value = 0
		myRecordset.Fields("T02_ChangedBy").Value = LoginUserId
		myRecordset.Fields("T02_ChangedOn").Value = Today
		myRecordset.Update()

		CreateKapitelRec = myRecordset.Fields("T02_ID").Value
		myRecordset.Close()
	End Function

	''' <summary>
	''' Inserts a scene under chapter KapitelRef, with KapText as its text and an empty title.
	''' SortOrder defaults to 1, so two calls for the same chapter without a SortOrder give two
	''' scenes that are both at position 1.
	''' </summary>
	Public Function CreateSzeneRec(KapitelRef As Long, KapText As String, Optional SortOrder As Integer = 1) As Long
		Dim myRecordset As ADODB._Recordset

		myRecordset = New ADODB.Recordset

		myRecordset.Open("T03_Szene", DBConn, ADODB.CursorTypeEnum.adOpenDynamic,
						 ADODB.LockTypeEnum.adLockPessimistic)
		myRecordset.AddNew()
		myRecordset.Fields("T03_KapitelRef").Value = KapitelRef
		myRecordset.Fields("T03_SortOrder").Value = SortOrder
		' The word count is set to 0 whatever KapText holds. For example, a scene created with a
		' 500-word KapText still stores 0 here.
		myRecordset.Fields("T03_AnzahlWorte").Value = 0
		myRecordset.Fields("T03_AngelegtAm").Value = Today
		myRecordset.Fields("T03_Titel").Value = ""
		myRecordset.Fields("T03_Text").Value = KapText
		myRecordset.Fields("T03_Filter").Value = 0
		myRecordset.Fields("T03_ChangedBy").Value = LoginUserId
		myRecordset.Fields("T03_ChangedOn").Value = Today
		myRecordset.Update()

		CreateSzeneRec = myRecordset.Fields("T03_ID").Value
		myRecordset.Close()
	End Function

	''' <summary>
	''' Adds an unnamed calendar to project ProjektRef with T04_Real 0 and returns T04_ID.
	''' </summary>
	Public Function CreateKalenderRec(ProjektRef As Long) As Long
		Dim myRecordset As ADODB._Recordset

		myRecordset = New ADODB.Recordset
		myRecordset.Open("T04_Kalender", DBConn, ADODB.CursorTypeEnum.adOpenDynamic,
						 ADODB.LockTypeEnum.adLockPessimistic)
		myRecordset.AddNew()
		myRecordset.Fields("T04_ProjektRef").Value = ProjektRef
		myRecordset.Fields("T04_Kalendername").Value = "" 'Kalendername
		myRecordset.Fields("T04_Real").Value = 0 'real oder fiktiv
		' Beginning and end are both today, so a new calendar spans one day.
		myRecordset.Fields("T04_Beginn").Value = Today
		myRecordset.Fields("T04_Ende").Value = Today
		myRecordset.Fields("T04_Filter").Value = 0
		myRecordset.Fields("T04_ChangedBy").Value = LoginUserId
		myRecordset.Fields("T04_ChangedOn").Value = Today
		myRecordset.Update()
		CreateKalenderRec = myRecordset.Fields("T04_ID").Value
		myRecordset.Close()
	End Function

	''' <summary>
	''' Adds an event to project ProjektRef with no calendar, person or place, each Ref being 0.
	''' Returns T05_ID, which CreateWiederholungRec and Create_CrossRefEreignisRec take as
	''' EreignisRef.
	''' </summary>
	Public Function CreateEreignisRec(ProjektRef As Long) As Long
		Dim myRecordset As ADODB._Recordset

		myRecordset = New ADODB.Recordset
		myRecordset.Open("T05_Ereignis", DBConn, ADODB.CursorTypeEnum.adOpenDynamic,
						 ADODB.LockTypeEnum.adLockPessimistic)
		myRecordset.AddNew()

		myRecordset.Fields("T05_ProjektRef").Value = ProjektRef
		myRecordset.Fields("T05_KalenderRef").Value = 0
		myRecordset.Fields("T05_PersonRef").Value = 0
		myRecordset.Fields("T05_OrtRef").Value = 0
		myRecordset.Fields("T05_Dauer").Value = 0
		' Unlike the date-only stamps elsewhere, the event start and end use Now(), so they
		' include the time of day. Both get the same moment, so a new event has zero length,
		' matching T05_Dauer 0.
		myRecordset.Fields("T05_DatumVon").Value = Now()
		myRecordset.Fields("T05_DatumBis").Value = Now()
		myRecordset.Fields("T05_Beschreibung").Value = ""
		myRecordset.Fields("T05_Wetter").Value = 0
		' T05_Looped, T05_Interval and T05_LoopCount start at 0, so a new event has no repetition
		' settings.
		myRecordset.Fields("T05_Looped").Value = 0
		myRecordset.Fields("T05_Interval").Value = 0
		myRecordset.Fields("T05_LoopCount").Value = 0
		myRecordset.Fields("T05_Filter").Value = 0
		myRecordset.Fields("T05_ChangedBy").Value = LoginUserId
		myRecordset.Fields("T05_ChangedOn").Value = Today
		myRecordset.Update()

		CreateEreignisRec = myRecordset.Fields("T05_ID").Value

		myRecordset.Close()
	End Function

	''' <summary>
	''' Stores one occurrence of event EreignisRef from Datum to DatumBis. The dates are written
	''' exactly as given, with no check that DatumBis is not earlier than Datum.
	''' </summary>
	Public Function CreateWiederholungRec(EreignisRef As Long, Datum As Date, DatumBis As Date) As Long
		Dim myRecordset As ADODB._Recordset

		myRecordset = New ADODB.Recordset
		myRecordset.Open("T06_Wiederholung", DBConn, ADODB.CursorTypeEnum.adOpenDynamic,
						 ADODB.LockTypeEnum.adLockPessimistic)
		myRecordset.AddNew()
		myRecordset.Fields("T06_EreignisRef").Value = EreignisRef
		myRecordset.Fields("T06_Datum").Value = Datum
		myRecordset.Fields("T06_DatumBis").Value = DatumBis
		myRecordset.Fields("T06_Filter").Value = 0
		myRecordset.Update()

		CreateWiederholungRec = myRecordset.Fields("T06_ID").Value

		myRecordset.Close()
	End Function

	''' <summary>
	''' Links two entities, each given by a type byte and a key, with an optional description. Since
	''' every parameter is optional, a call with no arguments still creates a row, with both ends 0
	''' and an empty description.
	''' </summary>
	Public Function CreateBeziehungRec(Optional FromTyp As Byte = 0,
									   Optional FromRef As Integer = 0,
									   Optional ToTyp As Byte = 0,
									   Optional ToRef As Integer = 0,
									   Optional Beschreibung As String = "") As Long
		Dim myRecordset As ADODB._Recordset

		myRecordset = New ADODB.Recordset
		myRecordset.Open("T07_Beziehung", DBConn, ADODB.CursorTypeEnum.adOpenDynamic,
						 ADODB.LockTypeEnum.adLockPessimistic)
		myRecordset.AddNew()
		myRecordset.Fields("T07_FromTyp").Value = FromTyp
		' FromRef and ToRef are Integer, unlike the Long keys elsewhere in this module, so a key
		' above 32767 cannot be passed in.
		myRecordset.Fields("T07_FromRef").Value = FromRef
		myRecordset.Fields("T07_ToTyp").Value = ToTyp
		myRecordset.Fields("T07_ToRef").Value = ToRef
		myRecordset.Fields("T07_Beschreibung").Value = Beschreibung
		myRecordset.Fields("T07_Filter").Value = 0
		myRecordset.Fields("T07_ChangedBy").Value = LoginUserId
		myRecordset.Fields("T07_ChangedOn").Value = Today
		myRecordset.Update()

		CreateBeziehungRec = myRecordset.Fields("T07_ID").Value

		myRecordset.Close()
	End Function

	''' <summary>
	''' Creates an alias name for the project shown on Form_Schreibtisch, pointing at the row
	''' DataRef of kind DataTyp. Unlike the overload below, it opens and closes the connection
	''' itself.
	''' </summary>
	Public Function CreateAliasNameRec(Bez As String, DataTyp As Byte, DataRef As Long) As Long
		Dim myRecordset As ADODB._Recordset

		Dim RetVal As Long = 0

		myRecordset = New ADODB.Recordset
		' CLng throws if the t_PRJ_ID text box is empty or not numeric. Because this runs before
		' DB_OpenForWriting, such an error leaves the connection untouched.
		Dim PrjRef As Long = CLng(Form_Schreibtisch.t_PRJ_ID.Text)
		DB_OpenForWriting(False)
		myRecordset.Open("T08_Aliasname", DBConn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
		myRecordset.AddNew()
		myRecordset.Fields("T08_ProjektRef").Value = PrjRef
		myRecordset.Fields("T08_Bezeichnung").Value = Bez
		myRecordset.Fields("T08_DataTyp").Value = DataTyp
		myRecordset.Fields("T08_DataRef").Value = DataRef
		myRecordset.Fields("T08_Filter").Value = 0
		myRecordset.Fields("T08_ChangedBy").Value = LoginUserId
		myRecordset.Fields("T08_ChangedOn").Value = Today
		myRecordset.Update()
		' RetVal keeps the ID so that the recordset and then the connection can be closed before
		' it is returned.
		RetVal = myRecordset.Fields("T08_ID").Value
		myRecordset.Close()
		' CloseDBCon runs only after the recordset is closed, so the row has been written and
		' released before the connection is closed.
		CloseDBCon()

		Return RetVal
	End Function

	''' <summary>
	''' Same insert as the overload above, but for the explicit project NewPRJ_ID and without
	''' opening or closing DBConn. It does not depend on Form_Schreibtisch.
	''' </summary>
	Public Function CreateAliasNameRec(NewPRJ_ID As Long, Bez As String, DataTyp As Byte, DataRef As Long) As Long
		Dim myRecordset As ADODB._Recordset

		Dim RetVal As Long = 0

		myRecordset = New ADODB.Recordset
		myRecordset.Open("T08_Aliasname", DBConn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
		myRecordset.AddNew()
		myRecordset.Fields("T08_ProjektRef").Value = NewPRJ_ID
		myRecordset.Fields("T08_Bezeichnung").Value = Bez
		myRecordset.Fields("T08_DataTyp").Value = DataTyp
		myRecordset.Fields("T08_DataRef").Value = DataRef
		myRecordset.Fields("T08_Filter").Value = 0
		myRecordset.Fields("T08_ChangedBy").Value = LoginUserId
		myRecordset.Fields("T08_ChangedOn").Value = Today
		myRecordset.Update()
		RetVal = myRecordset.Fields("T08_ID").Value
		myRecordset.Close()

		Return RetVal
	End Function

	''' <summary>
	''' Creates a note on project ProjektRef and chapter KapitelRef. By default it is 160 wide and
	''' 170 high at position 20, 200, with priority Normal and status Neu. NLeft and NTop go to
	''' T09_PosX and T09_PosY, and NWidth and NHeight go to T09_SizeX and T09_SizeY.
	''' </summary>
	Public Function CreateNotizRec(ProjektRef As Long,
								   KapitelRef As Long,
								   Optional NText As String = "",
								   Optional NLeft As Integer = 20,
								   Optional NTop As Integer = 200,
								   Optional NWidth As Integer = 160,
								   Optional NHeight As Integer = 170,
								   Optional NPrio As en_Priorität = S1_Definitions.en_Priorität.Normal,
								   Optional NStatus As en_WorkStatus = S1_Definitions.en_WorkStatus.Neu) As Long
		Dim myRecordset As ADODB._Recordset
		myRecordset = New ADODB.Recordset

		myRecordset.Open("T09_Notiz", DBConn, ADODB.CursorTypeEnum.adOpenDynamic,
						 ADODB.LockTypeEnum.adLockPessimistic)
		myRecordset.AddNew()
		myRecordset.Fields("T09_Text").Value = NText
		myRecordset.Fields("T09_PosX").Value = NLeft
		myRecordset.Fields("T09_PosY").Value = NTop
		myRecordset.Fields("T09_SizeX").Value = NWidth
		myRecordset.Fields("T09_SizeY").Value = NHeight
		' The en_Priorität and en_WorkStatus values are stored as their underlying numbers.
		myRecordset.Fields("T09_Prio").Value = NPrio
		myRecordset.Fields("T09_KapitelRef").Value = KapitelRef
		myRecordset.Fields("T09_ProjektRef").Value = ProjektRef
		myRecordset.Fields("T09_Status").Value = NStatus
		myRecordset.Fields("T09_Filter").Value = 0
		myRecordset.Fields("T09_ChangedBy").Value = LoginUserId
		myRecordset.Fields("T09_ChangedOn").Value = Today
		myRecordset.Update()
		CreateNotizRec = myRecordset.Fields("T09_ID").Value
		myRecordset.Close()
	End Function

	''' <summary>
	''' Adds a blank character to project PRJ_ID and returns T10_ID. Age, birth and death are text
	''' columns set to empty strings rather than dates, T10_Spezies is 0, and four custom
	''' title/value pairs start empty.
	''' </summary>
	Public Function CreatePersonRec(PRJ_ID As Long) As Long
		Dim myRecordset As ADODB._Recordset

		myRecordset = New ADODB.Recordset
		myRecordset.Open("T10_Person", DBConn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
		myRecordset.AddNew()
		myRecordset.Fields("T10_ProjektRef").Value = PRJ_ID
		myRecordset.Fields("T10_Name").Value = ""
		myRecordset.Fields("T10_Vorname").Value = ""
		myRecordset.Fields("T10_Alter").Value = ""
		myRecordset.Fields("T10_Geburt").Value = ""
		myRecordset.Fields("T10_Tod").Value = ""
		myRecordset.Fields("T10_Spezies").Value = 0
		myRecordset.Fields("T10_GeschlechtNeu").Value = ""
		myRecordset.Fields("T10_Rolle").Value = ""
		myRecordset.Fields("T10_Statur").Value = ""
		myRecordset.Fields("T10_Haarfarbe").Value = ""
		myRecordset.Fields("T10_Hautfarbe").Value = ""
		myRecordset.Fields("T10_Frisur_Bart").Value = ""
		myRecordset.Fields("T10_Augen").Value = ""
		myRecordset.Fields("T10_Stimmlage").Value = ""
		myRecordset.Fields("T10_Kleidungsstil").Value = ""
		myRecordset.Fields("T10_Beruf").Value = ""
		myRecordset.Fields("T10_Interessen").Value = ""
		myRecordset.Fields("T10_Custom1_Titel").Value = ""
		myRecordset.Fields("T10_Custom1_Value").Value = ""
		myRecordset.Fields("T10_Custom2_Titel").Value = ""
		myRecordset.Fields("T10_Custom2_Value").Value = ""
		myRecordset.Fields("T10_Custom3_Titel").Value = ""
		myRecordset.Fields("T10_Custom3_Value").Value = ""
		myRecordset.Fields("T10_Custom4_Titel").Value = ""
		myRecordset.Fields("T10_Custom4_Value").Value = ""
		myRecordset.Fields("T10_UndSonst").Value = ""
		myRecordset.Fields("T10_Faehigkeiten").Value = ""
		myRecordset.Fields("T10_Filter").Value = 0
		myRecordset.Fields("T10_ChangedBy").Value = LoginUserId
		myRecordset.Fields("T10_ChangedOn").Value = Today
		myRecordset.Update()

		CreatePersonRec = myRecordset.Fields("T10_ID").Value
		myRecordset.Close()
	End Function

	''' <summary>
	''' Adds a blank place to project PRJ_ID with T20_Art 0 and every descriptive, room-detail and
	''' custom text empty. Returns T20_ID.
	''' </summary>
	Public Function CreateOrtRec(PRJ_ID As Long) As Long
		Dim myRecordset As ADODB._Recordset

		myRecordset = New ADODB.Recordset
		myRecordset.Open("T20_Ort", DBConn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
		myRecordset.AddNew()
		myRecordset.Fields("T20_ProjektRef").Value = PRJ_ID
		myRecordset.Fields("T20_Bezeichnung").Value = ""
		myRecordset.Fields("T20_Art").Value = 0
		myRecordset.Fields("T20_Lage").Value = ""
		myRecordset.Fields("T20_Land").Value = ""
		myRecordset.Fields("T20_Landschaftstypus").Value = ""
		myRecordset.Fields("T20_ProfilEinwohnerMaterial").Value = ""
		myRecordset.Fields("T20_Groesse").Value = ""
		myRecordset.Fields("T20_UndSonst").Value = ""
		myRecordset.Fields("T20_Custom1_Titel").Value = ""
		myRecordset.Fields("T20_Custom1_Value").Value = ""
		myRecordset.Fields("T20_Custom2_Titel").Value = ""
		myRecordset.Fields("T20_Custom2_Value").Value = ""
		myRecordset.Fields("T20_Custom3_Titel").Value = ""
		myRecordset.Fields("T20_Custom3_Value").Value = ""
		myRecordset.Fields("T20_Custom4_Titel").Value = ""
		myRecordset.Fields("T20_Custom4_Value").Value = ""
		myRecordset.Fields("T20_NeuRaum_Länge").Value = ""
		myRecordset.Fields("T20_NeuRaum_Breite").Value = ""
		myRecordset.Fields("T20_NeuRaum_Höhe").Value = ""
		myRecordset.Fields("T20_NeuRaum_Form").Value = ""
		myRecordset.Fields("T20_NeuRaum_Material").Value = ""
		myRecordset.Fields("T20_NeuRaum_Möblierung").Value = ""
		myRecordset.Fields("T20_NeuRaum_Fenster").Value = ""
		myRecordset.Fields("T20_NeuRaum_Türen").Value = ""
		myRecordset.Fields("T20_NeuRaum_Licht").Value = ""
		myRecordset.Fields("T20_Filter").Value = 0
		myRecordset.Fields("T20_ChangedBy").Value = LoginUserId
		myRecordset.Fields("T20_ChangedOn").Value = Today
		myRecordset.Update()

		CreateOrtRec = myRecordset.Fields("T20_ID").Value
		myRecordset.Close()
	End Function

	''' <summary>
	''' Adds a blank object to project PRJ_ID with every descriptive text and four custom
	''' title/value pairs empty. Returns T30_ID.
	''' </summary>
	Public Function CreateObjektRec(PRJ_ID As Long) As Long
		Dim myRecordset As ADODB._Recordset

		myRecordset = New ADODB.Recordset
		myRecordset.Open("T30_Objekt", DBConn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
		myRecordset.AddNew()
		myRecordset.Fields("T30_ProjektRef").Value = PRJ_ID
		myRecordset.Fields("T30_Bezeichnung").Value = ""
		myRecordset.Fields("T30_Groesse").Value = ""
		myRecordset.Fields("T30_Gewicht").Value = ""
		myRecordset.Fields("T30_Farbe").Value = ""
		myRecordset.Fields("T30_Oberfläche").Value = ""
		myRecordset.Fields("T30_Material").Value = ""
		myRecordset.Fields("T30_Aggregatzustand").Value = ""
		myRecordset.Fields("T30_UndSonst").Value = ""
		myRecordset.Fields("T30_Custom1_Titel").Value = ""
		myRecordset.Fields("T30_Custom1_Value").Value = ""
		myRecordset.Fields("T30_Custom2_Titel").Value = ""
		myRecordset.Fields("T30_Custom2_Value").Value = ""
		myRecordset.Fields("T30_Custom3_Titel").Value = ""
		myRecordset.Fields("T30_Custom3_Value").Value = ""
		myRecordset.Fields("T30_Custom4_Titel").Value = ""
		myRecordset.Fields("T30_Custom4_Value").Value = ""
		myRecordset.Fields("T30_Filter").Value = 0
		myRecordset.Fields("T30_ChangedBy").Value = LoginUserId
		myRecordset.Fields("T30_ChangedOn").Value = Today
		myRecordset.Update()

		CreateObjektRec = myRecordset.Fields("T30_ID").Value
		myRecordset.Close()

	End Function

	''' <summary>
	''' Adds an empty research entry to project PRJ_ID with four empty custom title/value pairs.
	''' Returns T35_ID.
	''' </summary>
	Public Function CreateRechercheRec(PRJ_ID As Long) As Long
		Dim myRecordset As ADODB._Recordset

		myRecordset = New ADODB.Recordset
		myRecordset.Open("T35_Recherche", DBConn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
		myRecordset.AddNew()
		myRecordset.Fields("T35_ProjektRef").Value = PRJ_ID
		myRecordset.Fields("T35_Bezeichnung").Value = ""
		myRecordset.Fields("T35_Recherchen").Value = ""
		myRecordset.Fields("T35_Custom1_Titel").Value = ""
		myRecordset.Fields("T35_Custom1_Value").Value = ""
		myRecordset.Fields("T35_Custom2_Titel").Value = ""
		myRecordset.Fields("T35_Custom2_Value").Value = ""
		myRecordset.Fields("T35_Custom3_Titel").Value = ""
		myRecordset.Fields("T35_Custom3_Value").Value = ""
		myRecordset.Fields("T35_Custom4_Titel").Value = ""
		myRecordset.Fields("T35_Custom4_Value").Value = ""
		myRecordset.Fields("T35_Recherchen").Value = ""
		myRecordset.Fields("T35_Filter").Value = 0
		myRecordset.Fields("T35_ChangedBy").Value = LoginUserId
		myRecordset.Fields("T35_ChangedOn").Value = Today
		myRecordset.Update()

		CreateRechercheRec = myRecordset.Fields("T35_ID").Value
		myRecordset.Close()

	End Function

	''' <summary>
	''' Stores the file name FN with the optional label Bez for project PRJ_ID. The research
	''' reference RECH_ID and world reference Welt_ID are written as given, including 0. Returns
	''' T36_ID.
	''' </summary>
	Public Function CreatePDFLinkRec(PRJ_ID As Long, RECH_ID As Long, Welt_ID As Long, FN As String, Optional Bez As String = "") As Long
		Dim myRecordset As ADODB._Recordset

		myRecordset = New ADODB.Recordset
		myRecordset.Open("T36_PDF_Link", DBConn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
		myRecordset.AddNew()
		myRecordset.Fields("T36_ProjektRef").Value = PRJ_ID
		myRecordset.Fields("T36_RechercheRef").Value = RECH_ID
		myRecordset.Fields("T36_WeltRef").Value = Welt_ID
		myRecordset.Fields("T36_Bezeichnung").Value = Bez
		myRecordset.Fields("T36_Filename").Value = FN
		myRecordset.Fields("T36_Filter").Value = 0
		myRecordset.Fields("T36_ChangedBy").Value = LoginUserId
		myRecordset.Fields("T36_ChangedOn").Value = Today
		myRecordset.Update()
		CreatePDFLinkRec = myRecordset.Fields("T36_ID").Value
		myRecordset.Close()

	End Function

	''' <summary>
	''' Adds an unnamed world entry with empty text to project PRJ_ID and returns T37_ID.
	''' </summary>
	Public Function CreateWeltRec(PRJ_ID As Long) As Long
		Dim myRecordset As ADODB._Recordset

		myRecordset = New ADODB.Recordset
		myRecordset.Open("T37_Welt", DBConn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
		myRecordset.AddNew()
		myRecordset.Fields("T37_ProjektRef").Value = PRJ_ID
		myRecordset.Fields("T37_Bezeichnung").Value = ""
		myRecordset.Fields("T37_Welt").Value = ""
		myRecordset.Fields("T37_Filter").Value = 0
		myRecordset.Fields("T37_ChangedBy").Value = LoginUserId
		myRecordset.Fields("T37_ChangedOn").Value = Today
		myRecordset.Update()

		CreateWeltRec = myRecordset.Fields("T37_ID").Value
		myRecordset.Close()
	End Function

	''' <summary>
	''' Adds an unnamed style template with font size 11, line spacing 12, no bold, italic or
	''' underline, black foreground and transparent background. T40_Typ is 0 and the font name is
	''' empty. Returns T40_ID.
	''' </summary>
	Public Function CreateFormatvorlageRec() As Long
		Dim myRecordset As ADODB._Recordset

		myRecordset = New ADODB.Recordset

		myRecordset.Open("T40_Formatvorlage", DBConn, ADODB.CursorTypeEnum.adOpenDynamic,
						 ADODB.LockTypeEnum.adLockPessimistic)
		myRecordset.AddNew()

		myRecordset.Fields("T40_Typ").Value = 0
		myRecordset.Fields("T40_Bezeichnung").Value = ""
		myRecordset.Fields("T40_Fontname").Value = ""
		myRecordset.Fields("T40_Fontsize").Value = 11
		myRecordset.Fields("T40_Bold").Value = False
		myRecordset.Fields("T40_Italic").Value = False
		myRecordset.Fields("T40_Underline").Value = False
		myRecordset.Fields("T40_Indent").Value = False
		myRecordset.Fields("T40_AbstandVor").Value = False
		myRecordset.Fields("T40_AbstandNach").Value = False
		myRecordset.Fields("T40_Zeilenabstand").Value = 12
		myRecordset.Fields("T40_BG_Color").Value = Color.Transparent
		myRecordset.Fields("T40_FG_Color").Value = Color.Black
		myRecordset.Fields("T40_Filter").Value = 0
		myRecordset.Fields("T40_ChangedBy").Value = LoginUserId
		myRecordset.Fields("T40_ChangedOn").Value = Today
		myRecordset.Update()

		CreateFormatvorlageRec = myRecordset.Fields("T40_ID").Value
		myRecordset.Close()
	End Function

	''' <summary>
	''' Attaches a picture entry, given by a file name and/or a web link, to the entity named by the
	''' type byte Typ and key Ref. All parameters are optional, and Ref is Integer, so keys above
	''' 32767 cannot be passed in.
	''' </summary>
	Public Function CreateAlbumRec(Optional Typ As Byte = 0,
								   Optional Ref As Integer = 0,
								   Optional Bez As String = "",
								   Optional Filename As String = "",
								   Optional Weblink As String = "") As Long
		Dim myRecordset As ADODB._Recordset

		myRecordset = New ADODB.Recordset

		' This is the only function here that opens with optimistic locking. The row is locked
		' only while Update runs, not while its fields are set.
		myRecordset.Open("T41_Album", DBConn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
		myRecordset.AddNew()
		myRecordset.Fields("T41_TX_Typ").Value = Typ
		myRecordset.Fields("T41_TX_Ref").Value = Ref
		myRecordset.Fields("T41_Bezeichnung").Value = Bez
		myRecordset.Fields("T41_Filename").Value = Filename
		myRecordset.Fields("T41_Weblink").Value = Weblink
		myRecordset.Fields("T41_Filter").Value = 0
		myRecordset.Fields("T41_ChangedBy").Value = LoginUserId
		myRecordset.Fields("T41_ChangedOn").Value = Today
		myRecordset.Update()

		CreateAlbumRec = myRecordset.Fields("T41_ID").Value
		myRecordset.Close()
	End Function

	''' <summary>
	''' Adds a row with an empty T42_Bezeichnung and a T42_Laenge and T42_Breite of 0 to
	''' T42_TextNotiz, and returns T42_ID. It opens the connection before the insert and closes it
	''' afterwards.
	''' </summary>
	Public Function CreatePapierformatRec() As Long
		Dim myRecordset As ADODB._Recordset

		myRecordset = New ADODB.Recordset
		DB_OpenForWriting(False)
		myRecordset.Open("T42_TextNotiz", DBConn, ADODB.CursorTypeEnum.adOpenDynamic,
						 ADODB.LockTypeEnum.adLockPessimistic)
		myRecordset.AddNew()
		myRecordset.Fields("T42_Bezeichnung").Value = ""
		myRecordset.Fields("T42_Laenge").Value = 0
		myRecordset.Fields("T42_Breite").Value = 0
		myRecordset.Fields("T42_Filter").Value = 0
		myRecordset.Fields("T42_ChangedBy").Value = LoginUserId
		myRecordset.Fields("T42_ChangedOn").Value = Today
		myRecordset.Update()
		CreatePapierformatRec = myRecordset.Fields("T42_ID").Value
		myRecordset.Close()
		' CloseDBCon follows Close so the recordset is released before the connection.
		CloseDBCon()
	End Function

	''' <summary>
	''' Adds a day entry for Datum with an empty description and with project, calendar and moon
	''' phase all 0. It manages the connection itself and returns T43_ID.
	''' </summary>
	Public Function CreateKalendertagRec(Datum As Date) As Long
		Dim myRecordset As ADODB._Recordset
		Dim RetVal As Long

		myRecordset = New ADODB.Recordset
		DB_OpenForWriting(False)
		myRecordset.Open("T43_Kalendertag", DBConn, ADODB.CursorTypeEnum.adOpenDynamic,
						 ADODB.LockTypeEnum.adLockPessimistic)
		myRecordset.AddNew()
		myRecordset.Fields("T43_BeschreibungNeu").Value = ""
		myRecordset.Fields("T43_Datum").Value = Datum
		myRecordset.Fields("T43_ProjektRef").Value = 0
		myRecordset.Fields("T43_KalenderRef").Value = 0
		myRecordset.Fields("T43_Mondphase").Value = 0

		myRecordset.Fields("T43_Filter").Value = 0
		myRecordset.Fields("T43_ChangedBy").Value = LoginUserId
		myRecordset.Fields("T43_ChangedOn").Value = Today
		myRecordset.Update()
		' The ID is captured in RetVal before Close and CloseDBCon so that the value survives the
		' teardown.
		RetVal = myRecordset.Fields("T43_ID").Value

		myRecordset.Close()

		CloseDBCon()

		Return RetVal
	End Function

	''' <summary>
	''' Creates hyphenation options for project PRJ_ID and language Sprache, managing the connection
	''' itself. Defaults: T44_TrennenGross 0, 3 characters at both word start and word end,
	''' T44_TrennenKombiWorte 1, and 2 syllables before and after the break. PRJ_ID is Integer here,
	''' unlike the Long project keys elsewhere.
	''' </summary>
	Public Function Create_SilbentrennungRec(PRJ_ID As Integer, Sprache As Byte) As Long
		Dim myRecordset As ADODB._Recordset
		Dim RetVal As Long

		myRecordset = New ADODB.Recordset
		DB_OpenForWriting(False)
		myRecordset.Open("T44_SilbentrennungsOptionen", DBConn, ADODB.CursorTypeEnum.adOpenDynamic,
						 ADODB.LockTypeEnum.adLockPessimistic)
		myRecordset.AddNew()
		myRecordset.Fields("T44_ProjektRef").Value = PRJ_ID
		myRecordset.Fields("T44_Sprache").Value = Sprache
		myRecordset.Fields("T44_TrennenGross").Value = 0
		myRecordset.Fields("T44_ZeichenAmWortende").Value = 3
		myRecordset.Fields("T44_ZeichenAmWortanfang").Value = 3
		myRecordset.Fields("T44_TrennenKombiWorte").Value = 1
		myRecordset.Fields("T44_SilbenVorTrennstelle").Value = 2
		myRecordset.Fields("T44_SilbenNachTrennstelle").Value = 2
		myRecordset.Fields("T44_Filter").Value = 0
		myRecordset.Fields("T44_ChangedBy").Value = LoginUserId
		myRecordset.Fields("T44_ChangedOn").Value = Today
		myRecordset.Update()
		' RetVal holds T44_ID across Close and CloseDBCon.
		RetVal = myRecordset.Fields("T44_ID").Value

		myRecordset.Close()

		CloseDBCon()

		Return RetVal
	End Function

	''' <summary>
	''' Creates a plot board for project PRJ_ID with the name Boardname, sequence number LfdNr and
	''' layout type ArrangeTyp. Returns T45_ID, which Create_PlotspalteRec takes as Board_ID.
	''' </summary>
	Public Function Create_PlotboardRec(PRJ_ID As Long, Boardname As String, LfdNr As Integer, ArrangeTyp As Integer) As Long
		Dim myRecordset As ADODB._Recordset

		myRecordset = New ADODB.Recordset
		myRecordset.Open("T45_Plotboard", DBConn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
		myRecordset.AddNew()
		myRecordset.Fields("T45_Bezeichnung").Value = Boardname
		myRecordset.Fields("T45_ProjektRef").Value = PRJ_ID
		myRecordset.Fields("T45_LfdNr").Value = LfdNr
		myRecordset.Fields("T45_ArrangeTyp").Value = ArrangeTyp
		myRecordset.Fields("T45_Filter").Value = 0
		myRecordset.Fields("T45_ChangedBy").Value = LoginUserId
		myRecordset.Fields("T45_ChangedOn").Value = Today
		myRecordset.Update()

		Create_PlotboardRec = myRecordset.Fields("T45_ID").Value
		myRecordset.Close()

	End Function

	''' <summary>
	''' Adds a column to board Board_ID at horizontal position XPos. Its T46_ID is the SpaltenRef
	''' that Create_PlotkarteRec takes.
	''' </summary>
	Public Function Create_PlotspalteRec(Board_ID As Long, Bezeichnung As String, XPos As Integer) As Long
		Dim myRecordset As ADODB._Recordset

		myRecordset = New ADODB.Recordset
		myRecordset.Open("T46_Plotspalte", DBConn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
		myRecordset.AddNew()
		myRecordset.Fields("T46_Bezeichnung").Value = Bezeichnung
		myRecordset.Fields("T46_BoardRef").Value = Board_ID
		myRecordset.Fields("T46_XPos").Value = XPos
		myRecordset.Fields("T46_Filter").Value = 0
		myRecordset.Fields("T46_ChangedBy").Value = LoginUserId
		myRecordset.Fields("T46_ChangedOn").Value = Today
		myRecordset.Update()

		Create_PlotspalteRec = myRecordset.Fields("T46_ID").Value
		myRecordset.Close()
	End Function

	''' <summary>
	''' Adds a card to column SpaltenRef at vertical position YPos, by default with colour 0, height
	''' 120 and no text. Inside this function the parameter Color hides System.Drawing.Color, so
	''' Color refers to the Integer argument here.
	''' </summary>
	Public Function Create_PlotkarteRec(SpaltenRef As Long, Bezeichnung As String, YPos As Integer, Optional Color As Integer = 0, Optional Hoehe As Integer = 120, Optional Text As String = "") As Long
		Dim myRecordset As ADODB._Recordset

		myRecordset = New ADODB.Recordset
		myRecordset.Open("T47_Plotkarte", DBConn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
		myRecordset.AddNew()
		myRecordset.Fields("T47_Bezeichnung").Value = Bezeichnung
		myRecordset.Fields("T47_SpalteRef").Value = SpaltenRef
		myRecordset.Fields("T47_YPos").Value = YPos
		myRecordset.Fields("T47_Hoehe").Value = Hoehe
		myRecordset.Fields("T47_Color").Value = Color
		myRecordset.Fields("T47_Text").Value = Text
		myRecordset.Fields("T47_Filter").Value = 0
		myRecordset.Fields("T47_ChangedBy").Value = LoginUserId
		myRecordset.Fields("T47_ChangedOn").Value = Today
		myRecordset.Update()

		Create_PlotkarteRec = myRecordset.Fields("T47_ID").Value
		myRecordset.Close()
	End Function

	''' <summary>
	''' Links event EreignisRef to the row ReferenzID in the table identified by the byte Tabelle.
	''' Each call adds one link, and an identical call adds a second identical row.
	''' </summary>
	Public Function Create_CrossRefEreignisRec(EreignisRef As Long, Tabelle As Byte, ReferenzID As Long) As Long
		Dim myRecordset As ADODB._Recordset

		myRecordset = New ADODB.Recordset
		myRecordset.Open("T48_CrossRefEreignis", DBConn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
		myRecordset.AddNew()
		myRecordset.Fields("T48_EreignisRef").Value = EreignisRef
		myRecordset.Fields("T48_Tabelle").Value = Tabelle
		myRecordset.Fields("T48_ReferenzID").Value = ReferenzID
		myRecordset.Fields("T48_Filter").Value = 0
		myRecordset.Fields("T48_ChangedBy").Value = LoginUserId
		myRecordset.Fields("T48_ChangedOn").Value = Today
		myRecordset.Update()

		Create_CrossRefEreignisRec = myRecordset.Fields("T48_ID").Value
		myRecordset.Close()

	End Function

	''' <summary>
	''' Records the counter value Zählerstand for project ProjektRef on Datum and returns T49_ID. No
	''' existing row is looked up first, so two calls for the same date leave two rows.
	''' </summary>
	Public Function Create_SchreibzielRec(ProjektRef As Long, Datum As Date, Zählerstand As Integer) As Long
		Dim myRecordset As ADODB._Recordset

		myRecordset = New ADODB.Recordset
		myRecordset.Open("T49_Schreibziel", DBConn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
		myRecordset.AddNew()
		myRecordset.Fields("T49_ProjektRef").Value = ProjektRef
		myRecordset.Fields("T49_Datum").Value = Datum
		myRecordset.Fields("T49_Zählerstand").Value = Zählerstand
		myRecordset.Fields("T49_Filter").Value = 0
		myRecordset.Update()
		Create_SchreibzielRec = myRecordset.Fields("T49_ID").Value

		myRecordset.Close()
	End Function

	''' <summary>
	''' Creates a map for project PRJ_Ref from the image Filename, with notes and scale text,
	''' starting at zoom 1.0. The returned T51_ID is the Map_Ref for Create_MapMarkerRec and
	''' Create_MapLineRec.
	''' </summary>
	Public Function Create_KartenRec(MapName As String,
									 PRJ_Ref As Long,
									 Notizen As String,
									 Masstab As String,
									 Filename As String) As Long

		Dim myRecordset As ADODB._Recordset

		myRecordset = New ADODB.Recordset
		myRecordset.Open("T51_Map", DBConn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
		myRecordset.AddNew()
		myRecordset.Fields("T51_Mapname").Value = MapName
		myRecordset.Fields("T51_ProjektRef").Value = PRJ_Ref
		myRecordset.Fields("T51_Notizen").Value = Notizen
		myRecordset.Fields("T51_Masstab").Value = Masstab
		myRecordset.Fields("T51_Filename").Value = Filename
		myRecordset.Fields("T51_Zoomstufe").Value = 1.0
		myRecordset.Fields("T51_Filter").Value = 0
		myRecordset.Update()
		Create_KartenRec = myRecordset.Fields("T51_ID").Value

		myRecordset.Close()
	End Function

	''' <summary>
	''' Places a marker at PosX, PosY on map Map_Ref. It carries the label Text with font and
	''' background colours, plus a corner marker of type MarkerTyp in MarkerColor.
	''' </summary>
	Public Function Create_MapMarkerRec(Map_Ref As Long,
										PosX As Integer,
										PosY As Integer,
										Text As String,
										FontColor As Integer,
										BGColor As Integer,
										MarkerTyp As Byte,
										MarkerColor As Integer,
										Optional Filename As String = "") As Long

		Dim myRecordset As ADODB._Recordset

		myRecordset = New ADODB.Recordset
		myRecordset.Open("T52_MapMarker", DBConn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
		myRecordset.AddNew()
		myRecordset.Fields("T52_MapRef").Value = Map_Ref
		myRecordset.Fields("T52_PosX").Value = PosX
		myRecordset.Fields("T52_PosY").Value = PosY
		myRecordset.Fields("T52_Text").Value = Text
		' Filename is the marker's texture name; Restore_Karten passes none and sets it afterwards.
		myRecordset.Fields("T52_Filename").Value = Filename
		myRecordset.Fields("T52_FontColor").Value = FontColor
		myRecordset.Fields("T52_BGColor").Value = BGColor
		myRecordset.Fields("T52_EckMarkerTyp").Value = MarkerTyp
		myRecordset.Fields("T52_EckMarkerColor").Value = MarkerColor
		myRecordset.Fields("T52_Filter").Value = 0
		myRecordset.Update()

		Create_MapMarkerRec = myRecordset.Fields("T52_ID").Value

		myRecordset.Close()
	End Function

	''' <summary>
	''' Creates a line on map Map_Ref with start and end types, line style, colour and thickness,
	''' but with no points yet. Its T53_ID is the PolygonRef passed to Create_MapLinePointRec for
	''' each point.
	''' </summary>
	Public Function Create_MapLineRec(Map_Ref As Long,
									   StartTyp As Byte,
									   EndTyp As Byte,
									   Linientyp As Byte,
									   Linienfarbe As Integer,
									   Dicke As Integer) As Long

		Dim myRecordset As ADODB._Recordset

		myRecordset = New ADODB.Recordset
		myRecordset.Open("T53_MapLine", DBConn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
		myRecordset.AddNew()
		myRecordset.Fields("T53_MapRef").Value = Map_Ref
		myRecordset.Fields("T53_StartTyp").Value = StartTyp
		myRecordset.Fields("T53_EndTyp").Value = EndTyp
		myRecordset.Fields("T53_LinienTyp").Value = Linientyp
		myRecordset.Fields("T53_LinienFarbe").Value = Linienfarbe
		myRecordset.Fields("T53_LinienDicke").Value = Dicke
		myRecordset.Fields("T53_Filter").Value = 0
		myRecordset.Update()

		Create_MapLineRec = myRecordset.Fields("T53_ID").Value

		myRecordset.Close()
	End Function

	''' <summary>
	''' Stores one point of line PolygonRef at PosX, PosY with the order number LfdNr and point type
	''' Typ. PrevRef and NextRef are written as given and not checked. The new T54_ID exists only
	''' after this call returns, so a point inserted earlier cannot already hold it in its NextRef.
	''' </summary>
	Public Function Create_MapLinePointRec(PolygonRef As Long, PosX As Integer, PosY As Integer, LfdNr As Integer, PrevRef As Integer, NextRef As Integer, Typ As Byte) As Long
		Dim myRecordset As ADODB._Recordset

		myRecordset = New ADODB.Recordset
		myRecordset.Open("T54_MapLinePoint", DBConn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
		myRecordset.AddNew()
		myRecordset.Fields("T54_MapLineRef").Value = PolygonRef
		myRecordset.Fields("T54_PosX").Value = PosX
		myRecordset.Fields("T54_PosY").Value = PosY
		myRecordset.Fields("T54_Number").Value = LfdNr
		myRecordset.Fields("T54_PrevRef").Value = PrevRef
		myRecordset.Fields("T54_NextRef").Value = NextRef
		myRecordset.Fields("T54_PointTyp").Value = Typ
		myRecordset.Fields("T54_Filter").Value = 0
		myRecordset.Update()

		Create_MapLinePointRec = myRecordset.Fields("T54_ID").Value

		myRecordset.Close()
	End Function

	Public Function CreateXXXRec(PRJ_ID As Long) As Long
		Dim myRecordset As ADODB._Recordset

		myRecordset = New ADODB.Recordset
		myRecordset.Open("Txx", DBConn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)
		myRecordset.AddNew()
		myRecordset.Fields("T10_ProjektRef").Value = PRJ_ID
		myRecordset.Fields("T10_Name").Value = ""
		myRecordset.Fields("T10_Vorname").Value = ""
		myRecordset.Fields("T10_GebDatum").Value = Today
		myRecordset.Fields("T10_TodDatum").Value = Today
		myRecordset.Fields("T10_Geschlecht").Value = 0
		myRecordset.Fields("T10_Alter").Value = 0
		myRecordset.Fields("T10_Groesse").Value = ""
		myRecordset.Fields("T10_Gewicht").Value = ""
		myRecordset.Fields("T10_Haarfarbe").Value = ""
		myRecordset.Fields("T10_Frisur_Bart").Value = ""
		myRecordset.Fields("T10_Augenfarbe").Value = ""
		myRecordset.Fields("T10_Stimmlage").Value = ""
		myRecordset.Fields("T10_Kleidungsstil").Value = ""
		myRecordset.Fields("T10_Beruf").Value = ""
		myRecordset.Fields("T10_Interessen").Value = ""
		myRecordset.Fields("T10_UndSonst").Value = ""
		myRecordset.Fields("T10_Custom1_Titel").Value = ""
		myRecordset.Fields("T10_Custom1_Value").Value = ""
		myRecordset.Fields("T10_Custom2_Titel").Value = ""
		myRecordset.Fields("T10_Custom2_Value").Value = ""
		myRecordset.Fields("T10_Custom3_Titel").Value = ""
		myRecordset.Fields("T10_Custom3_Value").Value = ""
		myRecordset.Fields("T10_Filter").Value = 0
		myRecordset.Fields("T10_ChangedBy").Value = LoginUserId
		myRecordset.Fields("T10_ChangedOn").Value = Today
		myRecordset.Update()

		CreateXXXRec = myRecordset.Fields("T10_ID").Value
		myRecordset.Close()
	End Function
End Module
