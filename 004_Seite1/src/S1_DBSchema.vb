''' <summary>
''' Schema of the two databases at version 31 (S1_Database.DBVersion), in the Access/Jet dialect the update
''' steps of S1_DBMaintenance write (COUNTER key, BYTE, MEMO, DATE). S1_Database runs it statement by statement
''' when a database file does not exist yet. Columns the code reads without a Null check start at 0 or ''.
''' T43_Beschreibung and T51_ChangedBy/T51_ChangedOn are not in the update steps but still written by
''' Delete_Kalender and Copy_Karte, so they are kept here.
''' </summary>
Module S1_DBSchema

    ''' <summary>Main database (DataBasePath): every table but T01_Helptext.</summary>
    Friend Const Schema_Datenbank As String = "
        Create Table T00_System (
            T00_ID COUNTER,
            T00_DB_Version INTEGER DEFAULT 0,
            T00_LicenseKey VARCHAR(50) DEFAULT '',
            T00_LicenseNumber INTEGER DEFAULT 0,
            T00_Category BYTE DEFAULT 0,
            T00_Besitzer VARCHAR(100) DEFAULT '',
            T00_Strasse VARCHAR(100) DEFAULT '',
            T00_PLZ VARCHAR(10) DEFAULT '',
            T00_Ort VARCHAR(100) DEFAULT '',
            T00_Email VARCHAR(100) DEFAULT '',
            T00_LastProjekt INTEGER DEFAULT 0,
            T00_DeskSizeX INTEGER DEFAULT 0,
            T00_DeskSizeY INTEGER DEFAULT 0,
            T00_DeskPosX INTEGER DEFAULT 0,
            T00_DeskPosY INTEGER DEFAULT 0,
            T00_DeskZoom DOUBLE DEFAULT 0,
            T00_Notiz_Fontname VARCHAR(50) DEFAULT '',
            T00_Notiz_FontSize BYTE DEFAULT 0,
            T00_Notiz_FontStyle BYTE DEFAULT 0,
            T00_ZoomStep_Charaktere INTEGER DEFAULT 0,
            T00_ZoomStep_Orte INTEGER DEFAULT 0,
            T00_ZoomStep_Objekte INTEGER DEFAULT 0,
            T00_ZoomStep_Recherche INTEGER DEFAULT 0,
            T00_ZoomStep_Welt INTEGER DEFAULT 0,
            T00_CHR_ListeTop INTEGER DEFAULT 0,
            T00_CHR_Liste_Height INTEGER DEFAULT 0,
            T00_LOC_ListeTop INTEGER DEFAULT 0,
            T00_LOC_Liste_Height INTEGER DEFAULT 0,
            T00_OBJ_ListeTop INTEGER DEFAULT 0,
            T00_OBJ_Liste_Height INTEGER DEFAULT 0,
            T00_SidebarColor INTEGER DEFAULT 0,
            T00_SidebarOpacity BYTE DEFAULT 0,
            T00_DashBoardFarbe INTEGER DEFAULT 0,
            T00_DashBoardBild VARCHAR(250) DEFAULT '',
            T00_DisplayHinweis BYTE DEFAULT 0,
            PRIMARY KEY (T00_ID));

        Create Table T01_Projekt (
            T01_ID COUNTER,
            T01_Bezeichnung VARCHAR(255) DEFAULT '',
            T01_LastChapterRef INTEGER DEFAULT 0,
            T01_Zaehlung BYTE DEFAULT 0,
            T01_Wochenziel INTEGER DEFAULT 0,
            T01_Arbeitstage BYTE DEFAULT 0,
            T01_Startdatum DATE,
            T01_Schreibzielanzeige BYTE DEFAULT 0,
            T01_PapierformatRef INTEGER DEFAULT 0,
            T01_Papierbreite INTEGER DEFAULT 0,
            T01_Papierhoehe INTEGER DEFAULT 0,
            T01_Papierfarbe INTEGER DEFAULT 0,
            T01_Rand_links INTEGER DEFAULT 0,
            T01_Rand_rechts INTEGER DEFAULT 0,
            T01_Rand_oben INTEGER DEFAULT 0,
            T01_Rand_unten INTEGER DEFAULT 0,
            T01_ReLi_spiegeln BYTE DEFAULT 0,
            T01_Doppelseite BYTE DEFAULT 0,
            T01_EinzugLinks BYTE DEFAULT 0,
            T01_Anfuehrungszeichen INTEGER DEFAULT 0,
            T01_HL_Fontname VARCHAR(50) DEFAULT '',
            T01_HL_FontSize BYTE DEFAULT 0,
            T01_HL_FontStyle BYTE DEFAULT 0,
            T01_HL_Align BYTE DEFAULT 0,
            T01_Body_Fontname VARCHAR(50) DEFAULT '',
            T01_Body_FontSize BYTE DEFAULT 0,
            T01_Zeilenabstand INTEGER DEFAULT 0,
            T01_AbsatzAbstandVor INTEGER DEFAULT 0,
            T01_AbsatzAbstandNach INTEGER DEFAULT 0,
            T01_ShowTitle BYTE DEFAULT 0,
            T01_LeerzeilenVorTitel BYTE DEFAULT 0,
            T01_LeerzeilenNachTitel BYTE DEFAULT 0,
            T01_LastCalendarUsed INTEGER DEFAULT 0,
            T01_LastYearUsed INTEGER DEFAULT 0,
            T01_Sprache BYTE DEFAULT 0,
            T01_IgnoreUpperCase BYTE DEFAULT 0,
            T01_IgnoreWebAdress BYTE DEFAULT 0,
            T01_IgnoreMailAdress BYTE DEFAULT 0,
            T01_MarkRepeatedWords BYTE DEFAULT 0,
            T01_IgnoreNumbers BYTE DEFAULT 0,
            T01_IgnoreCase BYTE DEFAULT 0,
            T01_Wörterbuch VARCHAR(100) DEFAULT '',
            T01_Thesaurus VARCHAR(100) DEFAULT '',
            T01_DashBoardFarbe INTEGER DEFAULT 0,
            T01_DashBoardBild VARCHAR(250) DEFAULT '',
            T01_Filter BYTE DEFAULT 0,
            T01_ChangedBy INTEGER DEFAULT 0,
            T01_ChangedOn DATE,
            PRIMARY KEY (T01_ID));

        Create Table T02_Kapitel (
            T02_ID COUNTER,
            T02_ProjektRef INTEGER DEFAULT 0,
            T02_KapitelNr BYTE DEFAULT 0,
            T02_KapitelColor INTEGER DEFAULT 0,
            T02_Titel VARCHAR(255) DEFAULT '',
            T02_Version VARCHAR(150) DEFAULT '',
            T02_AnzahlSeiten INTEGER DEFAULT 0,
            T02_AnzahlWorte INTEGER DEFAULT 0,
            T02_AnzahlZeichen INTEGER DEFAULT 0,
            T02_AngelegtAm DATE,
            T02_Text MEMO DEFAULT '',
            T02_Kurzfassung MEMO DEFAULT '',
            T02_Export BYTE DEFAULT 0,
            T02_ShowTitle BYTE DEFAULT 0,
            T02_BlankLineBefore BYTE DEFAULT 0,
            T02_BlankLineAfter BYTE DEFAULT 0,
            T02_ZeitrahmenVon DATE,
            T02_ZeitrahmenBis DATE,
            T02_Loaded BYTE DEFAULT 0,
            T02_Fertig BYTE DEFAULT 0,
            T02_Filter BYTE DEFAULT 0,
            T02_ChangedBy INTEGER DEFAULT 0,
            T02_ChangedOn DATE,
            PRIMARY KEY (T02_ID));

        Create Table T03_Szene (
            T03_ID COUNTER,
            T03_KapitelRef INTEGER DEFAULT 0,
            T03_SortOrder INTEGER DEFAULT 0,
            T03_AnzahlWorte INTEGER DEFAULT 0,
            T03_AngelegtAm DATE,
            T03_Titel VARCHAR(255) DEFAULT '',
            T03_Text MEMO DEFAULT '',
            T03_Filter BYTE DEFAULT 0,
            T03_ChangedBy INTEGER DEFAULT 0,
            T03_ChangedOn DATE,
            PRIMARY KEY (T03_ID));

        Create Table T04_Kalender (
            T04_ID COUNTER,
            T04_ProjektRef INTEGER DEFAULT 0,
            T04_Kalendername VARCHAR(255) DEFAULT '',
            T04_Real BYTE DEFAULT 0,
            T04_Beginn DATE,
            T04_Ende DATE,
            T04_Filter BYTE DEFAULT 0,
            T04_ChangedBy INTEGER DEFAULT 0,
            T04_ChangedOn DATE,
            PRIMARY KEY (T04_ID));

        Create Table T05_Ereignis (
            T05_ID COUNTER,
            T05_ProjektRef INTEGER DEFAULT 0,
            T05_KalenderRef INTEGER DEFAULT 0,
            T05_PersonRef INTEGER DEFAULT 0,
            T05_OrtRef INTEGER DEFAULT 0,
            T05_Dauer BYTE DEFAULT 0,
            T05_DatumVon DATE,
            T05_DatumBis DATE,
            T05_Beschreibung MEMO DEFAULT '',
            T05_Wetter INTEGER DEFAULT 0,
            T05_Looped BYTE DEFAULT 0,
            T05_Interval INTEGER DEFAULT 0,
            T05_LoopCount INTEGER DEFAULT 0,
            T05_LoopVon DATE,
            T05_LoopBis DATE,
            T05_Filter BYTE DEFAULT 0,
            T05_ChangedBy INTEGER DEFAULT 0,
            T05_ChangedOn DATE,
            PRIMARY KEY (T05_ID));

        Create Table T06_Wiederholung (
            T06_ID COUNTER,
            T06_EreignisRef INTEGER DEFAULT 0,
            T06_Datum DATE,
            T06_DatumBis DATE,
            T06_Filter BYTE DEFAULT 0,
            PRIMARY KEY (T06_ID));

        Create Table T07_Beziehung (
            T07_ID COUNTER,
            T07_FromTyp BYTE DEFAULT 0,
            T07_FromRef INTEGER DEFAULT 0,
            T07_ToTyp BYTE DEFAULT 0,
            T07_ToRef INTEGER DEFAULT 0,
            T07_Beschreibung VARCHAR(255) DEFAULT '',
            T07_Filter BYTE DEFAULT 0,
            T07_ChangedBy INTEGER DEFAULT 0,
            T07_ChangedOn DATE,
            PRIMARY KEY (T07_ID));

        Create Table T08_Aliasname (
            T08_ID COUNTER,
            T08_ProjektRef INTEGER DEFAULT 0,
            T08_Bezeichnung VARCHAR(255) DEFAULT '',
            T08_DataTyp BYTE DEFAULT 0,
            T08_DataRef INTEGER DEFAULT 0,
            T08_Filter BYTE DEFAULT 0,
            T08_ChangedBy INTEGER DEFAULT 0,
            T08_ChangedOn DATE,
            PRIMARY KEY (T08_ID));

        Create Table T09_Notiz (
            T09_ID COUNTER,
            T09_ProjektRef INTEGER DEFAULT 0,
            T09_KapitelRef INTEGER DEFAULT 0,
            T09_Text MEMO DEFAULT '',
            T09_PosX INTEGER DEFAULT 0,
            T09_PosY INTEGER DEFAULT 0,
            T09_SizeX INTEGER DEFAULT 0,
            T09_SizeY INTEGER DEFAULT 0,
            T09_Prio BYTE DEFAULT 0,
            T09_Status BYTE DEFAULT 0,
            T09_Filter BYTE DEFAULT 0,
            T09_ChangedBy INTEGER DEFAULT 0,
            T09_ChangedOn DATE,
            PRIMARY KEY (T09_ID));

        Create Table T10_Person (
            T10_ID COUNTER,
            T10_ProjektRef INTEGER DEFAULT 0,
            T10_Name VARCHAR(255) DEFAULT '',
            T10_Vorname VARCHAR(255) DEFAULT '',
            T10_Alter VARCHAR(30) DEFAULT '',
            T10_Geburt VARCHAR(50) DEFAULT '',
            T10_Tod VARCHAR(100) DEFAULT '',
            T10_Spezies BYTE DEFAULT 0,
            T10_GeschlechtNeu VARCHAR(100) DEFAULT '',
            T10_Rolle VARCHAR(100) DEFAULT '',
            T10_Statur VARCHAR(100) DEFAULT '',
            T10_Haarfarbe VARCHAR(255) DEFAULT '',
            T10_Hautfarbe VARCHAR(100) DEFAULT '',
            T10_Frisur_Bart VARCHAR(255) DEFAULT '',
            T10_Augen VARCHAR(100) DEFAULT '',
            T10_Stimmlage VARCHAR(255) DEFAULT '',
            T10_Kleidungsstil VARCHAR(255) DEFAULT '',
            T10_Beruf VARCHAR(255) DEFAULT '',
            T10_Interessen VARCHAR(255) DEFAULT '',
            T10_Custom1_Titel VARCHAR(255) DEFAULT '',
            T10_Custom1_Value VARCHAR(255) DEFAULT '',
            T10_Custom2_Titel VARCHAR(255) DEFAULT '',
            T10_Custom2_Value VARCHAR(255) DEFAULT '',
            T10_Custom3_Titel VARCHAR(255) DEFAULT '',
            T10_Custom3_Value VARCHAR(255) DEFAULT '',
            T10_Custom4_Titel VARCHAR(255) DEFAULT '',
            T10_Custom4_Value VARCHAR(255) DEFAULT '',
            T10_UndSonst MEMO DEFAULT '',
            T10_Faehigkeiten VARCHAR(100) DEFAULT '',
            T10_Filter BYTE DEFAULT 0,
            T10_ChangedBy INTEGER DEFAULT 0,
            T10_ChangedOn DATE,
            PRIMARY KEY (T10_ID));

        Create Table T20_Ort (
            T20_ID COUNTER,
            T20_ProjektRef INTEGER DEFAULT 0,
            T20_Bezeichnung VARCHAR(255) DEFAULT '',
            T20_Art BYTE DEFAULT 0,
            T20_Lage VARCHAR(255) DEFAULT '',
            T20_Land VARCHAR(255) DEFAULT '',
            T20_Landschaftstypus VARCHAR(255) DEFAULT '',
            T20_ProfilEinwohnerMaterial VARCHAR(100) DEFAULT '',
            T20_Groesse VARCHAR(100) DEFAULT '',
            T20_UndSonst MEMO DEFAULT '',
            T20_Custom1_Titel VARCHAR(255) DEFAULT '',
            T20_Custom1_Value VARCHAR(255) DEFAULT '',
            T20_Custom2_Titel VARCHAR(255) DEFAULT '',
            T20_Custom2_Value VARCHAR(255) DEFAULT '',
            T20_Custom3_Titel VARCHAR(255) DEFAULT '',
            T20_Custom3_Value VARCHAR(255) DEFAULT '',
            T20_Custom4_Titel VARCHAR(255) DEFAULT '',
            T20_Custom4_Value VARCHAR(255) DEFAULT '',
            T20_NeuRaum_Länge VARCHAR(200) DEFAULT '',
            T20_NeuRaum_Breite VARCHAR(200) DEFAULT '',
            T20_NeuRaum_Höhe VARCHAR(200) DEFAULT '',
            T20_NeuRaum_Form VARCHAR(200) DEFAULT '',
            T20_NeuRaum_Material VARCHAR(200) DEFAULT '',
            T20_NeuRaum_Möblierung VARCHAR(200) DEFAULT '',
            T20_NeuRaum_Fenster VARCHAR(200) DEFAULT '',
            T20_NeuRaum_Türen VARCHAR(200) DEFAULT '',
            T20_NeuRaum_Licht VARCHAR(200) DEFAULT '',
            T20_Filter BYTE DEFAULT 0,
            T20_ChangedBy INTEGER DEFAULT 0,
            T20_ChangedOn DATE,
            PRIMARY KEY (T20_ID));

        Create Table T30_Objekt (
            T30_ID COUNTER,
            T30_ProjektRef INTEGER DEFAULT 0,
            T30_Bezeichnung VARCHAR(255) DEFAULT '',
            T30_Groesse VARCHAR(255) DEFAULT '',
            T30_Gewicht VARCHAR(255) DEFAULT '',
            T30_Farbe VARCHAR(255) DEFAULT '',
            T30_Oberfläche VARCHAR(255) DEFAULT '',
            T30_Material VARCHAR(255) DEFAULT '',
            T30_Aggregatzustand VARCHAR(100) DEFAULT '',
            T30_UndSonst MEMO DEFAULT '',
            T30_Custom1_Titel VARCHAR(255) DEFAULT '',
            T30_Custom1_Value VARCHAR(255) DEFAULT '',
            T30_Custom2_Titel VARCHAR(255) DEFAULT '',
            T30_Custom2_Value VARCHAR(255) DEFAULT '',
            T30_Custom3_Titel VARCHAR(255) DEFAULT '',
            T30_Custom3_Value VARCHAR(255) DEFAULT '',
            T30_Custom4_Titel VARCHAR(255) DEFAULT '',
            T30_Custom4_Value VARCHAR(255) DEFAULT '',
            T30_Filter BYTE DEFAULT 0,
            T30_ChangedBy INTEGER DEFAULT 0,
            T30_ChangedOn DATE,
            PRIMARY KEY (T30_ID));

        Create Table T35_Recherche (
            T35_ID COUNTER,
            T35_ProjektRef INTEGER DEFAULT 0,
            T35_Bezeichnung VARCHAR(100) DEFAULT '',
            T35_Custom1_Titel VARCHAR(30) DEFAULT '',
            T35_Custom1_Value VARCHAR(100) DEFAULT '',
            T35_Custom2_Titel VARCHAR(30) DEFAULT '',
            T35_Custom2_Value VARCHAR(100) DEFAULT '',
            T35_Custom3_Titel VARCHAR(30) DEFAULT '',
            T35_Custom3_Value VARCHAR(100) DEFAULT '',
            T35_Custom4_Titel VARCHAR(30) DEFAULT '',
            T35_Custom4_Value VARCHAR(100) DEFAULT '',
            T35_Recherchen MEMO DEFAULT '',
            T35_Filter BYTE DEFAULT 0,
            T35_ChangedBy INTEGER DEFAULT 0,
            T35_ChangedOn DATE,
            PRIMARY KEY (T35_ID));

        Create Table T36_PDF_Link (
            T36_ID COUNTER,
            T36_ProjektRef INTEGER DEFAULT 0,
            T36_RechercheRef INTEGER DEFAULT 0,
            T36_WeltRef INTEGER DEFAULT 0,
            T36_Bezeichnung VARCHAR(100) DEFAULT '',
            T36_Filename VARCHAR(100) DEFAULT '',
            T36_Filter BYTE DEFAULT 0,
            T36_ChangedBy INTEGER DEFAULT 0,
            T36_ChangedOn DATE,
            PRIMARY KEY (T36_ID));

        Create Table T37_Welt (
            T37_ID COUNTER,
            T37_ProjektRef INTEGER DEFAULT 0,
            T37_Bezeichnung VARCHAR(100) DEFAULT '',
            T37_Welt MEMO DEFAULT '',
            T37_Filter BYTE DEFAULT 0,
            T37_ChangedBy INTEGER DEFAULT 0,
            T37_ChangedOn DATE,
            PRIMARY KEY (T37_ID));

        Create Table T40_Formatvorlage (
            T40_ID COUNTER,
            T40_Typ BYTE DEFAULT 0,
            T40_Bezeichnung VARCHAR(255) DEFAULT '',
            T40_Fontname VARCHAR(255) DEFAULT '',
            T40_Fontsize DOUBLE DEFAULT 0,
            T40_Bold BYTE DEFAULT 0,
            T40_Italic BYTE DEFAULT 0,
            T40_Underline BYTE DEFAULT 0,
            T40_Indent BYTE DEFAULT 0,
            T40_AbstandVor BYTE DEFAULT 0,
            T40_AbstandNach BYTE DEFAULT 0,
            T40_Zeilenabstand DOUBLE DEFAULT 0,
            T40_BG_Color INTEGER DEFAULT 0,
            T40_FG_Color INTEGER DEFAULT 0,
            T40_Filter BYTE DEFAULT 0,
            T40_ChangedBy INTEGER DEFAULT 0,
            T40_ChangedOn DATE,
            PRIMARY KEY (T40_ID));

        Create Table T41_Album (
            T41_ID COUNTER,
            T41_TX_Typ BYTE DEFAULT 0,
            T41_TX_Ref INTEGER DEFAULT 0,
            T41_Bezeichnung VARCHAR(100) DEFAULT '',
            T41_Filename VARCHAR(50) DEFAULT '',
            T41_Weblink VARCHAR(250) DEFAULT '',
            T41_Filter BYTE DEFAULT 0,
            T41_ChangedBy INTEGER DEFAULT 0,
            T41_ChangedOn DATE,
            PRIMARY KEY (T41_ID));

        Create Table T42_Papierformat (
            T42_ID COUNTER,
            T42_Bezeichnung VARCHAR(100) DEFAULT '',
            T42_Laenge INTEGER DEFAULT 0,
            T42_Breite INTEGER DEFAULT 0,
            T42_Filter BYTE DEFAULT 0,
            T42_ChangedBy INTEGER DEFAULT 0,
            T42_ChangedOn DATE,
            PRIMARY KEY (T42_ID));

        Create Table T43_Kalendertag (
            T43_ID COUNTER,
            T43_Datum DATE,
            T43_ProjektRef INTEGER DEFAULT 0,
            T43_KalenderRef INTEGER DEFAULT 0,
            T43_Mondphase INTEGER DEFAULT 0,
            T43_BeschreibungNeu MEMO DEFAULT '',
            T43_Beschreibung VARCHAR(254) DEFAULT '',
            T43_Filter BYTE DEFAULT 0,
            T43_ChangedBy INTEGER DEFAULT 0,
            T43_ChangedOn DATE,
            PRIMARY KEY (T43_ID));

        Create Table T44_SilbentrennungsOptionen (
            T44_ID COUNTER,
            T44_ProjektRef INTEGER DEFAULT 0,
            T44_Sprache INTEGER DEFAULT 0,
            T44_TrennenGross BYTE DEFAULT 0,
            T44_ZeichenAmWortende BYTE DEFAULT 0,
            T44_ZeichenAmWortanfang BYTE DEFAULT 0,
            T44_TrennenKombiWorte BYTE DEFAULT 0,
            T44_SilbenVorTrennstelle BYTE DEFAULT 0,
            T44_SilbenNachTrennstelle BYTE DEFAULT 0,
            T44_Filter BYTE DEFAULT 0,
            T44_ChangedBy INTEGER DEFAULT 0,
            T44_ChangedOn DATE,
            PRIMARY KEY (T44_ID));

        Create Table T45_Plotboard (
            T45_ID COUNTER,
            T45_Bezeichnung VARCHAR(100) DEFAULT '',
            T45_ProjektRef INTEGER DEFAULT 0,
            T45_LfdNr INTEGER DEFAULT 0,
            T45_ArrangeTyp INTEGER DEFAULT 0,
            T45_Filter BYTE DEFAULT 0,
            T45_ChangedBy INTEGER DEFAULT 0,
            T45_ChangedOn DATE,
            PRIMARY KEY (T45_ID));

        Create Table T46_Plotspalte (
            T46_ID COUNTER,
            T46_Bezeichnung VARCHAR(100) DEFAULT '',
            T46_BoardRef INTEGER DEFAULT 0,
            T46_XPos INTEGER DEFAULT 0,
            T46_Filter BYTE DEFAULT 0,
            T46_ChangedBy INTEGER DEFAULT 0,
            T46_ChangedOn DATE,
            PRIMARY KEY (T46_ID));

        Create Table T47_Plotkarte (
            T47_ID COUNTER,
            T47_Bezeichnung VARCHAR(100) DEFAULT '',
            T47_SpalteRef INTEGER DEFAULT 0,
            T47_YPos INTEGER DEFAULT 0,
            T47_Color INTEGER DEFAULT 0,
            T47_Hoehe INTEGER DEFAULT 0,
            T47_Text MEMO DEFAULT '',
            T47_Filter BYTE DEFAULT 0,
            T47_ChangedBy INTEGER DEFAULT 0,
            T47_ChangedOn DATE,
            PRIMARY KEY (T47_ID));

        Create Table T48_CrossRefEreignis (
            T48_ID COUNTER,
            T48_EreignisRef INTEGER DEFAULT 0,
            T48_Tabelle BYTE DEFAULT 0,
            T48_ReferenzID INTEGER DEFAULT 0,
            T48_Filter BYTE DEFAULT 0,
            T48_ChangedBy INTEGER DEFAULT 0,
            T48_ChangedOn DATE,
            PRIMARY KEY (T48_ID));

        Create Table T49_Schreibziel (
            T49_ID COUNTER,
            T49_ProjektRef INTEGER DEFAULT 0,
            T49_Datum DATE,
            T49_Zählerstand INTEGER DEFAULT 0,
            T49_Filter BYTE DEFAULT 0,
            PRIMARY KEY (T49_ID));

        Create Table T51_Map (
            T51_ID COUNTER,
            T51_Mapname VARCHAR(100) DEFAULT '',
            T51_ProjektRef INTEGER DEFAULT 0,
            T51_Notizen MEMO DEFAULT '',
            T51_Masstab VARCHAR(50) DEFAULT '',
            T51_Filename VARCHAR(250) DEFAULT '',
            T51_Zoomstufe DOUBLE DEFAULT 0,
            T51_Filter BYTE DEFAULT 0,
            T51_ChangedBy INTEGER DEFAULT 0,
            T51_ChangedOn DATE,
            PRIMARY KEY (T51_ID));

        Create Table T52_MapMarker (
            T52_ID COUNTER,
            T52_MapRef INTEGER DEFAULT 0,
            T52_PosX INTEGER DEFAULT 0,
            T52_PosY INTEGER DEFAULT 0,
            T52_Text VARCHAR(60) DEFAULT '',
            T52_Filename VARCHAR(250) DEFAULT '',
            T52_FontColor INTEGER DEFAULT 0,
            T52_BGColor INTEGER DEFAULT 0,
            T52_EckMarkerTyp BYTE DEFAULT 0,
            T52_EckMarkerColor INTEGER DEFAULT 0,
            T52_Filter BYTE DEFAULT 0,
            PRIMARY KEY (T52_ID));

        Create Table T53_MapLine (
            T53_ID COUNTER,
            T53_MapRef INTEGER DEFAULT 0,
            T53_StartTyp BYTE DEFAULT 0,
            T53_EndTyp BYTE DEFAULT 0,
            T53_LinienTyp BYTE DEFAULT 0,
            T53_LinienFarbe INTEGER DEFAULT 0,
            T53_LinienDicke INTEGER DEFAULT 0,
            T53_Filter BYTE DEFAULT 0,
            PRIMARY KEY (T53_ID));

        Create Table T54_MapLinePoint (
            T54_ID COUNTER,
            T54_MapLineRef INTEGER DEFAULT 0,
            T54_PosX INTEGER DEFAULT 0,
            T54_PosY INTEGER DEFAULT 0,
            T54_Number INTEGER DEFAULT 0,
            T54_PrevRef INTEGER DEFAULT 0,
            T54_NextRef INTEGER DEFAULT 0,
            T54_PointTyp BYTE DEFAULT 0,
            T54_Filter BYTE DEFAULT 0,
            PRIMARY KEY (T54_ID));
"

    ''' <summary>Help database Help.ecc (HelpDBPath): the help pages.</summary>
    Friend Const Schema_Hilfe As String = "
        Create Table T01_Helptext (
            T01_ID COUNTER,
            T01_Title VARCHAR(255) DEFAULT '',
            T01_Text MEMO DEFAULT '',
            T01_Parent INTEGER DEFAULT 0,
            PRIMARY KEY (T01_ID));
"

End Module
