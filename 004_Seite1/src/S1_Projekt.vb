' Manages writing projects stored in table T01_Projekt. It loads a project's settings into the
' shared AKtPrjData and RSOptionen containers, fills and reads the project settings form, and
' saves, copies, logically deletes, closes, lists, backs up and restores the project record.
' Load_ProjektData opens a project: it closes any open one, calls Load_ProjektMetaData, fills the
' desk's lists and progress display, and ends with Set_ProjectBackground. Show_ProjektData resets
' the form with ClearProjektMaske before copying AKtPrjData into it, and Save_Projekt reads the
' same controls back and then reloads the metadata. Database work sits between DB_OpenForReading
' or DB_OpenForWriting and CloseDBCon, and the backup and restore routines share one fixed line
' order.
Imports ADODB
Imports System.IO
Imports TXSpell
Imports Seite_1.S1_Database
Imports Seite_1.S1_Definitions
Imports Seite_1.S1_GlobalFunctions
Imports Seite_1.S1_Customization



Module S1_Projekt

#Region "Deklarationsteil"
    ''' <summary>
    ''' Paper formats shown in cb_Papierformate, in the same order, so a combo index is also an
    ''' index into this array. Entry 0 is handled as the user-defined size: Load_ProjektMetaData
    ''' overwrites its width and length, and Show_ProjektData shows the custom-size panel only for
    ''' index 0.
    ''' </summary>
    Public PaperSizes() As ty_PaperSize                                       ' enthält alle verfügbaren Druckerpapierformate
    ''' <summary>
    ''' True only while Close_Projekt runs. It is set at its start and cleared at its end, so other
    ''' code can see that a project is being torn down.
    ''' </summary>
    Public ProjectClosing As Boolean = False
    ''' <summary>
    ''' Filled field by field from T01_Projekt by Load_ProjektMetaData and read by the display,
    ''' background and progress routines. Close_Projekt sets only T01_ID back to 0 and leaves the
    ''' other fields as they were.
    ''' </summary>
    Public AKtPrjData As ty_S1_Projekt = Nothing                              ' Enthält aktuell geladene Projektdaten
    ''' <summary>
    ''' Hyphenation settings of the loaded project, copied from the T44_SilbentrennungsOptionen row
    ''' that matches the project and its language.
    ''' </summary>
    Public RSOptionen As ty_Silbentrennung = Nothing


#End Region


#Region "Allgemeine Prozeduren"

    ''' <summary>
    ''' Called by Show_ProjektData before it fills in real values, and usable alone to prepare the
    ''' form for a new project. The ID box is set to "0", which Save_Projekt treats as a request to
    ''' create a new record.
    ''' </summary>
    Public Sub ClearProjektMaske()
        '==============================================================================================================================================
        ' Funktion: Setzt alle Steuerelemente der Maske Projektdaten auf Standartwerte zurück
        ' Parameter: -
        ' Rückgabe: -
        '==============================================================================================================================================

        Dim AKtString As String = ""
        ' Get_InstalledFonts yields a comma-separated list that is split into single names for the
        ' title font combo.
        Dim InstFonts() As String = Get_InstalledFonts().Split(CChar(","))
        Dim ix As Integer = 0
        Dim fx As Integer = 0
        Dim pos As Integer = 0

        ' The Loading flag is raised before any control is touched and lowered at the end, so the
        ' form's change handlers can ignore the values set here.
        With Form_Projekt

            ' ########################################################    WICHTIG ########################
            ' Damit verhindert wird, daß während des Ladevorgangs irgendwelche Eigenschaften gesetzt werden:
            .Loading = True
            ' ########################################################################################

            '........................................................ Projektdaten
            .t_PRJ_ID.Text = "0"

            ' ......................................................... Papierformate eintragen
            .cb_Papierformate.Items.Clear()
            ' PaperSizes must already be filled, because UBound and the index-0 selection below
            ' need at least one entry. Each line reads width x length (name), for example "210 mm
            ' x 297 mm (A4)" for an entry with those values.
            For ix = 0 To UBound(PaperSizes)
                AKtString = PaperSizes(ix).T42_Breite.ToString & " mm x " & PaperSizes(ix).T42_Laenge.ToString & " mm (" & PaperSizes(ix).T42_Bezeichnung & ")"
                .cb_Papierformate.Items.Add(AKtString)
            Next ix
            ' The combo keeps a reference to the PaperSizes array itself in its Tag, so later
            ' changes to PaperSizes(0) are visible through the Tag as well.
            .cb_Papierformate.Tag = PaperSizes
            ' Index 0 is the user-defined entry, so a cleared form starts with the custom paper
            ' size selected.
            .cb_Papierformate.SelectedIndex = 0

            ' ......................................................... Papierfarbe vorbesetzen
            .pan_PColor1.BorderStyle = BorderStyle.FixedSingle
            .pan_PColor2.BorderStyle = BorderStyle.None
            .pan_PColor3.BorderStyle = BorderStyle.None
            ' The first swatch is marked with a single border and its colour is stored as an ARGB
            ' integer in text form, which Save_Projekt turns back into a number with CInt.
            .t_PaperColor.Text = .pan_PColor1.BackColor.ToArgb.ToString

            ' ......................................................... Seitenränder
            .nud_links.Value = 25
            .nud_rechts.Value = 20
            .nud_oben.Value = 30
            .nud_unten.Value = 30
            .ch_Spiegeln.Checked = False
            .ch_Doppelseite.Checked = False
            .ch_ShowKapTitel.Checked = True
            .frm_Titelformatierung.Visible = True

            ' ......................................................... Titelformatierung
            .cb_TitlelFont.Items.Clear()
            ' fx ends as the index of the last font whose name contains "Courier". If there is no
            ' such font, fx stays 0 and the first font in the list is selected.
            For Each TitleFont As String In InstFonts
                .cb_TitlelFont.Items.Add(TitleFont)
                If TitleFont.Contains("Courier") Then
                    fx = pos
                End If
                pos = pos + 1
            Next

            ' The size and body combos are set by index, so these defaults depend on the order of
            ' the items in those combos.
            .cb_TitlelFont.SelectedIndex = fx
            .cb_TitleSize.SelectedIndex = 2
            .pic_Align_Left.BorderStyle = BorderStyle.FixedSingle
            .pic_Align_Center.BorderStyle = BorderStyle.FixedSingle
            .pic_Align_Right.BorderStyle = BorderStyle.FixedSingle
            .pic_Bold.BorderStyle = BorderStyle.FixedSingle
            .pic_Italic.BorderStyle = BorderStyle.FixedSingle

            ' ......................................................... Textformatierung
            .cb_BodyFont.SelectedIndex = 1
            .cb_BodySize.SelectedIndex = 3
            .nud_EinzugLinks.Value = 5
            .nud_Zeilenabstand.Value = 150
            .nud_AbsatzAbstandVor.Value = 0
            .nud_AbsatzAbstandNach.Value = 0
            .rb_normal.Checked = True

            ' ......................................................... Zielvorgaben
            If ProgramCategory > 1 Then
                ' The goals panel and its defaults are used only when ProgramCategory is above 1.
                ' Save_Projekt applies the same test before it checks or writes the weekly goal.
                .pan_Ziele.Visible = True
                .t_Wochenziel.Text = "5000"
                .rb_Worte.Checked = True
                .rb_5Tage.Checked = True
                .dt_Start.Value = Today
            Else
                .pan_Ziele.Visible = False
            End If

            ' ........................................................ Buttons
            .btn_Select_Kapitel.Enabled = False                    ' Kapitelauswahl gesperrt, bevor Projekt angelegt ist
            ' A Tag of 0 marks the form as unchanged. The form's handlers and Save_Projekt use
            ' this marker, and Save_Projekt resets it to 0 after a successful write.
            .btn_OK_Projekt.Tag = 0                                ' Kennzeichnung, daß noch keine Daten geändert worden sind
            .frm_Seitenränder.BackColor = Color.Transparent
            .frm_Titelformatierung.BackColor = Color.Transparent
            .frm_Absatzformat.BackColor = Color.Transparent
            .frm_Specials.BackColor = Color.Transparent
            .btn_ExecuteChanges.Enabled = False

            ' ########################################################    WICHTIG ########################
            ' Damit verhindert wird, daß während des Ladevorgangs irgendwelche Eigenschaften gesetzt werden:
            .Loading = False
            ' ########################################################################################

        End With

    End Sub

    ''' <summary>
    ''' Reads one T01_Projekt row into AKtPrjData, makes sure a hyphenation record exists for the
    ''' project's language, copies it into RSOptionen and applies the spell-check options to the
    ''' desk's TXSpell control. PRJ_ID goes through Val and CLng, so a non-numeric string becomes 0
    ''' and no project row is found. The database is opened for reading at the start and closed on
    ''' every exit path.
    ''' </summary>
    Public Sub Load_ProjektMetaData(ByVal PRJ_ID As String)
        '==============================================================================================================================================
        ' Funktion: Lädt Felder aus Tabelle T01_Projekt in globalen Datencontainer
        '           Diese Routine ist relevant beim Wechsel des Projektes
        ' Parameter: PRJ_ID         Projektschlüssel
        ' Rückgabe: -
        '==============================================================================================================================================

        Dim rs As New Recordset
        ' Second recordset for the T44 hyphenation options. The project recordset stays in use
        ' while this one is queried.
        Dim RS2 As New Recordset
        ' Key of a newly created hyphenation record; 0 or less means the creation did not succeed.
        Dim SB_ID As Long = 0


        ' Hintergrundbild rücksetzen:
        Form_Schreibtisch.BackgroundImage = Nothing

        ' >>>>>>>>>>>>>>>>>>>>>>>>>>>>
        DB_OpenForReading(False, False)
        ' >>>>>>>>>>>>>>>>>>>>>>>>>>>>
        If ACC_ExecSelect("Select * from T01_Projekt where (T01_ID = " & CLng(Val(PRJ_ID)).ToString & ")", rs) = 1 Then
            ' Each column is converted with CLng, CInt, CByte or CStr to the matching field of the
            ' container, so a Null in a numeric column or a value out of range makes the
            ' conversion throw.
            With AKtPrjData
                .T01_ID = CLng(rs.Fields.Item("T01_ID").Value)
                .T01_Bezeichnung = CStr(rs.Fields.Item("T01_Bezeichnung").Value.ToString)
                .T01_Zaehlung = CByte(rs.Fields.Item("T01_Zaehlung").Value)
                .T01_Wochenziel = CInt(rs.Fields.Item("T01_Wochenziel").Value)
                .T01_Arbeitstage = CByte(rs.Fields.Item("T01_Arbeitstage").Value)
                .T01_Startdatum = CDate(rs.Fields.Item("T01_Startdatum").Value)
                .T01_Schreibzielanzeige = CByte(rs.Fields.Item("T01_Schreibzielanzeige").Value)
                .T01_PapierformatRef = CLng(rs.Fields.Item("T01_PapierformatRef").Value)
                .T01_Papierbreite = CInt(rs.Fields.Item("T01_Papierbreite").Value)
                .T01_Papierhoehe = CInt(rs.Fields.Item("T01_Papierhoehe").Value)
                .T01_Papierfarbe = CInt(rs.Fields.Item("T01_Papierfarbe").Value)
                .T01_Rand_links = CInt(rs.Fields.Item("T01_Rand_links").Value)
                .T01_Rand_rechts = CInt(rs.Fields.Item("T01_Rand_rechts").Value)
                .T01_Rand_oben = CInt(rs.Fields.Item("T01_Rand_oben").Value)
                .T01_Rand_unten = CInt(rs.Fields.Item("T01_Rand_unten").Value)
                .T01_ReLi_spiegeln = CByte(rs.Fields.Item("T01_ReLi_spiegeln").Value)
                .T01_Doppelseite = CByte(rs.Fields.Item("T01_Doppelseite").Value)
                .T01_EinzugLinks = CByte(rs.Fields.Item("T01_EinzugLinks").Value)
                .T01_Anfuehrungszeichen = CByte(rs.Fields.Item("T01_Anfuehrungszeichen").Value)
                .T01_HL_Fontname = CStr(rs.Fields.Item("T01_HL_Fontname").Value.ToString)
                .T01_HL_FontSize = CByte(rs.Fields.Item("T01_HL_Fontsize").Value)
                .T01_HL_FontStyle = CByte(rs.Fields.Item("T01_HL_FontStyle").Value)
                .T01_HL_Align = CByte(rs.Fields.Item("T01_HL_Align").Value)
                .T01_Body_Fontname = CStr(rs.Fields.Item("T01_Body_Fontname").Value.ToString)
                .T01_Body_FontSize = CByte(rs.Fields.Item("T01_Body_FontSize").Value)
                .T01_Zeilenabstand = CInt(rs.Fields.Item("T01_Zeilenabstand").Value)
                .T01_AbsatzAbstandVor = CInt(rs.Fields.Item("T01_AbsatzAbstandVor").Value)
                .T01_AbsatzAbstandNach = CInt(rs.Fields.Item("T01_AbsatzAbstandNach").Value)
                .T01_ShowTitle = CByte(rs.Fields.Item("T01_ShowTitle").Value)
                ' The two blank-line columns are stored as numbers but kept as Booleans: only the
                ' value 1 gives True.
                .T01_LeerzeilenVorTitel = CByte(rs.Fields.Item("T01_LeerzeilenVorTitel").Value) = 1
                .T01_LeerzeilenNachTitel = CByte(rs.Fields.Item("T01_LeerzeilenNachTitel").Value) = 1
                .T01_LastCalendarUsed = CLng(rs.Fields.Item("T01_LastCalendarUsed").Value)
                .T01_LastYearUsed = CLng(rs.Fields.Item("T01_LastYearUsed").Value)
                .T01_Sprache = CByte(rs.Fields.Item("T01_Sprache").Value)
                .T01_IgnoreUpperCase = CByte(rs.Fields.Item("T01_IgnoreUpperCase").Value)
                .T01_IgnoreWebAdress = CByte(rs.Fields.Item("T01_IgnoreWebAdress").Value)
                .T01_IgnoreMailAdress = CByte(rs.Fields.Item("T01_IgnoreMailAdress").Value)
                .T01_MarkRepeatedWords = CByte(rs.Fields.Item("T01_MarkRepeatedWords").Value)
                .T01_IgnoreNumbers = CByte(rs.Fields.Item("T01_IgnoreNumbers").Value)
                .T01_IgnoreCase = CByte(rs.Fields.Item("T01_IgnoreCase").Value)
                .T01_Wörterbuch = CStr(rs.Fields.Item("T01_Wörterbuch").Value.ToString)
                .T01_Thesaurus = CStr(rs.Fields.Item("T01_Thesaurus").Value.ToString)
                .T01_DashBoardFarbe = CInt(rs.Fields.Item("T01_DashBoardFarbe").Value)
                .T01_DashBoardBild = CStr(rs.Fields.Item("T01_DashBoardBild").Value.ToString)
                ' A format reference of 0 means a user-defined size. Its stored width and height
                ' go into PaperSizes(0), and item 0 of the paper combo is rewritten in the same "w
                ' mm x h mm (name)" form that ClearProjektMaske uses. The combo must already hold
                ' that item, so ClearProjektMaske must have run first.
                If .T01_PapierformatRef = 0 Then
                    ' Fall, daß der Benutzer ein benutzerdefiniertes Format gewählt hatte
                    PaperSizes(0).T42_Breite = .T01_Papierbreite
                    PaperSizes(0).T42_Laenge = .T01_Papierhoehe
                    Dim AKtString As String = .T01_Papierbreite.ToString & " mm x " & .T01_Papierhoehe.ToString & " mm (" & PaperSizes(0).T42_Bezeichnung & ")"
                    Form_Projekt.cb_Papierformate.Items(0) = AKtString
                End If

                ' The lookup uses the project, its language and only active rows (T44_Filter = 0).
                ' When the count is 0, a record is created with Create_SilbentrennungRec and read
                ' back by its new key on a connection opened again, because the creation path may
                ' have closed it.
                If ACC_ExecSelect("Select * from T44_SilbentrennungsOptionen where (T44_ProjektRef = " & CLng(Val(PRJ_ID)).ToString & ") and (T44_Sprache = " & AKtPrjData.T01_Sprache.ToString & ") and (T44_Filter = 0)", RS2) = 0 Then
                    RS2.Close()

                    ' # Es wurde noch kein Datensatz für dieses Projekt angelegt -- Beim ersten Check vom Projektmanagement wird dieser automatisch erzeugt :

                    SB_ID = Create_SilbentrennungRec(CInt(PRJ_ID), AKtPrjData.T01_Sprache)
                    ' Both failure branches show a message, close the connection and leave before
                    ' RSOptionen is touched, so the container keeps the previous project's values.
                    If SB_ID > 0 Then
                        DB_OpenForReading(False, False)
                        If ACC_ExecSelect("Select * from T44_SilbentrennungsOptionen where (T44_ID = " & SB_ID & ")", RS2) = 0 Then
                            MsgBox("Neuer Datensatz für Silbentrennungs-Optionen konnte nicht angelegt werden", vbExclamation + vbOKOnly, " ! ! ABBRUCH ! !")
                            CloseDBCon()
                            Exit Sub
                        End If
                    Else
                        MsgBox("Neu angelegter Datensatz für Silbentrennungs-Optionen konnte nicht gelesen werden", vbExclamation + vbOKOnly, " ! ! ABBRUCH ! !")
                        CloseDBCon()
                        Exit Sub
                    End If
                End If
                ' In den Datencontainer übertragen:
                With RSOptionen
                    ' The project key comes from the parameter, and the other options come from
                    ' whichever T44 row RS2 now points to, either the one found at once or the one
                    ' just created.
                    .T44_ProjektRef = CInt(PRJ_ID)
                    .T44_Sprache = CByte(RS2.Fields.Item("T44_Sprache").Value)
                    .T44_TrennenGross = CByte(RS2.Fields.Item("T44_TrennenGross").Value)
                    .T44_ZeichenAmWortende = CByte(RS2.Fields.Item("T44_ZeichenAmWortende").Value)
                    .T44_ZeichenAmWortanfang = CByte(RS2.Fields.Item("T44_ZeichenAmWortanfang").Value)
                    .T44_TrennenKombiWorte = CByte(RS2.Fields.Item("T44_TrennenKombiWorte").Value)
                    .T44_SilbenVorTrennstelle = CByte(RS2.Fields.Item("T44_SilbenVorTrennstelle").Value)
                    .T44_SilbenNachTrennstelle = CByte(RS2.Fields.Item("T44_SilbenNachTrennstelle").Value)
                End With
                ' Festsetzen der Standardwerte:
                Use_RechtschreibOptionen(Form_Schreibtisch.TxSpellCheck)

                ' The connection is closed only after Use_RechtschreibOptionen has applied the
                ' options, so everything between the first read and here runs on one open
                ' connection.
                CloseDBCon()

            End With
        Else
            ' If the project row is missing, AKtPrjData keeps its earlier contents; callers such
            ' as Load_ProjektData still go on to update the desk.
            MsgBox("Projekt mit der ID " & PRJ_ID & " nicht gefunden", vbExclamation + vbOKOnly, " # DATENBANK-FEHLER #  / Load_ProjektMetaData")
            If rs.State = ObjectStateEnum.adStateOpen Then rs.Close()
            CloseDBCon()
        End If

    End Sub

    ''' <summary>
    ''' Shows the project's background on the desk. If T01_DashBoardBild holds a file name, an image
    ''' is loaded, the back colour becomes black and the logo is hidden. Otherwise the stored ARGB
    ''' colour is applied through Set_BGColor.
    ''' </summary>
    Public Sub Set_ProjectBackground()
        '==============================================================================================================================================
        ' Funktion: Setzt das Hintergrundbild des Projektes oder, falls keines gewählt ist, die gespeicherte Hintergrundfarbe
        ' Parameter: -
        ' Rückgabe: -
        '==============================================================================================================================================
        Dim BGFileName As String = AKtPrjData.T01_DashBoardBild

        ' A string compared with > "" is true for any non-empty name, so an empty DashBoardBild
        ' selects the colour branch.
        If BGFileName > "" Then
            ' Hintergrundbild laden
            If Form_Schreibtisch.HintergrundbildPfad > "" Then
                ' A non-empty HintergrundbildPfad on the desk form that differs from the project's
                ' file wins over the project's file. Load_ProjektData and Close_Projekt clear that
                ' path, so on opening a project the stored file is the one that is used.
                If BGFileName <> Form_Schreibtisch.HintergrundbildPfad Then
                    Load_BGImage(Form_Schreibtisch.BackgroundImage, Form_Schreibtisch.HintergrundbildPfad)
                Else
                    Load_BGImage(Form_Schreibtisch.BackgroundImage, BGFileName)
                End If
            Else
                Load_BGImage(Form_Schreibtisch.BackgroundImage, BGFileName)
            End If
            ' Black fills any area the image does not cover, and the logo is hidden so it does not
            ' show on top of the picture.
            Form_Schreibtisch.BackColor = Color.Black
            Form_Schreibtisch.pic_Logo.Visible = False
        Else
            ' Gespeicherte Hintergrundfarbe einsetzen
            Set_BGColor(Color.FromArgb(AKtPrjData.T01_DashBoardFarbe))
        End If

    End Sub
    ''' <summary>
    ''' Opens a project on the desk. An open project (desk ID above 0) is closed first. Then the
    ''' metadata is loaded, the ID is written to both forms, the menus and the lists of characters,
    ''' places, objects and research entries are filled, the calendar is loaded, the writing-goal
    ''' display is set up, and the background is applied last. The desk's ID box must hold an
    ''' integer, because CInt is applied to it.
    ''' </summary>
    Public Sub Load_ProjektData(ByVal PRJ_ID As String)
        '==============================================================================================================================================
        ' Funktion: Lädt das Projekt mit der übergebenen ID in den Datencontainer und setzt alle relevanten Felder
        ' Parameter: PRJ_ID
        ' Rückgabe: -
        '==============================================================================================================================================

        If CInt(Form_Schreibtisch.t_PRJ_ID.Text) > 0 Then
            ' Ein vorher geladenes Projekt vorher schliessen!
            Close_Projekt()
        End If


        ' Must run before the rest, because the title, the goal display setting and the background
        ' below all read AKtPrjData.
        Load_ProjektMetaData(PRJ_ID)        ' Alle Projektdaten in den Datencontainer laden mit Ausnahme der Maske ProjektFlags

        '..................................................... ProjektID merken. Hintergrundfarbe und Logo
        '                                                      Form_Schreibtisch setzen
        Form_Schreibtisch.pan_Fortschritt.Visible = False       ' Schreibziel-Anzeige in Form_Schreibtisch  (wird gleich geprüft, ob das Schreibziel aktiv ist und eingeblendet werden soll)
        ' The ID is kept as text in both forms' ID boxes. Later routines read it from there, for
        ' example Save_Projekt from Form_Projekt and the close check above from Form_Schreibtisch.
        Form_Projekt.t_PRJ_ID.Text = PRJ_ID.ToString
        Form_Schreibtisch.t_PRJ_ID.Text = PRJ_ID.ToString
        Form_Schreibtisch.lbl_Projekttitel.Text = "Projekt: " & AKtPrjData.T01_Bezeichnung
        Form_Schreibtisch.pic_Manuskript.Visible = True
        Form_Schreibtisch.btx_Manuskript.Text = " Kapitelauswahl"
        Form_Schreibtisch.btx_Manuskript.Visible = True

        ' Aktivierung der Menufunktionen:
        Form_Schreibtisch.menubtn_Close_Projekt.Enabled = True
        Form_Schreibtisch.menubtn_Open_Project.Enabled = True
        ' Turns on the menu functions that need a loaded project. Close_Projekt disables the close
        ' entry again.
        Set_ProjektDataFunctions(True)

        ' ..................................................... Datengrid-Felder für Charaktere, Orte, Objekte etc. laden:

        Load_CharaktereListe(PRJ_ID, Form_Schreibtisch.dgv_Charaktere)
        Load_OrteListe(PRJ_ID, Form_Schreibtisch.dgv_Orte)
        Load_ObjekteListe(PRJ_ID, Form_Schreibtisch.dgv_Objekte)
        Load_RecherchenListe(PRJ_ID, Form_Schreibtisch.dgv_Recherche)
        Load_Kalender(PRJ_ID)

        ' Prüfen, ob ein Schreibziel definiert wurde und ob die Fortschritts-Anzeigen ein- oder ausgeblendet sind.
        If IsSchreibzielAktiv(PRJ_ID) Then
            ' The counter values are kept in shared variables: the current word count, yesterday's
            ' count (derived with the help of the current one) and the count at the start of the
            ' goal, which is read while a reading connection is open.
            AnzWorteImProjekt = GetZählerstand(CLng(PRJ_ID))          ' ermittelt und speichert den aktuellen Zählerstand der Metadaten
            WortZählerstandGestern = GetZählerstandVonGestern(CLng(PRJ_ID), AnzWorteImProjekt)
            DB_OpenForReading(False, False)
            Dim TagesRS As New Recordset
            WortZählerstandStart = GetStartZählerstand(CLng(PRJ_ID))    ' Speichert den Zählerstand bei Beginn des Schreibziels
            CloseDBCon()
            With Form_Schreibtisch
                .Show_Fortschritt()
                ' A display flag of 1 shows the progress panel, and the toggle button's Tag (1
                ' shown, 0 hidden) and caption are set to match. Any other value hides the panel
                ' but still shows the toggle.
                If AKtPrjData.T01_Schreibzielanzeige = 1 Then
                    .btn_ToggleDisplay.Tag = 1
                    .btn_ToggleDisplay.Text = "Anzeige ausblenden"
                    .pan_Fortschritt.Visible = True
                Else
                    .btn_ToggleDisplay.Tag = 0
                    .btn_ToggleDisplay.Text = "Anzeige einblenden"
                    .pan_Fortschritt.Visible = False
                End If
                Form_Schreibtisch.btn_ToggleDisplay.Visible = True
            End With
        Else
            ' Without an active goal both the panel and its toggle stay hidden.
            Form_Schreibtisch.pan_Fortschritt.Visible = False
            Form_Schreibtisch.btn_ToggleDisplay.Visible = False
        End If
        Form_Schreibtisch.pic_Schreibziel.Visible = True
        Form_Schreibtisch.lbl_Schreibziel.Visible = True

        ' ##########################################################################################
        '  Fall-weise Partikularisierung der Benutzeroberfläche:
        Select Case ProgramCategory
            Case 1
            Case 2
            Case 3
            Case 4
        End Select


        ' ########################################################################################         BILDER

        Form_Schreibtisch.HintergrundbildPfad = ""

        ' HintergrundbildPfad was cleared just before, so Set_ProjectBackground loads the image
        ' stored with the project and not a path left from an earlier project.
        Set_ProjectBackground()     ' lädt das gewählte Bild per API ! oder wählt eine Farbe

    End Sub

    ''' <summary>
    ''' Fills Form_Projekt from AKtPrjData and shows it at the given position. ClearProjektMaske
    ''' runs first, so any value that matches no case below keeps its default from there. The
    ''' Loading flag is raised again for the whole fill, because ClearProjektMaske has lowered it at
    ''' its end.
    ''' </summary>
    Public Sub Show_ProjektData(ByVal WinTop As Integer, ByVal WinLeft As Integer)
        '==============================================================================================================================================
        ' Funktion: Allgemeine Routine, setzt alle Steuerelemente der Projektmaske auf die Werte, die im Control-Block enthalten sind
        '           Generation aus der Prozedur heraus: Show_ProjectData
        ' Parameter: WinTop, WinLeft
        ' Rückgabe: -
        '==============================================================================================================================================

        Dim Zaehlung As Byte = 0
        Dim AKtColor As Color
        Dim ix As Integer = 0
        Dim e As New EventArgs

        ' The reset also refills the paper and font combos, which the index and font lookups below
        ' need.
        ClearProjektMaske()

        With Form_Projekt

            ' ########################################################    WICHTIG ########################
            ' Damit verhindert wird, daß während des Ladevorgangs irgendwelche Eigenschaften gesetzt werden:
            .Loading = True
            ' ########################################################################################

            ' Projektdaten 
            .Top = WinTop
            ' Position is set before the data so the form appears at the caller's place when Show
            ' is called at the end.
            .Left = WinLeft
            .t_PRJ_ID.Text = AKtPrjData.T01_ID.ToString
            ' Selects the entry whose T42_ID equals the stored format reference. Index 0 shows the
            ' custom-size panel with the project's own width and height; any other index shows
            ' that format's fixed size and hides the panel.
            For ix = 0 To PaperSizes.Length - 1
                If PaperSizes(ix).T42_ID = AKtPrjData.T01_PapierformatRef Then
                    .cb_Papierformate.SelectedIndex = ix
                    If ix = 0 Then
                        .pan_UserdefiniedPapersize.Visible = True
                        .t_PBreite.Text = AKtPrjData.T01_Papierbreite.ToString
                        .t_PLaenge.Text = AKtPrjData.T01_Papierhoehe.ToString
                    Else
                        .t_PBreite.Text = PaperSizes(ix).T42_Breite.ToString
                        .t_PLaenge.Text = PaperSizes(ix).T42_Laenge.ToString
                        .pan_UserdefiniedPapersize.Visible = False
                    End If
                End If
            Next ix
            ' The stored ARGB integer is compared with each swatch's BackColor. A match runs the
            ' form's own click handler with an empty EventArgs so the swatch is marked as if
            ' clicked. Without a match only the text box receives the number.
            AKtColor = Color.FromArgb(AKtPrjData.T01_Papierfarbe)
            If AKtColor.Equals(.pan_PColor1.BackColor) Then
                .pan_PColor_Click(.pan_PColor1, e)
            End If
            If AKtColor.Equals(.pan_PColor2.BackColor) Then
                .pan_PColor_Click(.pan_PColor2, e)
            End If
            If AKtColor.Equals(.pan_PColor3.BackColor) Then
                .pan_PColor_Click(.pan_PColor3, e)
            End If
            .t_PaperColor.Text = AKtPrjData.T01_Papierfarbe.ToString
            .frm_Seitenränder.BackColor = Color.Transparent
            ' The NumericUpDown values come straight from the container, so stored values outside
            ' a control's Minimum and Maximum raise an exception here.
            .nud_links.Value = AKtPrjData.T01_Rand_links
            .nud_rechts.Value = AKtPrjData.T01_Rand_rechts
            .nud_oben.Value = AKtPrjData.T01_Rand_oben
            .nud_unten.Value = AKtPrjData.T01_Rand_unten
            .ch_Spiegeln.Checked = AKtPrjData.T01_ReLi_spiegeln = 1
            .ch_Doppelseite.Checked = AKtPrjData.T01_Doppelseite = 1
            .ch_ShowKapTitel.Checked = AKtPrjData.T01_ShowTitle = 1
            ' The title-format frame is visible only when ShowTitle is 1, the same rule as the
            ' check box above it.
            .frm_Titelformatierung.Visible = AKtPrjData.T01_ShowTitle = 1
            ' Titelformatierung
            Find_Font(.cb_TitlelFont, AKtPrjData.T01_HL_Fontname)
            ' Find_Font is given a combo and the text to select. The sizes are passed as text, so
            ' the size combos hold their numbers as strings.
            Find_Font(.cb_TitleSize, AKtPrjData.T01_HL_FontSize.ToString)
            ' FontStyle holds bold as bit 1 and italic as bit 2, as Save_Projekt builds it. A 3D
            ' border marks an active button: 3 shows both pressed, 0 neither.
            Select Case AKtPrjData.T01_HL_FontStyle
                Case 0      ' kein Style
                    .pic_Bold.BorderStyle = BorderStyle.FixedSingle
                    .pic_Italic.BorderStyle = BorderStyle.FixedSingle
                Case 1      ' bold
                    .pic_Bold.BorderStyle = BorderStyle.Fixed3D
                    .pic_Italic.BorderStyle = BorderStyle.FixedSingle
                Case 2      ' italic
                    .pic_Bold.BorderStyle = BorderStyle.FixedSingle
                    .pic_Italic.BorderStyle = BorderStyle.Fixed3D
                Case 3      ' bold + italic
                    .pic_Bold.BorderStyle = BorderStyle.Fixed3D
                    .pic_Italic.BorderStyle = BorderStyle.Fixed3D
            End Select
            ' Alignment 0, 1 or 2 presses left, centre or right. Another value leaves all three
            ' flat, as ClearProjektMaske left them.
            Select Case AKtPrjData.T01_HL_Align
                Case 0      ' left
                    .pic_Align_Left.BorderStyle = BorderStyle.Fixed3D
                    .pic_Align_Center.BorderStyle = BorderStyle.FixedSingle
                    .pic_Align_Right.BorderStyle = BorderStyle.FixedSingle
                Case 1      ' center
                    .pic_Align_Left.BorderStyle = BorderStyle.FixedSingle
                    .pic_Align_Center.BorderStyle = BorderStyle.Fixed3D
                    .pic_Align_Right.BorderStyle = BorderStyle.FixedSingle
                Case 2      ' right
                    .pic_Align_Left.BorderStyle = BorderStyle.FixedSingle
                    .pic_Align_Center.BorderStyle = BorderStyle.FixedSingle
                    .pic_Align_Right.BorderStyle = BorderStyle.Fixed3D
            End Select
            ' Textformatierung
            .frm_Absatzformat.BackColor = Color.Transparent
            Find_Font(.cb_BodyFont, AKtPrjData.T01_Body_Fontname)
            Find_Font(.cb_BodySize, AKtPrjData.T01_Body_FontSize.ToString)
            .nud_EinzugLinks.Value = AKtPrjData.T01_EinzugLinks
            .nud_Zeilenabstand.Value = AKtPrjData.T01_Zeilenabstand
            .nud_AbsatzAbstandVor.Value = AKtPrjData.T01_AbsatzAbstandVor
            .nud_AbsatzAbstandNach.Value = AKtPrjData.T01_AbsatzAbstandNach

            ' Quote styles 1 to 3 match the three radio buttons that Save_Projekt maps back to the
            ' same numbers. Any other value keeps rb_normal from the reset.
            Select Case AKtPrjData.T01_Anfuehrungszeichen
                Case 1
                    .rb_normal.Checked = True
                Case 2
                    .rb_Chevrons.Checked = True
                Case 3
                    .rb_ObenUnten.Checked = True
            End Select

            ' Zielvorgaben
            .t_Wochenziel.Text = AKtPrjData.T01_Wochenziel.ToString
            Zaehlung = AKtPrjData.T01_Zaehlung
            ' Counting mode 0 selects words and every other value selects lines. Save_Projekt
            ' writes only 0 or 1.
            Select Case Zaehlung
                Case 0
                    .rb_Worte.Checked = True
                Case Else
                    .rb_Zeilen.Checked = True
            End Select
            Zaehlung = AKtPrjData.T01_Arbeitstage
            ' Only 5 or 7 working days are accepted. Any other stored value shows a message box,
            ' and the radio buttons keep the state ClearProjektMaske gave them.
            Select Case Zaehlung
                Case 5
                    .rb_5Tage.Checked = True
                Case 7
                    .rb_7Tage.Checked = True
                Case Else
                    MsgBox("Unzulässiger Wert für Arbeitstage pro Woche!", vbExclamation + vbOKOnly, " > FEHLENDE ODER FALSCHE EINGABE <")
            End Select
            .dt_Start.Value = AKtPrjData.T01_Startdatum
            Select Case AKtPrjData.T01_Schreibzielanzeige
                Case 0
            End Select

            '...........................................   Speicherung der Berechtigungs-Flags im Control-Feld für weitere Prüfungen

            ' 7.4.2020:

            If Form_Manuskript.Visible Then
                ' The chapter selection button is hidden and disabled while the manuscript editor
                ' is open, and offered otherwise.
                .btn_Select_Kapitel.Visible = False
                .btn_Select_Kapitel.Enabled = False
            Else
                .btn_Select_Kapitel.Visible = True
                .btn_Select_Kapitel.Enabled = True
            End If
            .btn_OK_Projekt.Visible = True
            .btn_OK_Projekt.Enabled = True
            ' Tag 0 marks the freshly filled form as unchanged; the save and apply buttons are
            ' enabled for the loaded project.
            .btn_OK_Projekt.Tag = 0
            .btn_ExecuteChanges.Enabled = True
            Form_Schreibtisch.menubtn_Delete_Project.Enabled = True
            ' ########################################################    WICHTIG ########################
            ' Damit verhindert wird, daß während des Ladevorgangs irgendwelche Eigenschaften gesetzt werden:

            .Loading = False
            ' ########################################################################################

            .Show()

        End With

    End Sub

    ''' <summary>
    ''' Writes the form's values into T01_Projekt and returns True on success. With ID 0 a new
    ''' record is created first and its key is put into the ID box, so a second save updates that
    ''' record. After the write the spelling and hyphenation options are saved, the metadata is
    ''' reloaded into AKtPrjData and the background is applied again. It returns False when the
    ''' plausibility check fails or the record cannot be opened.
    ''' </summary>
    Public Function Save_Projekt() As Boolean
        '==============================================================================================================================================
        ' Funktion: Speicherung der Projektdaten
        ' Parameter: -
        ' Rückgabe: True, wenn Datenspeicherung erfolgreich, andernfalls False
        '==============================================================================================================================================

        Dim RS As New Recordset
        ' Collects messages from the plausibility check. Any non-empty text stops the save before
        ' the database is opened.
        Dim PlausCheck As String = ""
        Dim PRJ_ID As Long = 0
        Dim Anfzs As Byte = 0

        With Form_Projekt

            ' ............................................ Plausibilitätsprüfung
            If ProgramCategory > 1 Then
                CheckIntValue(.t_Wochenziel.Text, PlausCheck, "Wochenziel")
            End If
            ' Only the weekly goal is checked, and only when goals are in use (ProgramCategory
            ' above 1).
            If PlausCheck > "" Then
                MsgBox(PlausCheck, vbOKOnly, "Plausibilitätsprüfung")
                Return False
            End If

            ' ............................................ Datenankopplung & Öffnen
            DB_OpenForWriting(False)
            ' The form's ID box decides between creating and updating. CLng throws if the box does
            ' not hold a number.
            PRJ_ID = CLng(.t_PRJ_ID.Text)

            ' ............................................ Datensatz ggf. anlegen
            If PRJ_ID = 0 Then
                ' Projekt neu anlegen
                PRJ_ID = CreateProjektRec()
                ' The new key is written back at once, so the select below and later saves use it.
                .t_PRJ_ID.Text = PRJ_ID.ToString
            End If

            ' ............................................ Datensatz sperren & öffnen
            If ACC_ExecSelect("Select * from T01_Projekt where (T01_ID = " & PRJ_ID.ToString & ")", RS) = 1 Then

                ' ............................................ Datensatz aktualisieren
                RS.Fields.Item("T01_Bezeichnung").Value = Form_Kapitelmanager.t_Projekttitel.Text
                ' The paper reference is read through the combo index into PaperSizes, which works
                ' because ClearProjektMaske filled the combo in array order.
                RS.Fields.Item("T01_PapierformatRef").Value = PaperSizes(.cb_Papierformate.SelectedIndex).T42_ID
                RS.Fields.Item("T01_Papierbreite").Value = .nud_Breite.Value
                RS.Fields.Item("T01_Papierhoehe").Value = .nud_Höhe.Value
                ' The colour text set by the swatches or ClearProjektMaske is turned back into the
                ' ARGB integer.
                RS.Fields.Item("T01_Papierfarbe").Value = CInt(.t_PaperColor.Text)
                RS.Fields.Item("T01_Rand_links").Value = .nud_links.Value
                RS.Fields.Item("T01_Rand_rechts").Value = .nud_rechts.Value
                RS.Fields.Item("T01_Rand_oben").Value = .nud_oben.Value
                RS.Fields.Item("T01_Rand_unten").Value = .nud_unten.Value
                If .ch_Spiegeln.Checked Then
                    RS.Fields.Item("T01_ReLi_spiegeln").Value = 1
                Else
                    RS.Fields.Item("T01_ReLi_spiegeln").Value = 0
                End If
                If .ch_Doppelseite.Checked Then
                    RS.Fields.Item("T01_Doppelseite").Value = 1
                Else
                    RS.Fields.Item("T01_Doppelseite").Value = 0
                End If
                If .ch_ShowKapTitel.Checked Then
                    RS.Fields.Item("T01_ShowTitle").Value = 1
                Else
                    RS.Fields.Item("T01_ShowTitle").Value = 0
                End If
                ' Titelformatierung
                RS.Fields.Item("T01_HL_Fontname").Value = .cb_TitlelFont.Text
                RS.Fields.Item("T01_HL_Fontsize").Value = CInt(.cb_TitleSize.Text)
                ' The two title style buttons are combined as bits: bold gives 1, italic adds 2,
                ' so bold and italic gives 3, matching the cases in Show_ProjektData.
                If .pic_Bold.BorderStyle = BorderStyle.Fixed3D Then
                    Anfzs = 1
                End If
                If .pic_Italic.BorderStyle = BorderStyle.Fixed3D Then
                    Anfzs = Anfzs Or CByte(2)
                End If
                RS.Fields.Item("T01_HL_FontStyle").Value = Anfzs

                ' The checks run left, centre, right, so if more than one button shows a 3D border
                ' the last match is kept. If none does, the stored alignment stays as it was.
                If .pic_Align_Left.BorderStyle = BorderStyle.Fixed3D Then
                    RS.Fields.Item("T01_HL_Align").Value = 0
                End If
                If .pic_Align_Center.BorderStyle = BorderStyle.Fixed3D Then
                    RS.Fields.Item("T01_HL_Align").Value = 1
                End If
                If .pic_Align_Right.BorderStyle = BorderStyle.Fixed3D Then
                    RS.Fields.Item("T01_HL_Align").Value = 2
                End If
                ' Textformatierung
                RS.Fields.Item("T01_Body_Fontname").Value = .cb_BodyFont.Text
                RS.Fields.Item("T01_Body_FontSize").Value = CInt(.cb_BodySize.Text)
                RS.Fields.Item("T01_EinzugLinks").Value = .nud_EinzugLinks.Value
                RS.Fields.Item("T01_Zeilenabstand").Value = .nud_Zeilenabstand.Value
                RS.Fields.Item("T01_AbsatzAbstandVor").Value = .nud_AbsatzAbstandVor.Value
                RS.Fields.Item("T01_AbsatzAbstandNach").Value = .nud_AbsatzAbstandNach.Value
                ' As with alignment, only a checked quote-style button writes a value; with none
                ' checked the column keeps its old value.
                If .rb_normal.Checked Then
                    RS.Fields.Item("T01_Anfuehrungszeichen").Value = 1
                End If
                If .rb_Chevrons.Checked Then
                    RS.Fields.Item("T01_Anfuehrungszeichen").Value = 2
                End If
                If .rb_ObenUnten.Checked Then
                    RS.Fields.Item("T01_Anfuehrungszeichen").Value = 3
                End If
                ' Zielvorgaben
                If ProgramCategory > 1 Then
                    ' Goal fields are written only when ProgramCategory is above 1; otherwise the
                    ' stored goal, counting mode, days and start date stay unchanged.
                    RS.Fields.Item("T01_Wochenziel").Value = CInt(.t_Wochenziel.Text)
                    If .rb_Worte.Checked Then
                        RS.Fields.Item("T01_Zaehlung").Value = 0
                    Else
                        RS.Fields.Item("T01_Zaehlung").Value = 1
                    End If
                    If .rb_5Tage.Checked Then
                        RS.Fields.Item("T01_Arbeitstage").Value = 5
                    End If
                    If .rb_7Tage.Checked Then
                        RS.Fields.Item("T01_Arbeitstage").Value = 7
                    End If
                    RS.Fields.Item("T01_Startdatum").Value = .dt_Start.Value
                End If
                ' The change marker is cleared only after Update, so a failed write leaves the
                ' form marked as changed.
                RS.Update()
                RS.Close()
                .btn_OK_Projekt.Tag = 0
                ' The connection is closed before Save_RechtschreibOptionen runs.
                CloseDBCon()

                ' Rechtschreib- und Silbentrennungsregeln speichern:
                Save_RechtschreibOptionen()
            Else
                MsgBox("Projekt mit ID " & .t_PRJ_ID.Text & " nicht gefunden!", vbExclamation + vbOKOnly, " # DATENBANK-FEHLER # ")
                CloseDBCon()
                Return False
            End If      ' Erfolgsbedingung Recordset öffnen

            ' %%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%
            ' Wenn das erste Mal ein Projekt angelegt bzw. gespeichert wird, dann kann auch die Projektauswahl aufgerufen werden:

            If NewDB Then
                Form_Schreibtisch.menubtn_Open_Project.Enabled = True
            End If
            ' %%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%

            Load_ProjektMetaData(PRJ_ID.ToString)
            ' The metadata reload just above runs Load_ProjektMetaData again, so AKtPrjData holds
            ' what was written, and the background is then drawn from the saved settings. NewDB is
            ' cleared after the first successful save, once the open-project menu entry has been
            ' enabled.
            Set_ProjectBackground()
            NewDB = False
        End With

        Return True

    End Function
    ''' <summary>
    ''' Creates a new T01_Projekt record and copies the settings of project PRJ_ID into it, taking
    ''' the title from Form_ProjektKopieren. The new start date and change date are today, and the
    ''' change user is the logged-in user. Only the project row is copied here. Returns the new key,
    ''' or 0 when no project was given or one of the two rows was not found.
    ''' </summary>
    Public Function Copy_Projekt(ByVal PRJ_ID As Long) As Long
        '==============================================================================================================================================
        ' Funktion: Kopiert das aktuelle Projekt und legt es neu als Copy + xxx an
        '           Alle projekt-abhängigen Prozeduren müssen im Sub aufgerufen hinzugefügt und im Prp-File registriert werden.
        ' Parameter: PRJ_ID
        ' Rückgabe: Neuer Projektschlüssel oder 0, wenn Kopiervorgang abgebrochen
        '==============================================================================================================================================
        Dim CopyRS As New Recordset
        Dim PRJRS As New Recordset
        Dim NewPRJ_ID As Long = 0

        ' Sicherheitsabfrage, falls noch kein Projekt bearbeitet wurde
        If PRJ_ID = 0 Then
            ' ID 0 returns before the database is opened, so nothing is created.
            MsgBox("Du hast noch kein Projekt zur Bearbeitung ausgewwählt!", vbInformation + vbOKOnly, " * HINWEIS *")
            Return 0
        End If

        ' The connection is opened for writing before CreateProjektRec allocates the new key,
        ' which happens before the source row is even checked.
        DB_OpenForWriting(False)

        With Form_Projekt

            ' Neuen Projektschlüssel vorbereiten
            NewPRJ_ID = CreateProjektRec()

            'Projektdatei - Master:
            If ACC_ExecSelect("Select * from T01_Projekt where (T01_ID = " & PRJ_ID.ToString & ")", CopyRS) = 1 Then
                ' Empfangsfeld öffnen Projektdatei - Empfänger:
                If ACC_ExecSelect("Select * from T01_Projekt where (T01_ID = " & NewPRJ_ID.ToString & ")", PRJRS) = 1 Then

                    ' The new title comes from the copy dialog's text box, not from the source
                    ' row.
                    PRJRS.Fields.Item("T01_Bezeichnung").Value = Form_ProjektKopieren.t_Projekttitel.Text

                    PRJRS.Fields.Item("T01_LastChapterRef").Value = CopyRS.Fields.Item("T01_LastChapterRef").Value
                    PRJRS.Fields.Item("T01_Zaehlung").Value = CopyRS.Fields.Item("T01_Zaehlung").Value
                    PRJRS.Fields.Item("T01_Wochenziel").Value = CopyRS.Fields.Item("T01_Wochenziel").Value
                    PRJRS.Fields.Item("T01_Arbeitstage").Value = CopyRS.Fields.Item("T01_Arbeitstage").Value
                    ' The copy starts its writing-goal period today instead of taking over the
                    ' source's start date.
                    PRJRS.Fields.Item("T01_Startdatum").Value = Today
                    PRJRS.Fields.Item("T01_Schreibzielanzeige").Value = CopyRS.Fields.Item("T01_Schreibzielanzeige").Value
                    PRJRS.Fields.Item("T01_PapierformatRef").Value = CopyRS.Fields.Item("T01_PapierformatRef").Value
                    PRJRS.Fields.Item("T01_Papierfarbe").Value = CopyRS.Fields.Item("T01_Papierfarbe").Value
                    PRJRS.Fields.Item("T01_Papierbreite").Value = CopyRS.Fields.Item("T01_Papierbreite").Value
                    PRJRS.Fields.Item("T01_Papierhoehe").Value = CopyRS.Fields.Item("T01_Papierhoehe").Value
                    PRJRS.Fields.Item("T01_Papierfarbe").Value = CopyRS.Fields.Item("T01_Papierfarbe").Value
                    PRJRS.Fields.Item("T01_Rand_links").Value = CopyRS.Fields.Item("T01_Rand_links").Value
                    PRJRS.Fields.Item("T01_Rand_rechts").Value = CopyRS.Fields.Item("T01_Rand_rechts").Value
                    PRJRS.Fields.Item("T01_Rand_oben").Value = CopyRS.Fields.Item("T01_Rand_oben").Value
                    PRJRS.Fields.Item("T01_Rand_unten").Value = CopyRS.Fields.Item("T01_Rand_unten").Value
                    PRJRS.Fields.Item("T01_ReLi_spiegeln").Value = CopyRS.Fields.Item("T01_ReLi_spiegeln").Value
                    PRJRS.Fields.Item("T01_Doppelseite").Value = CopyRS.Fields.Item("T01_Doppelseite").Value
                    PRJRS.Fields.Item("T01_EinzugLinks").Value = CopyRS.Fields.Item("T01_EinzugLinks").Value
                    PRJRS.Fields.Item("T01_Anfuehrungszeichen").Value = CopyRS.Fields.Item("T01_Anfuehrungszeichen").Value
                    PRJRS.Fields.Item("T01_HL_Fontname").Value = CopyRS.Fields.Item("T01_HL_Fontname").Value
                    PRJRS.Fields.Item("T01_HL_FontSize").Value = CopyRS.Fields.Item("T01_HL_FontSize").Value
                    PRJRS.Fields.Item("T01_Body_Fontname").Value = CopyRS.Fields.Item("T01_Body_Fontname").Value
                    PRJRS.Fields.Item("T01_Body_FontSize").Value = CopyRS.Fields.Item("T01_Body_FontSize").Value
                    PRJRS.Fields.Item("T01_HL_FontStyle").Value = CopyRS.Fields.Item("T01_HL_FontStyle").Value
                    PRJRS.Fields.Item("T01_HL_Align").Value = CopyRS.Fields.Item("T01_HL_Align").Value
                    PRJRS.Fields.Item("T01_Zeilenabstand").Value = CopyRS.Fields.Item("T01_Zeilenabstand").Value
                    PRJRS.Fields.Item("T01_ShowTitle").Value = CopyRS.Fields.Item("T01_ShowTitle").Value
                    PRJRS.Fields.Item("T01_LeerzeilenVorTitel").Value = CopyRS.Fields.Item("T01_LeerzeilenVorTitel").Value
                    PRJRS.Fields.Item("T01_LeerzeilenNachTitel").Value = CopyRS.Fields.Item("T01_LeerzeilenNachTitel").Value
                    PRJRS.Fields.Item("T01_LastCalendarUsed").Value = CopyRS.Fields.Item("T01_LastCalendarUsed").Value
                    PRJRS.Fields.Item("T01_LastYearUsed").Value = CopyRS.Fields.Item("T01_LastYearUsed").Value
                    PRJRS.Fields.Item("T01_Sprache").Value = CopyRS.Fields.Item("T01_Sprache").Value
                    PRJRS.Fields.Item("T01_IgnoreUpperCase").Value = CopyRS.Fields.Item("T01_IgnoreUpperCase").Value
                    PRJRS.Fields.Item("T01_IgnoreWebAdress").Value = CopyRS.Fields.Item("T01_IgnoreWebAdress").Value
                    PRJRS.Fields.Item("T01_IgnoreMailAdress").Value = CopyRS.Fields.Item("T01_IgnoreMailAdress").Value
                    PRJRS.Fields.Item("T01_MarkRepeatedWords").Value = CopyRS.Fields.Item("T01_MarkRepeatedWords").Value
                    PRJRS.Fields.Item("T01_IgnoreNumbers").Value = CopyRS.Fields.Item("T01_IgnoreNumbers").Value
                    PRJRS.Fields.Item("T01_IgnoreCase").Value = CopyRS.Fields.Item("T01_IgnoreCase").Value
                    PRJRS.Fields.Item("T01_Wörterbuch").Value = CopyRS.Fields.Item("T01_Wörterbuch").Value
                    PRJRS.Fields.Item("T01_Thesaurus").Value = CopyRS.Fields.Item("T01_Thesaurus").Value
                    PRJRS.Fields.Item("T01_AbsatzAbstandVor").Value = CopyRS.Fields.Item("T01_AbsatzAbstandVor").Value
                    PRJRS.Fields.Item("T01_AbsatzabstandNach").Value = CopyRS.Fields.Item("T01_AbsatzabstandNach").Value
                    PRJRS.Fields.Item("T01_DashBoardFarbe").Value = CopyRS.Fields.Item("T01_DashBoardFarbe").Value
                    PRJRS.Fields.Item("T01_DashBoardBild").Value = CopyRS.Fields.Item("T01_DashBoardBild").Value
                    PRJRS.Fields.Item("T01_Filter").Value = CopyRS.Fields.Item("T01_Filter").Value
                    ' The change user and date belong to the copy and are not taken from the
                    ' source.
                    PRJRS.Fields.Item("T01_ChangedBy").Value = LoginUserId
                    PRJRS.Fields.Item("T01_ChangedOn").Value = Today
                    PRJRS.Update()
                    PRJRS.Close()

                    ' On success the source recordset is closed here and the connection is closed
                    ' at the end of the function.
                    CopyRS.Close()

                Else
                    ' When the new row cannot be read back, 0 is returned and the source recordset
                    ' and connection are closed.
                    MsgBox("Projekt mit ID " & NewPRJ_ID.ToString & " nicht gefunden!", vbExclamation + vbOKOnly, " # DATENBANK-FEHLER # ")
                    CopyRS.Close()
                    CloseDBCon()
                    Return 0
                End If      ' Erfolgsbedingung Recordset öffnen
            Else
                MsgBox("Projekt mit ID " & PRJ_ID.ToString & " nicht gefunden!", vbExclamation + vbOKOnly, " # DATENBANK-FEHLER # ")
                CloseDBCon()
                Return 0
            End If      ' Erfolgsbedingung Recordset öffnen
        End With

        ' The only successful exit; the caller receives the key of the copy.
        CloseDBCon()
        Return NewPRJ_ID


    End Function

    ''' <summary>
    ''' Marks a project as deleted by setting T01_Filter to 1 and then retires each active chapter,
    ''' character, place, object, event and research entry of that project. Each step adds a section
    ''' to a log text that is shown on Form_Projekt. Close_Projekt runs at the end. It returns False
    ''' when the ID is not positive, the user declines or the project row is missing.
    ''' </summary>
    Public Function Delete_Projekt(ByVal PRJ_ID As Long) As Boolean
        '==============================================================================================================================================
        ' Funktion: Logische Löschung des übergebenen Projektes und aller seiner Abhängigkeiten (!!)
        ' Parameter: PRJ_ID
        ' Rückgabe: True, wenn das Projekt gelöscht wurde, andernfalls False
        '==============================================================================================================================================
        Dim RS As New Recordset
        ' Each heading starts one section of the log. The names of the removed entries and the
        ' texts returned by the delete routines are added below it.
        Dim KapDelHead As String = "Gelöschte Kapitel:" & vbCrLf & "-----------------------------" & vbCrLf
        Dim CharDelHead As String = "Gelöschte Charaktere:" & vbCrLf & "-----------------------------" & vbCrLf
        Dim OrteDelHead As String = "Gelöschte Orte:" & vbCrLf & "-----------------------------" & vbCrLf
        Dim ObjekteDelHead As String = "Gelöschte Objekte:" & vbCrLf & "-----------------------------" & vbCrLf
        Dim ErgebnisHead As String = "Gelöschte Ereignisse:" & vbCrLf & "-----------------------------" & vbCrLf
        Dim ReceherchenDelHead As String = "Gelöschte Recherchen:" & vbCrLf & "-----------------------------" & vbCrLf
        Dim ProtokollText As String = ""

        ' A non-positive ID returns False without asking, and only a "No" answer cancels the
        ' delete for a valid ID.
        If PRJ_ID > 0 Then
            If MsgBox("Möchtest Du dieses Projekt wirklich KOMPLETT löschen?", vbYesNo + vbOKOnly, "Sicherheitsnachfrage") = vbNo Then
                Return False
            End If
        Else
            Return False
        End If

        ' >>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>
        DB_OpenForWriting(False)
        ' >>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>

        With Form_Projekt
            If ACC_ExecSelect("Select * from T01_Projekt where (T01_ID = " & PRJ_ID.ToString & ")", RS) = 1 Then
                ' Only the filter flag changes, so the row stays in the table. Load_ProjekteListe
                ' lists rows with T01_Filter = 0, so the project drops out of that list.
                RS.Fields.Item("T01_Filter").Value = 1
                RS.Update()
                RS.Close()

                ' Kapitel deaktivieren
                ACC_ExecSelect("Select T02_ID, T02_ProjektRef, T02_Titel, T02_Filter from T02_Kapitel where (T02_ProjektRef = " & PRJ_ID & ") And (T02_Filter = 0)", RS)
                ' Chapters are retired through SetDBTableValue1 row by row while the same
                ' recordset is walked, then UpdateBatch sends the recordset's pending changes
                ' together.
                While RS.EOF = False
                    SetDBTableValue1("T02_Kapitel", CLng(RS.Fields.Item("T02_ID").Value), "T02_Filter", 1, False)      ' Berechtigung wird bei SetDBTableValue geprüft
                    KapDelHead = KapDelHead & " # " & RS.Fields.Item("T02_Titel").Value.ToString & vbCrLf
                    RS.MoveNext()
                End While
                RS.UpdateBatch(AffectEnum.adAffectAll)           ' Speichert alle Updates am Stück
                RS.Close()          ' Kapitel

                ProtokollText = ProtokollText & KapDelHead & vbCrLf


                ' Charaktere deaktivieren
                ACC_ExecSelect("Select T10_ID, T10_ProjektRef, T10_Name, T10_Filter from T10_Person where (T10_ProjektRef = " & PRJ_ID & ") And (T10_Filter = 0)", RS)
                ' Characters, places, objects, events and research entries each use their own
                ' module's delete routine, which is given the project key and the row key. The
                ' string each returns is added to the log under the entry's name.
                While RS.EOF = False
                    CharDelHead = CharDelHead & " = " & RS.Fields.Item("T10_Name").Value.ToString & vbCrLf
                    CharDelHead = CharDelHead & S1_Charaktere.Delete_Charakter(PRJ_ID, CLng(RS.Fields.Item("T10_ID").Value)) & vbCrLf
                    RS.MoveNext()
                End While
                RS.Close()          ' Charaktere
                ProtokollText = ProtokollText & CharDelHead & vbCrLf


                ' Orte deaktivieren
                ACC_ExecSelect("Select T20_ID, T20_ProjektRef, T20_Bezeichnung, T20_Filter from T20_Ort where (T20_ProjektRef = " & PRJ_ID & ") And (T20_Filter = 0)", RS)
                While RS.EOF = False
                    OrteDelHead = OrteDelHead & " = " & RS.Fields.Item("T20_Bezeichnung").Value.ToString & vbCrLf
                    OrteDelHead = OrteDelHead & S1_Orte.Delete_Ort(PRJ_ID, CLng(RS.Fields.Item("T20_ID").Value)) & vbCrLf

                    RS.MoveNext()
                End While
                RS.Close()          ' Orte
                ProtokollText = ProtokollText & OrteDelHead & vbCrLf

                ' Objekte deaktivieren
                ACC_ExecSelect("Select T30_ID, T30_ProjektRef, T30_Bezeichnung, T30_Filter from T30_Objekt where (T30_ProjektRef = " & PRJ_ID & ") And (T30_Filter = 0)", RS)
                While RS.EOF = False
                    ObjekteDelHead = ObjekteDelHead & " = " & RS.Fields.Item("T30_Bezeichnung").Value.ToString & vbCrLf
                    ObjekteDelHead = ObjekteDelHead & S1_Objekte.Delete_Objekt(PRJ_ID, CLng(RS.Fields.Item("T30_ID").Value)) & vbCrLf

                    RS.MoveNext()
                End While
                RS.Close()          ' Objekte
                ProtokollText = ProtokollText & ObjekteDelHead & vbCrLf

                ' Ereignisse deaktivieren
                ACC_ExecSelect("Select T05_ID, T05_ProjektRef, T05_Beschreibung, T05_Looped, T05_Filter from T05_Ereignis where (T05_ProjektRef = " & PRJ_ID & ") And (T05_Filter = 0)", RS)
                While RS.EOF = False
                    ErgebnisHead = ErgebnisHead & " = " & RS.Fields.Item("T05_Beschreibung").Value.ToString & vbCrLf
                    ' Events also pass their T05_Looped value as a byte to the delete routine.
                    ErgebnisHead = ErgebnisHead & S1_Ereignis.Delete_Ereignis(PRJ_ID, CLng(RS.Fields.Item("T05_ID").Value), CByte(RS.Fields.Item("T05_Looped").Value)) & vbCrLf
                    RS.MoveNext()
                End While
                RS.Close()
                ProtokollText = ProtokollText & ErgebnisHead & vbCrLf

                ' Recherchen deaktivieren
                ACC_ExecSelect("Select T35_ID, T35_ProjektRef, T35_Bezeichnung, T35_Filter from T35_Recherche where (T35_ProjektRef = " & PRJ_ID & ") And (T35_Filter = 0)", RS)
                While RS.EOF = False
                    ReceherchenDelHead = ReceherchenDelHead & " = " & RS.Fields.Item("T35_Bezeichnung").Value.ToString & vbCrLf
                    ReceherchenDelHead = ReceherchenDelHead & S1_Recherchen.Delete_Recherche(PRJ_ID, CLng(RS.Fields.Item("T35_ID").Value)) & vbCrLf
                    RS.MoveNext()
                End While
                RS.Close()          ' Recherchen
                ProtokollText = ProtokollText & ReceherchenDelHead & vbCrLf

                ' The closing line is added only when the project row was found. The missing-row
                ' branch returns before any log is shown.
                ProtokollText = ProtokollText & vbCrLf & "Löschen des Projektes erfolgreich abgeschlossen" & vbCrLf
            Else
                MsgBox("Projekt mit ID " & PRJ_ID.ToString & " nicht gefunden!", vbExclamation + vbOKOnly, " # DATENBANK-FEHLER # ")
                CloseDBCon()
                Return False
            End If      ' Erfolgsbedingung Recordset öffnen

            '...........................................................................
            ' Protokollierung anzeigen
            .Text = "Projektlöschung - Protokoll"
            ' The log goes into a multi-line box on Form_Projekt that is enlarged and brought to
            ' the front.
            .t_ProtokollLöschung.Text = ProtokollText
            .t_ProtokollLöschung.Height = 650
            .t_ProtokollLöschung.Visible = True
            .t_ProtokollLöschung.BringToFront()

        End With

        CloseDBCon()

        ' Close_Projekt runs after the connection is closed and clears the desk of the deleted
        ' project.
        Close_Projekt()

        Return True

    End Function
    ''' <summary>
    ''' Unloads the current project. It offers to save unsaved manuscript changes, clears and hides
    ''' the manuscript editor, hides the desk's project tools and lists, closes the project's other
    ''' windows, resets the ID boxes to "0" and restores the default background. ProjectClosing is
    ''' True for the whole run.
    ''' </summary>
    Public Sub Close_Projekt()
        '==============================================================================================================================================
        ' Funktion: Schließt das in Form_Schreibtisch geladene Projekt und schliesst alle Unterbildschirme.
        ' Parameter: -
        ' Rückgabe: -
        '==============================================================================================================================================
        Dim DGV_n As Integer = 0

        ' Set first so that code running while forms close and lists are cleared can see that a
        ' close is under way.
        ProjectClosing = True  ' Projekt wird geschlossen

        ' Clearing the ID in the container and removing the background image happen before any
        ' prompt.
        AKtPrjData.T01_ID = 0
        Form_Schreibtisch.BackgroundImage = Nothing

        ' Alle Änderungen speichern, falls noch noch nicht erfolgt:
        If Form_Manuskript.tsbtn_Save.Enabled Then
            ' The save button being enabled counts as unsaved changes. Only a Yes answer calls
            ' Save_Manuskript; No drops the changes.
            If MsgBox("Im Manuskript-Editor gibt es noch ungespeicherte Änderungen. Sollen diese gespeichert werden?", vbYesNo, "Sicherheitsnachfrage") = MsgBoxResult.Yes Then
                Save_Manuskript()
            End If
        End If

        ' Veränderungszustände löschen, Steuer-Widgets deaktivieren & leeren
        For DGV_n = 0 To Form_Manuskript.Tab_Kapitel.TabPages.Count - 1
            ' Each tab's Tag, its change marker, is set to 0 before the tabs are removed, and the
            ' save button is disabled, so no unsaved state is left behind.
            Form_Manuskript.Tab_Kapitel.TabPages.Item(DGV_n).Tag = 0
        Next DGV_n
        Form_Manuskript.tsbtn_Save.Enabled = False
        Form_Manuskript.Tab_Kapitel.TabPages.Clear()
        Form_Manuskript.dgv_Charaktere.Rows.Clear()
        Form_Manuskript.dgv_Orte.Rows.Clear()
        Form_Manuskript.dgv_Objekte.Rows.Clear()
        Form_Manuskript.pan_Notizen.Controls.Clear()
        Form_Manuskript.Hide()
        ' The desk ID box goes back to "0", which is the value Load_ProjektData checks to decide
        ' whether a project must be closed first.
        With Form_Schreibtisch
            .tsbtn_Kalender.Visible = False
            .t_CAL_ID.Text = "0"
            .tsbtn_Zeitstrahl.Visible = False
            .tsbtn_Mindmap.Visible = False
            .tsbtn_Pinnwand.Visible = False
            .tsbtn_Sammelbox.Visible = False
            .tsbtn_Storyboard.Visible = False

            .pic_Manuskript.Visible = False
            .btx_Manuskript.Visible = False
            .lbl_Projekttitel.Visible = False
            .btx_Charaktere.Visible = False
            .pic_Charaktere.Visible = False
            .dgv_Charaktere.Rows.Clear()
            .pan_Charaktere.Hide()
            .btx_Orte.Visible = False
            .pic_Orte.Visible = False
            .dgv_Orte.Rows.Clear()
            .pan_Orte.Hide()
            .btx_Objekte.Visible = False
            .pic_Dinge.Visible = False
            .dgv_Objekte.Rows.Clear()
            .pan_Objekte.Hide()
            .btx_Recherche.Visible = False
            .pic_Recherche.Visible = False
            .dgv_Recherche.Rows.Clear()
            .pan_Recherche.Hide()
            .bxx_Welt.Visible = False
            .pic_Welt.Visible = False
            .dgv_Welt.Rows.Clear()
            .pan_Welt.Hide()

            .tsbtn_Zeitstrahl.Visible = False
            .tsbtn_Sammelbox.Visible = False
            .tsbtn_Mindmap.Visible = False
            .tsbtn_Pinnwand.Visible = False
            .pan_Fortschritt.Visible = False
            .t_PRJ_ID.Text = "0"

        End With

        ' Kapitelmanager verstecken:
        If Form_Kapitelmanager.Visible Then
            ' The chapter manager is only hidden, while the year, timeline, plot-line,
            ' appointment, event, project and plot windows are closed if visible.
            Form_Kapitelmanager.Hide()
        End If

        ' All diese Welt-Formularen schließen:
        If Form_Jahresübersicht.Visible Then
            Form_Jahresübersicht.Close()
        End If
        If Form_Zeitstrahl.Visible Then
            Form_Zeitstrahl.Close()
        End If
        If Form_Handlungsstrang.Visible Then
            Form_Handlungsstrang.Close()
        End If
        If Form_Terminkalender.Visible Then
            Form_Terminkalender.Close()
        End If

        If Form_Ereignis.Visible Then
            Form_Ereignis.Close()
        End If

        If Form_Projekt.Visible Then
            Form_Projekt.Close()
        End If

        If Form_Plotmaker.Visible Then
            Form_Plotmaker.Close()
        End If


        ' Machen wir halt alle zu:

        Form_Charaktere.Close()
        ' These windows are closed without a visibility check.
        Form_Orte.Close()
        Form_Objekte.Close()
        Form_Recherche.Close()
        Form_Album.Close()
        Form_AlbumZoom.Close()

        '............................................................... Das Menü an die aktuelle Situation anpassen:
        Form_Schreibtisch.menubtn_Close_Projekt.Enabled = False

        ' Schreibziel-Designer verstecken:
        Form_Schreibtisch.pan_Schreibziel.Visible = False
        Form_Schreibtisch.pan_Fortschritt.Visible = False

        Form_Schreibtisch.HintergrundbildPfad = ""

        ' HintergrundbildPfad is cleared first, so the next Set_ProjectBackground starts from the
        ' project's own image.
        S1_Customization.Set_DefaultBackground()

        ' Reset only at the very end, after all windows are closed and the background is restored.
        ProjectClosing = False

    End Sub

    ''' <summary>
    ''' Fills the project selection grid with every active project and writes a chapter summary into
    ''' column 3. It opens a reading connection only if none is open and closes the connection at
    ''' the end. Goal columns are shown only when ProgramCategory is above 1. The selection is
    ''' cleared and the delete button disabled, so the user has to pick a row first.
    ''' </summary>
    Public Sub Load_ProjekteListe(ByVal DGV As DataGridView)
        '==============================================================================================================================================
        ' Funktion: Lädt alle Projekte und zählt die Anzahl der Kapiteln und Scenen
        ' Parameter: DGV
        ' Rückgabe: -
        '==============================================================================================================================================

        Dim ZeilenIX As Integer = 0
        Dim PRJ_ID As Long = 0
        Dim DBKapitel As New Recordset
        Dim KapAnz As Integer = 0
        Dim ScenAnz As Integer = 0
        Dim AktKapitel As Integer
        Dim AKtSzene As Integer

        ' A zero connection state opens one for reading. CloseDBCon below runs in every case,
        ' including when the connection was already open on entry.
        If DBConIsOpen = 0 Then
            DB_OpenForReading(False, False)
        End If

        ' This overload of ACC_ExecSelect fills the grid directly. Column 0 holds T01_ID, and
        ' columns 3, 4 and 5 are later overwritten or hidden.
        ACC_ExecSelect("Select T01_ID, T01_Bezeichnung, T01_Startdatum, T01_Filter, T01_Wochenziel, T01_Zaehlung, T01_LastChapterRef from T01_Projekt where (T01_Filter = 0)", DGV, Nothing)
        '  6 = "PRJ_ID", "! Name ", "! Startdatum", "! Aktiv!", "Ziel", "Zählung", "letztes Kapitel"

        For ZeilenIX = 0 To DGV.Rows.Count - 1
            ' AktKapitel starts at -1 so the first chapter number always counts as new.
            AktKapitel = -1
            ScenAnz = 0
            PRJ_ID = CLng(DGV.Rows.Item(ZeilenIX).Cells(0).Value)
            ' The rows are ordered by T02_KapitelNr, so equal numbers come one after another and
            ' the loop below can count distinct numbers by comparing each with the previous one.
            KapAnz = CInt(ACC_ExecSelect("Select * from T02_Kapitel where T02_ProjektRef = " & PRJ_ID.ToString & " and (T02_Filter = 0) order by T02_KapitelNr", DBKapitel))
            While DBKapitel.EOF = False
                AKtSzene = CInt(DBKapitel.Fields.Item("T02_KapitelNr").Value)
                ' Rows with the number 1, 1, 2, 3, 3 give ScenAnz = 3. With KapAnz = 5 the cell
                ' then reads "3 (2)", the distinct numbers first and the remaining rows in
                ' brackets.
                If AKtSzene <> AktKapitel Then
                    ScenAnz = ScenAnz + 1
                    AktKapitel = AKtSzene
                End If

                DBKapitel.MoveNext()
            End While
            ' The recordset is closed for each project so the same object can be reused for the
            ' next select.
            DBKapitel.Close()

            '' Anzahl der Szenen sind aktuell nicht bekannt. Wir brauchen hier eine Übergabe aus dem Kapitel Filterflag

            DGV.Rows.Item(ZeilenIX).Cells(3).Value = ScenAnz.ToString & " (" & (KapAnz - ScenAnz).ToString & ")"
        Next ZeilenIX

        ' # Range: PRJ_ID \ T01_Bezeichnung \ T01_Startdatum \ T01_Kapitel \ T01_Wochenziel \ T01_Zaehlung \ T01_LastChapterRef

        CloseDBCon()

        ' Columns 4 and 5 hold the weekly goal and counting mode, which matter only when goals are
        ' in use.
        If ProgramCategory <= 1 Then
            DGV.Columns.Item(4).Visible = False
            DGV.Columns.Item(5).Visible = False
        Else
            DGV.Columns.Item(4).Visible = True
            DGV.Columns.Item(5).Visible = True
        End If

        ' No row is preselected, and the delete button stays off until a row is chosen.
        DGV.ClearSelection()
        Form_Projektauswahl.btn_Delete_Projekt.Enabled = False

    End Sub

    Public Sub CalculateMonatsziel()
        ' Das Monatsziel gilt für 30 Tage (wie die 30-Tage-Anzeige im Schreibtisch): Wochenziel / 7 * 30
        With Form_Projekt
            ' For a weekly goal of 5000: 5000 * 30 / 7 = 21428.57, and CInt rounds this to 21429.
            ' A non-numeric entry gives Val = 0 and a goal of 0.
            .t_Monatsziel.Text = CInt(Val(.t_Wochenziel.Text) * 30 / 7).ToString
        End With
    End Sub
    Public Sub Zählwerk_anzeigen()

    End Sub

    ''' <summary>
    ''' Writes the T01_Projekt row as one "key=value" line per column to an open StreamWriter. The
    ''' line order is the one Restore_Projektdata reads back, so both lists must change together.
    ''' Returns False if the row is not found.
    ''' </summary>
    Public Function Backup_Projektdata(ByVal PRJ_ID As Long, ByRef TF As StreamWriter) As Boolean
        '==============================================================================================================================================
        ' Funktion: Speichert alle Datenfelder der Projekt-Stammdaten
        '
        ' Parameter: PRJ_ID         Stammdatensatz-ID
        '            TF             Temp-Datei, die die Felder schreibt
        ' Rückgabe: True, wenn die Sicherung erfolgreich war, andernfalls False
        '==============================================================================================================================================
        Dim RS As New Recordset

        ' Only reading is needed; the caller owns the writer and closes it.
        DB_OpenForReading(False, False)

        With Form_Projekt
            ' The With block is not used for the writes; all values come from the recordset.
            If ACC_ExecSelect("Select * from T01_Projekt where (T01_ID = " & PRJ_ID.ToString & ")", RS) = 1 Then
                'Projektdatei:
                TF.WriteLine("T01_ID=" & RS.Fields.Item("T01_ID").Value.ToString)
                TF.WriteLine("T01_Bezeichnung=" & RS.Fields.Item("T01_Bezeichnung").Value.ToString)
                TF.WriteLine("T01_LastChapterRef=" & RS.Fields.Item("T01_LastChapterRef").Value.ToString)
                TF.WriteLine("T01_Zaehlung=" & RS.Fields.Item("T01_Zaehlung").Value.ToString)
                TF.WriteLine("T01_Wochenziel=" & RS.Fields.Item("T01_Wochenziel").Value.ToString)
                TF.WriteLine("T01_Arbeitstage=" & RS.Fields.Item("T01_Arbeitstage").Value.ToString)
                TF.WriteLine("T01_Schreibzielanzeige=" & RS.Fields.Item("T01_Schreibzielanzeige").Value.ToString)
                ' The start date is written as a short date string in the current culture.
                ' Restore_Projektdata skips this line.
                TF.WriteLine("T01_Startdatum=" & CDate(RS.Fields.Item("T01_Startdatum").Value).ToShortDateString)
                TF.WriteLine("T01_PapierformatRef=" & RS.Fields.Item("T01_PapierformatRef").Value.ToString)
                TF.WriteLine("T01_Papierbreite=" & RS.Fields.Item("T01_Papierbreite").Value.ToString)
                TF.WriteLine("T01_Papierhoehe=" & RS.Fields.Item("T01_Papierhoehe").Value.ToString)
                TF.WriteLine("T01_Papierfarbe=" & RS.Fields.Item("T01_Papierfarbe").Value.ToString)
                TF.WriteLine("T01_Rand_links=" & RS.Fields.Item("T01_Rand_links").Value.ToString)
                TF.WriteLine("T01_Rand_rechts=" & RS.Fields.Item("T01_Rand_rechts").Value.ToString)
                TF.WriteLine("T01_Rand_oben=" & RS.Fields.Item("T01_Rand_oben").Value.ToString)
                TF.WriteLine("T01_Rand_unten=" & RS.Fields.Item("T01_Rand_unten").Value.ToString)
                TF.WriteLine("T01_ReLi_spiegeln=" & RS.Fields.Item("T01_ReLi_spiegeln").Value.ToString)
                TF.WriteLine("T01_Doppelseite=" & RS.Fields.Item("T01_Doppelseite").Value.ToString)
                TF.WriteLine("T01_EinzugLinks=" & RS.Fields.Item("T01_EinzugLinks").Value.ToString)
                TF.WriteLine("T01_Anfuehrungszeichen=" & RS.Fields.Item("T01_Anfuehrungszeichen").Value.ToString)
                TF.WriteLine("T01_HL_Fontname=" & RS.Fields.Item("T01_HL_Fontname").Value.ToString)
                TF.WriteLine("T01_HL_FontSize=" & RS.Fields.Item("T01_HL_FontSize").Value.ToString)
                TF.WriteLine("T01_Body_Fontname=" & RS.Fields.Item("T01_Body_Fontname").Value.ToString)
                TF.WriteLine("T01_Body_FontSize=" & RS.Fields.Item("T01_Body_FontSize").Value.ToString)
                TF.WriteLine("T01_HL_FontStyle=" & RS.Fields.Item("T01_HL_FontStyle").Value.ToString)
                TF.WriteLine("T01_HL_Align=" & RS.Fields.Item("T01_HL_Align").Value.ToString)
                TF.WriteLine("T01_Zeilenabstand=" & RS.Fields.Item("T01_Zeilenabstand").Value.ToString)
                TF.WriteLine("T01_ShowTitle=" & RS.Fields.Item("T01_ShowTitle").Value.ToString)
                TF.WriteLine("T01_LeerzeilenVorTitel=" & RS.Fields.Item("T01_LeerzeilenVorTitel").Value.ToString)
                TF.WriteLine("T01_LeerzeilenNachTitel=" & RS.Fields.Item("T01_LeerzeilenNachTitel").Value.ToString)
                TF.WriteLine("T01_LastCalendarUsed=" & RS.Fields.Item("T01_LastCalendarUsed").Value.ToString)
                TF.WriteLine("T01_LastYearUsed=" & RS.Fields.Item("T01_LastYearUsed").Value.ToString)
                TF.WriteLine("T01_Sprache=" & RS.Fields.Item("T01_Sprache").Value.ToString)
                TF.WriteLine("T01_IgnoreUpperCase=" & RS.Fields.Item("T01_IgnoreUpperCase").Value.ToString)
                TF.WriteLine("T01_IgnoreWebAdress=" & RS.Fields.Item("T01_IgnoreWebAdress").Value.ToString)
                TF.WriteLine("T01_IgnoreMailAdress=" & RS.Fields.Item("T01_IgnoreMailAdress").Value.ToString)
                TF.WriteLine("T01_MarkRepeatedWords=" & RS.Fields.Item("T01_MarkRepeatedWords").Value.ToString)
                TF.WriteLine("T01_IgnoreNumbers=" & RS.Fields.Item("T01_IgnoreNumbers").Value.ToString)
                TF.WriteLine("T01_IgnoreCase=" & RS.Fields.Item("T01_IgnoreCase").Value.ToString)
                TF.WriteLine("T01_Wörterbuch=" & RS.Fields.Item("T01_Wörterbuch").Value.ToString)
                TF.WriteLine("T01_Thesaurus=" & RS.Fields.Item("T01_Thesaurus").Value.ToString)
                TF.WriteLine("T01_AbsatzAbstandVor=" & RS.Fields.Item("T01_AbsatzAbstandVor").Value.ToString)
                TF.WriteLine("T01_AbsatzabstandNach=" & RS.Fields.Item("T01_AbsatzabstandNach").Value.ToString)
                TF.WriteLine("T01_DashBoardFarbe=" & RS.Fields.Item("T01_DashBoardFarbe").Value.ToString)
                TF.WriteLine("T01_DashBoardBild=" & RS.Fields.Item("T01_DashBoardBild").Value.ToString)
                TF.WriteLine("T01_Filter=" & RS.Fields.Item("T01_Filter").Value.ToString)
                ' Change user and date are the current login and today, not the values stored in
                ' the row.
                TF.WriteLine("T01_ChangedBy=" & LoginUserId.ToString)
                TF.WriteLine("T01_ChangedOn=" & Today.ToShortDateString)
                RS.Close()
            Else
                MsgBox("Projekt mit ID " & PRJ_ID.ToString & " nicht gefunden!", vbExclamation + vbOKOnly, " # DATENBANK-FEHLER # ")
                CloseDBCon()
                Return False
            End If      ' Erfolgsbedingung Recordset öffnen
        End With

        CloseDBCon()

        Return True

    End Function

    ''' <summary>
    ''' Creates a new T01_Projekt record and fills it from a file written by Backup_Projektdata,
    ''' reading one expected key per line in the same order. The saved ID is handed back through
    ''' Orig_PRJ_ID. It returns the new key, or 0 if the new record cannot be opened.
    ''' </summary>
    Public Function Restore_Projektdata(ByRef TF As StreamReader, ByRef Orig_PRJ_ID As Long) As Long
        '==============================================================================================================================================
        ' Funktion: Liest alle Datenfelder der Projekt-Stammdaten und erzeugt einen neuen Datensaz
        '
        ' Parameter:  TF              Textdatei mit den zuvor gesicherten  Projektdaten (Lesemodus)
        '             Orig_PRJ_ID     ProjektID des restoreten Projektes
        ' Rückgabe:   Neuer Projekt_Stammdatensatz-Key
        '==============================================================================================================================================
        Dim RS As New Recordset
        ' Key of the record created for the restore; it is the return value.
        Dim PRJ_ID As Long = 0

        ' >>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>
        DB_OpenForWriting(False)
        ' >>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>
        PRJ_ID = CreateProjektRec()

        ' The new record is created before the file is read, so the file's ID is never used as the
        ' key; it goes only to Orig_PRJ_ID.
        If ACC_ExecSelect("Select * from T01_Projekt where (T01_ID = " & PRJ_ID.ToString & ")", RS) = 1 Then
            'Projektdatei:
            Orig_PRJ_ID = TFRead_Long("T01_ID", TF, 0)
            ' Each TFRead_ call is given the key expected on the next line and a default value.
            ' The order here must match the WriteLine order in Backup_Projektdata.
            RS.Fields.Item("T01_Bezeichnung").Value = TFRead_String("T01_Bezeichnung", TF, "")
            RS.Fields.Item("T01_LastChapterRef").Value = TFRead_Integer("T01_LastChapterRef", TF, 0)
            RS.Fields.Item("T01_Zaehlung").Value = TFRead_Byte("T01_Zaehlung", TF, 0)
            RS.Fields.Item("T01_Wochenziel").Value = TFRead_Integer("T01_Wochenziel", TF, 0)
            RS.Fields.Item("T01_Arbeitstage").Value = TFRead_Byte("T01_Arbeitstage", TF, 0)
            RS.Fields.Item("T01_Schreibzielanzeige").Value = TFRead_Byte("T01_Schreibzielanzeige", TF, 0)
            RS.Fields.Item("T01_Startdatum").Value = Today      ' Nicht aus der Datei lesen !
            ' The start date line is read and dropped so the next call meets the PapierformatRef
            ' line. Without this, every later field would be paired with the wrong line.
            TF.ReadLine()       ' Überspringen, weil der Wert nicht eingelesen wir (nimmt aktuelles Datum)
            RS.Fields.Item("T01_PapierformatRef").Value = TFRead_Integer("T01_PapierformatRef", TF, 0)
            RS.Fields.Item("T01_Papierbreite").Value = TFRead_Integer("T01_Papierbreite", TF, 0)
            RS.Fields.Item("T01_Papierhoehe").Value = TFRead_Integer("T01_Papierhoehe", TF, 0)
            RS.Fields.Item("T01_Papierfarbe").Value = TFRead_Integer("T01_Papierfarbe", TF, 0)
            RS.Fields.Item("T01_Rand_links").Value = TFRead_Integer("T01_Rand_links", TF, 0)
            RS.Fields.Item("T01_Rand_rechts").Value = TFRead_Integer("T01_Rand_rechts", TF, 0)
            RS.Fields.Item("T01_Rand_oben").Value = TFRead_Integer("T01_Rand_oben", TF, 0)
            RS.Fields.Item("T01_Rand_unten").Value = TFRead_Integer("T01_Rand_unten", TF, 0)
            RS.Fields.Item("T01_ReLi_spiegeln").Value = TFRead_Byte("T01_ReLi_spiegeln", TF, 0)
            RS.Fields.Item("T01_Doppelseite").Value = TFRead_Byte("T01_Doppelseite", TF, 0)
            RS.Fields.Item("T01_EinzugLinks").Value = TFRead_Byte("T01_EinzugLinks", TF, 0)
            RS.Fields.Item("T01_Anfuehrungszeichen").Value = TFRead_Integer("T01_Anfuehrungszeichen", TF, 0)
            RS.Fields.Item("T01_HL_Fontname").Value = TFRead_String("T01_HL_Fontname", TF, "")
            RS.Fields.Item("T01_HL_FontSize").Value = TFRead_Byte("T01_HL_FontSize", TF, 0)
            RS.Fields.Item("T01_Body_Fontname").Value = TFRead_String("T01_Body_Fontname", TF, "")
            RS.Fields.Item("T01_Body_FontSize").Value = TFRead_Byte("T01_Body_FontSize", TF, 0)
            RS.Fields.Item("T01_HL_FontStyle").Value = TFRead_Byte("T01_HL_FontStyle", TF, 0)
            RS.Fields.Item("T01_HL_Align").Value = TFRead_Byte("T01_HL_Align", TF, 0)
            RS.Fields.Item("T01_Zeilenabstand").Value = TFRead_Integer("T01_Zeilenabstand", TF, 0)
            RS.Fields.Item("T01_ShowTitle").Value = TFRead_Byte("T01_ShowTitle", TF, 0)
            RS.Fields.Item("T01_LeerzeilenVorTitel").Value = TFRead_Byte("T01_LeerzeilenVorTitel", TF, 0)
            RS.Fields.Item("T01_LeerzeilenNachTitel").Value = TFRead_Byte("T01_LeerzeilenNachTitel", TF, 0)
            RS.Fields.Item("T01_LastCalendarUsed").Value = TFRead_Integer("T01_LastCalendarUsed", TF, 0)
            RS.Fields.Item("T01_LastYearUsed").Value = TFRead_Integer("T01_LastYearUsed", TF, 0)
            RS.Fields.Item("T01_Sprache").Value = TFRead_Byte("T01_Sprache", TF, 0)
            RS.Fields.Item("T01_IgnoreUpperCase").Value = TFRead_Byte("T01_IgnoreUpperCase", TF, 0)
            RS.Fields.Item("T01_IgnoreWebAdress").Value = TFRead_Byte("T01_IgnoreWebAdress", TF, 0)
            RS.Fields.Item("T01_IgnoreMailAdress").Value = TFRead_Byte("T01_IgnoreMailAdress", TF, 0)
            RS.Fields.Item("T01_MarkRepeatedWords").Value = TFRead_Byte("T01_MarkRepeatedWords", TF, 0)
            RS.Fields.Item("T01_IgnoreNumbers").Value = TFRead_Byte("T01_IgnoreNumbers", TF, 0)
            RS.Fields.Item("T01_IgnoreCase").Value = TFRead_Byte("T01_IgnoreCase", TF, 0)
            RS.Fields.Item("T01_Wörterbuch").Value = TFRead_String("T01_Wörterbuch", TF, "")
            RS.Fields.Item("T01_Thesaurus").Value = TFRead_String("T01_Thesaurus", TF, "")
            RS.Fields.Item("T01_AbsatzAbstandVor").Value = TFRead_Byte("T01_AbsatzAbstandVor", TF, 0)
            RS.Fields.Item("T01_AbsatzabstandNach").Value = TFRead_Byte("T01_AbsatzabstandNach", TF, 0)
            RS.Fields.Item("T01_DashBoardFarbe").Value = TFRead_Integer("T01_DashBoardFarbe", TF, 0)
            RS.Fields.Item("T01_DashBoardBild").Value = TFRead_String("T01_DashBoardBild", TF, "")
            ' The filter flag is restored as saved, so a project backed up while marked deleted
            ' comes back marked deleted.
            RS.Fields.Item("T01_Filter").Value = TFRead_Byte("T01_Filter", TF, 0)
            RS.Fields.Item("T01_ChangedBy").Value = LoginUserId
            RS.Fields.Item("T01_ChangedOn").Value = Today
            ' Change user and date are set from the current session instead of the file.
            RS.Update()
            RS.Close()
        Else
            MsgBox("Anlegen der neuen Projektdatei ist fehlgeschlagen!", vbExclamation + vbOKOnly, " # DATENBANK-FEHLER # ")
            CloseDBCon()
            Return 0
        End If      ' Erfolgsbedingung Recordset öffnen

        CloseDBCon()

        ' The caller receives the new key; the original key is available in Orig_PRJ_ID.
        Return PRJ_ID

    End Function

#End Region


End Module
