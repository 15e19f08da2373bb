' Brings the application's database schema up to the version held in DBVersion by running numbered
' upgrade steps in order. Update_Datenbank reads T00_DB_Version from T00_System, shows
' Form_UpdateDB and calls the Update_DBVn function for each missing version, one after another.
' Each step opens the connection through DB_OpenForWriting(False), changes the schema through
' AlterTable or ACC_ExecCommand, fills the new columns of existing rows, writes its own number
' into T00_System.T00_DB_Version and closes the connection with CloseDBCon. The module field
' Datenbankversion carries the current version between the loop and the steps that assign it,
' while most later steps declare a local of the same name instead. Progress lines go to the form's
' list box through AddLine.
Imports ADODB
Imports Microsoft.VisualBasic.FileIO
Imports System.IO
Imports System.IO.FileStream
Imports System.Environment
Imports System.Reflection
Imports NorvoZo

Module S1_DBMaintenance
    '=========================================================================================
    ' ROUTINEN ZUR DATENBANK-MANIPULATION
    '=========================================================================================

    '=========================================================================================
    ' AKTUELLE DB-VERSION
    '=========================================================================================
    Private Datenbankversion As Integer

    ''' <summary>
    ''' Runs, in order, the Update_DBVn steps the database lacks (T00_DB_Version + 1 up to DBVersion)
    ''' and shows their log in Form_UpdateDB. Returns the version reached, or -1 when a step did not
    ''' get through (it then returns less than its own number).
    ''' </summary>
    Public Function Update_Datenbank() As Integer
        ' Used only to read the single T00_System row that holds the stored schema version.
        Dim DBRec As New Recordset
        Dim Schritt As Integer

        ' Starts from 0, so a T00_System table with no rows is treated as the oldest schema and
        ' every step from 2 upward runs.
        Datenbankversion = 0
        ' ACC_ExecSelect fills DBRec and returns a number. Only a value above zero, read here as
        ' "rows found", lets the first row's T00_DB_Version be read. CInt fails on a null value,
        ' so that field must hold a number.
        If ACC_ExecSelect("Select * from T00_System", DBRec) > 0 Then
            Datenbankversion = CInt(DBRec.Fields("T00_DB_Version").Value)
        End If
        ' The recordset is closed before any step runs, because each Update_DBVn opens its own
        ' recordsets on DBConn.
        DBRec.Close()
        ' An up-to-date or newer database returns its own version at once, without showing the
        ' progress form.
        If Datenbankversion >= DBVersion Then Return Datenbankversion

        ' The form is shown before the first AddLine, because AddLine writes straight into the
        ' form's list box.
        Form_UpdateDB.Show()
        AddLine("Datenbank-Version " & Datenbankversion.ToString & " wird auf Version " & DBVersion.ToString & " gebracht")
        ' The loop repeats until the returned version reaches DBVersion. Each step's return value
        ' replaces Datenbankversion, so the next pass starts after the version that step reports.
        Do While Datenbankversion < DBVersion
            ' Versions 0 and 1 both map to step 2, since no step 1 exists. For example, a stored
            ' version of 5 with DBVersion = 8 runs steps 6, 7 and 8 in that order; a stored
            ' version of 0 starts at 2.
            Schritt = Math.Max(Datenbankversion + 1, 2)
            ' A step number with no Case, such as 32 when DBVersion is larger than 31, leaves
            ' Datenbankversion unchanged. The check below then finds it below Schritt and the
            ' function returns -1.
            Select Case Schritt
                Case 2 : Datenbankversion = Update_DBV2()
                Case 3 : Datenbankversion = Update_DBV3()
                Case 4 : Datenbankversion = Update_DBV4()
                Case 5 : Datenbankversion = Update_DBV5()
                Case 6 : Datenbankversion = Update_DBV6()
                Case 7 : Datenbankversion = Update_DBV7()
                Case 8 : Datenbankversion = Update_DBV8()
                Case 9 : Datenbankversion = Update_DBV9()
                Case 10 : Datenbankversion = Update_DBV10()
                Case 11 : Datenbankversion = Update_DBV11()
                Case 12 : Datenbankversion = Update_DBV12()
                Case 13 : Datenbankversion = Update_DBV13()
                Case 14 : Datenbankversion = Update_DBV14()
                Case 15 : Datenbankversion = Update_DBV15()
                Case 16 : Datenbankversion = Update_DBV16()
                Case 17 : Datenbankversion = Update_DBV17()
                Case 18 : Datenbankversion = Update_DBV18()
                Case 19 : Datenbankversion = Update_DBV19()
                Case 20 : Datenbankversion = Update_DBV20()
                Case 21 : Datenbankversion = Update_DBV21()
                Case 22 : Datenbankversion = Update_DBV22()
                Case 23 : Datenbankversion = Update_DBV23()
                Case 24 : Datenbankversion = Update_DBV24()
                Case 25 : Datenbankversion = Update_DBV25()
                Case 26 : Datenbankversion = Update_DBV26()
                Case 27 : Datenbankversion = Update_DBV27()
                Case 28 : Datenbankversion = Update_DBV28()
                Case 29 : Datenbankversion = Update_DBV29()
                Case 30 : Datenbankversion = Update_DBV30()
                Case 31 : Datenbankversion = Update_DBV31()
            End Select
            ' A step counts as done only when it returns at least its own number. Update_DBV29
            ' returns 0 when it leaves early, so its failure lands here. The failure line is
            ' logged and -1 is returned, leaving the database at the last version written.
            If Datenbankversion < Schritt Then
                AddLine("Datenbank-Update auf Version " & Schritt.ToString & " ist fehlgeschlagen !")
                Return -1
            End If
        Loop
        ' Reached only when the loop has brought Datenbankversion to at least DBVersion.
        Return Datenbankversion
    End Function


    ''' <summary>
    ''' Appends one log line to Form_UpdateDB's list box. Every step and helper below calls it, so
    ''' the form must be created and shown before the first call.
    ''' </summary>
    Public Sub AddLine(ByVal T As String)
        With Form_UpdateDB
            .lb_CmdList.Items.Add(T)
            ' Refresh repaints the list box at once, so each line appears while the long-running
            ' update keeps the UI thread busy.
            .lb_CmdList.Refresh()
        End With
    End Sub


    ''' <summary>
    ''' The argument must hold the table name together with its full column list and key clause in
    ''' parentheses. Only the "CREATE TABLE " prefix is added here.
    ''' </summary>
    Private Sub CreateTable(ByVal Table As String)
        '-------------------------------------------------------------------------------------
        ' fuegt eine neue Tabelle der DB hinzu (muss ganze Tabelle vollstaendig sein)
        '-------------------------------------------------------------------------------------
        Dim DBRec As New Recordset
        Dim SQL As String
        '                                       "CREATE TABLE T01_Projekt (T01_ID COUNTER,......., PRIMARY KEY(T01_ID))"
        '                       Do it: "CREATE TABLE T02_Kapitel (T02_ID COUNTER, T02_ProjektRef INTEGER,..., PRIMARY KEY(T02_ID))"
        SQL = "CREATE TABLE " & Table
        '-------------------------------------------------------------------------------------
        ' Befehl in DB ausfuehren
        '-------------------------------------------------------------------------------------
        AddLine(SQL)
        ' The final argument 1 is ADO's adCmdText, so the string runs as a SQL command. No error
        ' handling surrounds it, so a failing CREATE raises to the caller, unlike AlterTable.
        DBRec.Open(SQL, DBConn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic, 1)
    End Sub

    ''' <summary>
    ''' Builds "ALTER TABLE &lt;Table&gt; &lt;Action&gt; COLUMN &lt;NewCol&gt;". For example,
    ''' ("T03_Szene", "ADD", "T03_SortOrder Integer") gives "ALTER TABLE T03_Szene ADD COLUMN
    ''' T03_SortOrder Integer". A DROP passes only the column name. Action is copied as given, so
    ''' "Drop" and "DROP" both appear.
    ''' </summary>
    Private Sub AlterTable(ByVal Table As String, ByVal Action As String, ByVal NewCol As String)
        '-------------------------------------------------------------------------------------
        ' fuegt der gewaehlten Tabelle eine neue Spalte hinzu
        '-------------------------------------------------------------------------------------
        ' Parameter 1: Name der Tabelle
        ' Parameter 2: Aktion (i.d.R. "ADD" oder "DROP")
        ' Parameter 3: Name der neuen Feldes mit optionalem Datentyp [z.B  T01_NeuesFeld VARCHAR (25)]
        ' 
        Dim DBRec As New Recordset
        Dim SQL As String

        '                               Input: "ALTER TABLE T01_Projekt ADD (T01_NeuesFeld)"
        '                       Do it: "ALTER TABLE T02_Kapitel ADD T02_Neuesfeld INTEGER"
        '                       Do it: "ALTER TABLE T02_Kapitel DROP COLUMN T02_Neuesfeld"
        SQL = "ALTER TABLE " & Table & " " & Action & " COLUMN " & NewCol
        '-------------------------------------------------------------------------------------
        ' Befehl in DB ausfuehren
        '-------------------------------------------------------------------------------------
        AddLine(SQL)
        ' Any error from the statement is caught, so a failed ADD or DROP only shows a message
        ' box. The calling step then carries on and still writes its new version number.
        Try
            DBRec.Open(SQL, DBConn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic, 1)
        Catch
            ' The message does not name the failing statement. The statement itself is already in
            ' the log list, because AddLine ran just before.
            MsgBox("Fehler beim Ausführen eines Datenbank-Änderungskommandos", MsgBoxStyle.Exclamation, " # DATENBANK-FEHLER # ")
        End Try
    End Sub

    ''' <summary>
    ''' Drops a table using a connection it opens and closes itself. Callers must therefore not
    ''' already be between DB_OpenForWriting and CloseDBCon. Update_DBV16 calls it before opening
    ''' its own connection for that reason.
    ''' </summary>
    Public Sub DB_DeleteTable(ByVal Table As String)
        '-------------------------------------------------------------------------------------
        ' loescht eine existierende Tabelle der DB 
        '-------------------------------------------------------------------------------------
        Dim DBRec As New Recordset
        Dim SQL As String
        ' Opens the connection that DBConn refers to for the DROP below. It is paired with
        ' CloseDBCon() after the statement.
        DB_OpenForWriting(False)
        SQL = "DROP TABLE " & Table
        '-------------------------------------------------------------------------------------
        ' Befehl in DB ausfuehren
        '-------------------------------------------------------------------------------------
        DBRec.Open(SQL, DBConn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic, 1)
        ' The connection is closed first, then Load_Tables runs, so whatever Load_Tables reloads
        ' reflects the dropped table.
        CloseDBCon()
        Load_Tables()
    End Sub

    ''' <summary>
    ''' Builds a five-value INSERT whose first value is a literal 0, followed by V1 to V4. The
    ''' values are concatenated verbatim, so strings and dates must arrive already quoted as SQL
    ''' literals.
    ''' </summary>
    Private Sub Insert(ByVal Table As String, ByVal V1 As Object, ByVal V2 As Object, ByVal V3 As Object, ByVal V4 As Object)
        '-------------------------------------------------------------------------------------
        ' Angegebenen Datensatz einfuegen (mit 4 Spalten)
        '-------------------------------------------------------------------------------------
        Dim DBRec As New Recordset
        Dim SQL As String
        ' For example, Table "T99", V1 "1", V2 "'a'", V3 "2", V4 "0" gives "INSERT IGNORE INTO T99
        ' VALUES (0, 1, 'a', 2, 0)".
        SQL = "INSERT IGNORE INTO " & Table & " VALUES (0, " & V1 & ", " & V2 & ", " & V3 & ", " & V4 & ")"
        AddLine(SQL)
        DBRec.Open(SQL, DBConn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic, 1)
    End Sub


    ''' <summary>
    ''' Step to version 2. It adds T03_SortOrder and creates one T03_Szene record per chapter from
    ''' the chapter text. It then adds T08_ProjektRef and T10_Alter, and drops T02_Kapitel.T02_Text
    ''' once its content has been carried over. It assigns the module field Datenbankversion and
    ''' returns it.
    ''' </summary>
    Public Function Update_DBV2() As Integer
        '=======================================================================================
        ' =>  Datenbank-Update auf Version 2
        '=======================================================================================
        Dim DBRec As New Recordset
        Dim DBRec2 As New Recordset
        Dim SQL As String
        Dim count As Byte = 0
        ' Every step brackets its database work between DB_OpenForWriting(False) here and
        ' CloseDBCon() at its end. The recordsets below all use the connection this opens.
        DB_OpenForWriting(False)
        AddLine("")
        AddLine("##################### Update der Datenbank auf Version 2 ###########################")
        AddLine("====================================================================================")

        '=====================================================================================================================================
        ' Neue Spalte in der Tabelle 03_Szene einfügen
        '-------------------------------------------------------------------------------------
        AddLine("+++++ T03_Szene: Neue Felder einfügen und Kapiteltexte übernehmen")
        ' The column must exist before the rest of the step, since the records created below
        ' belong to T03_Szene.
        AlterTable("T03_Szene", "ADD", "T03_SortOrder Integer")

        '-------------------------------------------------------------------------------------
        ' Fuer jedes Kapitel einen Datensatz in die Tabelle 03_Szene einfügen
        '-------------------------------------------------------------------------------------
        SQL = "Select * from T02_Kapitel"
        ' Reads every chapter. The loop body runs only when ACC_ExecSelect reports more than zero
        ' rows, so an empty T02_Kapitel skips the copy.
        If ACC_ExecSelect(SQL, DBRec) > 0 Then
            AddLine(">>>>> Neue T03_Szene Felder initialisieren")
            AddLine("///// " & DBRec.RecordCount & " Einträge in Tabelle ")
            Do Until DBRec.EOF   'Schleife Anzahl-Satz Durchlaeufe
                ' Passes the chapter ID, its text as a string and the value 1 to CreateSzeneRec.
                ' This must run before T02_Text is dropped further down, or the chapter text would
                ' be gone.
                CreateSzeneRec(DBRec.Fields("T02_ID").Value, DBRec.Fields("T02_Text").Value.ToString, 1)
                DBRec.MoveNext()                        'naechsten Satz der Tabelle anfahren
            Loop
            ' UpdateBatch sends the edits held in DBRec to the database in one call before the
            ' recordset is closed.
            DBRec.UpdateBatch()
            DBRec.Close()
        End If

        '=====================================================================================================================================
        ' Neue Spalte in der Tabelle 08_Aliasname einfügen
        '-------------------------------------------------------------------------------------
        AddLine("+++++ T08_Aliasname: Neue Felder einfügen und Kapiteltexte übernehmen")
        ' Adds the column that the loop below fills from the person, place or object tables.
        AlterTable("T08_Aliasname", "ADD", "T08_ProjektRef Integer")

        '-------------------------------------------------------------------------------------
        ' Alle Datensätze der Tabelle 08_Aliasname initialisieren
        '-------------------------------------------------------------------------------------
        SQL = "Select * from T08_Aliasname"
        ' The recordset DBRec is reused. It was closed inside the previous If, so it can be filled
        ' again here.
        If ACC_ExecSelect(SQL, DBRec) > 0 Then
            AddLine(">>>>> Neue T08_Aliasname Felder initialisieren")
            AddLine("///// " & DBRec.RecordCount & " Einträge in Tabelle ")
            Do Until DBRec.EOF   'Schleife Anzahl-Satz Durchlaeufe
                Select Case count

                    '-----------------------------------------------------------------------------------
                    ' CHRs - Alias ProjektRef bestimmen (ermittle ProjektRef ueber Ref-Wert eines Chr)
                    '-----------------------------------------------------------------------------------
                    Case 0      'CHRs
                        SQL = "Select * from T10_Person"
                        If ACC_ExecSelect(SQL, DBRec2) > 0 Then
                            DBRec.Fields("T08_ProjektRef").Value = DBRec2.Fields("T10_ProjektRef").Value
                            DBRec2.Close()
                        End If


                    '-----------------------------------------------------------------------------------
                    ' LOCs - Alias ProjektRef bestimmen (ermittle ProjektRef ueber Ref-Wert eines Locs)
                    '-----------------------------------------------------------------------------------
                    Case 1      'LOCs
                        SQL = "Select * from T20_Ort"
                        If ACC_ExecSelect(SQL, DBRec2) > 1 Then
                            DBRec.Fields("T08_ProjektRef").Value = DBRec2.Fields("T20_ProjektRef").Value
                            DBRec2.Close()
                        End If


                    '-----------------------------------------------------------------------------------
                    ' OBJs - Alias ProjektRef bestimmen (ermittle ProjektRef ueber Ref-Wert eines Objs)
                    '-----------------------------------------------------------------------------------
                    Case 2      'OBJs
                        SQL = "Select * from T30_Objekt"
                        If ACC_ExecSelect(SQL, DBRec2) > 1 Then
                            DBRec.Fields("T08_ProjektRef").Value = DBRec2.Fields("T30_ProjektRef").Value
                            DBRec2.Close()
                        End If


                End Select
                DBRec.MoveNext()                        'naechsten Satz der Tabelle anfahren
            Loop
            DBRec.UpdateBatch()
            DBRec.Close()
        End If


        '=====================================================================================================================================
        ' Spalte T02_Kapitel.T02_Text loeschen
        '-------------------------------------------------------------------------------------
        AlterTable("T02_Kapitel", "DROP", "T02_Text")


        '=====================================================================================================================================
        ' Neue Spalte in der Tabelle T10_Person einfügen
        '-------------------------------------------------------------------------------------
        AddLine("+++++ T10_Person: Neue Felder einfügen")
        ' Added as VARCHAR(30), so the default text written below must fit within 30 characters.
        AlterTable("T10_Person", "ADD", "T10_Alter VARCHAR(30)")

        '-------------------------------------------------------------------------------------
        ' Alle Datensätze der Tabelle 10_Person initialisieren
        '-------------------------------------------------------------------------------------
        SQL = "Select * from T10_Person"
        If ACC_ExecSelect(SQL, DBRec) > 0 Then
            AddLine(">>>>> Neue 10_Person Felder initialisieren")
            AddLine("///// " & DBRec.RecordCount & " Einträge in Tabelle ")
            Do Until DBRec.EOF   'Schleife Anzahl-Satz Durchlaeufe
                ' Every existing person receives the same fixed text, because ADD COLUMN leaves
                ' the new field empty in old rows.
                DBRec.Fields("T10_Alter").Value = "jung, um die 20"
                DBRec.MoveNext()                        'naechsten Satz der Tabelle anfahren
            Loop
            DBRec.UpdateBatch()
            DBRec.Close()
        End If


        '=====================================================================================================================================
        ' Versionsnummer in Tabelle 00_System updaten
        '-------------------------------------------------------------------------------------
        AddLine("====================================================================================")
        AddLine("Datenbank-Update abgeschlossen !")
        ' Sets the module field that Update_Datenbank also reads. The same value is returned at
        ' the end.
        Datenbankversion = 2
        '----------------------------------------------
        'Update der Versionsnummer
        '-------------------------
        SQL = "Select * from T00_System"
        ' Opens T00_System directly with a dynamic cursor and optimistic locking, with option 1 as
        ' adCmdText. The field assignment targets the current, first row, so the table must hold a
        ' row.
        DBRec.Open(SQL, DBConn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic, 1)
        DBRec.Fields("T00_DB_Version").Value = 2
        DBRec.Update()
        DBRec.Close()
        AddLine("Datenbank-Version wurde auf 2 aktualisiert !")
        AddLine("====================================================================================")
        ' Closes the connection opened at the start. The next step reopens it for itself.
        CloseDBCon()
        '
        Return Datenbankversion
    End Function

    ''' <summary>
    ''' Step to version 3. It adds T20_Art and T20_Groesse to T20_Ort and sets them to 0 and an
    ''' empty string in all existing place rows.
    ''' </summary>
    Public Function Update_DBV3() As Integer
        '=======================================================================================
        ' =>  Datenbank-Update auf Version 3
        '=======================================================================================
        Dim DBRec As New Recordset
        Dim DBRec2 As New Recordset
        Dim SQL As String
        DB_OpenForWriting(False)
        AddLine("")
        AddLine("##################### Update der Datenbank auf Version 3 ###########################")
        AddLine("====================================================================================")

        '=====================================================================================================================================
        ' Neue Spalten in der Tabelle 20_Ort einfügen
        '-------------------------------------------------------------------------------------
        AddLine("+++++ T20_Ort: Neue Felder einfügen")
        ' Both columns must be added before the SELECT below, so that they appear in the
        ' recordset's Fields collection.
        AlterTable("T20_Ort", "ADD", "T20_Art Byte")
        AlterTable("T20_Ort", "ADD", "T20_Groesse VARCHAR (100)")

        '-------------------------------------------------------------------------------------
        ' Alle Datensätze der Tabelle 20_Ort initialisieren
        '-------------------------------------------------------------------------------------
        SQL = "Select * from T20_Ort"
        If ACC_ExecSelect(SQL, DBRec) > 0 Then
            AddLine(">>>>> Neue T20_Ort Felder initialisieren")
            AddLine("///// " & DBRec.RecordCount & " Einträge in Tabelle ")
            Do Until DBRec.EOF   'Schleife Anzahl-Satz Durchlaeufe
                ' Byte column default 0. The text column gets an empty string rather than staying
                ' null.
                DBRec.Fields("T20_Art").Value = 0
                DBRec.Fields("T20_Groesse").Value = ""
                DBRec.MoveNext()                        'naechsten Satz der Tabelle anfahren
            Loop
            DBRec.UpdateBatch()
            DBRec.Close()
        End If


        '=====================================================================================================================================
        ' Versionsnummer in Tabelle 00_System updaten
        '-------------------------------------------------------------------------------------
        AddLine("====================================================================================")
        AddLine("Datenbank-Update abgeschlossen !")
        Datenbankversion = 3
        '----------------------------------------------
        'Update der Versionsnummer
        '-------------------------
        SQL = "Select * from T00_System"
        DBRec.Open(SQL, DBConn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic, 1)
        DBRec.Fields("T00_DB_Version").Value = Datenbankversion
        DBRec.Update()
        DBRec.Close()
        AddLine("Datenbank-Version wurde auf 3 aktualisiert !")
        AddLine("====================================================================================")
        CloseDBCon()
        '
        Return Datenbankversion
    End Function

    ''' <summary>
    ''' Step to version 4. It adds two button-position fields to T00_System, re-adds T02_Text as
    ''' MEMO, clears it for chapters whose T02_Filter is 0, and adds nine room-description columns
    ''' to T20_Ort, each filled with an empty string. The button position values are written
    ''' together with the version.
    ''' </summary>
    Public Function Update_DBV4() As Integer
        '=======================================================================================
        ' =>  Datenbank-Update auf Version 4
        '=======================================================================================
        '---------------------------------------------------------------------------------------
        Dim DBRec As New Recordset
        Dim DBRec2 As New Recordset
        Dim SQL As String

        '-------------------------------------------------------------------------------------
        ' Neue Felder einfügen, Textinhalt der Kapitel mit Filter = 0 leeren
        '-------------------------------------------------------------------------------------
        DB_OpenForWriting(False)
        AddLine("")
        AddLine("##################### Update der Datenbank auf Version 4 ###########################")
        AddLine("====================================================================================")
        AddLine("+++++ T00_System: Neue Felder einfügen")
        ' These two fields are given their values (22 and 400) in the T00_System write at the end
        ' of this step. Update_DBV8 later drops them again.
        AlterTable("T00_System", "ADD", "T00_ManBtnPosX Integer")
        AlterTable("T00_System", "ADD", "T00_ManBtnPosY Integer")

        AddLine("+++++ T02_Kapitel: Neue Felder einfügen")
        ' Re-creates T02_Text, which Update_DBV2 dropped, now as a MEMO column without the length
        ' limit of VARCHAR.
        AlterTable("T02_Kapitel", "ADD", "T02_Text MEMO")

        ' Only chapters with T02_Filter = 0 are selected, so rows with any other filter value keep
        ' the null a new column holds.
        SQL = "Select * from T02_Kapitel where (T02_Filter = 0)"
        If ACC_ExecSelect(SQL, DBRec) > 0 Then
            Do Until DBRec.EOF   'Schleife Anzahl-Satz Durchlaeufe
                DBRec.Fields("T02_Text").Value = ""
                DBRec.MoveNext()
            Loop     'naechsten Satz in Tabelle anfahren
        End If
        DBRec.Close()

        '=====================================================================================================================================
        ' Neue Felder in der Tabelle T20_Ort einfügen
        '-------------------------------------------------------------------------------------
        AddLine("====================================================================================")
        AddLine("+++++ T20_Ort: Neue Felder einfügen")
        ' Each room column is VARCHAR(20). Update_DBV15 copies these values into wider
        ' VARCHAR(200) columns and drops these.
        AlterTable("T20_Ort", "ADD", "T20_Raum_Länge VARCHAR(20)")
        AlterTable("T20_Ort", "ADD", "T20_Raum_Breite VARCHAR(20)")
        AlterTable("T20_Ort", "ADD", "T20_Raum_Höhe VARCHAR(20)")
        AlterTable("T20_Ort", "ADD", "T20_Raum_Form VARCHAR(20)")
        AlterTable("T20_Ort", "ADD", "T20_Raum_Material VARCHAR(20)")
        AlterTable("T20_Ort", "ADD", "T20_Raum_Möblierung VARCHAR(20)")
        AlterTable("T20_Ort", "ADD", "T20_Raum_Fenster VARCHAR(20)")
        AlterTable("T20_Ort", "ADD", "T20_Raum_Türen VARCHAR(20)")
        AlterTable("T20_Ort", "ADD", "T20_Raum_Licht VARCHAR(20)")
        '-------------------------------------------------------------------------------------
        ' Alle Datensätze der Tabelle 20_Ort initialisieren
        '-------------------------------------------------------------------------------------
        SQL = "Select * from T20_Ort"
        If ACC_ExecSelect(SQL, DBRec) > 0 Then
            AddLine(">>>>> Neue T20_Ort Felder initialisieren")
            AddLine("///// " & DBRec.RecordCount & " Einträge in Tabelle ")
            Do Until DBRec.EOF   'Schleife Anzahl-Satz Durchlaeufe
                DBRec.Fields("T20_Raum_Länge").Value = ""
                DBRec.Fields("T20_Raum_Breite").Value = ""
                DBRec.Fields("T20_Raum_Höhe").Value = ""
                DBRec.Fields("T20_Raum_Form").Value = ""
                DBRec.Fields("T20_Raum_Material").Value = ""
                DBRec.Fields("T20_Raum_Möblierung").Value = ""
                DBRec.Fields("T20_Raum_Fenster").Value = ""
                DBRec.Fields("T20_Raum_Türen").Value = ""
                DBRec.Fields("T20_Raum_Licht").Value = ""
                DBRec.MoveNext()                        'naechsten Satz der Tabelle anfahren
            Loop
            DBRec.UpdateBatch()
            DBRec.Close()
        End If


        '=====================================================================================================================================
        ' Versionsnummer in Tabelle 00_System updaten
        '-------------------------------------------------------------------------------------
        AddLine("====================================================================================")
        AddLine("Datenbank-Update abgeschlossen !")
        Datenbankversion = 4
        '----------------------------------------------
        'Update der Versionsnummer
        '-------------------------
        SQL = "Select * from T00_System"
        DBRec.Open(SQL, DBConn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic, 1)
        ' The new position fields are filled in the same row and the same Update call as the
        ' version number.
        DBRec.Fields("T00_ManBtnPosX").Value = 22
        DBRec.Fields("T00_ManBtnPosY").Value = 400
        DBRec.Fields("T00_DB_Version").Value = Datenbankversion
        DBRec.Update()
        DBRec.Close()
        AddLine("Datenbank-Version wurde auf 4 aktualisiert !")
        AddLine("====================================================================================")
        CloseDBCon()
        '
        Return Datenbankversion
    End Function

    ''' <summary>
    ''' Step to version 5. It adds T02_Loaded to T02_Kapitel and sets it to 0 in every existing
    ''' chapter.
    ''' </summary>
    Public Function Update_DBV5() As Integer
        '=======================================================================================
        ' =>  Datenbank-Update auf Version 5
        '=======================================================================================
        Dim DBRec As New Recordset
        Dim DBRec2 As New Recordset
        Dim SQL As String
        DB_OpenForWriting(False)
        AddLine("")
        AddLine("##################### Update der Datenbank auf Version 5 ###########################")
        AddLine("====================================================================================")

        '=====================================================================================================================================
        ' Neue Spalte in der Tabelle 02_Kapitel einfügen
        '-------------------------------------------------------------------------------------
        AddLine("+++++ T02_Kapitel: Neue Felder einfügen")
        ' A Byte column, so any later value must stay within 0 to 255.
        AlterTable("T02_Kapitel", "ADD", "T02_Loaded Byte")

        '-------------------------------------------------------------------------------------
        ' Alle Datensätze der Tabelle 02_Kapitel initialisieren
        '-------------------------------------------------------------------------------------
        SQL = "Select * from T02_Kapitel"
        If ACC_ExecSelect(SQL, DBRec) > 0 Then
            AddLine(">>>>> Neue T02_Kapitel Felder initialisieren")
            AddLine("///// " & DBRec.RecordCount & " Einträge in Tabelle ")
            Do Until DBRec.EOF   'Schleife Anzahl-Satz Durchlaeufe
                ' Existing chapters start at 0.
                DBRec.Fields("T02_Loaded").Value = 0
                DBRec.MoveNext()                        'naechsten Satz der Tabelle anfahren
            Loop
            DBRec.UpdateBatch()
            DBRec.Close()
        End If

        '=====================================================================================================================================
        ' Versionsnummer in Tabelle 00_System updaten
        '-------------------------------------------------------------------------------------
        AddLine("====================================================================================")
        AddLine("Datenbank-Update abgeschlossen !")
        Datenbankversion = 5
        '----------------------------------------------
        'Update der Versionsnummer
        '-------------------------
        SQL = "Select * from T00_System"
        DBRec.Open(SQL, DBConn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic, 1)
        DBRec.Fields("T00_DB_Version").Value = Datenbankversion
        DBRec.Update()
        DBRec.Close()
        AddLine("Datenbank-Version wurde auf 5 aktualisiert !")
        AddLine("====================================================================================")
        CloseDBCon()
        '
        Return Datenbankversion
    End Function

    ''' <summary>
    ''' Step to version 6. It creates table T41_Album with a COUNTER primary key and then records
    ''' version 6. No existing data is touched.
    ''' </summary>
    Public Function Update_DBV6() As Integer
        '=======================================================================================
        ' =>  Datenbank-Update auf Version 6
        '=======================================================================================
        Dim DBRec As New Recordset
        Dim SQL As String
        DB_OpenForWriting(False)
        AddLine("")
        AddLine("##################### Update der Datenbank auf Version 6 ###########################")
        AddLine("====================================================================================")


        '=====================================================================================================================================
        ' Datentabelle T41_Album anlegen
        '-------------------------------------------------------------------------------------
        SQL = "Create Table T41_Album (T41_ID COUNTER, T41_TX_Typ BYTE, T41_TX_Ref INTEGER, " &
            "T41_Bezeichnung VARCHAR (100), T41_Filename VARCHAR (50), T41_Weblink VARCHAR (250), " &
            "T41_Filter BYTE, T41_ChangedBy INTEGER, T41_ChangedOn DATE, " &
            "PRIMARY KEY (T41_ID))"
        ' Runs the statement through ACC_ExecCommand. Its return value is not checked here, so the
        ' step goes on to write version 6 either way.
        ACC_ExecCommand(SQL)


        '=====================================================================================================================================
        ' Versionsnummer in Tabelle 00_System updaten
        '-------------------------------------------------------------------------------------
        AddLine("====================================================================================")
        AddLine("Datenbank-Update abgeschlossen !")
        Datenbankversion = 6
        '----------------------------------------------
        'Update der Versionsnummer
        '-------------------------
        SQL = "Select * from T00_System"
        DBRec.Open(SQL, DBConn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic, 1)
        DBRec.Fields("T00_DB_Version").Value = Datenbankversion
        DBRec.Update()
        DBRec.Close()
        AddLine("Datenbank-Version wurde auf 6 aktualisiert !")
        AddLine("====================================================================================")
        CloseDBCon()
        '
        Return Datenbankversion
    End Function

    ''' <summary>
    ''' Step to version 7. It adds T09_KapitelRef to T09_Notiz and sets it to 0 in every note.
    ''' </summary>
    Public Function Update_DBV7() As Integer
        '=======================================================================================
        ' =>  Datenbank-Update auf Version 7
        '=======================================================================================
        Dim DBRec As New Recordset
        Dim DBRec2 As New Recordset
        Dim SQL As String
        DB_OpenForWriting(False)
        AddLine("")
        AddLine("##################### Update der Datenbank auf Version 7 ###########################")
        AddLine("====================================================================================")

        '=====================================================================================================================================
        ' Neue Spalte in der Tabelle 09_Notiz einfügen
        '-------------------------------------------------------------------------------------
        AddLine("+++++ T09_Notiz: Neue Felder einfügen")
        ' Integer reference column. Existing notes get 0 in the loop below.
        AlterTable("T09_Notiz", "ADD", "T09_KapitelRef Integer")

        '-------------------------------------------------------------------------------------
        ' Alle Datensätze der Tabelle 09_Notiz initialisieren
        '-------------------------------------------------------------------------------------
        SQL = "Select * from T09_Notiz"
        If ACC_ExecSelect(SQL, DBRec) > 0 Then
            AddLine(">>>>> Neue T02_Kapitel Felder initialisieren")
            AddLine("///// " & DBRec.RecordCount & " Einträge in Tabelle ")
            Do Until DBRec.EOF   'Schleife Anzahl-Satz Durchlaeufe
                ' 0 is written for every existing note. The log text above names T02_Kapitel, but
                ' the rows changed belong to T09_Notiz.
                DBRec.Fields("T09_KapitelRef").Value = 0
                DBRec.MoveNext()                        'naechsten Satz der Tabelle anfahren
            Loop
            DBRec.UpdateBatch()
            DBRec.Close()
        End If

        '=====================================================================================================================================
        ' Versionsnummer in Tabelle 00_System updaten
        '-------------------------------------------------------------------------------------
        AddLine("====================================================================================")
        AddLine("Datenbank-Update abgeschlossen !")
        Datenbankversion = 7
        '----------------------------------------------
        'Update der Versionsnummer
        '-------------------------
        SQL = "Select * from T00_System"
        DBRec.Open(SQL, DBConn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic, 1)
        DBRec.Fields("T00_DB_Version").Value = Datenbankversion
        DBRec.Update()
        DBRec.Close()
        AddLine("Datenbank-Version wurde auf 7 aktualisiert !")
        AddLine("====================================================================================")
        CloseDBCon()
        '
        Return Datenbankversion
    End Function

    ''' <summary>
    ''' Step to version 8. It replaces the button position fields in T00_System with desk size and
    ''' note-font settings, and adds layout and font columns to T01_Projekt with fixed defaults. It
    ''' adds two text columns to T10_Person and creates T42_Papierformat, filling it with a list of
    ''' named sizes. It also creates the empty table T35_Recherche.
    ''' </summary>
    Public Function Update_DBV8() As Integer
        '=======================================================================================
        ' =>  Datenbank-Update auf Version 8
        '=======================================================================================
        Dim DBRec As New Recordset
        Dim DBRec2 As New Recordset
        Dim SQL As String
        DB_OpenForWriting(False)
        AddLine("")
        AddLine("##################### Update der Datenbank auf Version 8 ###########################")
        AddLine("====================================================================================")

        AddLine("+++++ T00_System: Neue Felder einfügen, alte löschen")
        ' The fields added by Update_DBV4 are dropped before the new ones are added. Their values
        ' are not carried over.
        AlterTable("T00_System", "DROP", "T00_ManBtnPosX")
        AlterTable("T00_System", "DROP", "T00_ManBtnPosY")
        AlterTable("T00_System", "ADD", "T00_DeskSizeX Integer")
        AlterTable("T00_System", "ADD", "T00_DeskSizeY Integer")
        AlterTable("T00_System", "ADD", "T00_Notiz_Fontname VARCHAR(50)")
        AlterTable("T00_System", "ADD", "T00_Notiz_FontSize BYTE")
        AlterTable("T00_System", "ADD", "T00_Notiz_FontStyle BYTE")
        AddLine("====================================================================================")
        AddLine("")
        SQL = "Select * from T00_System"
        ' Requires exactly one row: with no row or with several, none of the new system fields is
        ' filled here. The desk size is written again in the final version update below.
        If ACC_ExecSelect(SQL, DBRec) = 1 Then
            AddLine(">>>>> Neue T00_System Felder initialisieren")
            AddLine("///// " & DBRec.RecordCount & " Einträge in Tabelle ")
            DBRec.Fields("T00_DeskSizeX").Value = 1400
            DBRec.Fields("T00_DeskSizeY").Value = 1000
            DBRec.Fields("T00_Notiz_Fontname").Value = "Courier New"
            DBRec.Fields("T00_Notiz_FontSize").Value = 10
            DBRec.Fields("T00_Notiz_FontStyle").Value = 0
            DBRec.UpdateBatch()
            DBRec.Close()
        End If

        AddLine("====================================================================================")
        AddLine("+++++ T01_Projekt: Neue Felder einfügen")
        ' Fourteen layout and font columns are added here. The loop below gives each one a
        ' starting value in every project.
        AlterTable("T01_Projekt", "ADD", "T01_PapierformatRef Integer")
        AlterTable("T01_Projekt", "ADD", "T01_Papierfarbe Integer")
        AlterTable("T01_Projekt", "ADD", "T01_Rand_links INTEGER")
        AlterTable("T01_Projekt", "ADD", "T01_Rand_rechts INTEGER")
        AlterTable("T01_Projekt", "ADD", "T01_Rand_oben INTEGER")
        AlterTable("T01_Projekt", "ADD", "T01_Rand_unten INTEGER")
        AlterTable("T01_Projekt", "ADD", "T01_ReLi_spiegeln BYTE")
        AlterTable("T01_Projekt", "ADD", "T01_Doppelseite BYTE")
        AlterTable("T01_Projekt", "ADD", "T01_EinzugLinks BYTE")
        AlterTable("T01_Projekt", "ADD", "T01_Anfuehrungszeichen INTEGER")
        AlterTable("T01_Projekt", "ADD", "T01_HL_Fontname VARCHAR(50)")
        AlterTable("T01_Projekt", "ADD", "T01_HL_FontSize BYTE")
        AlterTable("T01_Projekt", "ADD", "T01_Body_Fontname VARCHAR(50)")
        AlterTable("T01_Projekt", "ADD", "T01_Body_FontSize BYTE")
        AddLine("====================================================================================")
        AddLine("")
        SQL = "Select * from T01_Projekt"
        If ACC_ExecSelect(SQL, DBRec) > 0 Then
            AddLine(">>>>> Neue T01_Projekt Felder initialisieren")
            AddLine("///// " & DBRec.RecordCount & " Einträge in Tabelle ")
            Do Until DBRec.EOF   'Schleife Anzahl-Satz Durchlaeufe
                DBRec.Fields("T01_PapierformatRef").Value = 10
                ' ToArgb returns the color as a signed 32-bit value. For white, with all four
                ' bytes at 255, that is -1, which fits the Integer column.
                DBRec.Fields("T01_Papierfarbe").Value = Color.White.ToArgb
                DBRec.Fields("T01_Rand_links").Value = 25
                DBRec.Fields("T01_Rand_rechts").Value = 20
                DBRec.Fields("T01_Rand_oben").Value = 30
                DBRec.Fields("T01_Rand_unten").Value = 30
                DBRec.Fields("T01_ReLi_spiegeln").Value = 0
                DBRec.Fields("T01_Doppelseite").Value = 0
                DBRec.Fields("T01_EinzugLinks").Value = 5
                DBRec.Fields("T01_Anfuehrungszeichen").Value = 1
                DBRec.Fields("T01_HL_Fontname").Value = "Calibri"
                DBRec.Fields("T01_HL_FontSize").Value = 14
                DBRec.Fields("T01_Body_Fontname").Value = "Calibri"
                DBRec.Fields("T01_Body_FontSize").Value = 11
                DBRec.MoveNext()
            Loop
            DBRec.UpdateBatch()
            DBRec.Close()
        End If

        AddLine("====================================================================================")
        AddLine("")
        AddLine("+++++ T10_Person: Neue Felder einfügen")
        ' Both columns are VARCHAR(100). Update_DBV11 later merges size and weight text into
        ' T10_Statur, cutting it to 100 characters.
        AlterTable("T10_Person", "ADD", "T10_Statur VARCHAR(100)")
        AlterTable("T10_Person", "ADD", "T10_Faehigkeiten VARCHAR(100)")
        AddLine("====================================================================================")
        AddLine("")
        SQL = "Select * from T10_Person"
        If ACC_ExecSelect(SQL, DBRec) > 0 Then
            Do Until DBRec.EOF   'Schleife Anzahl-Satz Durchlaeufe
                AddLine(">>>>> Neue T10_Person Felder initialisieren")
                AddLine("///// " & DBRec.RecordCount & " Einträge in Tabelle ")
                DBRec.Fields("T10_Statur").Value = ""
                DBRec.Fields("T10_Faehigkeiten").Value = ""
                DBRec.MoveNext()                        'naechsten Satz der Tabelle anfahren
            Loop
            DBRec.UpdateBatch()
            DBRec.Close()
        End If

        AddLine("====================================================================================")
        AddLine("")

        AddLine("+++++ Neue Tabelle T42_Papierformat einfügen")
        ' The column list names T42_Breite before T42_Laenge, so in each VALUES pair below the
        ' first number is the width and the second the length. For example, 'Din A4', 210, 297
        ' stores width 210 and length 297.
        SQL = "Create Table T42_Papierformat (T42_ID COUNTER, T42_Bezeichnung VARCHAR (100), " &
            "T42_Laenge Integer, T42_Breite Integer, T42_Filter Byte, T42_ChangedBy Integer, " &
            "T42_ChangedOn Date, " &
            "PRIMARY KEY (T42_ID))"
        ACC_ExecCommand(SQL)
        ' The date part is Now.ToShortDateString, so its text follows the current culture's short
        ' date format and reaches the database as a quoted literal. There is no space between the
        ' closing parenthesis and VALUES.
        SQL = "Insert into T42_Papierformat (T42_Bezeichnung,  T42_Breite, T42_Laenge, T42_Filter, T42_ChangedBy, T42_ChangedOn)" &
            "VALUES ('', 125, 200, 0, 0, '" & Now.ToShortDateString & "')"
        ACC_ExecCommand(SQL)
        SQL = "Insert into T42_Papierformat (T42_Bezeichnung, T42_Breite, T42_Laenge, T42_Filter, T42_ChangedBy, T42_ChangedOn)" &
            "VALUES ('', 130, 210, 0, 0, '" & Now.ToShortDateString & "')"
        ACC_ExecCommand(SQL)
        SQL = "Insert into T42_Papierformat (T42_Bezeichnung, T42_Breite, T42_Laenge, T42_Filter, T42_ChangedBy, T42_ChangedOn)" &
            "VALUES ('Oktav', 114, 172, 0, 0, '" & Now.ToShortDateString & "')"
        ACC_ExecCommand(SQL)
        SQL = "Insert into T42_Papierformat (T42_Bezeichnung, T42_Breite, T42_Laenge, T42_Filter, T42_ChangedBy, T42_ChangedOn)" &
            "VALUES ('Goldener Schnitt', 115, 185, 0, 0, '" & Now.ToShortDateString & "')"
        ACC_ExecCommand(SQL)
        SQL = "Insert into T42_Papierformat (T42_Bezeichnung, T42_Breite, T42_Laenge, T42_Filter, T42_ChangedBy, T42_ChangedOn)" &
            "VALUES ('ohne Namen', 120, 170, 0, 0, '" & Now.ToShortDateString & "')"
        ACC_ExecCommand(SQL)
        SQL = "Insert into T42_Papierformat (T42_Bezeichnung, T42_Breite, T42_Laenge, T42_Filter, T42_ChangedBy, T42_ChangedOn)" &
            "VALUES ('Bibel', 120, 180, 0, 0, '" & Now.ToShortDateString & "')"
        ACC_ExecCommand(SQL)
        SQL = "Insert into T42_Papierformat (T42_Bezeichnung, T42_Breite, T42_Laenge, T42_Filter, T42_ChangedBy, T42_ChangedOn)" &
            "VALUES ('Taschenbuch', 130, 190, 0, 0, '" & Now.ToShortDateString & "')"
        ACC_ExecCommand(SQL)
        SQL = "Insert into T42_Papierformat (T42_Bezeichnung, T42_Breite, T42_Laenge, T42_Filter, T42_ChangedBy, T42_ChangedOn)" &
            "VALUES ('ohne Namen', 130, 210, 0, 0, '" & Now.ToShortDateString & "')"
        ACC_ExecCommand(SQL)
        SQL = "Insert into T42_Papierformat (T42_Bezeichnung, T42_Breite, T42_Laenge, T42_Filter, T42_ChangedBy, T42_ChangedOn)" &
            "VALUES ('Din A5', 148, 210, 0, 0, '" & Now.ToShortDateString & "')"
        ACC_ExecCommand(SQL)
        SQL = "Insert into T42_Papierformat (T42_Bezeichnung, T42_Breite, T42_Laenge, T42_Filter, T42_ChangedBy, T42_ChangedOn)" &
            "VALUES ('Din A4', 210, 297, 0, 0, '" & Now.ToShortDateString & "')"
        ACC_ExecCommand(SQL)
        SQL = "Insert into T42_Papierformat (T42_Bezeichnung, T42_Breite, T42_Laenge, T42_Filter, T42_ChangedBy, T42_ChangedOn)" &
            "VALUES ('US Legal', 216, 356, 0, 0, '" & Now.ToShortDateString & "')"
        ACC_ExecCommand(SQL)
        SQL = "Insert into T42_Papierformat (T42_Bezeichnung, T42_Breite, T42_Laenge, T42_Filter, T42_ChangedBy, T42_ChangedOn)" &
            "VALUES ('US Letter', 216, 280, 0, 0, '" & Now.ToShortDateString & "')"
        ACC_ExecCommand(SQL)

        AddLine("")
        AddLine("+++++ Neue Tabelle T35_Recherche einfügen")
        ' Creates the T35_Recherche table with four title/value pairs and a MEMO column. No rows
        ' are inserted.
        SQL = "Create Table T35_Recherche (T35_ID COUNTER," &
            "T35_ProjektRef Integer," &
            "T35_Bezeichnung VARCHAR(100)," &
            "T35_Custom1_Titel VARCHAR(30)," &
            "T35_Custom1_Value VARCHAR(100)," &
            "T35_Custom2_Titel VARCHAR(30)," &
            "T35_Custom2_Value VARCHAR(100)," &
            "T35_Custom3_Titel VARCHAR(30)," &
            "T35_Custom3_Value VARCHAR(100)," &
            "T35_Custom4_Titel VARCHAR(30)," &
            "T35_Custom4_Value VARCHAR(100)," &
            "T35_Recherchen MEMO," &
            "T35_Filter Byte," &
            "T35_ChangedBy Integer," &
            "T35_ChangedOn Date," &
            "PRIMARY KEY (T35_ID))"
        ACC_ExecCommand(SQL)

        AddLine("====================================================================================")
        AddLine("Datenbank-Update abgeschlossen !")
        Datenbankversion = 8

        '----------------------------------------------
        'Update der Versionsnummer
        '-------------------------
        SQL = "Select * from T00_System"
        DBRec.Open(SQL, DBConn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic, 1)
        ' The desk size is written here even if the earlier T00_System block was skipped because
        ' the table did not return exactly one row.
        DBRec.Fields("T00_DeskSizeX").Value = 1400
        DBRec.Fields("T00_DeskSizeY").Value = 1000
        DBRec.Fields("T00_DB_Version").Value = Datenbankversion
        DBRec.Update()
        DBRec.Close()
        AddLine("Datenbank-Version wurde auf 8 aktualisiert !")
        AddLine("====================================================================================")
        CloseDBCon()
        '
        Return Datenbankversion
    End Function

    ''' <summary>
    ''' Step to version 9. It adds title and line-spacing settings to T01_Projekt and a project
    ''' reference to T09_Notiz, filling both with fixed values in every existing row.
    ''' </summary>
    Public Function Update_DBV9() As Integer
        '=======================================================================================
        ' =>  Datenbank-Update auf Version 9
        '=======================================================================================
        Dim DBRec As New Recordset
        Dim DBRec2 As New Recordset
        Dim SQL As String
        DB_OpenForWriting(False)
        AddLine("")
        AddLine("##################### Update der Datenbank auf Version 9 ###########################")
        AddLine("====================================================================================")
        AddLine("====================================================================================")
        AddLine("+++++ T01_Projekt: Neue Felder einfügen")
        ' The loop below gives these four columns their values: ShowTitle 1, Zeilenabstand 150 and
        ' one empty line before and after the title.
        AlterTable("T01_Projekt", "ADD", "T01_ShowTitle BYTE")
        AlterTable("T01_Projekt", "ADD", "T01_Zeilenabstand Integer")
        AlterTable("T01_Projekt", "ADD", "T01_LeerzeilenVorTitel BYTE")
        AlterTable("T01_Projekt", "ADD", "T01_LeerzeilenNachTitel BYTE")

        AddLine("====================================================================================")
        AddLine("")
        SQL = "Select * from T01_Projekt"
        If ACC_ExecSelect(SQL, DBRec) > 0 Then
            AddLine(">>>>> Neue T01_Projekt Felder initialisieren")
            AddLine("///// " & DBRec.RecordCount & " Einträge in Tabelle ")
            Do Until DBRec.EOF   'Schleife Anzahl-Satz Durchlaeufe
                DBRec.Fields("T01_ShowTitle").Value = 1
                DBRec.Fields("T01_Zeilenabstand").Value = 150
                DBRec.Fields("T01_LeerzeilenVorTitel").Value = 1
                DBRec.Fields("T01_LeerzeilenNachTitel").Value = 1
                DBRec.MoveNext()
            Loop
            DBRec.UpdateBatch()
            DBRec.Close()
        End If
        AddLine("====================================================================================")
        AddLine("")


        AddLine("====================================================================================")
        AddLine("+++++ T09_Notiz: Neue Felder einfügen")
        ' The loop below writes 1 into this column for every existing note.
        AlterTable("T09_Notiz", "ADD", "T09_ProjektRef Integer")
        AddLine("====================================================================================")
        AddLine("")
        SQL = "Select * from T09_Notiz"
        If ACC_ExecSelect(SQL, DBRec) > 0 Then
            AddLine(">>>>> Neue T09_Notiz Felder initialisieren")
            AddLine("///// " & DBRec.RecordCount & " Einträge in Tabelle ")
            Do Until DBRec.EOF   'Schleife Anzahl-Satz Durchlaeufe
                ' The same project reference value is written into every note, whichever project
                ' it came from.
                DBRec.Fields("T09_ProjektRef").Value = 1
                DBRec.MoveNext()
            Loop
            DBRec.UpdateBatch()
            DBRec.Close()
        End If

        AddLine("====================================================================================")
        AddLine("")

        AddLine("Datenbank-Update abgeschlossen !")
        Datenbankversion = 9

        '----------------------------------------------
        'Update der Versionsnummer
        '-------------------------
        SQL = "Select * from T00_System"
        DBRec.Open(SQL, DBConn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic, 1)
        DBRec.Fields("T00_DB_Version").Value = Datenbankversion
        DBRec.Update()
        DBRec.Close()
        AddLine("Datenbank-Version wurde auf 9 aktualisiert !")
        AddLine("====================================================================================")
        CloseDBCon()
        '
        Return Datenbankversion
    End Function

    ''' <summary>
    ''' Step to version 10. It adds T10_Spezies and a text column T10_GeschlechtNeu, converts the
    ''' numeric T10_Geschlecht into text, and then drops the numeric column.
    ''' </summary>
    Public Function Update_DBV10() As Integer
        '=======================================================================================
        ' =>  Datenbank-Update auf Version 10
        '=======================================================================================
        Dim DBRec As New Recordset
        Dim SQL As String
        ' The module field is set at the start here, because the log heading below already prints
        ' it.
        Datenbankversion = 10
        DB_OpenForWriting(False)
        AddLine("")
        AddLine("##################### Update der Datenbank auf Version " & Datenbankversion.ToString & " ###########################")
        AddLine("====================================================================================")
        AddLine("")


        AddLine("+++++ T10_Person: Neue Felder einfügen")
        AlterTable("T10_Person", "ADD", "T10_Spezies Byte")
        AlterTable("T10_Person", "ADD", "T10_GeschlechtNeu VARCHAR(100)")

        AddLine("====================================================================================")
        AddLine("")
        SQL = "Select * from T10_Person"
        If ACC_ExecSelect(SQL, DBRec) > 0 Then
            AddLine(">>>>> Neue T10_Person Felder initialisieren")
            AddLine("///// " & DBRec.RecordCount & " Einträge in Tabelle ")
            Do Until DBRec.EOF   'Schleife Anzahl-Satz Durchlaeufe
                DBRec.Fields("T10_Spezies").Value = 0
                ' The numeric code maps to text: 0 gives "weiblich", 1 "männlich", 2 "unbestimmt".
                ' Any other value matches no Case and leaves T10_GeschlechtNeu empty. CByte fails
                ' on a null or a value above 255.
                Select Case CByte(DBRec.Fields("T10_Geschlecht").Value)
                    Case 0
                        DBRec.Fields("T10_GeschlechtNeu").Value = "weiblich"
                    Case 1
                        DBRec.Fields("T10_GeschlechtNeu").Value = "männlich"
                    Case 2
                        DBRec.Fields("T10_GeschlechtNeu").Value = "unbestimmt"
                End Select
                DBRec.MoveNext()
            Loop
            DBRec.UpdateBatch()
            DBRec.Close()
        End If

        AddLine("====================================================================================")
        ' The old column is dropped only after UpdateBatch has saved the converted text. Swapping
        ' the order would lose the source values.
        AlterTable("T10_Person", "Drop", "T10_Geschlecht")

        '----------------------------------------------
        'Update der Versionsnummer
        '-------------------------
        SQL = "Select * from T00_System"
        DBRec.Open(SQL, DBConn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic, 1)
        DBRec.Fields("T00_DB_Version").Value = Datenbankversion
        DBRec.Update()
        DBRec.Close()

        AddLine("Datenbank-Version auf " & Datenbankversion.ToString & " aktualisiert !")
        AddLine("====================================================================================")
        CloseDBCon()
        Return Datenbankversion
    End Function

    ''' <summary>
    ''' Step to version 11. It adds role, birth and death text columns to T10_Person and folds size,
    ''' build and weight into T10_Statur, then drops the old date, size and weight columns.
    ''' </summary>
    Public Function Update_DBV11() As Integer
        '=======================================================================================
        ' =>  Datenbank-Update auf Version 11
        '=======================================================================================
        Dim DBRec As New Recordset
        Dim SQL As String
        Dim TempVal As String
        ' This local Short hides the module field of the same name, so the module field keeps its
        ' old value until Update_Datenbank assigns the returned 11. The same holds for every later
        ' step that declares it.
        Dim Datenbankversion As Short = 11
        DB_OpenForWriting(False)
        AddLine("")
        AddLine("##################### Update der Datenbank auf Version " & Datenbankversion.ToString & " ###########################")
        AddLine("====================================================================================")
        AddLine("")


        AddLine("+++++ T10_Person: Neue Felder einfügen und alte löschen")
        AlterTable("T10_Person", "ADD", "T10_Rolle VARCHAR(100)")
        AlterTable("T10_Person", "ADD", "T10_Geburt VARCHAR(50)")
        AlterTable("T10_Person", "ADD", "T10_Tod VARCHAR(100)")

        AddLine("====================================================================================")
        AddLine("")
        SQL = "Select * from T10_Person"
        If ACC_ExecSelect(SQL, DBRec) > 0 Then
            AddLine(">>>>> Neue T10_Person Felder initialisieren")
            AddLine("///// " & DBRec.RecordCount & " Einträge in Tabelle ")
            Do Until DBRec.EOF   'Schleife Anzahl-Satz Durchlaeufe
                DBRec.Fields("T10_Rolle").Value = ""
                DBRec.Fields("T10_Geburt").Value = ""
                DBRec.Fields("T10_Tod").Value = ""
                ' Builds the merged text starting from T10_Groesse. A null field's ToString yields
                ' an empty string, so a missing size starts the text empty.
                TempVal = DBRec.Fields("T10_Groesse").Value.ToString
                ' A string compares greater than "" whenever it is non-empty, so only filled
                ' Statur and Gewicht values are appended, each after ", ". For example, "1,80 m",
                ' "schlank" and an empty weight give "1,80 m, schlank".
                If DBRec.Fields("T10_Statur").Value.ToString > "" Then
                    TempVal = TempVal & ", " & DBRec.Fields("T10_Statur").Value.ToString
                End If
                If DBRec.Fields("T10_Gewicht").Value.ToString > "" Then
                    TempVal = TempVal & ", " & DBRec.Fields("T10_Gewicht").Value.ToString
                End If
                ' Left keeps at most the first 100 characters, matching the VARCHAR(100) width
                ' T10_Statur got in Update_DBV8. With an empty size the result can start with ",
                ' ".
                DBRec.Fields("T10_Statur").Value = Left(TempVal, 100)
                DBRec.MoveNext()
            Loop
            DBRec.UpdateBatch()
            DBRec.Close()
        End If

        AddLine("====================================================================================")
        ' The four old columns are dropped only after UpdateBatch has saved the merged text, since
        ' the merge reads T10_Groesse and T10_Gewicht.
        AlterTable("T10_Person", "Drop", "T10_GebDatum")
        AlterTable("T10_Person", "Drop", "T10_TodDatum")
        AlterTable("T10_Person", "Drop", "T10_Groesse")
        AlterTable("T10_Person", "Drop", "T10_Gewicht")
        AddLine("====================================================================================")

        '----------------------------------------------
        'Update der Versionsnummer
        '-------------------------
        SQL = "Select * from T00_System"
        DBRec.Open(SQL, DBConn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic, 1)
        DBRec.Fields("T00_DB_Version").Value = Datenbankversion
        DBRec.Update()
        DBRec.Close()

        AddLine("Datenbank-Version auf " & Datenbankversion.ToString & " aktualisiert !")
        AddLine("====================================================================================")
        CloseDBCon()
        Return Datenbankversion
    End Function

    ''' <summary>
    ''' Step to version 12. It adds headline font style and alignment to T01_Projekt, both 0 for
    ''' existing projects.
    ''' </summary>
    Public Function Update_DBV12() As Integer
        '=======================================================================================
        ' =>  Datenbank-Update auf Version 12
        '=======================================================================================
        Dim DBRec As New Recordset
        Dim SQL As String
        ' Local version number, written to T00_System and returned. The module field is not
        ' touched here.
        Dim Datenbankversion As Short = 12
        DB_OpenForWriting(False)
        AddLine("")
        AddLine("##################### Update der Datenbank auf Version " & Datenbankversion.ToString & " ###########################")
        AddLine("====================================================================================")
        AddLine("")

        AddLine("====================================================================================")
        AddLine("+++++ T01_Projekt: Neue Felder einfügen")
        AlterTable("T01_Projekt", "ADD", "T01_HL_FontStyle Byte")
        AlterTable("T01_Projekt", "ADD", "T01_HL_Align Byte")
        AddLine("====================================================================================")
        AddLine("")
        SQL = "Select * from T01_Projekt"
        If ACC_ExecSelect(SQL, DBRec) > 0 Then
            AddLine(">>>>> Neue T01_Projekt Felder initialisieren")
            AddLine("///// " & DBRec.RecordCount & " Einträge in Tabelle ")
            Do Until DBRec.EOF   'Schleife Anzahl-Satz Durchlaeufe
                DBRec.Fields("T01_HL_FontStyle").Value = 0
                DBRec.Fields("T01_HL_Align").Value = 0
                DBRec.MoveNext()
            Loop
            DBRec.UpdateBatch()
            DBRec.Close()
        End If
        AddLine("====================================================================================")
        AddLine("")

        '----------------------------------------------
        'Update der Versionsnummer
        '-------------------------
        SQL = "Select * from T00_System"
        DBRec.Open(SQL, DBConn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic, 1)
        DBRec.Fields("T00_DB_Version").Value = Datenbankversion
        DBRec.Update()
        DBRec.Close()

        AddLine("Datenbank-Version auf " & Datenbankversion.ToString & " aktualisiert !")
        AddLine("====================================================================================")
        CloseDBCon()
        Return Datenbankversion
    End Function

    ''' <summary>
    ''' Step to version 13. It adds the character counter T02_AnzahlZeichen to T02_Kapitel and sets
    ''' it to 0 for all chapters.
    ''' </summary>
    Public Function Update_DBV13() As Integer
        '=======================================================================================
        ' =>  Datenbank-Update auf Version 13
        '=======================================================================================
        Dim DBRec As New Recordset
        Dim SQL As String
        Dim Datenbankversion As Short = 13
        DB_OpenForWriting(False)
        AddLine("")
        AddLine("##################### Update der Datenbank auf Version " & Datenbankversion.ToString & " ###########################")
        AddLine("====================================================================================")
        AddLine("")

        AddLine("====================================================================================")
        AddLine("+++++ T02_Kapitel: Neue Felder einfügen")
        AlterTable("T02_Kapitel", "ADD", "T02_AnzahlZeichen Integer")
        AddLine("====================================================================================")
        AddLine("")
        SQL = "Select * from T02_Kapitel"
        If ACC_ExecSelect(SQL, DBRec) > 0 Then
            AddLine(">>>>> Neue T02_Kapitel Felder initialisieren")
            AddLine("///// " & DBRec.RecordCount & " Einträge in Tabelle ")
            Do Until DBRec.EOF   'Schleife Anzahl-Satz Durchlaeufe
                DBRec.Fields("T02_AnzahlZeichen").Value = 0
                DBRec.MoveNext()
            Loop
            DBRec.UpdateBatch()
            DBRec.Close()
        End If
        AddLine("====================================================================================")
        AddLine("")

        '----------------------------------------------
        'Update der Versionsnummer
        '-------------------------
        SQL = "Select * from T00_System"
        DBRec.Open(SQL, DBConn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic, 1)
        DBRec.Fields("T00_DB_Version").Value = Datenbankversion
        DBRec.Update()
        DBRec.Close()

        AddLine("Datenbank-Version auf " & Datenbankversion.ToString & " aktualisiert !")
        AddLine("====================================================================================")
        CloseDBCon()
        Return Datenbankversion
    End Function

    ''' <summary>
    ''' Step to version 14. It adds two VARCHAR(100) text columns to T20_Ort and sets both to an
    ''' empty string in every place row.
    ''' </summary>
    Public Function Update_DBV14() As Integer
        '=======================================================================================
        ' =>  Datenbank-Update auf Version 14
        '=======================================================================================
        Dim DBRec As New Recordset
        Dim SQL As String
        Dim Datenbankversion As Short = 14
        DB_OpenForWriting(False)
        AddLine("")
        AddLine("##################### Update der Datenbank auf Version " & Datenbankversion.ToString & " ###########################")
        AddLine("====================================================================================")
        AddLine("")

        AddLine("====================================================================================")
        AddLine("+++++ T20_Ort: Neue Felder einfügen")
        AlterTable("T20_Ort", "ADD", "T20_ProfilEinwohnerMaterial VARCHAR (100)")
        AlterTable("T20_Ort", "ADD", "T20_Raum_Möblierung VARCHAR (100)")
        AddLine("====================================================================================")
        AddLine("")
        SQL = "Select * from T20_Ort"
        If ACC_ExecSelect(SQL, DBRec) > 0 Then
            AddLine(">>>>> Neue T20_Ort Felder initialisieren")
            AddLine("///// " & DBRec.RecordCount & " Einträge in Tabelle ")
            Do Until DBRec.EOF   'Schleife Anzahl-Satz Durchlaeufe
                DBRec.Fields("T20_ProfilEinwohnerMaterial").Value = ""
                DBRec.Fields("T20_Raum_Möblierung").Value = ""
                DBRec.MoveNext()
            Loop
            DBRec.UpdateBatch()
            DBRec.Close()
        End If

        AddLine("====================================================================================")
        AddLine("")

        '----------------------------------------------
        'Update der Versionsnummer
        '-------------------------
        SQL = "Select * from T00_System"
        DBRec.Open(SQL, DBConn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic, 1)
        DBRec.Fields("T00_DB_Version").Value = Datenbankversion
        DBRec.Update()
        DBRec.Close()

        AddLine("Datenbank-Version auf " & Datenbankversion.ToString & " aktualisiert !")
        AddLine("====================================================================================")
        CloseDBCon()
        Return Datenbankversion
    End Function

    ''' <summary>
    ''' Step to version 15. It copies the nine VARCHAR(20) room fields of T20_Ort into new
    ''' VARCHAR(200) columns with the NeuRaum prefix, then drops the old fields.
    ''' </summary>
    Public Function Update_DBV15() As Integer
        '=======================================================================================
        ' =>  Datenbank-Update auf Version 15
        '=======================================================================================
        Dim DBRec As New Recordset
        Dim SQL As String
        Dim Datenbankversion As Short = 15
        DB_OpenForWriting(False)
        AddLine("")
        AddLine("##################### Update der Datenbank auf Version " & Datenbankversion.ToString & " ###########################")
        AddLine("====================================================================================")
        AddLine("")

        AddLine("====================================================================================")
        AddLine("+++++ T20_Ort: Neue Felder einfügen")
        AlterTable("T20_Ort", "ADD", "T20_NeuRaum_Länge VARCHAR (200)")
        AlterTable("T20_Ort", "ADD", "T20_NeuRaum_Breite VARCHAR (200)")
        AlterTable("T20_Ort", "ADD", "T20_NeuRaum_Höhe VARCHAR (200)")
        AlterTable("T20_Ort", "ADD", "T20_NeuRaum_Form VARCHAR (200)")
        AlterTable("T20_Ort", "ADD", "T20_NeuRaum_Material VARCHAR (200)")
        AlterTable("T20_Ort", "ADD", "T20_NeuRaum_Fenster VARCHAR (200)")
        AlterTable("T20_Ort", "ADD", "T20_NeuRaum_Türen VARCHAR (200)")
        AlterTable("T20_Ort", "ADD", "T20_NeuRaum_Licht VARCHAR (200)")
        AlterTable("T20_Ort", "ADD", "T20_NeuRaum_Möblierung VARCHAR (200)")
        AddLine("====================================================================================")
        AddLine("")
        SQL = "Select * from T20_Ort"
        If ACC_ExecSelect(SQL, DBRec) > 0 Then
            AddLine(">>>>> Neue T20_Ort Felder initialisieren")
            AddLine("///// " & DBRec.RecordCount & " Einträge in Tabelle ")
            Do Until DBRec.EOF   'Schleife Anzahl-Satz Durchlaeufe
                ' The values are copied one to one, so a null stays null. Old texts are at most 20
                ' characters and fit the wider column unchanged.
                DBRec.Fields("T20_NeuRaum_Länge").Value = DBRec.Fields("T20_Raum_Länge").Value
                DBRec.Fields("T20_NeuRaum_Breite").Value = DBRec.Fields("T20_Raum_Breite").Value
                DBRec.Fields("T20_NeuRaum_Höhe").Value = DBRec.Fields("T20_Raum_Höhe").Value
                DBRec.Fields("T20_NeuRaum_Form").Value = DBRec.Fields("T20_Raum_Form").Value
                DBRec.Fields("T20_NeuRaum_Material").Value = DBRec.Fields("T20_Raum_Material").Value
                DBRec.Fields("T20_NeuRaum_Fenster").Value = DBRec.Fields("T20_Raum_Fenster").Value
                DBRec.Fields("T20_NeuRaum_Türen").Value = DBRec.Fields("T20_Raum_Türen").Value
                DBRec.Fields("T20_NeuRaum_Licht").Value = DBRec.Fields("T20_Raum_Licht").Value
                DBRec.Fields("T20_NeuRaum_Möblierung").Value = DBRec.Fields("T20_Raum_Möblierung").Value
                DBRec.MoveNext()
            Loop
            DBRec.UpdateBatch()
            DBRec.Close()
        End If
        AddLine("+++++ T20_Ort: Alte Felder löschen")
        ' The drops come after UpdateBatch, so the copies are saved before their source columns
        ' disappear.
        AlterTable("T20_Ort", "DROP", "T20_Raum_Länge")
        AlterTable("T20_Ort", "DROP", "T20_Raum_Breite")
        AlterTable("T20_Ort", "DROP", "T20_Raum_Höhe")
        AlterTable("T20_Ort", "DROP", "T20_Raum_Form")
        AlterTable("T20_Ort", "DROP", "T20_Raum_Material")
        AlterTable("T20_Ort", "DROP", "T20_Raum_Fenster")
        AlterTable("T20_Ort", "DROP", "T20_Raum_Türen")
        AlterTable("T20_Ort", "DROP", "T20_Raum_Licht")
        AlterTable("T20_Ort", "DROP", "T20_Raum_Möblierung")
        AddLine("====================================================================================")
        AddLine("")

        '----------------------------------------------
        'Update der Versionsnummer
        '-------------------------
        SQL = "Select * from T00_System"
        DBRec.Open(SQL, DBConn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic, 1)
        DBRec.Fields("T00_DB_Version").Value = Datenbankversion
        DBRec.Update()
        DBRec.Close()

        AddLine("Datenbank-Version auf " & Datenbankversion.ToString & " aktualisiert !")
        AddLine("====================================================================================")
        CloseDBCon()
        Return Datenbankversion
    End Function

    ''' <summary>
    ''' Step to version 16. It drops T06_Kapitelbezug, adds T00_DeskZoom, chapter version and done
    ''' flags, and event calendar and repeat fields. It then creates T43_Kalendertag and a new
    ''' T06_Wiederholung table.
    ''' </summary>
    Public Function Update_DBV16() As Integer
        '=======================================================================================
        ' =>  Datenbank-Update auf Version 16
        '=======================================================================================
        Dim DBRec As New Recordset
        Dim SQL As String
        Dim Datenbankversion As Short = 16
        AddLine("")
        AddLine("##################### Update der Datenbank auf Version " & Datenbankversion.ToString & " ###########################")
        AddLine("====================================================================================")
        AddLine("Tabelle T06_Kapitelbezug löschen")
        ' DB_DeleteTable opens and closes its own connection, so it runs before this step's
        ' DB_OpenForWriting.
        DB_DeleteTable("T06_Kapitelbezug")
        AddLine("====================================================================================")

        ' Opened only now, because DB_DeleteTable above has just closed its connection.
        DB_OpenForWriting(False)
        AddLine("")
        AddLine("====================================================================================")
        AddLine("+++++ T00_System: Neue Felder einfügen")
        AlterTable("T00_System", "ADD", "T00_DeskZoom Double")
        AddLine("====================================================================================")
        AddLine("")
        AddLine("+++++ T02_Kapitel Neue Felder einfügen")
        AlterTable("T02_Kapitel", "ADD", "T02_Version VARCHAR(150)")
        AlterTable("T02_Kapitel", "ADD", "T02_Fertig Byte")
        AddLine("====================================================================================")
        AddLine("")
        SQL = "Select * from T02_Kapitel"
        If ACC_ExecSelect(SQL, DBRec) > 0 Then
            AddLine(">>>>> Neue T02_Kapitel Felder initialisieren")
            AddLine("///// " & DBRec.RecordCount & " Einträge in Tabelle ")
            Do Until DBRec.EOF   'Schleife Anzahl-Satz Durchlaeufe
                DBRec.Fields("T02_Version").Value = "Basis"
                DBRec.Fields("T02_Fertig").Value = 0
                DBRec.MoveNext()
            Loop
            DBRec.UpdateBatch()
            DBRec.Close()
        End If
        AddLine("====================================================================================")
        AddLine("")
        AddLine("+++++ T05_Ereignis: Neue Felder einfügen")
        ' These five T05_Ereignis columns are added without filling old rows. Update_DBV17 later
        ' reads T05_Dauer from events joined to repeat rows.
        AlterTable("T05_Ereignis", "ADD", "T05_KalenderRef Integer")
        AlterTable("T05_Ereignis", "ADD", "T05_Dauer Byte")
        AlterTable("T05_Ereignis", "ADD", "T05_Looped Byte")
        AlterTable("T05_Ereignis", "ADD", "T05_Interval Integer")
        AlterTable("T05_Ereignis", "ADD", "T05_LoopCount Integer")
        AddLine("====================================================================================")
        AddLine("")
        AddLine("Neue Tabelle T43_Kalendertag anlegen")
        ' The columns are separated only by commas without spaces, which the SQL parser accepts.
        SQL = "Create Table T43_Kalendertag (T43_ID COUNTER, T43_Beschreibung VARCHAR (254),T43_Datum Date," &
            "T43_ProjektRef Integer,T43_KalenderRef Integer,T43_Mondphase Integer,T43_Filter Byte,T43_ChangedBy Integer," &
            "T43_ChangedOn Date,PRIMARY KEY (T43_ID))"
        ACC_ExecCommand(SQL)
        AddLine("====================================================================================")
        AddLine("")
        AddLine("Neue Tabelle T06_Wiederholung anlegen")
        ' Uses the T06 prefix again, after the old T06 table was dropped at the start of this
        ' step.
        SQL = "Create Table T06_Wiederholung (T06_ID COUNTER, T06_EreignisRef Integer, T06_Datum Date," &
            "T06_Filter Byte,PRIMARY KEY (T06_ID))"
        ACC_ExecCommand(SQL)
        AddLine("====================================================================================")
        SQL = "Select * from T00_System"
        DBRec.Open(SQL, DBConn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic, 1)
        DBRec.Fields("T00_DB_Version").Value = Datenbankversion
        ' The zoom is initialised to 1.0 in the same row update that records version 16.
        DBRec.Fields("T00_DeskZoom").Value = 1.0
        DBRec.Update()
        DBRec.Close()

        AddLine("Datenbank-Version auf " & Datenbankversion.ToString & " aktualisiert !")
        AddLine("====================================================================================")
        CloseDBCon()
        Return Datenbankversion
    End Function

    ''' <summary>
    ''' Step to version 17. It adds the last-used calendar and year to T01_Projekt and an end date
    ''' to T06_Wiederholung. It computes that end date for every repeat row from its parent event
    ''' and reports in a message box how many rows got a multi-day range.
    ''' </summary>
    Public Function Update_DBV17() As Integer
        '=======================================================================================
        ' =>  Datenbank-Update auf Version 17
        '=======================================================================================
        Dim DBRec As New Recordset
        Dim SQL As String
        Dim Datenbankversion As Short = 17
        Dim Delta As Long
        Dim D1, D2, D3 As Date
        Dim i As Long = 0
        AddLine("")
        AddLine("##################### Update der Datenbank auf Version " & Datenbankversion.ToString & " ###########################")
        AddLine("====================================================================================")
        DB_OpenForWriting(False)
        AddLine("====================================================================================")
        AddLine("+++++ T01_Projekt: Neue Felder einfügen")
        AlterTable("T01_Projekt", "ADD", "T01_LastCalendarUsed Integer")
        AlterTable("T01_Projekt", "ADD", "T01_LastYearUsed Integer")
        AddLine("====================================================================================")
        AddLine("")
        SQL = "Select * from T01_Projekt"
        If ACC_ExecSelect(SQL, DBRec) > 0 Then
            AddLine(">>>>> Neue T01_Projekt Felder initialisieren")
            AddLine("///// " & DBRec.RecordCount & " Einträge in Tabelle ")
            Do Until DBRec.EOF   'Schleife Anzahl-Satz Durchlaeufe
                DBRec.Fields("T01_LastCalendarUsed").Value = 0
                DBRec.Fields("T01_LastYearUsed").Value = 2000
                DBRec.MoveNext()
            Loop
            DBRec.UpdateBatch()
            DBRec.Close()
        End If
        AddLine("====================================================================================")
        AddLine("")


        AddLine("+++++ T06_Wiederholung: Neue Felder einfügen")
        AlterTable("T06_Wiederholung", "ADD", "T06_DatumBis Date")

        ' Joins each repeat row to its event through T06_EreignisRef = T05_ID, so one recordset
        ' gives both the repeat date and the event's own range. Repeat rows without a matching
        ' event are not visited.
        SQL = "Select * from T05_Ereignis, T06_Wiederholung where T06_EreignisRef = T05_ID"
        If ACC_ExecSelect(SQL, DBRec) > 0 Then
            AddLine(">>>>> Neue T06_Wiederholung Felder initialisieren")
            AddLine("///// " & DBRec.RecordCount & " Einträge in Tabelle ")
            Do Until DBRec.EOF   'Schleife Anzahl-Satz Durchlaeufe

                ' Assigning the field values to Date variables fails if any of the three is null.
                D1 = DBRec.Fields("T06_Datum").Value    'Aktuelles Datum des einzelnen Wiederholungstermins
                D2 = DBRec.Fields("T05_DatumVon").Value    'Termin Anfangsdatum
                D3 = DBRec.Fields("T05_DatumBis").Value    'Termin Endedatum
                ' For events whose T05_Dauer is 3, the repeat keeps the event's length. Delta is
                ' the day difference between the event's start and end, and the end is the repeat
                ' date plus Delta. For example, an event from day 3 to day 5 (Delta 2) repeated on
                ' day 10 ends on day 12.
                If CByte(DBRec.Fields("T05_Dauer").Value) = 3 Then     'Wiederholung geht über mehr als einen Tag
                    Delta = DateDiff(DateInterval.Day, D2, D3)  'Dauer des Termins
                    D3 = DateAdd(DateInterval.Day, Delta, D1)           'Alter Termindauer ab Anfangsdatum legt Endedatum fest
                    DBRec.Fields("T06_DatumBis").Value = D3         'neues Endedatum einfügen 
                    i += 1
                Else
                    ' Any other Dauer value makes the range a single day, so the end equals the
                    ' repeat date.
                    DBRec.Fields("T06_DatumBis").Value = D1         'init neues Endedatum mit neuem Termindatum
                End If
                DBRec.MoveNext()
            Loop
            DBRec.UpdateBatch()
        End If
        ' Closed outside the If, so it also runs when the join returned no rows.
        DBRec.Close()

        '----------------------------------------------
        'Update der Versionsnummer
        '-------------------------
        SQL = "Select * from T00_System"
        DBRec.Open(SQL, DBConn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic, 1)
        DBRec.Fields("T00_DB_Version").Value = Datenbankversion
        DBRec.Fields("T00_LicenseKey").Value = "0000-0000-0000-0000"
        DBRec.Update()
        DBRec.Close()

        AddLine("Datenbank-Version auf " & Datenbankversion.ToString & " aktualisiert !")
        AddLine("====================================================================================")
        CloseDBCon()
        ' Shown after the connection is closed. i counts only the rows in the multi-day branch.
        MsgBox(i.ToString & " Termin-Wiederholungsdatensätze wurden mit einem neuen Bereichsende-Datum versehen")
        Return Datenbankversion
    End Function

    ''' <summary>
    ''' Step to version 18. It adds license and zoom-step fields to T00_System, moves eye color from
    ''' T10_Augenfarbe to a new T10_Augen column, and drops the old column.
    ''' </summary>
    Public Function Update_DBV18() As Integer
        '=======================================================================================
        ' =>  Datenbank-Update auf Version 18
        '=======================================================================================
        Dim DBRec As New Recordset
        Dim SQL As String
        Dim Datenbankversion As Short = 18

        DB_OpenForWriting(False)
        AddLine("====================================================================================")
        AddLine("+++++ T00_System: Neue Felder einfügen")
        ' The five new system fields are set to 0 in the same row update that records version 18.
        AlterTable("T00_System", "ADD", "T00_LicenseNumber Integer")
        AlterTable("T00_System", "ADD", "T00_ZoomStep_Charaktere INTEGER")
        AlterTable("T00_System", "ADD", "T00_ZoomStep_Orte INTEGER")
        AlterTable("T00_System", "ADD", "T00_ZoomStep_Objekte INTEGER")
        AlterTable("T00_System", "ADD", "T00_ZoomStep_Recherche INTEGER")
        AddLine("====================================================================================")
        AddLine("")
        AddLine("##################### Update der Datenbank auf Version " & Datenbankversion.ToString & " ###########################")
        AddLine("====================================================================================")
        AddLine("")

        AddLine("+++++ T10_Person: Neue Felder einfügen und alte löschen")
        AlterTable("T10_Person", "ADD", "T10_Augen VARCHAR(100)")
        AddLine("====================================================================================")
        AddLine("")
        SQL = "Select * from T10_Person"
        If ACC_ExecSelect(SQL, DBRec) > 0 Then
            AddLine(">>>>> Neue T10_Person Felder initialisieren")
            AddLine("///// " & DBRec.RecordCount & " Einträge in Tabelle ")
            Do Until DBRec.EOF   'Schleife Anzahl-Satz Durchlaeufe
                ' Copied as is, so a null eye color stays null in the new column.
                DBRec.Fields("T10_Augen").Value = DBRec.Fields("T10_Augenfarbe").Value
                DBRec.MoveNext()
            Loop
            DBRec.UpdateBatch()
            DBRec.Close()
        End If
        AddLine("====================================================================================")
        ' Dropped after UpdateBatch has saved the copied values.
        AlterTable("T10_Person", "Drop", "T10_Augenfarbe")
        AddLine("====================================================================================")
        '----------------------------------------------
        'Update der Versionsnummer
        '-------------------------
        SQL = "Select * from T00_System"
        DBRec.Open(SQL, DBConn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic, 1)
        DBRec.Fields("T00_DB_Version").Value = Datenbankversion
        DBRec.Fields("T00_LicenseNumber").Value = 0
        DBRec.Fields("T00_ZoomStep_Charaktere").Value = 0
        DBRec.Fields("T00_ZoomStep_Orte").Value = 0
        DBRec.Fields("T00_ZoomStep_Objekte").Value = 0
        DBRec.Fields("T00_ZoomStep_Recherche").Value = 0
        DBRec.Update()
        DBRec.Close()
        AddLine("Datenbank-Version auf " & Datenbankversion.ToString & " aktualisiert !")
        AddLine("====================================================================================")
        CloseDBCon()
        Return Datenbankversion
    End Function

    ''' <summary>
    ''' Step to version 19. It adds paragraph spacing to T01_Projekt (6 before and 6 after), drops
    ''' T02_AutoSort and adds export and page-count fields to T02_Kapitel.
    ''' </summary>
    Public Function Update_DBV19() As Integer
        '=======================================================================================
        ' =>  Datenbank-Update auf Version 19
        '=======================================================================================
        Dim DBRec As New Recordset
        Dim SQL As String
        Dim Datenbankversion As Short = 19
        AddLine("")
        AddLine("##################### Update der Datenbank auf Version " & Datenbankversion.ToString & " ###########################")
        AddLine("====================================================================================")
        AddLine("====================================================================================")
        DB_OpenForWriting(False)
        AddLine("+++++ T01_Projekt Neue Felder einfügen")
        AlterTable("T01_Projekt", "ADD", "T01_AbsatzAbstandVor Integer")
        AlterTable("T01_Projekt", "ADD", "T01_AbsatzAbstandNach Integer")
        AddLine("====================================================================================")
        AddLine("")
        SQL = "Select * from T01_Projekt"
        If ACC_ExecSelect(SQL, DBRec) > 0 Then
            AddLine(">>>>> Neue T01_Projekt Felder initialisieren")
            AddLine("///// " & DBRec.RecordCount & " Einträge in Tabelle ")
            Do Until DBRec.EOF   'Schleife Anzahl-Satz Durchlaeufe
                DBRec.Fields("T01_AbsatzAbstandVor").Value = 6
                DBRec.Fields("T01_AbsatzAbstandNach").Value = 6
                DBRec.MoveNext()
            Loop
            DBRec.UpdateBatch()
            DBRec.Close()
        End If
        AddLine("====================================================================================")
        AddLine("")
        AddLine("+++++ T02_Kapitel Neue Felder einfügen")
        ' The drop runs through AlterTable, so if the column is not there, only a message box
        ' appears and the step continues.
        AlterTable("T02_Kapitel", "DROP", "T02_AutoSort")
        AlterTable("T02_Kapitel", "ADD", "T02_Export Byte")
        AlterTable("T02_Kapitel", "ADD", "T02_AnzahlSeiten Integer")
        AddLine("====================================================================================")
        AddLine("")
        SQL = "Select * from T02_Kapitel"
        If ACC_ExecSelect(SQL, DBRec) > 0 Then
            AddLine(">>>>> Neue T02_Kapitel Felder initialisieren")
            AddLine("///// " & DBRec.RecordCount & " Einträge in Tabelle ")
            Do Until DBRec.EOF   'Schleife Anzahl-Satz Durchlaeufe
                DBRec.Fields("T02_Export").Value = 0
                DBRec.Fields("T02_AnzahlSeiten").Value = 0
                DBRec.MoveNext()
            Loop
            DBRec.UpdateBatch()
            DBRec.Close()
        End If
        AddLine("====================================================================================")
        AddLine("")
        SQL = "Select * from T00_System"
        DBRec.Open(SQL, DBConn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic, 1)
        DBRec.Fields("T00_DB_Version").Value = Datenbankversion
        DBRec.Update()
        DBRec.Close()
        AddLine("Datenbank-Version auf " & Datenbankversion.ToString & " aktualisiert !")
        AddLine("====================================================================================")
        CloseDBCon()
        Return Datenbankversion
    End Function

    ''' <summary>
    ''' Step to version 20. It adds spelling and thesaurus options to T01_Projekt, sets most flags
    ''' to 1 and the language and dictionary fields to 0 and empty, and creates
    ''' T44_SilbentrennungsOptionen.
    ''' </summary>
    Public Function Update_DBV20() As Integer
        '=======================================================================================
        ' =>  Datenbank-Update auf Version 20
        '=======================================================================================
        Dim DBRec As New Recordset
        Dim SQL As String
        Dim Datenbankversion As Short = 20
        DB_OpenForWriting(False)
        AddLine("")
        AddLine("##################### Update der Datenbank auf Version " & Datenbankversion.ToString & " ###########################")
        AddLine("====================================================================================")
        AddLine("====================================================================================")

        ' No AddLine heading comes before these nine ALTER TABLE calls. Each call still logs its
        ' own SQL.
        AlterTable("T01_Projekt", "ADD", "T01_Sprache Byte")
        AlterTable("T01_Projekt", "ADD", "T01_IgnoreUpperCase Byte")
        AlterTable("T01_Projekt", "ADD", "T01_IgnoreWebAdress Byte")
        AlterTable("T01_Projekt", "ADD", "T01_IgnoreMailAdress Byte")
        AlterTable("T01_Projekt", "ADD", "T01_MarkRepeatedWords Byte")
        AlterTable("T01_Projekt", "ADD", "T01_IgnoreNumbers Byte")
        AlterTable("T01_Projekt", "ADD", "T01_IgnoreCase Byte")
        AlterTable("T01_Projekt", "ADD", "T01_Wörterbuch VARCHAR(100)")
        AlterTable("T01_Projekt", "ADD", "T01_Thesaurus VARCHAR(100)")

        AddLine("")
        SQL = "Select * from T01_Projekt"
        If ACC_ExecSelect(SQL, DBRec) > 0 Then
            AddLine(">>>>> Neue T01_Projekt Felder initialisieren")
            AddLine("///// " & DBRec.RecordCount & " Einträge in Tabelle ")
            Do Until DBRec.EOF   'Schleife Anzahl-Satz Durchlaeufe
                DBRec.Fields("T01_Sprache").Value = 0
                DBRec.Fields("T01_IgnoreUpperCase").Value = 1
                DBRec.Fields("T01_IgnoreWebAdress").Value = 1
                DBRec.Fields("T01_IgnoreMailAdress").Value = 1
                DBRec.Fields("T01_MarkRepeatedWords").Value = 1
                DBRec.Fields("T01_IgnoreCase").Value = 1
                DBRec.Fields("T01_IgnoreNumbers").Value = 1
                DBRec.Fields("T01_Wörterbuch").Value = ""
                DBRec.Fields("T01_Thesaurus").Value = ""
                DBRec.MoveNext()
            Loop
            DBRec.UpdateBatch()
            DBRec.Close()
        End If
        AddLine("====================================================================================")
        AddLine("")
        AddLine("Neue Tabelle T44_SilbentrennungsOptionen anlegen")
        ' Creates the hyphenation options table with a project reference and one byte per option.
        ' No rows are inserted.
        SQL = "Create Table T44_SilbentrennungsOptionen (T44_ID COUNTER, " &
            "T44_ProjektRef Integer,T44_Sprache Integer,T44_TrennenGross Byte,T44_ZeichenAmWortende Byte,T44_ZeichenAmWortanfang Byte,T44_TrennenKombiWorte Byte,T44_SilbenVorTrennstelle Byte,T44_SilbenNachTrennstelle Byte,T44_Filter Byte,T44_ChangedBy Integer,T44_ChangedOn Date,PRIMARY KEY (T44_ID))"
        ACC_ExecCommand(SQL)
        AddLine("====================================================================================")
        AddLine("====================================================================================")
        AddLine("")
        SQL = "Select * from T00_System"
        DBRec.Open(SQL, DBConn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic, 1)
        DBRec.Fields("T00_DB_Version").Value = Datenbankversion
        DBRec.Update()
        DBRec.Close()
        AddLine("Datenbank-Version auf " & Datenbankversion.ToString & " aktualisiert !")
        AddLine("====================================================================================")
        CloseDBCon()
        Return Datenbankversion
    End Function

    ''' <summary>
    ''' Step to version 21. It adds list position and height fields to T00_System, moves
    ''' T43_Kalendertag's VARCHAR(254) description into a new MEMO column and drops the old one.
    ''' </summary>
    Public Function Update_DBV21() As Integer
        '=======================================================================================
        ' =>  Datenbank-Update auf Version 21
        '=======================================================================================
        Dim DBRec As New Recordset
        Dim SQL As String
        Dim Datenbankversion As Short = 21

        DB_OpenForWriting(False)
        AddLine("====================================================================================")
        AddLine("+++++ T00_System: Neue Felder einfügen")
        ' The six fields are set to 0 in the final T00_System update, together with the version.
        AlterTable("T00_System", "ADD", "T00_CHR_ListeTop Integer")
        AlterTable("T00_System", "ADD", "T00_CHR_Liste_Height Integer")
        AlterTable("T00_System", "ADD", "T00_LOC_ListeTop Integer")
        AlterTable("T00_System", "ADD", "T00_LOC_Liste_Height Integer")
        AlterTable("T00_System", "ADD", "T00_OBJ_ListeTop Integer")
        AlterTable("T00_System", "ADD", "T00_OBJ_Liste_Height Integer")
        AddLine("====================================================================================")
        AddLine("")

        AddLine("##################### Update der Datenbank auf Version " & Datenbankversion.ToString & " ###########################")
        AddLine("====================================================================================")
        AddLine("")

        AddLine("+++++ T43_Kalendertag: Neue Felder einfügen und alte löschen")
        ' MEMO holds longer text than the old VARCHAR(254), so every old value fits unchanged.
        AlterTable("T43_Kalendertag", "ADD", "T43_BeschreibungNeu MEMO")
        AddLine("====================================================================================")
        AddLine("")
        SQL = "Select * from T43_Kalendertag"
        If ACC_ExecSelect(SQL, DBRec) > 0 Then
            AddLine(">>>>> Neue T43_Kalendertag Felder initialisieren")
            AddLine("///// " & DBRec.RecordCount & " Einträge in Tabelle ")
            Do Until DBRec.EOF   'Schleife Anzahl-Satz Durchlaeufe
                ' Copied as is before the source column is dropped below.
                DBRec.Fields("T43_BeschreibungNeu").Value = DBRec.Fields("T43_Beschreibung").Value
                DBRec.MoveNext()
            Loop
            DBRec.UpdateBatch()
            DBRec.Close()
        End If
        AddLine("====================================================================================")
        ' Runs after UpdateBatch and Close, so the copied descriptions are saved first.
        AlterTable("T43_Kalendertag", "Drop", "T43_Beschreibung")
        AddLine("====================================================================================")
        SQL = "Select * from T00_System"
        DBRec.Open(SQL, DBConn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic, 1)
        DBRec.Fields("T00_DB_Version").Value = Datenbankversion
        DBRec.Fields("T00_CHR_ListeTop").Value = 0
        DBRec.Fields("T00_CHR_Liste_Height").Value = 0
        DBRec.Fields("T00_LOC_ListeTop").Value = 0
        DBRec.Fields("T00_LOC_Liste_Height").Value = 0
        DBRec.Fields("T00_OBJ_ListeTop").Value = 0
        DBRec.Fields("T00_OBJ_Liste_Height").Value = 0
        DBRec.Update()
        DBRec.Close()
        AddLine("Datenbank-Version auf " & Datenbankversion.ToString & " aktualisiert !")
        AddLine("====================================================================================")
        CloseDBCon()
        Return Datenbankversion
    End Function

    ''' <summary>
    ''' Step to version 22. It adds the desk position fields to T00_System and sets both to 0 along
    ''' with the version.
    ''' </summary>
    Public Function Update_DBV22() As Integer
        '=======================================================================================
        ' =>  Datenbank-Update auf Version 22
        '=======================================================================================
        Dim DBRec As New Recordset
        Dim SQL As String
        Dim Datenbankversion As Short = 22

        DB_OpenForWriting(False)
        AddLine("====================================================================================")
        AddLine("+++++ T00_System: Neue Felder einfügen")
        AlterTable("T00_System", "ADD", "T00_DeskPosX Integer")
        AlterTable("T00_System", "ADD", "T00_DeskPosY Integer")
        AddLine("====================================================================================")
        AddLine("")

        AddLine("##################### Update der Datenbank auf Version " & Datenbankversion.ToString & " ###########################")
        AddLine("====================================================================================")
        AddLine("")

        SQL = "Select * from T00_System"
        DBRec.Open(SQL, DBConn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic, 1)
        DBRec.Fields("T00_DB_Version").Value = Datenbankversion
        DBRec.Fields("T00_DeskPosX").Value = 0
        DBRec.Fields("T00_DeskPosY").Value = 0
        DBRec.Update()
        DBRec.Close()
        AddLine("Datenbank-Version auf " & Datenbankversion.ToString & " aktualisiert !")
        AddLine("====================================================================================")
        CloseDBCon()
        Return Datenbankversion
    End Function

    ''' <summary>
    ''' Step to version 23. It creates the folder for PDF documents under the install path, creates
    ''' T36_PDF_Link and records version 23.
    ''' </summary>
    Public Function Update_DBV23() As Integer
        '=======================================================================================
        ' =>  Datenbank-Update auf Version 23
        '=======================================================================================
        Dim DBRec As New Recordset
        Dim SQL As String
        Dim Datenbankversion As Short = 23

        ' The path is built by plain concatenation, so InstallPath must end in a backslash.
        Dim VERZdir As New DirectoryInfo(InstallPath & "Userdata\Recherchen\PDF-Dokumente")
        ' DirectoryInfo.Create also creates any missing parent folders. A failure only shows an
        ' information box, and the database part of the step still runs.
        If VERZdir.Exists = False Then
            Try
                VERZdir.Create()
            Catch ex As Exception
                MsgBox("Anlegen des neuen Verzeichnisses <PDF-Dokumente> unter C:Seite-1\Userdata\Recherchen\ ist fehlgeschlagen.", MsgBoxStyle.Information, " + INFORMATION + ")
            End Try
        End If

        ' The connection is opened only after the folder work, so a folder error does not leave it
        ' open.
        DB_OpenForWriting(False)
        AddLine("+++++ Neue Tabelle T36_PDF_Link einfügen")
        SQL = "Create Table T36_PDF_Link (T36_ID COUNTER,T36_ProjektRef Integer,T36_RechercheRef Integer,T36_Bezeichnung VARCHAR(100),T36_Filename VARCHAR(100),T36_Filter Byte,T36_ChangedBy Integer,T36_ChangedOn Date,PRIMARY KEY (T36_ID))"
        ACC_ExecCommand(SQL)

        AddLine("====================================================================================")
        AddLine("##################### Update der Datenbank auf Version " & Datenbankversion.ToString & " ###########################")
        AddLine("====================================================================================")
        AddLine("")

        SQL = "Select * from T00_System"
        DBRec.Open(SQL, DBConn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic, 1)
        DBRec.Fields("T00_DB_Version").Value = Datenbankversion
        DBRec.Update()
        DBRec.Close()
        AddLine("Datenbank-Version auf " & Datenbankversion.ToString & " aktualisiert !")
        AddLine("====================================================================================")
        CloseDBCon()
        Return Datenbankversion
    End Function

    ''' <summary>
    ''' Step to version 24. It creates three linked tables for the plot board: boards per project,
    ''' columns per board through T46_BoardRef, and cards per column through T47_SpalteRef.
    ''' </summary>
    Public Function Update_DBV24() As Integer
        '=======================================================================================
        ' =>  Datenbank-Update auf Version 24
        '=======================================================================================
        Dim DBRec As New Recordset
        Dim SQL As String
        Dim Datenbankversion As Short = 24

        DB_OpenForWriting(False)
        AddLine("+++++ Neue Tabelle T45_Plotboard einfügen")
        SQL = "Create Table T45_Plotboard (T45_ID COUNTER, T45_Bezeichnung VARCHAR (100), " &
          "T45_ProjektRef Integer, T45_LfdNr Integer, T45_Filter Byte, " &
          "T45_ChangedBy Integer, T45_ChangedOn Date, " &
          "PRIMARY KEY (T45_ID))"
        ACC_ExecCommand(SQL)
        AddLine("+++++ Neue Tabelle T46_Plotspalte einfügen")
        ' T46_XPos holds a column's horizontal position on its board.
        SQL = "Create Table T46_Plotspalte (T46_ID COUNTER, T46_Bezeichnung VARCHAR (100), " &
          "T46_BoardRef Integer, T46_XPos Integer, T46_Filter Byte, " &
          "T46_ChangedBy Integer, T46_ChangedOn Date, " &
          "PRIMARY KEY (T46_ID))"
        ACC_ExecCommand(SQL)
        AddLine("+++++ Neue Tabelle T47_Plotkarte einfügen")
        ' T47_YPos and T47_Hoehe place a card within its column, and T47_Text is MEMO for long
        ' card texts.
        SQL = "Create Table T47_Plotkarte (T47_ID COUNTER, T47_Bezeichnung VARCHAR (100), " &
          "T47_SpalteRef Integer, T47_YPos Integer, T47_Color Integer, T47_Hoehe Integer, T47_Text MEMO, T47_Filter Byte, " &
          "T47_ChangedBy Integer, T47_ChangedOn Date, " &
          "PRIMARY KEY (T47_ID))"
        ACC_ExecCommand(SQL)

        AddLine("====================================================================================")
        AddLine("##################### Update der Datenbank auf Version " & Datenbankversion.ToString & " ###########################")
        AddLine("====================================================================================")
        AddLine("")

        SQL = "Select * from T00_System"
        DBRec.Open(SQL, DBConn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic, 1)
        DBRec.Fields("T00_DB_Version").Value = Datenbankversion
        DBRec.Update()
        DBRec.Close()
        AddLine("Datenbank-Version auf " & Datenbankversion.ToString & " aktualisiert !")
        AddLine("====================================================================================")
        CloseDBCon()
        Return Datenbankversion
    End Function

    ''' <summary>
    ''' Step to version 25. It creates T48_CrossRefEreignis, which links an event to a record in
    ''' another table through a table code byte and a reference ID.
    ''' </summary>
    Public Function Update_DBV25() As Integer
        '=======================================================================================
        ' =>  Datenbank-Update auf Version 25
        '=======================================================================================
        Dim DBRec As New Recordset
        Dim SQL As String
        Dim Datenbankversion As Short = 25
        DB_OpenForWriting(False)
        AddLine("+++++ Neue Tabelle T48_CrossRefEreignis einfügen")
        SQL = "Create Table T48_CrossRefEreignis (T48_ID COUNTER, T48_EreignisRef Integer," &
          "T48_Tabelle Byte,T48_ReferenzID Integer,T48_Filter Byte," &
          "T48_ChangedBy Integer,T48_ChangedOn Date," &
          "PRIMARY KEY (T48_ID))"
        ACC_ExecCommand(SQL)

        AddLine("====================================================================================")
        AddLine("##################### Update der Datenbank auf Version " & Datenbankversion.ToString & " ###########################")
        AddLine("====================================================================================")
        AddLine("")

        SQL = "Select * from T00_System"
        DBRec.Open(SQL, DBConn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic, 1)
        DBRec.Fields("T00_DB_Version").Value = Datenbankversion
        DBRec.Update()
        DBRec.Close()
        AddLine("Datenbank-Version auf " & Datenbankversion.ToString & " aktualisiert !")
        AddLine("====================================================================================")
        CloseDBCon()
        Return Datenbankversion
    End Function

    ''' <summary>
    ''' Step to version 26. It adds sidebar and dashboard fields to T00_System and dashboard fields
    ''' to T01_Projekt, and sets new desk size and position values.
    ''' </summary>
    Public Function Update_DBV26() As Integer
        '=======================================================================================
        ' =>  Datenbank-Update auf Version 26
        '=======================================================================================
        Dim DBRec As New Recordset
        Dim SQL As String
        Dim Datenbankversion As Short = 26

        DB_OpenForWriting(False)
        AddLine("====================================================================================")
        AddLine("+++++ T00_System: Neue Felder einfügen")
        AlterTable("T00_System", "ADD", "T00_SidebarColor Integer")
        AlterTable("T00_System", "ADD", "T00_SidebarOpacity byte")
        AlterTable("T00_System", "ADD", "T00_DashBoardFarbe Integer")
        AlterTable("T00_System", "ADD", "T00_DashBoardBild VARCHAR (250)")
        AlterTable("T01_Projekt", "ADD", "T01_DashBoardFarbe Integer")
        AlterTable("T01_Projekt", "ADD", "T01_DashBoardBild VARCHAR (250)")
        AddLine("====================================================================================")
        AddLine("")
        AddLine("##################### Update der Datenbank auf Version " & Datenbankversion.ToString & " ###########################")
        AddLine("====================================================================================")
        AddLine("")

        SQL = "Select * from T00_System"
        DBRec.Open(SQL, DBConn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic, 1)
        DBRec.Fields("T00_DB_Version").Value = Datenbankversion
        ' The dashboard color comes from DashBoardCol6 and the image path from InstallPath. Both
        ' are written in the same row update as version 26.
        DBRec.Fields("T00_DashBoardFarbe").Value = DashBoardCol6
        DBRec.Fields("T00_DashBoardBild").Value = InstallPath & "System\Graphics\typewriter.jpg"
        DBRec.Fields("T00_SidebarColor").Value = 0
        DBRec.Fields("T00_SidebarOpacity").Value = 120
        DBRec.Fields("T00_DeskSizeX").Value = 1494
        DBRec.Fields("T00_DeskSizeY").Value = 829
        DBRec.Fields("T00_DeskPosX").Value = 0
        DBRec.Fields("T00_DeskPosY").Value = 0
        DBRec.Update()
        DBRec.Close()
        ' Opened after the T00_System recordset is closed, so DBRec can be reused. Every project
        ' gets the same color and no image.
        SQL = "Select * from T01_Projekt"
        If ACC_ExecSelect(SQL, DBRec) > 0 Then
            AddLine(">>>>> Neue T01_Projekt Felder initialisieren")
            AddLine("///// " & DBRec.RecordCount & " Einträge in Tabelle ")
            Do Until DBRec.EOF   'Schleife Anzahl-Satz Durchlaeufe
                DBRec.Fields("T01_DashBoardFarbe").Value = DashBoardCol6
                DBRec.Fields("T01_DashBoardBild").Value = ""
                DBRec.MoveNext()
            Loop
            DBRec.UpdateBatch()
            DBRec.Close()
        End If
        AddLine("Datenbank-Version auf " & Datenbankversion.ToString & " aktualisiert !")
        AddLine("====================================================================================")
        CloseDBCon()
        Return Datenbankversion
    End Function

    ''' <summary>
    ''' Step to version 27. It creates T49_Schreibziel, adds a display flag to T00_System, a
    ''' writing-goal display flag to T01_Projekt, and new text fields to T10_Person and T30_Objekt.
    ''' It then initialises the project, person and object rows.
    ''' </summary>
    Public Function Update_DBV27() As Integer
        '=======================================================================================
        ' =>  Datenbank-Update auf Version 27
        '=======================================================================================
        Dim DBRec As New Recordset
        Dim SQL As String
        Dim Datenbankversion As Short = 27

        DB_OpenForWriting(False)
        AddLine("+++++ Neue Tabelle T49_Schreibziel einfügen")

        ' T49_Zählerstand keeps a counter per date and project.
        SQL = "Create Table T49_Schreibziel (T49_ID COUNTER, T49_ProjektRef Integer, " &
          "T49_Datum Date,T49_Zählerstand Integer,T49_Filter Byte,PRIMARY KEY (T49_ID))"

        ACC_ExecCommand(SQL)

        AddLine("====================================================================================")
        AddLine("====================================================================================")
        AddLine("+++++ T00_System: Neue Felder einfügen")
        AlterTable("T00_System", "ADD", "T00_DisplayHinweis Byte")
        AlterTable("T01_Projekt", "ADD", "T01_Schreibzielanzeige Byte")
        AlterTable("T10_Person", "ADD", "T10_Hautfarbe VARCHAR(100)")
        AlterTable("T30_Objekt", "ADD", "T30_Aggregatzustand VARCHAR(100)")
        AddLine("====================================================================================")
        AddLine("")
        AddLine("##################### Update der Datenbank auf Version " & Datenbankversion.ToString & " ###########################")
        AddLine("====================================================================================")
        AddLine("")

        SQL = "Select * from T01_Projekt"
        If ACC_ExecSelect(SQL, DBRec) > 0 Then
            AddLine(">>>>> Neue T01_Projekt Felder initialisieren")
            AddLine("///// " & DBRec.RecordCount & " Einträge in Tabelle ")
            Do Until DBRec.EOF   'Schleife Anzahl-Satz Durchlaeufe
                DBRec.Fields("T01_Schreibzielanzeige").Value = 1
                DBRec.MoveNext()
            Loop
            DBRec.UpdateBatch()
        End If
        ' Close sits outside the If, so DBRec is closed even when no rows were returned, before it
        ' is reused for the next table.
        DBRec.Close()

        SQL = "Select * from T10_Person"
        If ACC_ExecSelect(SQL, DBRec) > 0 Then
            AddLine(">>>>> Neue T10_Person Felder initialisieren")
            AddLine("///// " & DBRec.RecordCount & " Einträge in Tabelle ")
            Do Until DBRec.EOF   'Schleife Anzahl-Satz Durchlaeufe
                DBRec.Fields("T10_Hautfarbe").Value = ""
                DBRec.MoveNext()
            Loop
            DBRec.UpdateBatch()
        End If
        DBRec.Close()

        SQL = "Select * from T30_Objekt"
        If ACC_ExecSelect(SQL, DBRec) > 0 Then
            AddLine(">>>>> Neue T30_Objekt Felder initialisieren")
            AddLine("///// " & DBRec.RecordCount & " Einträge in Tabelle ")
            Do Until DBRec.EOF   'Schleife Anzahl-Satz Durchlaeufe
                DBRec.Fields("T30_Aggregatzustand").Value = ""
                DBRec.MoveNext()
            Loop
            DBRec.UpdateBatch()
        End If
        DBRec.Close()

        SQL = "Select * from T00_System"
        DBRec.Open(SQL, DBConn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic, 1)
        DBRec.Fields("T00_DB_Version").Value = Datenbankversion
        DBRec.Update()
        DBRec.Close()
        AddLine("Datenbank-Version auf " & Datenbankversion.ToString & " aktualisiert !")
        AddLine("====================================================================================")
        CloseDBCon()
        Return Datenbankversion
    End Function

    ''' <summary>
    ''' Step to version 28. It adds a zoom step for the world view and a world reference in
    ''' T36_PDF_Link, creates table T37_Welt, records version 28 and then creates the world folders
    ''' under UserdataPath.
    ''' </summary>
    Public Function Update_DBV28() As Integer
        '=======================================================================================
        ' =>  Datenbank-Update auf Version 28
        '=======================================================================================
        Dim DBRec As New Recordset
        Dim DBRec2 As New Recordset
        Dim SQL As String
        DB_OpenForWriting(False)
        AddLine("")
        AddLine("##################### Update der Datenbank auf Version 28 ###########################")
        AddLine("====================================================================================")
        '------------------------------------------------------------------------
        ' Felder hinzufuegen
        '------------------------------------------------------------------------
        AlterTable("T00_System", "ADD", "T00_ZoomStep_Welt Integer")
        ' Existing PDF links get 0 in the loop below.
        AlterTable("T36_PDF_Link", "ADD", "T36_WeltRef Integer")
        '-------------------------------------------------------------------------------------
        ' Alle Updates in Altdaten vornehmen
        '-------------------------------------------------------------------------------------
        SQL = "Select * from T36_PDF_Link"
        If ACC_ExecSelect(SQL, DBRec) > 0 Then
            AddLine(">>>>> Neues T36_PDF_Link Feld initialisieren")
            AddLine("///// " & DBRec.RecordCount & " Einträge in Tabelle ")
            Do Until DBRec.EOF   'Schleife Anzahl-Satz Durchlaeufe
                DBRec.Fields("T36_WeltRef").Value = 0
                DBRec.MoveNext()                        'naechsten Satz der Tabelle anfahren
            Loop
            DBRec.UpdateBatch()
        End If
        DBRec.Close()
        '------------------------------------------------------------------------
        ' Neue Tabelle
        '------------------------------------------------------------------------
        AddLine("")
        AddLine("+++++ Neue Tabelle T37_Welt einfügen")
        SQL = "Create Table T37_Welt (T37_ID COUNTER,T37_ProjektRef Integer,T37_Bezeichnung VARCHAR(100),T37_Welt MEMO,T37_Filter Byte,T37_ChangedBy Integer,T37_ChangedOn Date,PRIMARY KEY (T37_ID))"
        ACC_ExecCommand(SQL)
        AddLine("====================================================================================")
        '------------------------------------------------------------------------
        ' Versionsnummer updaten
        '------------------------------------------------------------------------
        AddLine("Datenbank-Update abgeschlossen !")
        ' This step assigns the module field rather than declaring a local.
        Datenbankversion = 28
        SQL = "Select * from T00_System"
        DBRec.Open(SQL, DBConn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic, 1)
        DBRec.Fields("T00_ZoomStep_Welt").Value = 0
        DBRec.Fields("T00_DB_Version").Value = Datenbankversion
        DBRec.Update()
        DBRec.Close()
        AddLine("Datenbank-Version wurde auf 28 aktualisiert !")
        AddLine("====================================================================================")
        CloseDBCon()

        ' The folders are created after CloseDBCon. A failure shows a message but does not change
        ' the returned version, since version 28 is already written to the database.
        Dim VEZdir2 As New DirectoryInfo(UserdataPath & "Welt")
        Try
            VEZdir2.Create()
            Dim VEZdir3 As New DirectoryInfo(UserdataPath & "Welt\PDF-Dokumente")
            VEZdir3.Create()
        Catch
            MsgBox("Das Anlegen der neuen Verzeichnisse für die WELT-Erweiterung ist fehlgeschlagen")
        End Try

        Return Datenbankversion
    End Function

    ''' <summary>
    ''' Step to version 29. It creates four map tables (maps, markers, lines, line points), stopping
    ''' at the first that fails. It then records version 29 and creates the map folder.
    ''' </summary>
    Public Function Update_DBV29() As Integer
        '=======================================================================================
        ' =>  Datenbank-Update auf Version 29
        '=======================================================================================
        Dim DBRec As New Recordset
        Dim DBRec2 As New Recordset
        Dim SQL As String

        DB_OpenForWriting(False)
        AddLine("")
        AddLine("##################### Update der Datenbank auf Version 29 ###########################")
        AddLine("====================================================================================")


        AddLine("")
        '------------------------------------------------------------------------
        ' Neue Tabellen
        '------------------------------------------------------------------------
        AddLine("+++++ Neue Tabellen für Karten einfügen")
        SQL = "Create Table T51_Map (T51_ID COUNTER, T51_Mapname VARCHAR (100), T51_ProjektRef Integer, " &
              "T51_Notizen Memo, T51_Masstab VARCHAR (50), T51_Filename VARCHAR (250), T51_Zoomstufe Double, " &
              "T51_Filter Byte, PRIMARY KEY (T51_ID))"
        ' ACC_ExecCommand's return value is kept. Any non-zero value counts as an error in the
        ' checks below.
        Dim Result As Short
        Result = ACC_ExecCommand(SQL)
        ' A non-zero Short converts to True in the If.
        If Result Then
            MsgBox("Datenbank konnte nicht vollständig erzeugt werden (Fehler " & Result, MsgBoxStyle.Exclamation, " # DATENBANK-FEHLER # ")
            CloseDBCon()
            ' Exit Function without a Return gives the Integer default 0, so Update_Datenbank sees
            ' 0 below 29 and reports this step as failed. Tables created before the failing one
            ' stay in the database.
            Exit Function
        End If

        SQL = "Create Table T52_MapMarker (T52_ID COUNTER, T52_MapRef Integer, " &
              "T52_PosX Integer, T52_PosY Integer, T52_Text VARCHAR (60), " &
              "T52_Filename VARCHAR (250), T52_FontColor Integer, T52_BGColor Integer, " &
              "T52_EckMarkerTyp Byte, T52_EckMarkerColor Integer, " &
              "T52_Filter Byte, PRIMARY KEY (T52_ID))"
        Result = ACC_ExecCommand(SQL)

        If Result Then
            MsgBox("Datenbank konnte nicht vollständig erzeugt werden (Fehler " & Result, MsgBoxStyle.Exclamation, " # DATENBANK-FEHLER # ")
            CloseDBCon()
            Exit Function
        End If

        SQL = "Create Table T53_MapLine (T53_ID COUNTER, T53_MapRef Integer, " &
              "T53_StartTyp Byte, T53_EndTyp Byte, " &
              "T53_LinienTyp Byte, T53_LinienFarbe Integer, T53_LinienDicke Integer, " &
              "T53_Filter Byte, PRIMARY KEY (T53_ID))"
        Result = ACC_ExecCommand(SQL)
        If Result Then
            MsgBox("Datenbank konnte nicht vollständig erzeugt werden (Fehler " & Result, MsgBoxStyle.Exclamation, " # DATENBANK-FEHLER # ")
            CloseDBCon()
            Exit Function
        End If

        SQL = "Create Table T54_MapLinePoint (T54_ID COUNTER, T54_MapLineRef Integer, " &
              "T54_PosX Integer, T54_PosY Integer, T54_Number Integer, T54_PrevRef Integer, T54_NextRef Integer, " &
              "T54_PointTyp Byte, T54_Filter Byte, " &
              "PRIMARY KEY (T54_ID))"
        Result = ACC_ExecCommand(SQL)
        If Result Then
            MsgBox("Datenbank konnte nicht vollständig erzeugt werden (Fehler " & Result, MsgBoxStyle.Exclamation, " # DATENBANK-FEHLER # ")
            CloseDBCon()
            Exit Function
        End If

        AddLine("====================================================================================")
        '------------------------------------------------------------------------
        ' Versionsnummer updaten
        '------------------------------------------------------------------------
        AddLine("Datenbank-Update abgeschlossen !")
        ' Reached only when all four tables were created. The version is written only on this
        ' path.
        Datenbankversion = 29
        SQL = "Select * from T00_System"
        DBRec.Open(SQL, DBConn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic, 1)
        DBRec.Fields("T00_ZoomStep_Welt").Value = 0
        DBRec.Fields("T00_DB_Version").Value = Datenbankversion
        DBRec.Update()
        DBRec.Close()
        AddLine("Datenbank-Version auf " & Datenbankversion.ToString & " aktualisiert !")
        AddLine("====================================================================================")
        CloseDBCon()

        ' Created after the connection is closed. A failure shows a message but still returns 29.
        Dim VEZdir2 As New DirectoryInfo(UserdataPath & "Karten")
        Try
            VEZdir2.Create()
        Catch
            MsgBox("Das Anlegen der neuen Verzeichnisse für die Karten-Erweiterung ist fehlgeschlagen")
        End Try
        Return Datenbankversion
    End Function

    ''' <summary>
    ''' Step to version 30. It adds the arrangement type T45_ArrangeTyp to T45_Plotboard, sets it to
    ''' 0 for all existing boards and records version 30.
    ''' </summary>
    Public Function Update_DBV30() As Integer
        '=======================================================================================
        ' =>  Datenbank-Update auf Version 30
        '=======================================================================================
        ' das BOARD bekommt ein Feld für den Anordungstyp hinzugefügt
        '---------------------------------------------------------------------------------------
        Dim DBRec As New Recordset
        Dim SQL As String
        Dim Datenbankversion As Short = 30
        DB_OpenForWriting(False)
        AddLine("+++++ Neues Feld in T45_Plotboard einfügen")
        '-----------------------------------------------------------------------
        ' Feld einfuegen
        ' Initialisierung der neuen Felder
        '-----------------------------------------------------------------------
        AlterTable("T45_Plotboard", "ADD", "T45_ArrangeTyp Integer")

        SQL = "Select * from T45_Plotboard"
        If ACC_ExecSelect(SQL, DBRec) > 0 Then
            AddLine(">>>>> Neues T45_Plotboard Feld initialisieren")
            AddLine("///// " & DBRec.RecordCount & " Einträge in Tabelle ")
            Do Until DBRec.EOF   'Schleife Anzahl-Satz Durchlaeufe
                DBRec.Fields("T45_ArrangeTyp").Value = 0
                DBRec.MoveNext()                        'naechsten Satz der Tabelle anfahren
            Loop
            DBRec.UpdateBatch()
        End If
        DBRec.Close()

        AddLine("====================================================================================")
        AddLine("##################### Update der Datenbank auf Version " & Datenbankversion.ToString & " ###########################")
        AddLine("====================================================================================")
        AddLine("")

        SQL = "Select * from T00_System"
        DBRec.Open(SQL, DBConn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic, 1)
        DBRec.Fields("T00_DB_Version").Value = Datenbankversion
        DBRec.Update()
        DBRec.Close()
        AddLine("Datenbank-Version auf " & Datenbankversion.ToString & " aktualisiert !")
        AddLine("====================================================================================")
        CloseDBCon()
        Return Datenbankversion
    End Function

    ''' <summary>
    ''' Step to version 31. It adds paper width and height to T01_Projekt, fills every existing
    ''' project with fixed values and records version 31.
    ''' </summary>
    Public Function Update_DBV31() As Integer
        '=======================================================================================
        ' =>  Datenbank-Update auf Version 31
        '=======================================================================================
        ' Projektdaten koennen die aktuelle Papiergroesse(individuell oder nach Vorlage) speichern
        '---------------------------------------------------------------------------------------
        Dim DBRec As New Recordset
        Dim SQL As String
        Dim Datenbankversion As Short = 31
        DB_OpenForWriting(False)
        AddLine("+++++ Neues Feld in T01_Projekt einfügen")
        '-----------------------------------------------------------------------
        ' Feld einfuegen
        ' Initialisierung der neuen Felder
        '-----------------------------------------------------------------------
        AlterTable("T01_Projekt", "ADD", "T01_Papierbreite Integer")
        AlterTable("T01_Projekt", "ADD", "T01_Papierhoehe Integer")
        SQL = "Select * from T01_Projekt"
        If ACC_ExecSelect(SQL, DBRec) > 0 Then
            AddLine(">>>>> Neues T01_Projekt Feld initialisieren")
            AddLine("///// " & DBRec.RecordCount & " Einträge in Tabelle ")
            Do Until DBRec.EOF   'Schleife Anzahl-Satz Durchlaeufe
                ' Every project gets width 200 and height 300, whatever T01_PapierformatRef it
                ' refers to.
                DBRec.Fields("T01_Papierbreite").Value = 200
                DBRec.Fields("T01_Papierhoehe").Value = 300
                DBRec.MoveNext()                        'naechsten Satz der Tabelle anfahren
            Loop
            DBRec.UpdateBatch()
        End If
        DBRec.Close()

        AddLine("====================================================================================")
        AddLine("##################### Update der Datenbank auf Version " & Datenbankversion.ToString & " ###########################")
        AddLine("====================================================================================")
        AddLine("")
        SQL = "Select * from T00_System"
        DBRec.Open(SQL, DBConn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic, 1)
        DBRec.Fields("T00_DB_Version").Value = Datenbankversion
        DBRec.Update()
        DBRec.Close()
        AddLine("Datenbank-Version auf " & Datenbankversion.ToString & " aktualisiert !")
        AddLine("====================================================================================")
        CloseDBCon()
        Return Datenbankversion
    End Function

    '=====================================================================================================================================


End Module
