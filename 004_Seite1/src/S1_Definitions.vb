''' <summary>
''' Holds the program-wide shared state and fixed definitions that other modules read and write
''' directly: enumerations, record structures, window positions, mode flags, message captions,
''' folder paths and the colour palette. Because this is a Module, every Public member is shared and
''' can be reached unqualified from anywhere in the project. Field initializers run once, in textual
''' order, when the module is first touched. So each path is built from the one declared above it,
''' and every Get_RGB_Color or Get_InstallPath call happens at that moment. Only the Const members
''' are fixed, so any caller can change a colour, index or flag for all other code.
''' </summary>
Module S1_Definitions

#Region "Terminkalender-Variablen"


#Region "Kalender-Variablen"

    ' Anzeigemodus Terminkalender
    Public Enum en_Incidence As Byte
        ''' <summary>
        ''' Members rise in steps of ten from P1_years (0) to P1_moment (50), so numeric order
        ''' follows granularity from coarsest to finest; a variable of this Byte-based type that is
        ''' never assigned reads as P1_years, the zero member.
        ''' </summary>
        P1_years = 0
        P1_months = 10
        P1_days = 20
        P1_hours = 30
        P1_minutes = 40
        P1_moment = 50      ' for each change direct
    End Enum


#End Region
#End Region


