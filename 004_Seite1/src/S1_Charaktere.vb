' Keeps the character (T10_Person) records of a project in memory, shows them in the character
' form, writes edits back, and copies, backs up and restores them with their aliases and album
' images. Load_Charaktere fills Dyn_Charaktere from index 1 and gives each character a button
' whose Tag is its array index. Show_Charakter copies one entry into the form, and Save_Charakter
' writes the form back by ID. The shared state is Dyn_Charaktere, ActCharakterIndex and
' CurrentName, plus CopyTable entries that pair old and new character IDs. Each routine opens a
' database connection before its queries and calls CloseDBCon when done, except Delete_Charakter,
' which closes only a connection it opened itself.
Imports System.IO
Imports ADODB

Module S1_Charaktere
    Private PersTabCt As Byte = 0
    ''' <summary>
    ''' Name as it was when the character was shown; Save_Charakter compares the edited name against
    ''' it to decide whether to offer a rename through the whole text. Clear_CharaktereMask empties
    ''' it and each save sets it to the saved name.
    ''' </summary>
    Public CurrentName As String

    ''' <summary>
    ''' In-memory copy of one T10_Person row together with its button in the form's button strip and
    ''' the ID of its birthday/death event in T05_Ereignis (ER_ID, 0 when there is none).
    ''' </summary>
    Structure ty_Charaktere
        Dim btn_Charakter As Button
        Dim ID As Long
        Dim ER_ID As Long
        Dim Name As String
        Dim Vorname As String
        Dim GebDatum As String
        Dim TodDatum As String
        Dim Alter As String
        ''' <summary>
        ''' Code for the species radio buttons: Show_Charakter maps 0 to rb_Mensch, 1 to rb_Tier and
        ''' 2 to rb_Alien, and Save_Charakter writes the same codes back.
        ''' </summary>
        Dim Spezies As Byte
        Dim Geschlecht As String
        Dim Rolle As String
        Dim Statur As String
        Dim Haarfarbe As String
        Dim Hautfarbe As String
        Dim Frisur_Bart As String
        Dim Augenfarbe As String
        Dim Stimmlage As String
        Dim Kleidungsstil As String
        Dim Beruf As String
        Dim Interessen As String
        Dim Fähigkeiten As String
        Dim Custom1_Titel As String
        Dim Custom1_Value As String
        Dim Custom2_Titel As String
        Dim Custom2_Value As String
        Dim Custom3_Titel As String
        Dim Custom3_Value As String
        Dim Custom4_Titel As String
        Dim Custom4_Value As String
        Dim UndSonst As String
        ''' <summary>
        ''' Set False when a row is loaded and again after a successful save of an existing entry.
        ''' </summary>
        Dim HasChanged As Boolean

    End Structure
    Structure ty_Aliase
        Dim Alias_ID As Long
        Dim Alias_Name As String
    End Structure
    ''' <summary>
    ''' Filled by Load_Charaktere from index 1 up to the row count; the loader leaves index 0
    ''' unused, so an array index of 0 in t_ArrIdx marks a character that has no array entry yet.
    ''' The array is Nothing until the first load.
    ''' </summary>
    Public Dyn_Charaktere() As ty_Charaktere
    Public T11_AliasTable() As Long
    ''' <summary>
    ''' Stays -1 until Show_Charakter displays an entry and stores its index here.
    ''' </summary>
    Public ActCharakterIndex As Integer = -1

    '==========================================================================
    Sub Clear_CharaktereMask(Optional Name As String = "")
        ' Resets the form to a blank new character: the ID, array index and alias ID boxes become
        ' "0", which Save_Charakter reads as "create a new record", and the optional Name is
        ' placed in both name boxes.
        With Form_Charaktere
            .t_CH_ID.Text = "0"
            .t_ArrIdx.Text = "0"
            .t_AN_ID.Text = "0"
            .t_Name.Text = Name
            .t_AlterName.Text = Name
            .t_Geburt.Text = ""
            .t_Tod.Text = ""
            .t_Alter.Text = ""
            .t_Geschlecht.Text = ""
            .t_Rolle.Text = ""
            .rb_Mensch.Checked = True
            .t_Statur.Text = ""
            .t_Haarfarbe.Text = ""
            .t_Hautfarbe.Text = ""
            .t_Frisur_Bart.Text = ""
            .t_Augenfarbe.Text = ""
            .t_Stimmlage.Text = ""
            .t_Kleidungsstil.Text = ""
            .t_Beruf.Text = ""
            .t_Interessen.Text = ""
            .t_Fähigkeiten.Text = ""
            .t_Custom1.Text = ""
            .t_Custom2.Text = ""
            .t_Custom3.Text = ""
            .t_Custom4.Text = ""
            .t_Custom1Titel.Text = ""
            .t_Custom2Titel.Text = ""
            .t_Custom3Titel.Text = ""
            .t_Custom4Titel.Text = ""
            .t_UndSonst.Text = ""
            .t_NeuerAlias.Text = ""
            ' The alias entry box is hidden and the alias button gets its default caption back, so
            ' a half-typed alias from the previous character does not carry over.
            .t_NeuerAlias.Visible = False
            .dgv_CharakterAliase.Rows.Clear()
            .dgv_Beziehungen.Rows.Clear()
            .btn_Charaktere.BackColor = Col_Charaktere
            .btn_Orte.BackColor = Col_Orte
            .btn_Dinge.BackColor = Col_Dinge
            .btn_Create_Alias.Text = "Neuer Aliasname"
            .btn_Create_Alias.Enabled = True
            .btn_Save_Charakter.Enabled = True
            ' The save button's Tag is reset to 0 here, in Show_Charakter and at the end of
            ' Save_Charakter.
            .btn_Save_Charakter.Tag = 0
            .t_Name.Focus()
            ' Empty, so a following save has no old name to compare against.
            CurrentName = ""
        End With
    End Sub
    '==========================================================================
    Function Load_CharaktereListe(PRJ_ID As String, DGV As DataGridView) As Boolean
        ' Fills DGV with the project's visible characters sorted by name. Without search text the
        ' query result goes straight into the grid. With search text each row is kept when the
        ' text occurs in its name or role, or else in one of its aliases. The return value reports
        ' whether the query found any rows at all, before the search filter, so True can come back
        ' while the grid stays empty.
        Dim SQL As String
        Dim RSP As New ADODB.Recordset
        Dim Found As Long
        Dim DBName As String, DBRolle As String, QryStr As String

        ' The search text comes from the desk form, not from a parameter, so the result depends on
        ' what is typed there at call time.
        QryStr = Form_Schreibtisch.t_Search_Charakter.Text
        DB_OpenForReading(False, False)
        ' T10_Filter = 0 leaves out characters that Delete_Charakter has marked with 1; PRJ_ID is
        ' put into the SQL text as it is given.
        SQL = "Select T10_ID, T10_Name, T10_Rolle, T10_ProjektRef, T10_Filter from T10_Person where (T10_ProjektRef = " & PRJ_ID & ") And (T10_Filter = 0) order by T10_Name"
        If Form_Schreibtisch.t_Search_Charakter.Text = "" Then
            Found = ACC_ExecSelect(SQL, DGV, Nothing)
        Else
            Found = ACC_ExecSelect(SQL, RSP)
            DGV.Rows.Clear()
            If Found > 0 Then
                While Not RSP.EOF
                    DBName = RSP.Fields("T10_Name").Value.ToString
                    DBRolle = RSP.Fields("T10_Rolle").Value.ToString
                    ' InStr returns the 1-based position or 0, and CompareMethod.Text ignores
                    ' case, so "ann" matches the name "Johann". The alias lookup runs only when
                    ' neither name nor role matches, so each character is added to the grid at
                    ' most once.
                    If InStr(DBName, QryStr, CompareMethod.Text) > 0 Or InStr(DBRolle, QryStr, CompareMethod.Text) > 0 Then
                        DGV.Rows.Add(RSP.Fields("T10_ID").Value, DBName)
                    Else
                        If AliasnamenListeContains(QryStr, en_TX_Typ.Charakter, RSP.Fields("T10_ID").Value) Then
                            DGV.Rows.Add(RSP.Fields("T10_ID").Value, DBName)
                        End If
                    End If
                    RSP.MoveNext()
                End While
            End If
        End If
        ' Closes the connection on both paths, whether or not rows were found.
        CloseDBCon()
        Return Found > 0
    End Function
    '==========================================================================
    Sub Show_Charakter(Idx As Integer)
        ' The three counters start at 0 and go to Load_Beziehungen; whatever they hold afterwards
        ' labels the three relation buttons, e.g. "Orten (2)".
        Dim AnzCH As Integer = 0
        Dim AnzOR As Integer = 0
        Dim AnzDi As Integer = 0

        ' Idx has to be a filled index of Dyn_Charaktere (1 up to the loaded count). It is stored
        ' both here and in t_ArrIdx, so Save_Charakter can find the same entry again.
        With Dyn_Charaktere(Idx)
            ActCharakterIndex = Idx
            Form_Charaktere.Location = WinPos_Charaktere
            Form_Charaktere.t_CH_ID.Text = .ID.ToString
            Form_Charaktere.t_ArrIdx.Text = Idx.ToString
            Form_Charaktere.t_Name.Text = .Name
            CurrentName = .Name

            Form_Charaktere.t_AlterName.Text = .Name
            Form_Charaktere.t_Geburt.Text = .GebDatum
            Form_Charaktere.t_Tod.Text = .TodDatum
            Form_Charaktere.t_Alter.Text = .Alter
            ' A Spezies value other than 0, 1 or 2 leaves the radio buttons as they were before.
            Select Case .Spezies
                Case 0
                    Form_Charaktere.rb_Mensch.Checked = True
                Case 1
                    Form_Charaktere.rb_Tier.Checked = True
                Case 2
                    Form_Charaktere.rb_Alien.Checked = True
            End Select
            Form_Charaktere.t_Geschlecht.Text = .Geschlecht
            Form_Charaktere.t_Rolle.Text = .Rolle

            Form_Charaktere.t_Statur.Text = .Statur
            Form_Charaktere.t_Haarfarbe.Text = .Haarfarbe
            Form_Charaktere.t_Hautfarbe.Text = .Hautfarbe
            Form_Charaktere.t_Frisur_Bart.Text = .Frisur_Bart
            Form_Charaktere.t_Augenfarbe.Text = .Augenfarbe
            Form_Charaktere.t_Stimmlage.Text = .Stimmlage
            Form_Charaktere.t_Kleidungsstil.Text = .Kleidungsstil
            Form_Charaktere.t_Beruf.Text = .Beruf
            Form_Charaktere.t_Interessen.Text = .Interessen
            Form_Charaktere.t_Fähigkeiten.Text = .Fähigkeiten
            Form_Charaktere.t_Custom1Titel.Text = .Custom1_Titel
            Form_Charaktere.t_Custom1.Text = .Custom1_Value
            Form_Charaktere.t_Custom2Titel.Text = .Custom2_Titel
            Form_Charaktere.t_Custom2.Text = .Custom2_Value
            Form_Charaktere.t_Custom3Titel.Text = .Custom3_Titel
            Form_Charaktere.t_Custom3.Text = .Custom3_Value
            Form_Charaktere.t_Custom4Titel.Text = .Custom4_Titel
            Form_Charaktere.t_Custom4.Text = .Custom4_Value
            Form_Charaktere.t_UndSonst.Text = .UndSonst

            ' Aliases and relations are fetched by the character's ID each time the character is
            ' shown, not taken from the array.
            Load_AliasnamenListe(Form_Charaktere.dgv_CharakterAliase, en_TX_Typ.Charakter, .ID)
            Load_Beziehungen(en_Beziehung.Charakter, .ID, en_Beziehung.Charakter, Form_Charaktere.dgv_Beziehungen, AnzCH, AnzOR, AnzDi)
            Form_Charaktere.btn_Charaktere.Text = "Charakteren (" & AnzCH.ToString & ")"
            Form_Charaktere.btn_Orte.Text = "Orten (" & AnzOR.ToString & ")"
            Form_Charaktere.btn_Dinge.Text = "Dingen (" & AnzDi.ToString & ")"
            Form_Charaktere.btn_Create_Alias.Enabled = True
            Form_Charaktere.btn_Save_Charakter.Tag = 0
        End With
    End Sub
    '==========================================================================
    Sub Load_Charaktere(CH_IDs As String)
        ' Loads the characters whose IDs are listed in CH_IDs, a comma-separated list such as
        ' "3,7" placed into the IN clause. Dyn_Charaktere is rebuilt, a button is created for each
        ' row in name order, and the first button is clicked so that the first character shows up
        ' in the form.
        Dim CT As Integer = 0
        Dim SQL As String
        Dim RS As New ADODB.Recordset
        Dim RS2 As New ADODB.Recordset
        Dim i As Integer = 1
        Dim CreatedButtonName As String = ""
        Dim XPos As Integer = 1

        DB_OpenForReading(False, False)
        Clear_CharaktereMask()
        ' Removes the buttons of the previous load before new ones are added.
        Form_Charaktere.pan_Buttons.Controls.Clear()

        SQL = "Select * from T10_Person where T10_ID in (" & CH_IDs & ") order by T10_Name asc"
        CT = ACC_ExecSelect(SQL, RS)
        If CT > 0 Then
            ' ReDim to CT gives indexes 0 to CT, and the loop fills from i = 1. With two rows the
            ' array holds three slots, and entries 1 and 2 hold the characters.
            ReDim Dyn_Charaktere(CT)
            While Not RS.EOF

                With Dyn_Charaktere(i)
                    .btn_Charakter = New Button
                    Set_ButtonStyle(.btn_Charakter)
                    ' The Tag holds the array index, which the click handler can use to find the
                    ' entry.
                    .btn_Charakter.Tag = i
                    .btn_Charakter.AutoSize = True
                    CreatedButtonName = RS.Fields("T10_Name").Value.ToString
                    .btn_Charakter.Text = CreatedButtonName
                    ' Buttons are laid out left to right: the first starts at x = 1, and XPos
                    ' moves by the button's width plus 2 after each one, so an 80-pixel button
                    ' puts the next at 83.
                    .btn_Charakter.Left = XPos
                    .btn_Charakter.Top = 1
                    .btn_Charakter.FlatStyle = FlatStyle.Flat
                    .btn_Charakter.Height = 30
                    .btn_Charakter.ForeColor = Color.Gray
                    .btn_Charakter.BackColor = Color.Gainsboro
                    .btn_Charakter.TextAlign = ContentAlignment.TopCenter

                    Form_Charaktere.pan_Buttons.Controls.Add(.btn_Charakter)
                    ' Every button shares one click handler on the form.
                    AddHandler .btn_Charakter.Click, AddressOf Form_Charaktere.Charakter_Click
                    .ID = RS.Fields("T10_ID").Value
                    .Name = CreatedButtonName
                    .Alter = RS.Fields("T10_Alter").Value.ToString
                    .GebDatum = RS.Fields("T10_Geburt").Value.ToString
                    .TodDatum = RS.Fields("T10_Tod").Value.ToString
                    .Spezies = RS.Fields("T10_Spezies").Value
                    .Geschlecht = RS.Fields("T10_GeschlechtNeu").Value.ToString
                    .Rolle = RS.Fields("T10_Rolle").Value.ToString

                    .Haarfarbe = RS.Fields("T10_Haarfarbe").Value.ToString
                    .Hautfarbe = RS.Fields("T10_Hautfarbe").Value.ToString
                    .Frisur_Bart = RS.Fields("T10_Frisur_Bart").Value.ToString
                    .Augenfarbe = RS.Fields("T10_Augen").Value.ToString
                    .Stimmlage = RS.Fields("T10_Stimmlage").Value.ToString
                    .Kleidungsstil = RS.Fields("T10_Kleidungsstil").Value.ToString
                    .Beruf = RS.Fields("T10_Beruf").Value.ToString
                    .Interessen = RS.Fields("T10_Interessen").Value.ToString
                    .Statur = RS.Fields("T10_Statur").Value.ToString
                    .Fähigkeiten = RS.Fields("T10_Faehigkeiten").Value.ToString
                    .Custom1_Titel = RS.Fields("T10_Custom1_Titel").Value.ToString
                    ' A title stored as "..." is loaded as empty text; the same rule holds for all
                    ' four custom titles.
                    If .Custom1_Titel = "..." Then .Custom1_Titel = ""
                    .Custom1_Value = RS.Fields("T10_Custom1_Value").Value.ToString
                    .Custom2_Titel = RS.Fields("T10_Custom2_Titel").Value.ToString
                    If .Custom2_Titel = "..." Then .Custom2_Titel = ""
                    .Custom2_Value = RS.Fields("T10_Custom2_Value").Value.ToString
                    .Custom3_Titel = RS.Fields("T10_Custom3_Titel").Value.ToString
                    If .Custom3_Titel = "..." Then .Custom3_Titel = ""
                    .Custom3_Value = RS.Fields("T10_Custom3_Value").Value.ToString
                    .Custom4_Titel = RS.Fields("T10_Custom4_Titel").Value.ToString
                    If .Custom4_Titel = "..." Then .Custom4_Titel = ""
                    .Custom4_Value = RS.Fields("T10_Custom4_Value").Value.ToString
                    .UndSonst = RS.Fields("T10_UndSonst").Value.ToString
                    .HasChanged = False
                    ' Looks for this person's visible 'Geburtstag/Todestag' event; ER_ID is 0 when
                    ' there is none, otherwise the T05_ID of the first row found. RS2 is closed
                    ' each time so it can be reused for the next person.
                    If ACC_ExecSelect("Select * from T05_Ereignis where (T05_PersonRef = " & .ID.ToString & ") and (T05_Beschreibung = 'Geburtstag/Todestag') and (T05_Filter = 0)", RS2) = 0 Then
                        .ER_ID = 0
                    Else
                        .ER_ID = RS2.Fields("T05_ID").Value
                    End If
                    RS2.Close()
                    XPos = XPos + (.btn_Charakter.Width + 2)
                    i = i + 1
                    RS.MoveNext()
                End With
            End While
            RS.Close()
        End If
        CloseDBCon()

        ' A minimized window is restored before it is moved to its stored position and shown.
        If Form_Charaktere.WindowState = FormWindowState.Minimized Then Form_Charaktere.WindowState = FormWindowState.Normal
        Form_Charaktere.Location = WinPos_Charaktere
        Form_Charaktere.Show()
        ' The button click comes first, then the click on entry 1, which shows the first
        ' character. That second click happens only when the array exists.
        Form_Charaktere.btn_Charaktere.PerformClick()
        If Not IsNothing(Dyn_Charaktere) Then Dyn_Charaktere(1).btn_Charakter.PerformClick()

    End Sub
    '==========================================================================
    Function Save_Charakter() As Boolean
        ' Writes the form into T10_Person and returns False when the name is blank or
        ' CheckForDuplicates rejects it. A form ID of 0 makes it create a new record first. After
        ' saving it updates the birthday/death event when the calendar button asks for it, offers
        ' a rename across the project text, and refreshes the lists.
        Dim RS As New ADODB.Recordset

        Dim ID As Long
        Dim Idx As Integer = 0
        Dim NewCreated As Boolean = False
        Dim ContPos As Point

        'Name darf nicht leer sein
        If Trim(Form_Charaktere.t_Name.Text) = "" Then Return False

        ' The early return for an empty name happens before any connection is opened; from here
        ' on, each exit closes the connection.
        DB_OpenForWriting(False)
        With Form_Charaktere
            'Gibt's den Namen schon irgendwo? (Wenn Charakter schon existiert in anderem Datensatz, ist er eh unsichtbar. In dem Fall auch überprüfen.
            ID = .t_CH_ID.Text
            If CheckForDuplicates(.t_Name.Text, "T10_Person", ID) = False Then
                CloseDBCon()
                Return False
            End If
            ' For a character shown through Show_Charakter this is its array index (1 or more);
            ' after Clear_CharaktereMask it is 0.
            Idx = .t_ArrIdx.Text
            If ID = 0 Then
                'Ist einer neu? Dann neuen Personendatensatz anlegen.
                ID = CreatePersonRec(Form_Schreibtisch.t_PRJ_ID.Text)
                ' Marks the record as new, which later suppresses the rename prompt and triggers a
                ' reload of this character.
                NewCreated = True
            Else
                ' For existing characters the ID comes from the array entry at Idx rather than
                ' from the text box.
                ID = Dyn_Charaktere(Idx).ID
            End If

            ' The fields are written only when exactly one row comes back for the ID; otherwise
            ' the row is left untouched, but the rest of the save still runs.
            If ACC_ExecSelect("Select * from T10_Person where T10_ID = " & ID.ToString, RS) = 1 Then
                RS.Fields("T10_Name").Value = .t_Name.Text
                RS.Fields("T10_Alter").Value = .t_Alter.Text
                RS.Fields("T10_Geburt").Value = .t_Geburt.Text
                RS.Fields("T10_Tod").Value = .t_Tod.Text
                ' Only one radio button can be checked, so exactly one of the three species writes
                ' takes effect.
                If .rb_Mensch.Checked Then RS.Fields("T10_Spezies").Value = 0
                If .rb_Tier.Checked Then RS.Fields("T10_Spezies").Value = 1
                If .rb_Alien.Checked Then RS.Fields("T10_Spezies").Value = 2
                RS.Fields("T10_GeschlechtNeu").Value = .t_Geschlecht.Text
                RS.Fields("T10_Rolle").Value = .t_Rolle.Text
                RS.Fields("T10_Statur").Value = .t_Statur.Text
                RS.Fields("T10_Haarfarbe").Value = .t_Haarfarbe.Text
                RS.Fields("T10_Hautfarbe").Value = .t_Hautfarbe.Text
                RS.Fields("T10_Frisur_Bart").Value = .t_Frisur_Bart.Text
                RS.Fields("T10_Augen").Value = .t_Augenfarbe.Text
                RS.Fields("T10_Stimmlage").Value = .t_Stimmlage.Text
                RS.Fields("T10_Kleidungsstil").Value = .t_Kleidungsstil.Text
                RS.Fields("T10_Beruf").Value = .t_Beruf.Text
                RS.Fields("T10_Interessen").Value = .t_Interessen.Text
                RS.Fields("T10_Faehigkeiten").Value = .t_Fähigkeiten.Text
                RS.Fields("T10_UndSonst").Value = .t_UndSonst.Text
                RS.Fields("T10_Custom1_Titel").Value = .t_Custom1Titel.Text
                RS.Fields("T10_Custom1_Value").Value = .t_Custom1.Text
                RS.Fields("T10_Custom2_Titel").Value = .t_Custom2Titel.Text
                RS.Fields("T10_Custom2_Value").Value = .t_Custom2.Text
                RS.Fields("T10_Custom3_Titel").Value = .t_Custom3Titel.Text
                RS.Fields("T10_Custom3_Value").Value = .t_Custom3.Text
                RS.Fields("T10_Custom4_Titel").Value = .t_Custom4Titel.Text
                RS.Fields("T10_Custom4_Value").Value = .t_Custom4.Text
                RS.Update()
                RS.Close()
            End If
            .btn_Create_Alias.Enabled = True
            ' Nach dem Anlegen hat der Charakter ne Id bekommen. Die muss verteilt werden...
            If Idx = 0 Then
                ' A new character has just been given its ID, so the form's ID box is updated;
                ' later calls such as CreateOrUpdate_GebTodDatum read it from there.
                .t_CH_ID.Text = ID.ToString
            Else
                ' This index is the same one as Idx, read again from the text box.
                Dyn_Charaktere(.t_ArrIdx.Text).HasChanged = False ' Wenn nichts neues in der DB steht, muss das hier auch so sein
            End If

            ' Gibts nen Geburtstag als Ereignis?
            ' Muss dann editiert werden!
            If .btn_Kalender.Text = "Aktualisieren" Then
                CreateOrUpdate_GebTodDatum()
                If Form_Jahresübersicht.Visible Then Load_Jahresübersicht(Form_Schreibtisch.t_CAL_ID.Text, 0)
                If Form_Zeitstrahl.Visible Then
                    Load_Zeitstrahl(Form_Schreibtisch.t_PRJ_ID.Text, ZeitstrahlStartdatum, Form_Schreibtisch.t_CAL_ID.Text)
                End If
                If Form_Handlungsstrang.Visible Then
                    ' The form's top-left corner is passed on as the position for the plot-line
                    ' view.
                    ContPos.X = .Left
                    ContPos.Y = .Top
                    Load_Handlungsstrang(.t_CH_ID.Text, HandlungsstrangStartdatum, ContPos, Form_Schreibtisch.t_CAL_ID.Text)
                End If
            End If

            .btn_Save_Charakter.Tag = 0
            'Namen im gesamten Text ändern?
            If Form_Charaktere.t_Name.Text <> CurrentName And Not NewCreated Then
                If MsgBox("Möchtest Du den Namen im gesamten Text ändern?", MsgBoxStyle.YesNo, "Automatische Umbenennung") = MsgBoxResult.Yes Then ChangeNamesAllover(Form_Schreibtisch.t_PRJ_ID.Text, CurrentName, .t_Name.Text, "Der Name")
            End If
            ' Updated so that a second save without further edits does not ask again.
            CurrentName = .t_Name.Text
        End With
        ' The connection is closed before the reload and list refresh, which run their own
        ' open/close pairs.
        CloseDBCon()

        ' A new character is reloaded on its own, which puts it at array slot 1 with its own
        ' button; afterwards the desk list and database objects are refreshed for every save.
        If NewCreated = True Then Load_Charaktere(ID.ToString)
        Call Load_CharaktereListe(Form_Schreibtisch.t_PRJ_ID.Text, Form_Schreibtisch.dgv_Charaktere)
        Find_Datenbankobjekte()
        Return True
    End Function
    '==========================================================================
    Sub CreateOrUpdate_GebTodDatum()
        ' Creates or updates the person's 'Geburtstag/Todestag' event from the birth and death
        ' boxes. The project has to have a calendar, and when it has none the user may create one
        ' in a modal dialog. Bad or contradictory dates show a message and stop before any
        ' database write.
        Dim ER_ID As Long = 0
        Dim RecCt As Integer
        Dim RS As New ADODB.Recordset
        Dim Geboren As Date
        Dim Gestorben As Date
        ' NoFilter becomes 1 only when both date boxes are empty; it is then written to
        ' T05_Filter, and no new event is created.
        Dim NoFilter As Byte = 0

        If CLng(Form_Schreibtisch.t_CAL_ID.Text) = 0 Then
            If MsgBox("Für dieses Projekt wurde noch kein Kalender angelegt. Möchtest Du das jetzt tun?", MsgBoxStyle.YesNo, "Sicherheitsnachfrage") = MsgBoxResult.Yes Then
                Clear_KalenderNeu()
                Form_Kalender.ShowDialog()
            Else
                Exit Sub
            End If
        End If

        ' Checked again because the calendar dialog may have been closed without creating a
        ' calendar.
        If CLng(Form_Schreibtisch.t_CAL_ID.Text) <> 0 Then
            With Form_Charaktere
                'Neues Ereignis im Kalender einstellen...
                If .t_Geburt.Text > "" Then
                    Try
                        Geboren = CDate(.t_Geburt.Text)
                    Catch
                        MsgBox("Das Geburtsdatum hat ein ungültiges Format", vbExclamation, " > FEHLENDE ODER FALSCHE EINGABE <")
                        Exit Sub
                    End Try
                    ' The death date is optional: without it, Gestorben takes the birth date, so
                    ' the event starts and ends on the same day.
                    If .t_Tod.Text > "" Then
                        Try
                            Gestorben = CDate(.t_Tod.Text)
                            ' A death date earlier than the birth date is rejected before anything
                            ' is written.
                            If Geboren > Gestorben Then
                                MsgBox("Das Todesdatum liegt VOR dem Geburtsdatum. Eine Zeitreise ?!?", vbExclamation, " > FEHLENDE ODER FALSCHE EINGABE <")
                                Exit Sub
                            End If
                        Catch
                            MsgBox("Das Todesdatum hat ein ungültiges Format", vbExclamation, " > FEHLENDE ODER FALSCHE EINGABE <")
                            Exit Sub
                        End Try
                    Else
                        Gestorben = Geboren
                    End If
                Else
                    ' A death date without a birth date is rejected; with both boxes empty, the
                    ' event is only marked with filter 1.
                    If .t_Tod.Text > "" Then
                        MsgBox("Du musst noch das Geburtsdatum eingetragen.", vbInformation, " > FEHLENDE ODER FALSCHE EINGABE <")
                        Exit Sub
                    Else
                        NoFilter = 1
                    End If
                End If

                DB_OpenForWriting(False)
                ' An existing visible event is reused; when none exists a new one is created,
                ' except when both dates are empty, in which case ER_ID stays 0 for the next
                ' select.
                RecCt = ACC_ExecSelect("Select * from T05_Ereignis where (T05_PersonRef = " & .t_CH_ID.Text & ") and (T05_Beschreibung = 'Geburtstag/Todestag') and (T05_Filter = 0)", RS)
                If RecCt = 0 Then
                    If NoFilter = 0 Then ER_ID = CreateEreignisRec(Form_Schreibtisch.t_PRJ_ID.Text)
                Else
                    ER_ID = RS.Fields("T05_ID").Value
                End If
                RS.Close()
                ' The event is selected again by ID, and its fields are written only when exactly
                ' one row comes back.
                RecCt = ACC_ExecSelect("Select * from T05_Ereignis where T05_ID = " & ER_ID.ToString, RS)
                If RecCt = 1 Then
                    RS.Fields("T05_KalenderRef").Value = CLng(Form_Schreibtisch.t_CAL_ID.Text)
                    RS.Fields("T05_PersonRef").Value = CLng(.t_CH_ID.Text)
                    RS.Fields("T05_OrtRef").Value = 0
                    RS.Fields("T05_Dauer").Value = 2
                    ' When both boxes are empty, Geboren and Gestorben still hold the default Date
                    ' value, and that value is what gets written.
                    RS.Fields("T05_DatumVon").Value = Geboren
                    RS.Fields("T05_DatumBis").Value = Gestorben
                    RS.Fields("T05_Beschreibung").Value = "Geburtstag/Todestag"
                    RS.Fields("T05_Wetter").Value = 0
                    RS.Fields("T05_Looped").Value = 0
                    RS.Fields("T05_Interval").Value = 0
                    RS.Fields("T05_LoopCount").Value = 0
                    RS.Fields("T05_Filter").Value = NoFilter
                    ' Records who changed the event and the date of the change, without time.
                    RS.Fields("T05_ChangedBy").Value = LoginUserId
                    RS.Fields("T05_ChangedOn").Value = Today
                    RS.Update()
                    RS.Close()
                End If
                CloseDBCon()
            End With
        End If
    End Sub
    '==========================================================================
    Function Delete_Charakter(PRJ_ID As Long, ID As Long) As String
        ' Marks the character as deleted by setting T10_Filter to 1, then removes its aliases,
        ' relations and album entries. The result is a three-line summary for the caller. A
        ' writing connection is opened only when DBConIsOpen is not 2, and only that connection is
        ' closed again, so a caller that already holds one keeps it open.
        Dim Conn_Open As Boolean = False
        Dim CHAliase As String = "   Gelöschte Aliase: "
        Dim Bilder As String = "   Gelöschte Bilder: "
        Dim CHBeziehungen As Integer = 0

        ' Conn_Open records whether this call owns the connection.
        If DBConIsOpen <> 2 Then
            DB_OpenForWriting(False)
            Conn_Open = True
        End If

        'Wird nie gelöscht - muss aber bleiben. Beim Import wird sonst geprüft, ob ein Charakter vorhanden war.
        SetDBTableValue1("T10_Person", ID, "T10_Filter", 1, False)
        ' Delete_Aliasnamen's result is appended to the label, so the summary line reads "
        ' Gelöschte Aliase: " followed by that text.
        CHAliase = CHAliase & Delete_Aliasnamen(en_TX_Typ.Charakter, ID)
        ' Beziehungen löschen
        CHBeziehungen = DeleteBeziehungen(en_Beziehung.Charakter, ID.ToString)
        ' Album removal for the same character type and ID, again appended as text.
        Bilder = Bilder & Delete_Album(en_TX_Typ.Charakter, ID)

        If Conn_Open Then CloseDBCon()

        ' The result has three lines, each ending in a CRLF, for example "   Gelöschte
        ' Beziehungen: 3" as the middle line.
        Return CHAliase & vbCrLf & "   Gelöschte Beziehungen: " & CHBeziehungen.ToString & vbCrLf & Bilder & vbCrLf

    End Function
    '==========================================================================
    Function Copy_Personen(PRJ_ID As Long, NewPRJ_ID As Long) As Boolean
        ' Copies every visible character of PRJ_ID into NewPRJ_ID together with its aliases and
        ' its album images whose files exist. Each old/new ID pair is added to CopyTable. The
        ' routine returns False when PRJ_ID is 0, or when a freshly created record cannot be read
        ' back; characters copied before such a failure remain in place.
        Dim RS_CH As New ADODB.Recordset
        Dim RS_NewCH As New ADODB.Recordset
        Dim RS_ALI As New ADODB.Recordset
        Dim RS_AL As New ADODB.Recordset
        Dim NewAlbumID As Long = 0
        Dim NewCharakterID As Long = 0
        Dim CopyTabE As ty_CopyTable
        Dim OrigCharakterID As Long = 0
        Dim SourceImage As System.IO.FileInfo
        Dim AZ As String = ""
        Dim NewFilePathAndName As String = ""

        ' Project 0 is rejected before any connection is opened.
        If PRJ_ID = 0 Then Return False

        DB_OpenForWriting(False)
        Dim RecCt As Integer = ACC_ExecSelect("Select * from T10_Person where (T10_ProjektRef = " & PRJ_ID.ToString & ") and (T10_Filter = 0)", RS_CH)
        While Not RS_CH.EOF
            OrigCharakterID = RS_CH.Fields("T10_ID").Value
            NewCharakterID = CreatePersonRec(NewPRJ_ID)
            RecCt = ACC_ExecSelect("Select * from T10_Person where (T10_ID = " & NewCharakterID.ToString & ")", RS_NewCH)
            If RecCt = 1 Then

                ' Resetting to Nothing clears every field of the structure before the three fields
                ' are set.
                CopyTabE = Nothing
                CopyTabE.Typ = en_Beziehung.Charakter
                CopyTabE.Orig_ID = OrigCharakterID
                CopyTabE.New_ID = NewCharakterID
                CopyTable.Add(CopyTabE)

                ' Every field is copied from the original row except the ID; the copy gets the new
                ' project, a visible filter value and the current user and date.
                RS_NewCH.Fields("T10_ProjektRef").Value = NewPRJ_ID
                RS_NewCH.Fields("T10_Name").Value = RS_CH.Fields("T10_Name").Value
                RS_NewCH.Fields("T10_Vorname").Value = RS_CH.Fields("T10_Vorname").Value
                RS_NewCH.Fields("T10_Spezies").Value = RS_CH.Fields("T10_Spezies").Value
                RS_NewCH.Fields("T10_GeschlechtNeu").Value = RS_CH.Fields("T10_GeschlechtNeu").Value
                RS_NewCH.Fields("T10_Alter").Value = RS_CH.Fields("T10_Alter").Value
                RS_NewCH.Fields("T10_Haarfarbe").Value = RS_CH.Fields("T10_Haarfarbe").Value
                RS_NewCH.Fields("T10_Hautfarbe").Value = RS_CH.Fields("T10_Hautfarbe").Value
                RS_NewCH.Fields("T10_Frisur_Bart").Value = RS_CH.Fields("T10_Frisur_Bart").Value
                RS_NewCH.Fields("T10_Augen").Value = RS_CH.Fields("T10_Augen").Value
                RS_NewCH.Fields("T10_Stimmlage").Value = RS_CH.Fields("T10_Stimmlage").Value
                RS_NewCH.Fields("T10_Kleidungsstil").Value = RS_CH.Fields("T10_Kleidungsstil").Value
                RS_NewCH.Fields("T10_Beruf").Value = RS_CH.Fields("T10_Beruf").Value
                RS_NewCH.Fields("T10_Interessen").Value = RS_CH.Fields("T10_Interessen").Value
                RS_NewCH.Fields("T10_Custom1_Titel").Value = RS_CH.Fields("T10_Custom1_Titel").Value
                RS_NewCH.Fields("T10_Custom1_Value").Value = RS_CH.Fields("T10_Custom1_Value").Value
                RS_NewCH.Fields("T10_Custom2_Titel").Value = RS_CH.Fields("T10_Custom2_Titel").Value
                RS_NewCH.Fields("T10_Custom2_Value").Value = RS_CH.Fields("T10_Custom2_Value").Value
                RS_NewCH.Fields("T10_Custom3_Titel").Value = RS_CH.Fields("T10_Custom3_Titel").Value
                RS_NewCH.Fields("T10_Custom3_Value").Value = RS_CH.Fields("T10_Custom3_Value").Value
                RS_NewCH.Fields("T10_Custom4_Titel").Value = RS_CH.Fields("T10_Custom4_Titel").Value
                RS_NewCH.Fields("T10_Custom4_Value").Value = RS_CH.Fields("T10_Custom4_Value").Value
                RS_NewCH.Fields("T10_UndSonst").Value = RS_CH.Fields("T10_UndSonst").Value
                RS_NewCH.Fields("T10_Statur").Value = RS_CH.Fields("T10_Statur").Value
                RS_NewCH.Fields("T10_Faehigkeiten").Value = RS_CH.Fields("T10_Faehigkeiten").Value
                RS_NewCH.Fields("T10_Rolle").Value = RS_CH.Fields("T10_Rolle").Value
                RS_NewCH.Fields("T10_Geburt").Value = RS_CH.Fields("T10_Geburt").Value
                RS_NewCH.Fields("T10_Tod").Value = RS_CH.Fields("T10_Tod").Value
                RS_NewCH.Fields("T10_Filter").Value = 0
                RS_NewCH.Fields("T10_ChangedBy").Value = LoginUserId
                RS_NewCH.Fields("T10_ChangedOn").Value = Today()
                RS_NewCH.Update()
                RS_NewCH.Close()

                'Aliase einsacken
                RecCt = ACC_ExecSelect("Select * from T08_Aliasname where (T08_ProjektRef = " & PRJ_ID.ToString & ") and (T08_DataTyp = " & en_TX_Typ.Charakter & ") and (T08_DataRef = " & OrigCharakterID.ToString & ")", RS_ALI)
                ' Aliases are matched by the old project, the character type and the old ID, then
                ' recreated under the new project and the new character ID.
                While Not RS_ALI.EOF
                    CreateAliasNameRec(NewPRJ_ID, RS_ALI.Fields("T08_Bezeichnung").Value.ToString, RS_ALI.Fields("T08_DataTyp").Value, NewCharakterID)
                    RS_ALI.MoveNext()
                End While
                RS_ALI.Close()
                'Bilder kopieren!
                RecCt = ACC_ExecSelect("Select * from T41_Album where (T41_TX_Typ = " & en_TX_Typ.Charakter & ") and (T41_TX_Ref = " & OrigCharakterID.ToString & ") and (T41_Filter = 0)", RS_AL)
                ' Only album rows whose image file still exists in AlbumPath are copied; the
                ' others are skipped without a message.
                If RecCt > 0 Then
                    While Not RS_AL.EOF
                        'Bild kopieren
                        SourceImage = New System.IO.FileInfo(AlbumPath & RS_AL.Fields("T41_Filename").Value.ToString)
                        If SourceImage.Exists Then
                            ' The album record is created empty and then filled with type, owner,
                            ' caption and the new file name by the two SetDBTableValues calls.
                            NewAlbumID = CreateAlbumRec(0, 0)
                            AZ = RS_AL.Fields("T41_Filename").Value.ToString
                            ' The last four characters are kept as the extension, and "_" plus the
                            ' new album ID goes before them. For "bild.jpg" with ID 57, OKLen is
                            ' 41 and the result is "bild_57.jpg". A 50-character name keeps its
                            ' first 41 characters, giving 41 + 3 + 4 = 48 characters.
                            Dim Endung As String = Right(AZ, 4)
                            Dim Adder As String = "_" & NewAlbumID.ToString
                            Dim OKLen As Integer = 44 - Len(Adder)
                            If Len(AZ) > OKLen Then
                                NewFilePathAndName = Left(AZ, OKLen) & Adder & Endung
                            Else
                                NewFilePathAndName = Left(AZ, Len(AZ) - 4) & Adder & Endung
                            End If
                            ' The copy overwrites any existing file with the same name in the
                            ' album folder.
                            SourceImage.CopyTo(AlbumPath & NewFilePathAndName, True)
                            SetDBTableValues("T41_Album", NewAlbumID, "T41_TX_Typ", en_TX_Typ.Charakter, "T41_TX_Ref", NewCharakterID)
                            SetDBTableValues("T41_Album", NewAlbumID, "T41_Bezeichnung", RS_AL.Fields("T41_Bezeichnung").Value.ToString, "T41_Filename", NewFilePathAndName)
                        End If
                        RS_AL.MoveNext()
                    End While
                End If
                RS_AL.Close()
            Else
                ' The new record could not be read back, so every open recordset and the
                ' connection are closed before returning False.
                MsgBox("Charakter mit ID " & NewCharakterID.ToString & " nicht gefunden!", vbExclamation, " # DATENBANK-FEHLER # ")
                RS_NewCH.Close()
                RS_CH.Close()
                CloseDBCon()
                Return False
            End If
            RS_CH.MoveNext()
        End While
        RS_CH.Close()
        CloseDBCon()
        Return True

    End Function
    '==========================================================================
    Function Backup_Personen(PRJ_ID As Long, ByRef TF As StreamWriter, DestPath As String) As Boolean
        ' Writes each visible character of the project to the text file as a "## CHARAKTER" block
        ' of key=value lines, followed by its "## ALIAS" and "## BILD" blocks. Image files that
        ' exist are also copied into DestPath. The order of the keys matches the order in which
        ' Restore_Personen reads them, so the two have to change together.
        Dim RS_CH As New ADODB.Recordset
        Dim RS_ALI As New ADODB.Recordset
        Dim RS_AL As New ADODB.Recordset
        Dim TheImage As FileInfo
        Dim ImageFilename As String
        Dim CopyTabE As ty_CopyTable

        DB_OpenForReading(False, False)
        With Form_Projekt
            Dim RecCt = ACC_ExecSelect("Select * from T10_Person where (T10_ProjektRef = " & PRJ_ID.ToString & ") and (T10_Filter = 0)", RS_CH)
            If RecCt > 0 Then
                While Not RS_CH.EOF
                    ' The ID is kept as text because it is only written out and inserted into SQL
                    ' strings.
                    Dim OrigCharakterID As String = RS_CH.Fields("T10_ID").Value.ToString

                    'Nun wird der Eintrag für die Kopierliste eingesackt
                    CopyTabE = Nothing
                    CopyTabE.Typ = en_Beziehung.Charakter
                    CopyTabE.Orig_ID = OrigCharakterID
                    CopyTabE.New_ID = 1
                    CopyTable.Add(CopyTabE)

                    TF.WriteLine("## CHARAKTER")
                    ' The original ID is written first; Restore_Personen reads it first and uses
                    ' it only for the CopyTable mapping.
                    TF.WriteLine("T10_ID=" & OrigCharakterID)
                    TF.WriteLine("T10_Name=" & RS_CH.Fields("T10_Name").Value.ToString)
                    TF.WriteLine("T10_Vorname=" & RS_CH.Fields("T10_Vorname").Value.ToString)
                    TF.WriteLine("T10_Spezies=" & RS_CH.Fields("T10_Spezies").Value.ToString)
                    TF.WriteLine("T10_GeschlechtNeu=" & RS_CH.Fields("T10_GeschlechtNeu").Value.ToString)
                    TF.WriteLine("T10_Alter=" & RS_CH.Fields("T10_Alter").Value.ToString)
                    TF.WriteLine("T10_Haarfarbe=" & RS_CH.Fields("T10_Haarfarbe").Value.ToString)
                    TF.WriteLine("T10_Hautfarbe=" & RS_CH.Fields("T10_Hautfarbe").Value.ToString)
                    TF.WriteLine("T10_Frisur_Bart=" & RS_CH.Fields("T10_Frisur_Bart").Value.ToString)
                    TF.WriteLine("T10_Augen=" & RS_CH.Fields("T10_Augen").Value.ToString)
                    TF.WriteLine("T10_Stimmlage=" & RS_CH.Fields("T10_Stimmlage").Value.ToString)
                    TF.WriteLine("T10_Kleidungsstil=" & RS_CH.Fields("T10_Kleidungsstil").Value.ToString)
                    TF.WriteLine("T10_Beruf=" & RS_CH.Fields("T10_Beruf").Value.ToString)
                    TF.WriteLine("T10_Interessen=" & RS_CH.Fields("T10_Interessen").Value.ToString)
                    TF.WriteLine("T10_Custom1_Titel=" & RS_CH.Fields("T10_Custom1_Titel").Value.ToString)
                    TF.WriteLine("T10_Custom1_Value=" & RS_CH.Fields("T10_Custom1_Value").Value.ToString)
                    TF.WriteLine("T10_Custom2_Titel=" & RS_CH.Fields("T10_Custom2_Titel").Value.ToString)
                    TF.WriteLine("T10_Custom2_Value=" & RS_CH.Fields("T10_Custom2_Value").Value.ToString)
                    TF.WriteLine("T10_Custom3_Titel=" & RS_CH.Fields("T10_Custom3_Titel").Value.ToString)
                    TF.WriteLine("T10_Custom3_Value=" & RS_CH.Fields("T10_Custom3_Value").Value.ToString)
                    TF.WriteLine("T10_Custom4_Titel=" & RS_CH.Fields("T10_Custom4_Titel").Value.ToString)
                    TF.WriteLine("T10_Custom4_Value=" & RS_CH.Fields("T10_Custom4_Value").Value.ToString)
                    TF.WriteLine("T10_UndSonst=" & RS_CH.Fields("T10_UndSonst").Value.ToString)
                    TF.WriteLine("T10_Statur=" & RS_CH.Fields("T10_Statur").Value.ToString)
                    TF.WriteLine("T10_Faehigkeiten=" & RS_CH.Fields("T10_Faehigkeiten").Value.ToString)
                    TF.WriteLine("T10_Rolle=" & RS_CH.Fields("T10_Rolle").Value.ToString)
                    TF.WriteLine("T10_Geburt=" & RS_CH.Fields("T10_Geburt").Value.ToString)
                    TF.WriteLine("T10_Tod=" & RS_CH.Fields("T10_Tod").Value.ToString)
                    TF.WriteLine("## CHARAKTER ENDE")

                    'Nun werden die Aliase eingesackt
                    RecCt = ACC_ExecSelect("Select * from T08_Aliasname where (T08_ProjektRef = " & PRJ_ID.ToString & ") and (T08_DataTyp = " & en_TX_Typ.Charakter & ") and (T08_DataRef = " & OrigCharakterID & ")", RS_ALI)
                    ' Alias blocks carry no character ID; they belong to the character block
                    ' written just before them, which is how Restore_Personen links them.
                    If RecCt > 0 Then
                        While Not RS_ALI.EOF
                            TF.WriteLine("## ALIAS")
                            TF.WriteLine("T08_Bezeichnung=" & RS_ALI.Fields("T08_Bezeichnung").Value.ToString)
                            TF.WriteLine("T08_DataTyp=" & RS_ALI.Fields("T08_DataTyp").Value.ToString)
                            TF.WriteLine("## ALIAS ENDE")
                            RS_ALI.MoveNext()
                        End While
                    End If
                    RS_ALI.Close()

                    RecCt = ACC_ExecSelect("Select * from T41_Album where (T41_TX_Typ = " & en_TX_Typ.Charakter & ") and (T41_TX_Ref = " & OrigCharakterID & ") and (T41_Filter = 0)", RS_AL)
                    If RecCt > 0 Then
                        While Not RS_AL.EOF
                            'Wenn Bild physikalisch nicht existiert, wird es nicht aufgenommen!
                            TheImage = New System.IO.FileInfo(AlbumPath & RS_AL.Fields("T41_Filename").Value.ToString)
                            ' Image blocks are written only for files that exist in AlbumPath, and
                            ' the file is copied flat into DestPath under its stored name,
                            ' overwriting an existing copy.
                            If TheImage.Exists Then
                                TF.WriteLine("## BILD")
                                TF.WriteLine("T41_Bezeichnung=" & RS_AL.Fields("T41_Bezeichnung").Value.ToString)
                                TF.WriteLine("T41_Filename=" & RS_AL.Fields("T41_Filename").Value.ToString)
                                TF.WriteLine("T41_Weblink=" & RS_AL.Fields("T41_Weblink").Value.ToString)
                                TF.WriteLine("## BILD ENDE")
                                ImageFilename = RS_AL.Fields("T41_Filename").Value.ToString
                                If ImageFilename > "" Then TheImage.CopyTo(DestPath & "\" & ImageFilename, True)
                            End If
                            RS_AL.MoveNext()
                        End While
                    End If
                    RS_AL.Close()
                    RS_CH.MoveNext()
                End While
            End If
        End With
        RS_CH.Close()
        CloseDBCon()
        Return True
    End Function
    '==========================================================================
    Function Restore_Personen(NewPRJ_ID As Long, TF As StreamReader, TempFO As String) As Boolean
        ' Reads a backup written by Backup_Personen line by line, acting only on the block marker
        ' lines. A character block creates a new person in NewPRJ_ID and records the old/new ID
        ' pair in CopyTable. Alias and image blocks are attached to the character created last, so
        ' their position in the file decides their owner.
        Dim RST As New ADODB.Recordset
        Dim RS_AL As New ADODB.Recordset
        Dim RS_AL_NEW As New ADODB.Recordset
        Dim NewAlbumID As Long = 0
        Dim NewCharakterID As Long = 0
        Dim CopyTabE As ty_CopyTable
        Dim Alias_DataTyp As Byte
        Dim OrigCharakterID As Long = 0
        Dim BDat As FileInfo
        Dim BildBez As String, BildName As String, BildURL As String
        Dim NewFilePathAndName As String = ""

        DB_OpenForWriting(False)
        ' Lines that are not one of the three markers are read and skipped, so other blocks in the
        ' file pass through without effect.
        While Not TF.EndOfStream
            Dim FA As String = TF.ReadLine
            If FA = "## CHARAKTER" Then
                ' The new record is created before the block's fields are read.
                NewCharakterID = CreatePersonRec(NewPRJ_ID)
                Dim RecCt As Integer = ACC_ExecSelect("Select * from T10_Person where (T10_ID = " & NewCharakterID.ToString & ")", RST)
                If RecCt = 1 Then
                    ' TFRead_Long reads the original ID; like the reads that follow, it is given
                    ' the same key, in the same order, that Backup_Personen wrote.
                    OrigCharakterID = TFRead_Long("T10_ID", TF)

                    'Nun wird die neue ID in CopyTable geschrieben...
                    CopyTabE = Nothing
                    CopyTabE.Typ = en_Beziehung.Charakter
                    CopyTabE.Orig_ID = OrigCharakterID
                    CopyTabE.New_ID = NewCharakterID
                    CopyTable.Add(CopyTabE)

                    RST.Fields("T10_ProjektRef").Value = NewPRJ_ID
                    RST.Fields("T10_Name").Value = TFRead_String("T10_Name", TF, "")
                    RST.Fields("T10_Vorname").Value = TFRead_String("T10_Vorname", TF, "")
                    RST.Fields("T10_Spezies").Value = TFRead_Byte("T10_Spezies", TF)
                    RST.Fields("T10_GeschlechtNeu").Value = TFRead_String("T10_GeschlechtNeu", TF, "")
                    RST.Fields("T10_Alter").Value = TFRead_String("T10_Alter", TF, "")
                    RST.Fields("T10_Haarfarbe").Value = TFRead_String("T10_Haarfarbe", TF, "")
                    RST.Fields("T10_Hautfarbe").Value = TFRead_String("T10_Hautfarbe", TF, "")
                    RST.Fields("T10_Frisur_Bart").Value = TFRead_String("T10_Frisur_Bart", TF, "")
                    RST.Fields("T10_Augen").Value = TFRead_String("T10_Augen", TF, "")
                    RST.Fields("T10_Stimmlage").Value = TFRead_String("T10_Stimmlage", TF, "")
                    RST.Fields("T10_Kleidungsstil").Value = TFRead_String("T10_Kleidungsstil", TF, "")
                    RST.Fields("T10_Beruf").Value = TFRead_String("T10_Beruf", TF, "")
                    RST.Fields("T10_Interessen").Value = TFRead_String("T10_Interessen", TF, "")
                    RST.Fields("T10_Custom1_Titel").Value = TFRead_String("T10_Custom1_Titel", TF, "")
                    RST.Fields("T10_Custom1_Value").Value = TFRead_String("T10_Custom1_Value", TF, "")
                    RST.Fields("T10_Custom2_Titel").Value = TFRead_String("T10_Custom2_Titel", TF, "")
                    RST.Fields("T10_Custom2_Value").Value = TFRead_String("T10_Custom2_Value", TF, "")
                    RST.Fields("T10_Custom3_Titel").Value = TFRead_String("T10_Custom3_Titel", TF, "")
                    RST.Fields("T10_Custom3_Value").Value = TFRead_String("T10_Custom3_Value", TF, "")
                    RST.Fields("T10_Custom4_Titel").Value = TFRead_String("T10_Custom4_Titel", TF, "")
                    RST.Fields("T10_Custom4_Value").Value = TFRead_String("T10_Custom4_Value", TF, "")
                    RST.Fields("T10_UndSonst").Value = TFRead_String("T10_UndSonst", TF, "")
                    RST.Fields("T10_Statur").Value = TFRead_String("T10_Statur", TF, "")
                    RST.Fields("T10_Faehigkeiten").Value = TFRead_String("T10_Faehigkeiten", TF, "")
                    RST.Fields("T10_Rolle").Value = TFRead_String("T10_Rolle", TF, "")
                    RST.Fields("T10_Geburt").Value = TFRead_String("T10_Geburt", TF, "")
                    RST.Fields("T10_Tod").Value = TFRead_String("T10_Tod", TF, "")
                    RST.Fields("T10_Filter").Value = 0
                    RST.Fields("T10_ChangedBy").Value = LoginUserId
                    RST.Fields("T10_ChangedOn").Value = Today()
                End If
                ' UpdateBatch commits the fields set above to the new row.
                RST.UpdateBatch()
                RST.Close()

                ' The next line is consumed as the end marker, and the empty If leaves its value
                ' unchecked. Because FA now holds this line, the alias and image checks below test
                ' it in the same pass.
                FA = TF.ReadLine    '## CHARAKTER ENDE
                If FA = "## CHARAKTER ENDE" Then
                End If
            End If
            ' Alias
            If FA = "## ALIAS" Then
                ' The alias is created for NewCharakterID, the most recently restored character (0
                ' when no character block has come before it).
                Dim Z As String = TFRead_String("T08_Bezeichnung", TF, "")
                Alias_DataTyp = TFRead_Byte("T08_DataTyp", TF)
                CreateAliasNameRec(NewPRJ_ID, Z, Alias_DataTyp, NewCharakterID)
                FA = TF.ReadLine
                If FA = "## ALIAS ENDE" Then
                End If
            End If
            ' Bilder kopieren - inkl. Eintragen in Datenbank!
            If FA = "## BILD" Then
                BildBez = TFRead_String("T41_Bezeichnung", TF, "")
                BildName = TFRead_String("T41_Filename", TF, "")
                BildURL = TFRead_String("T41_Weblink", TF, "")
                ' The image is expected in the temporary folder TempFO under the name stored in
                ' the block.
                BDat = New System.IO.FileInfo(TempFO & "\" & BildName)
                'Wenn Bild physikalisch nicht existiert, wird es nicht eingetragen!
                If BDat.Exists AndAlso IsInsideFolder(TempFO, BDat.FullName) AndAlso IsInsideFolder(AlbumPath, AlbumPath & BildName) Then
                    NewAlbumID = CreateAlbumRec(10, NewCharakterID, BildBez, BildName, BildURL)
                    ' When the album already holds a file with this name, the image is renamed the
                    ' same way as in Copy_Personen, e.g. "bild.jpg" with album ID 57 becomes
                    ' "bild_57.jpg", and the new name is stored on the album record; otherwise it
                    ' keeps its name.
                    If New System.IO.FileInfo(AlbumPath & BildName).Exists Then
                        Dim Endung As String = Right(BildName, 4)
                        Dim Adder As String = "_" & NewAlbumID.ToString
                        Dim OKLen As Integer = 44 - Len(Adder)
                        If Len(BildName) > OKLen Then
                            NewFilePathAndName = Left(BildName, OKLen) & Adder & Endung
                        Else
                            NewFilePathAndName = Left(BildName, Len(BildName) - 4) & Adder & Endung
                        End If
                        If IsInsideFolder(AlbumPath, AlbumPath & NewFilePathAndName) Then
                            ' MoveTo moves the file out of the temporary folder instead of copying
                            ' it.
                            BDat.MoveTo(AlbumPath & NewFilePathAndName)
                            SetDBTableValue1("T41_Album", NewAlbumID, "T41_Filename", NewFilePathAndName, False)
                        End If
                    Else
                        BDat.MoveTo(AlbumPath & BildName)
                    End If
                Else
                    ' Shown when the file is missing from the temporary folder or a path lies
                    ' outside its folder; no album record is created then.
                    MsgBox(BildName & " ist nicht im Zip-Paket enthalten!", vbExclamation, "SYTEMFEHLER (Fehlende Bild-Datei)")
                End If
                FA = TF.ReadLine
                If FA = "## BILD ENDE" Then
                End If
            End If
        End While
        CloseDBCon()
        Return True
    End Function
    '==========================================================================
    Private Function IsInsideFolder(BaseFolder As String, FullName As String) As Boolean
        ' An empty base folder means the current directory. The base is made a full path ending in
        ' exactly one separator, so "C:\Album" does not accept "C:\AlbumX\a.jpg".
        Dim BaseFull As String = Path.GetFullPath(If(String.IsNullOrEmpty(BaseFolder), ".", BaseFolder)).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) & Path.DirectorySeparatorChar
        ' GetFullPath resolves ".." segments before the prefix test, and the ordinal comparison
        ' ignores case, so "C:\album\x.jpg" counts as inside "C:\Album".
        Return Path.GetFullPath(FullName).StartsWith(BaseFull, StringComparison.OrdinalIgnoreCase)
    End Function
    '==========================================================================
End Module