#Region "Manuskript-Variablen"

    ''' <summary>
    ''' Declared without bounds, so the array is Nothing until code assigns it; check for that
    ''' before indexing it or reading Length.
    ''' </summary>
    Public Screens() As Screen


    ''' <summary>
    ''' Carries the same four facts a Forms.Screen exposes (name, primary flag, bounds, working
    ''' area) as plain value fields, so a copy can be kept without holding the Screen object itself.
    ''' </summary>
    Public Structure ty_Bildschirm
        Public SC_Name As String
        Public SC_IsPrimary As Boolean
        Public SC_Bounds As Rectangle
        Public SC_WorkArea As Rectangle
    End Structure


    ' Fensterpositionen
    Public WinPos_Charaktere As Point
    ''' <summary>
    ''' Point is a structure, so each window position starts as (0,0) until code stores a real
    ''' value.
    ''' </summary>
    Public WinPos_Orte As Point
    Public WinPos_Objekte As Point
    Public WinPos_Recherchen As Point
    Public WinPos_Welt As Point
    Public WinPos_Jahresübersicht As Point
    Public WinPos_Ereignis As Point
    Public WinPos_Terminkalender As Point
    Public WinPos_Zeitstrahl As Point
    Public WinPos_Karte As Point


    ''' <summary>
    ''' Starts as Nothing, so code that restores a cursor from this field must handle the case where
    ''' none was saved.
    ''' </summary>
    Public LastCursor As System.Windows.Forms.Cursor

    ' Für Programm Hilfestellung
    Public HelpPos As Integer

    ' Für Plot-Panel Übersicht
    Public FormTitleHeight As Integer = 30     ' Rand Pixel einstellbar
    Public FormBorderWidth As Integer = 8      ' Rand Pixel einstellbar


    ''' <summary>
    ''' Despite the C_ prefix this is a mutable field, not a Const, so the column width can be
    ''' changed at run time.
    ''' </summary>
    Public C_Plotspaltenbreite As Int32 = 250
    Public MaxSpalten As Integer = 60

    ''' <summary>
    ''' Both indices start at 0 and are shared by all callers, so a reader sees whatever value
    ''' another part of the program stored last.
    ''' </summary>
    Public SpaltenIdx As Integer = 0
    Public KartenIdx As Integer = 0

    Public KarteipanelsOpak As Boolean = False

#End Region

    ''' <summary>
    ''' One entry pairs the ID a record had before copying with the ID given to its copy; the same
    ''' Orig_ID can occur once per en_Beziehung value, so a lookup must match both Typ and Orig_ID.
    ''' </summary>
    Public Structure ty_CopyTable
        Public Typ As en_Beziehung
        Public Orig_ID As Int64
        Public New_ID As Int64
    End Structure

    ''' <summary>
    ''' Created at module start, so it is not Nothing initially; a List accepts duplicate entries,
    ''' so code that needs one mapping per original ID must clear or check the list itself.
    ''' </summary>
    Public CopyTable As New List(Of ty_CopyTable)

    Public S1Reset As Boolean = False

    ''' <summary>
    ''' As New on a structure only yields default field values: numeric IDs 0, strings Nothing,
    ''' dates DateTime.MinValue.
    ''' </summary>
    Public PC As New ty_S1_ClientPC

    'Testzeitraum ab heute bis x-Tage vorher
    Public Testzeitraum As Int64 = 30

    '----------------------------------------------------------------------------
    'Programm Parameter
    '----------------------------------------------------------------------------

    Public SpellCheckIconIsMaster As Boolean = True
    Public Lernmodus As Boolean = True
    Public S1_ButtonStyle As Byte = 2

    Public ProgramCategory As Byte = 0

    ' Kundendaten 
    Public LoginUserId As Int64 = 1
    ''' <summary>
    ''' Both login fields keep these defaults until other code overwrites them, so anything read
    ''' before that sees user ID 1 under this name.
    ''' </summary>
    Public LoginUserName As String = "Administrator"

    ''' <summary>
    ''' Both mode flags start False, so neither mode is active until code switches it on.
    ''' </summary>
    Public AdminMode As Boolean = False
    Public CreatorMode As Boolean = False

    ' Online-Hilfe Verwaltung
    Public GlobalHelp_ID As Integer = 1
    Public LastHelp_ID As Integer = 1
    ''' <summary>
    ''' An upper bound of 100 in VB gives 101 slots, indexes 0 through 100, each starting at 0.
    ''' </summary>
    Public HelpStack(100) As Integer

    Public DisableTAB_Main As Boolean = False
    '----------------------------------------------------------------------------

    Public Debug As Int16 = 0

    '-------------------------
    ' Global Errormessages
    '-------------------------
    Public Const C_ABORT As String = " ! ! ABBRUCH ! !"

    ''' <summary>
    ''' The captions are Const, so their text is fixed at compile time and copied into every place
    ''' that uses them.
    ''' </summary>
    Public Const C_ATTENTION As String = "ACHTUNG"
    Public Const C_WARNING As String = " ! ! WARNUNG ! !"
    Public Const C_HINT As String = " * HINWEIS *"
    Public Const C_INFO As String = " + INFORMATION + "
    Public Const C_CONFIRM As String = " + BESTÄTIGUNG + "

    Public Const C_DECISION As String = "Sicherheitsnachfrage"

    Public Const C_INPUT_ERROR As String = " > FEHLENDE ODER FALSCHE EINGABE <"
    Public Const C_INPUT_NOT_ALLOWED As String = " > UNZULÄSSIGE ÄNDERUNG <"
    Public Const C_DB_ERROR As String = " # DATENBANK-FEHLER # "
    Public Const C_SYSTEM_ERROR As String = " # SYSTEMFEHLER # "
    Public Const C_DOCTEMPLATE_ERROR As String = " ! FEHLER DOKUMENTVORLAGE !"
    Public Const C_DOCARCHIVE_ERROR As String = " ! FEHLER DOKUMENTEN-ARCHIV !"
    Public Const C_DEFINITION_ERROR As String = " # FEHLENDE DATENDEFINITION # "
    Public Const C_CONNECTION_ERROR As String = " # VERBINDUNGSFEHLER # "

    '----------------------------------------------------------------------------
    'Systemorientierte Pfaddefinitionen
    '----------------------------------------------------------------------------
    Public InstallPath As String = Get_InstallPath("C:\Seite-1\")
    ''' <summary>
    ''' Each path is derived by concatenation from one declared earlier, e.g. RechPDFPath =
    ''' InstallPath &amp; "Userdata\Recherchen\PDF-Dokumente\"; moving a line above the field it
    ''' builds on would lose that prefix, because initializers run in textual order and the earlier
    ''' field would not yet be set.
    ''' </summary>
    Public BinPath As String = InstallPath & "System\Bin\"
    Public UserdataPath As String = InstallPath & "Userdata\"
    ''' <summary>
    ''' Unlike its siblings this path ends without a backslash, so a file name must be joined with a
    ''' separator or Path.Combine.
    ''' </summary>
    Public BGPicturesPath As String = UserdataPath & "Hintergrundbilder"
    Public DataBasePath As String = UserdataPath & "Datenbank\"
    Public AlbumPath As String = UserdataPath & "Albumbilder\"
    Public WortlistenPath As String = UserdataPath & "Wortlisten\"
    Public RecherchePath As String = UserdataPath & "Recherchen\"
    Public RechPDFPath As String = RecherchePath & "PDF-Dokumente\"
    Public WeltPath As String = UserdataPath & "Welt\"
    Public WeltPDFPath As String = WeltPath & "PDF-Dokumente\"
    Public KartenPath As String = UserdataPath & "Karten\"

    ''' <summary>
    ''' Both dictionary objects start as Nothing; nothing in this module creates them.
    ''' </summary>
    Public UserDic As NorvoZo.Proofing.UserDictionary
    Public OpenOfficeDic As NorvoZo.Proofing.OpenOfficeDictionary

    Public SpellcheckPath As String = BinPath & "HyphenationLists\"
    Public DictionaryPath As String = BinPath & "Dictionaries\"
    ''' <summary>
    ''' Names a file rather than a folder, placed directly inside the user data folder.
    ''' </summary>
    Public UserDicPath As String = UserdataPath & "de_DE_MeinWöBu.txd"

    Public UpdatePath As String = InstallPath & "Update\"
    Public HelpDBPath As String = InstallPath & "System\"
    Public LicensePath As String = InstallPath & "System\License\"
    Public DownloadPath As String = InstallPath & "System\Download\"
    Public GraphicsPath As String = InstallPath & "System/Graphics/"
    Public ExportPath As String = InstallPath & "Export\"

    '----------------------------------------------------------------------------
    ' Textkomponente
    '----------------------------------------------------------------------------

    ' Für Instanzverwaltung NorvoZol
    Public Enum en_TX_Typ As Byte
        ''' <summary>
        ''' Each alias member is its main member plus one (Charakter 10 to CharakterAlias 11, Ort 20
        ''' to 21, Ding 30 to 31), and the map members 51 to 53 follow Karte 50; Aliasname 8 lies
        ''' below all of them.
        ''' </summary>
        Aliasname = 8
        Charakter = 10
        CharakterAlias = 11
        Ort = 20
        OrtAlias = 21
        Ding = 30
        DingAlias = 31
        Recherche = 35
        Welt = 40
        Karte = 50
        MapText = 51
        MapLocation = 52
        MapLine = 53
        Pinnwand = 60
    End Enum

    'Papierformate für Plot


    Public Enum en_Pagesize As Byte
        ''' <summary>
        ''' UserDefined is 0, so an unassigned en_Pagesize reads as UserDefined rather than DinA4.
        ''' </summary>
        UserDefined = 0
        DinA4 = 1
        DinA5 = 2
        Legal = 3
        Letter = 4
    End Enum

    Public Enum en_Beziehung As Byte
        ''' <summary>
        ''' ty_CopyTable.Typ uses these four values to tell which kind of record an ID belongs to.
        ''' </summary>
        Charakter = 0
        Ort = 1
        Ding = 2
        Kapitel = 3
    End Enum


    ''' <summary>
    ''' Colours are ordinary Public fields, not ReadOnly, so assigning one anywhere changes it for
    ''' every later reader in the program.
    ''' </summary>
    Public MARK_COLOR As Color = Color.Gold
    Public DELETE_COLOR As Color = Color.Red
    Public LIST_COLOR As Color = Color.White
    Public ALTERNATE_COLOR As Color = Color.OldLace

    'Farben im Programm

    Public Col_WinBGCol1 As Color = Color.WhiteSmoke
    Public Col_WinBGCol2 As Color = Color.Silver

    Public Col_Default As Color = Color.WhiteSmoke
    Public Col_ButtonBG As Color = Color.Gray
    Public Col_Undefined As Color = Color.LightGray
    Public Col_SelectedButton As Color = Color.Ivory

    '----------------------------------------------------------------------------
    ' Farbdefinitionen
    '----------------------------------------------------------------------------
    Public Col_Termin As Color = Color.AliceBlue
    Public Col_TerminSchrift As Color = Color.Navy

    ''' <summary>
    ''' Each Get_RGB_Color call runs once while the module initializes; if one throws, the module's
    ''' type initializer fails and none of its members become usable.
    ''' </summary>
    Public Col_Charaktere As Color = Get_RGB_Color(94, 164, 201)
    ''' <summary>
    ''' Each main colour has a paler List counterpart with higher channel values, e.g. 94,164,201
    ''' for characters against 162,199,224 for their list.
    ''' </summary>
    Public Col_CharaktereList As Color = Get_RGB_Color(162, 199, 224)

    Public Col_Orte As Color = Get_RGB_Color(186, 186, 19)
    Public Col_OrteList As Color = Get_RGB_Color(220, 220, 137)

    Public Col_Dinge As Color = Get_RGB_Color(223, 138, 85)
    Public Col_DingeList As Color = Get_RGB_Color(239, 196, 170)

    Public Col_Recherche As Color = Get_RGB_Color(81, 168, 168)
    Public Col_RechercheList As Color = Get_RGB_Color(145, 200, 200)

    Public Col_Welt As Color = Get_RGB_Color(197, 140, 197)
    Public Col_Wiki As Color = Get_RGB_Color(89, 172, 19)

    Public Col_Notizen As Color = Get_RGB_Color(246, 215, 63)


    Public Col_Diskette As Color = Get_RGB_Color(76, 25, 16)
    Public Col_Speichern As Color = Get_RGB_Color(208, 252, 92)
    Public Col_Löschen As Color = Get_RGB_Color(235, 0, 0)

    Public Col_SelektionDGV As Color = Color.PaleGreen


    Public Col_TageBG_JÜ As Color = Get_RGB_Color(240, 223, 147)
    Public Col_TageText_JÜ As Color = Color.Black
    Public Col_MonateBG_JÜ As Color = Get_RGB_Color(242, 242, 229)
    Public Col_MonateText_JÜ As Color = Color.Black
    Public Col_Events As Color = Get_RGB_Color(0, 169, 236)

    Public Col_Plot1 As Color = Get_RGB_Color(0, 124, 185)
    Public Col_Plot2 As Color = Get_RGB_Color(202, 168, 0)
    Public Col_Plot3 As Color = Get_RGB_Color(199, 27, 199)
    Public Col_Plot4 As Color = Get_RGB_Color(230, 116, 0)
    Public Col_Plot5 As Color = Get_RGB_Color(0, 174, 0)
    Public Col_Plot6 As Color = Get_RGB_Color(105, 105, 105)

    ''' <summary>
    ''' The two column colours differ by 13 per channel (225 against 212), and the title colour at
    ''' 235 is lighter than both.
    ''' </summary>
    Public C_PlotSpaltenColor1 As Color = Get_RGB_Color(225, 225, 225)
    Public C_PlotSpaltenColor2 As Color = Get_RGB_Color(212, 212, 212)
    Public C_PlotSpaltenTitleColor As Color = Get_RGB_Color(235, 235, 235)
    Public C_PlotParkplatzColor As Color = Get_RGB_Color(254, 247, 210)


    Public Col_Notiz1 As Color = Color.Ivory
    Public Col_Notiz2 As Color = Color.NavajoWhite
    Public Col_Notiz3 As Color = Color.LightPink
    Public Col_Notiz4 As Color = Color.Thistle

    ''' <summary>
    ''' Notiz_Status defaults to Neu, the zero member of en_WorkStatus, for any instance not yet
    ''' filled.
    ''' </summary>
    Public Structure ty_Notiz
        Public Notiz_ID As Int64
        Public Notiz_Text As String
        Public Notiz_Changed As Boolean
        Public Notiz_Prio As Byte
        Public Notiz_KapitelRef As Int64
        Public Notiz_ProjektRef As Int64
        Public Notiz_Status As en_WorkStatus
    End Structure

    ''' <summary>
    ''' Single shared slot for a copied note; because it is a structure created As New, an empty
    ''' slot has Notiz_ID 0 and Notiz_Text Nothing.
    ''' </summary>
    Public Copied_Notiz As New ty_Notiz

    '----------------------------------------------------------------------------
    '  Termin-Anzeigefarben
    '----------------------------------------------------------------------------
    Public Col_ER_Tag As Color = Color.White
    Public Col_ER_Mehrtägig As Color = Get_RGB_Color(250, 235, 153)
    Public Col_ER_Ganztägig As Color = Get_RGB_Color(255, 177, 99)
    ''' <summary>
    ''' The three Loop colours hold identical values; because they are separate fields, each can
    ''' still be changed on its own.
    ''' </summary>
    Public Col_ER_Loop1 As Color = Get_RGB_Color(168, 203, 235)
    Public Col_ER_Loop2 As Color = Get_RGB_Color(168, 203, 235)
    Public Col_ER_Loop3 As Color = Get_RGB_Color(168, 203, 235)
    Public Col_ER_Geburtstag As Color = Get_RGB_Color(142, 255, 142)
    Public Col_ER_Todestag As Color = Get_RGB_Color(212, 212, 212)



    Public Col_SpaltenHeader As Color = Get_RGB_Color(235, 235, 235)
    Public Col_MonatsLabelZS As Color = Get_RGB_Color(0, 128, 128)
    Public Col_MonatsLabelHS As Color = Get_RGB_Color(175, 32, 105)

    Public MandatoryBG As Color = Color.LightGreen

    Public TextEditEnabledBG As Color = Color.WhiteSmoke
    Public TextEditDisabledBG As Color = Color.Gray

    Public TextEditEnabledFC As Color = Color.Black
    Public TextEditDisabledFC As Color = Color.DarkRed

    Public DGVlistBG As Color = Color.WhiteSmoke


    ''' <summary>
    ''' Color.FromArgb takes alpha first: 120 of 255 makes this black about 47 percent opaque, while
    ''' the frame colour's alpha of 5 is under 2 percent and nearly invisible.
    ''' </summary>
    Public PanelBGColorOpak As Color = Color.FromArgb(120, 0, 0, 0)
    Public FrameColorOpak As Color = Color.FromArgb(5, 0, 0, 0)

    Public DashboardCol1 As Color = Get_RGB_Color(195, 171, 81)
    Public DashboardCol2 As Color = Get_RGB_Color(187, 187, 87)
    Public DashboardCol3 As Color = Get_RGB_Color(59, 126, 154)
    Public DashboardCol4 As Color = Get_RGB_Color(240, 223, 147)
    Public DashboardCol5 As Color = Get_RGB_Color(97, 144, 104)
    Public DashboardCol6 As Color = Get_RGB_Color(200, 200, 200)


    '----------------------------------------------------------------------------
    ' Sprache für Monats- und Wochentagbezeichnungen
    '----------------------------------------------------------------------------
    Public C_Monat() As String = {"Monat", "Januar", "Februar", "März", "April", "Mai", "Juni", "Juli", "August", "September", "Oktober", "November", "Dezember"}
    ''' <summary>
    ''' C_Tag starts with Sonntag at index 0, matching DayOfWeek where Sunday is 0, so
    ''' C_Tag(DayOfWeek.Wednesday) gives Mittwoch; C_Monat above instead pads index 0 with "Monat"
    ''' so month numbers 1 to 12 index directly, e.g. C_Monat(3) is März.
    ''' </summary>
    Public C_Tag() As String = {"Sonntag", "Montag", "Dienstag", "Mittwoch", "Donnerstag", "Freitag", "Samstag"}

    '----------------------------------------------------------------------------
    'Letzten Werte für die Projektparameterzuordnung

    Public MaxProject As Byte = 1
    ''' <summary>
    ''' These counters are Byte, so assigning 256 or more raises an OverflowException under VB's
    ''' default overflow checking; MaxPlotBoard starts at 8, whereas the others start at 1.
    ''' </summary>
    Public MaxCalendar As Byte = 1
    Public MaxDesign As Byte = 1
    Public MaxTimeline As Byte = 1
    Public MaxPlotBoard As Byte = 8


    Public Const Version As String = "1.4.7"
    Public Const Build As String = "  Build 0270 vom 01.12.2023"

    '----------------------------------------------------------------------------
    ' Button zum Hochzählen
    '----------------------------------------------------------------------------
    Public Const Up As Integer = 1
    ''' <summary>
    ''' Down is 2, not -1, so these values act as direction codes to compare against, not as step
    ''' sizes to add.
    ''' </summary>
    Public Const Down As Integer = 2

    '----------------------------------------------------------------------------
    ' Steuerzeichen im Text im Texteditor für Objekte und Projekte
    '----------------------------------------------------------------------------
    Public Const C_MaxDynTextbox As Integer = 50
    ''' <summary>
    ''' Both change markers hold the same two-spaces-and-asterisk text, so code that finds the
    ''' marker in a text cannot tell which constant put it there.
    ''' </summary>
    Public Const C_KapChanged As String = "  *"
    Public Const C_NoData As String = "---"
    Public Const C_Changed As String = "  *"                  ' Voront für einen Text als Marker wenn die Textdaten aus der Datenbank in den Editor geladen worden sind
    Public Const C_TXCName As String = "Texteditor"
    Public Const C_DeskBtnManuskript As String = " Manuskript"
    Public Const C_DeskBtnKapitelauswahl As String = " Kapitelauswahl"
    Public Const C_Geburtsdaten As String = "Geburtstag/Todestag"
    Public Const C_Update As String = "Aktualisieren"
    Public Const C_ToCalendar As String = "-> Kalender"

    ''' <summary>
    ''' Panel is a class, so copying this structure copies only the reference, and every copy points
    ''' to the same control while Top and Height are copied by value.
    ''' </summary>
    Public Structure ty_DynPlotkarte
        Public KPan As Panel
        Public Top As Integer
        Public Height As Integer
    End Structure

    ''' <summary>
    ''' Same field layout as ty_DynPlotkarte but a separate type, so a value of one cannot be
    ''' assigned to the other without copying field by field.
    ''' </summary>
    Public Structure ty_DynPlotUndoStack
        Public KPan As Panel
        Public Top As Integer
        Public Height As Integer
    End Structure

    '-------------------------------------
    ' Desing der Listenpanels im Editor
    '-------------------------------------
    Public Structure ty_Formatvolage
        ''' <summary>
        ''' Bold, Italic and Underline below are Byte rather than Boolean, so they can hold any
        ''' value from 0 to 255, not just two states.
        ''' </summary>
        Public T40_ID As Int64
        Public T40_Typ As Byte
        Public T40_Bezeichnung As String
        Public T40_Fontname As String
        Public T40_Fontsize As Double
        Public T40_Bold As Byte
        Public T40_Italic As Byte
        Public T40_Underline As Byte
        Public T40_Indent As Byte                   ' "*2" Faches der Schriftgröße für den linken Innenabstand für das ListItem
        Public T40_AbstandVor As Byte             ' in mm
        Public T40_AbstandNach As Byte            ' in mm
        Public T40_Zeilenabstand As Double
        Public T40_BG_Color As Color
        Public T40_FG_Color As Color
        Public T40_Filter As Byte
        Public T40_ChangedBy As Int64
        Public T40_ChangedOn As Date
    End Structure

    Public Structure ty_KapitelListItem
        Public KL_ID As Int64
        Public KL_Nr As Integer
        Public KL_Version As String
        Public KL_Fertig As Byte
        Public KL_Titel As String
        Public KL_Length As Int64
        Public KL_Changed As Integer
    End Structure

    Public Structure ty_PaperSize
        ''' <summary>
        ''' Width comes before length here, while ty_Papierformate below lists length first; set
        ''' these fields by name, not by position.
        ''' </summary>
        Public T42_ID As Int64
        Public T42_Bezeichnung As String
        Public T42_Breite As Int32
        Public T42_Laenge As Int32
    End Structure

    Public Structure ty_Papierformate
        Public PF_ID As Int64
        Public PF_Bezeichnung As String
        Public PF_Länge As Int32
        Public PF_Breite As Int32
    End Structure

    Public Structure ty_Plotboard
        Public T45_ID As Int64
        Public T45_Bezeichnung As String
        Public T45_ProjektRef As Int64
        Public T45_LfdNr As Integer
        Public T45_ArrangeTyp As Integer
        Public T45_Filter As Byte
        ''' <summary>
        ''' AnzSpalten is the only field in this structure without the T45_ prefix.
        ''' </summary>
        Public AnzSpalten As Integer
    End Structure

    Public Structure ty_Plotspalte
        Public T46_ID As Int64
        Public T46_Bezeichnung As String
        Public T46_BoardRef As Int64
        Public T46_XPos As Integer
        Public T46_Filter As Byte
    End Structure

    Public Structure ty_Plotkarte
        Public T47_ID As Int64
        Public T47_Bezeichnung As String
        Public T47_SpalteRef As Int64
        Public T47_YPos As Integer      ' Berechnungswert für Sortierung
        Public T47_Color As Integer
        Public T47_Hoehe As Integer
        Public T47_Text As String
        Public T47_Filter As Byte
        Public T47_Top As Integer
    End Structure

    Public Structure ty_TextObjectRef
        Public TX_Typ As Integer    ' Type of Object /Cha/orte/Dinge/Rech/..Neu{C#Typ#ID}  C,O,D,R; Typ A,H,N Aliasname,Hauptzuordnung,Nebentyp; ID 1 until n
        Public TX_ID As Int64       ' Objekt_ID (max 11 Ziffern)
        Public TX_Original As String    '{..Neu{Q#Typ#ID}_Original_}
        Public TX_Bezeichnung As String
    End Structure


    Public Structure ty_S1_ClientPC
        ''' <summary>
        ''' Its dates default to DateTime.MinValue and its strings to Nothing, as the shared PC
        ''' instance shows until it is filled.
        ''' </summary>
        Public T37_ID As Int64
        Public T37_KundenRef As Int64               ' Location of the company
        Public T37_KundenNrLocal As String          ' Location in the company  
        Public T37_Status As Byte
        Public T37_Firmenname As String
        Public T37_ComputerName As String           ' Actuall host name of the pc
        Public T37_MaschineName As String           ' PC-Identifikation like P01 P02
        Public T37_HDSerialNumber As String
        Public T37_Netzwerk As Byte
        Public T37_UserName As String
        Public T37_UserDomainName As String
        Public T37_MonitorCount As Byte
        Public T37_InstallDate As Date
        Public T37_UnInstallDate As Date
        Public T37_Host_OS As String                ' Name of the original operating system.
        Public T37_Win_OS As String                 ' Name of the installed operating system.
        Public T37_Filter As Byte
        Public T37_ChangedBy As Int64
        Public T37_ChangedOn As Date
    End Structure

    Public Structure ty_S1_Projekt
        ''' <summary>
        ''' Flag-like settings mix Byte and Boolean, e.g. T01_ShowTitle is Byte while
        ''' T01_LeerzeilenVorTitel is Boolean, so each must be tested according to its own type.
        ''' </summary>
        Public T01_ID As Int64
        Public T01_Bezeichnung As String
        Public T01_LastChapterRef As Int64
        Public T01_Zaehlung As Byte
        Public T01_Wochenziel As Integer
        Public T01_Arbeitstage As Byte
        Public T01_Startdatum As DateTime
        Public T01_Schreibzielanzeige As Byte       '|0|nur wenn Ziel gesetzt
        Public T01_PapierformatRef As Int64
        Public T01_Papierfarbe As Integer
        Public T01_Rand_links As Integer
        Public T01_Rand_rechts As Integer
        Public T01_Rand_oben As Integer
        Public T01_Rand_unten As Integer
        Public T01_ReLi_spiegeln As Byte            ' auf 1 oder 0 umdenken "Seiten korrespondierend oberen und unteren Rand anpassen"
        Public T01_Doppelseite As Byte
        Public T01_EinzugLinks As Byte
        Public T01_Anfuehrungszeichen As Integer
        Public T01_HL_Fontname As String
        Public T01_HL_FontSize As Byte
        Public T01_HL_FontStyle As Integer
        Public T01_HL_Align As Byte
        Public T01_Body_Fontname As String
        Public T01_Body_FontSize As Byte
        Public T01_Zeilenabstand As Integer
        Public T01_AbsatzAbstandVor As Integer
        Public T01_AbsatzAbstandNach As Integer
        Public T01_ShowTitle As Byte
        Public T01_LeerzeilenVorTitel As Boolean
        Public T01_LeerzeilenNachTitel As Boolean
        Public T01_LastCalendarUsed As Int64
        Public T01_LastYearUsed As Int64
        Public T01_Sprache As Byte
        Public T01_IgnoreUpperCase As Byte
        Public T01_IgnoreWebAdress As Byte
        Public T01_IgnoreMailAdress As Byte
        Public T01_MarkRepeatedWords As Byte
        Public T01_IgnoreNumbers As Byte
        Public T01_IgnoreCase As Byte
        Public T01_Wörterbuch As String
        Public T01_Thesaurus As String
        Public T01_DashBoardFarbe As Integer
        Public T01_DashBoardBild As String
        Public T01_Papierbreite As Integer
        Public T01_Papierhoehe As Integer
    End Structure

    '----------------------------------------------------------------
    '  Silbentrennung
    '----------------------------------------------------------------

    Public Structure ty_Silbentrennung
        Public T44_ProjektRef As Integer
        Public T44_Sprache As Integer
        Public T44_TrennenGross As Byte
        Public T44_ZeichenAmWortende As Byte
        Public T44_ZeichenAmWortanfang As Byte
        Public T44_TrennenKombiWorte As Byte
        Public T44_SilbenVorTrennstelle As Byte
        Public T44_SilbenNachTrennstelle As Byte
    End Structure

    ''' <summary>
    ''' deutsch is 0, so an unassigned en_Sprache reads as deutsch.
    ''' </summary>
    Public Enum en_Sprache As Byte
        deutsch = 0
        englisch = 1
    End Enum

    Public Enum en_Priorität As Byte
        ''' <summary>
        ''' Values rise from Gering 0 to SehrHoch 3, so a larger number means a higher priority and
        ''' values can be compared numerically.
        ''' </summary>
        Gering = 0
        Normal = 1
        Hoch = 2
        SehrHoch = 3
    End Enum
    '----------------------------------------------------------------
    '  WorkFlow
    '----------------------------------------------------------------

    Public Enum en_WorkStatus As Byte
        ''' <summary>
        ''' Values rise along the workflow from Neu 0 to Erledigt 3, so a check such as status &lt;
        ''' Erledigt selects every status that is not finished.
        ''' </summary>
        Neu = 0
        Offen = 1
        InArbeit = 2
        Erledigt = 3
    End Enum


End Module
