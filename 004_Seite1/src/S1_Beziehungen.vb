''' <summary>
''' Creates, edits, lists, soft-deletes, copies, backs up and restores relations in table
''' T07_Beziehung between characters, places and things, using the Form_Beziehung mask for
''' interactive work. Clear_BeziehungMask or Load_Beziehung fills the mask. Load_BeziehungszielListe
''' fills the target combobox and the module array Bez_IDs in the same order. Save_Beziehung then
''' turns the selected combobox index back into an object ID, so the list must be loaded for the
''' current type before saving. Deleting only sets T07_Filter to 1, and every query here reads rows
''' with T07_Filter = 0. Copy, backup and restore translate old object IDs to new ones through
''' Find_IndexElement and skip relations whose ends are not found.
''' </summary>
Module S1_Beziehungen
    ' Array, das für die Beziehungs-Listbox erzeugt wird, um die Bezeichnungen zu den Objekt-IDs zu finden
    Private Bez_IDs() As Long


    ' Löschen von Werten bei Erzeugen einer neuen Beziehung
    '======================================================
    Public Sub Clear_BeziehungMask(BName As String, FromTyp As Byte, FromRef As Long, ID As Long)
        ' Resets the mask for a new relation. Callers pass ID 0 for a new one, and Save_Beziehung
        ' takes t_Bez_ID = 0 to mean that a record and its reverse must be created.
        With Form_Beziehung
            .Text = "Beziehung von '" & BName & "' erzeugen oder bearbeiten"
            .t_Bez_ID.Text = ID.ToString
            .t_FromTyp.Text = FromTyp.ToString
            .t_FromRef.Text = FromRef.ToString
            .t_Beschreibung.Text = ""
            .t_GegenBez_ID.Text = "0"
            .t_Beschreibung2.Text = ""
            ' rb_Dummy is checked first so that the type button set below goes from False to True.
            ' Its CheckedChanged event then fires even when that type was already selected.
            .rb_Dummy.Checked = True
            .btn_Save_Beziehung.Enabled = True
            .btn_Save_Beziehung.Tag = 0
            .btn_Delete_Beziehung.Visible = False
            .cb_BeziehungZu.Enabled = True
            .pan_BezTyp.Enabled = True


            ' The target type starts as the source's own type. A FromTyp outside 0 to 2 leaves
            ' only rb_Dummy checked.
            Select Case FromTyp
                Case 0
                    .rb_Character.Checked = True
                Case 1
                    .rb_Ort.Checked = True
                Case 2
                    .rb_Ding.Checked = True
            End Select
        End With
    End Sub


    ' Laden aller Beziehungsziele (Charaktere, Orte oder Dinge) für Combobox in Maske "Beziehung"
    '============================================================================================
    Public Sub Load_BeziehungszielListe(Typ As en_Beziehung)
        ' Builds one query for the chosen target type, limited to unfiltered rows of the project
        ' in t_PRJ_ID and sorted by display name. It then fills the combobox with the names and
        ' Bez_IDs with the keys in the same order, so combobox item i belongs to Bez_IDs(i).
        Dim SQL As String = ""
        Dim AnzRecs As Long
        Dim AktRec As Integer = 1
        Dim DBRS As New ADODB.Recordset
        Dim PRJ_ID As String = Form_Schreibtisch.t_PRJ_ID.Text
        Dim TableName As String = ""
        Dim FieldID As String = ""
        Dim NeedToCloseDBCon As Boolean = False
        ' CLng throws if t_FromRef is empty or not numeric, so the mask has to be filled first.
        ' Only a list of the source's own type has the source to leave out.
        Dim FromRef As Long = If(CLng(Val(Form_Beziehung.t_FromTyp.Text)) = Typ, CLng(Form_Beziehung.t_FromRef.Text), 0)


        Select Case Typ
            Case en_Beziehung.Charakter
                SQL = "Select T10_ID, T10_Name from T10_Person where (T10_Filter = 0) and (T10_ProjektRef = " & CLng(Val(PRJ_ID)) & ") and " &
                      "(T10_ID <> " & FromRef & ") order by T10_Name"
                ' TableName holds the column whose text is shown in the list, and FieldID the key
                ' column copied into Bez_IDs.
                TableName = "T10_Name"
                FieldID = "T10_ID"

            Case en_Beziehung.Ort
                SQL = "Select T20_ID, T20_Bezeichnung from T20_Ort where (T20_Filter = 0) and (T20_ProjektRef = " & CLng(Val(PRJ_ID)) & ") " &
                      " and (T20_ID <> " & FromRef & ") order by T20_Bezeichnung"
                TableName = "T20_Bezeichnung"
                FieldID = "T20_ID"

            Case en_Beziehung.Ding
                SQL = "Select T30_ID, T30_Bezeichnung from T30_Objekt where (T30_Filter = 0) and (T30_ProjektRef = " & CLng(Val(PRJ_ID)) & ") " &
                      " and (T30_ID <> " & FromRef & ") order by T30_Bezeichnung"
                TableName = "T30_Bezeichnung"
                FieldID = "T30_ID"
        End Select

        ' A connection is opened only when none is open, and only that one is closed at the end. A
        ' caller that already holds a connection finds it still open afterwards.
        If DBConIsOpen = False Then
            DB_OpenForReading(False, False)
            NeedToCloseDBCon = True
        End If
        AnzRecs = ACC_ExecSelect(SQL, DBRS)
        ' Index 0 stands for the empty first combobox entry, so slot i matches item i; for 3
        ' rows the array gets the indexes 0 to 3. With no rows only the empty entry is left.
        ReDim Bez_IDs(AnzRecs)

        Form_Beziehung.cb_BeziehungZu.Items.Clear()
        Form_Beziehung.cb_BeziehungZu.Items.Add("")
        Bez_IDs(0) = 0
        If AnzRecs > 0 Then
            Do While Not DBRS.EOF
                Form_Beziehung.cb_BeziehungZu.Items.Add(DBRS.Fields(TableName).Value)
                ' AktRec starts at 1, so the first row goes into slot 1, just after the empty
                ' entry at slot 0.
                Bez_IDs(AktRec) = DBRS.Fields(FieldID).Value

                AktRec += 1
                DBRS.MoveNext()
            Loop
            DBRS.Close()
        End If

        ' ID-Liste immer in die Combobox schreiben, um in der Speicherung verwendet zu werden.
        Form_Beziehung.cb_BeziehungZu.Tag = DirectCast(Bez_IDs, Object)
        ' Selecting the empty entry leaves no target chosen. Save_Beziehung writes nothing until
        ' the user picks a real entry.
        Form_Beziehung.cb_BeziehungZu.SelectedIndex = 0
        If NeedToCloseDBCon Then
            CloseDBCon()
        End If
    End Sub


    ' Lade Beziehungsdaten in Maske
    '==============================
    Public Sub Load_Beziehung(BName As String, BZ_ID As Long)
        ' Loads one relation by its ID into the mask, then looks up the reverse row. The reverse
        ' row's description and ID go into t_Beschreibung2 and t_GegenBez_ID so that
        ' Save_Beziehung can update it. This method always opens its own connection and closes it
        ' at the end.
        Dim DBRS As New ADODB.Recordset
        Dim Typ As en_Beziehung
        Dim ToRef As Long = 0
        Dim FromRef As Long = 0
        Dim SQL As String


        SQL = "Select * from T07_Beziehung where T07_ID = " & BZ_ID.ToString
        DB_OpenForReading(False, False)
        If ACC_ExecSelect(SQL, DBRS) = 1 Then
            With Form_Beziehung
                .Text = "Beziehung von '" & BName & "' bearbeiten oder löschen"
                .t_Bez_ID.Text = BZ_ID.ToString
                .t_FromTyp.Text = DBRS.Fields("T07_FromTyp").Value.ToString
                FromRef = DBRS.Fields("T07_FromRef").Value
                .t_FromRef.Text = FromRef.ToString

                ToRef = DBRS.Fields("T07_ToRef").Value
                .t_ToRef.Text = ToRef.ToString
                Typ = DBRS.Fields("T07_ToTyp").Value
                ' As in Clear_BeziehungMask, rb_Dummy is set first so that the stored target
                ' type's button changes state.
                .rb_Dummy.Checked = True
                Select Case Typ
                    Case en_Beziehung.Charakter
                        .rb_Character.Checked = True
                    Case en_Beziehung.Ort
                        .rb_Ort.Checked = True
                    Case en_Beziehung.Ding
                        .rb_Ding.Checked = True
                End Select
                SelectComboboxEntry(.cb_BeziehungZu, ToRef)
                .t_Beschreibung.Text = DBRS.Fields("T07_Beschreibung").Value.ToString
                DBRS.Close()

                ' Beschreibung der Beziehung holen (umgekehrt)
                SQL = "Select * from T07_Beziehung where (T07_FromRef = " & ToRef.ToString & ") and (T07_ToRef = " & FromRef.ToString & ") and " &
                      "(T07_FromTyp = " & CByte(Typ) & ") and (T07_ToTyp = " & CLng(Val(Form_Beziehung.t_FromTyp.Text)) & ") and (T07_Filter = 0)"
                ' The reverse row has the ends swapped. For a row from type 0 ref 12 to type 1 ref
                ' 40, this finds the row from type 1 ref 40 to type 0 ref 12. Unless exactly one
                ' row matches, t_Beschreibung2 and t_GegenBez_ID keep their previous contents.
                If ACC_ExecSelect(SQL, DBRS) = 1 Then
                    .t_Beschreibung2.Text = DBRS.Fields("T07_Beschreibung").Value.ToString
                    .t_GegenBez_ID.Text = DBRS.Fields("T07_ID").Value.ToString
                End If

                .btn_Save_Beziehung.Tag = 0
                .btn_Delete_Beziehung.Visible = True
                .btn_Delete_Beziehung.Enabled = True
                ' Target and type are locked for an existing relation, so saving rewrites the same
                ' ends and changes only the two descriptions.
                .cb_BeziehungZu.Enabled = False
                .pan_BezTyp.Enabled = False
            End With
        Else
            MsgBox("Beziehungs-Datensatz mit ID=" & BZ_ID.ToString & " nicht gefunden",
                       MsgBoxStyle.Exclamation,
                       " # DATENBANK-FEHLER # ")
        End If
        CloseDBCon()
    End Sub


    ' Extraktion der Werte aus der Maske "Beziehung"
    '===============================================
    Public Function Save_Beziehung() As Boolean
        ' Writes the mask back to T07_Beziehung. For a new relation it creates two rows, the
        ' relation and its reverse. For an existing one it rewrites the relation and updates only
        ' the reverse row's description. It returns False when a duplicate is rejected or a
        ' created row cannot be read back, and True otherwise, including when no target was chosen
        ' and nothing was written.
        Dim DBRS As New ADODB.Recordset
        Dim ToTyp As Byte = 0
        Dim ToRef As Long = 0
        Dim BZ_ID As Long = 0
        Dim NewRec As Boolean = False

        With Form_Beziehung
            ' Implicit conversion from text: t_Bez_ID must hold a number, and 0 marks a new
            ' relation.
            BZ_ID = .t_Bez_ID.Text
            ' Needs Bez_IDs loaded for the list now shown in the combobox. A SelectedIndex of -1
            ' would be outside the array.
            ToRef = Bez_IDs(.cb_BeziehungZu.SelectedIndex)

            ' Typ ermitteln
            If .rb_Character.Checked Then
                ' The form's Tag records the saved target type: 1 for character, 2 for place, 3
                ' for thing. It is set back to 0 when a duplicate is rejected.
                ToTyp = en_Beziehung.Charakter
                .Tag = 1
            End If
            If .rb_Ort.Checked Then
                ToTyp = en_Beziehung.Ort
                .Tag = 2
            End If
            If .rb_Ding.Checked Then
                ToTyp = en_Beziehung.Ding
                .Tag = 3
            End If


            ' Wurde eine Beziehungsart selektiert? (Index 0 is the empty entry, no target.)
            '-------------------------------------
            If .cb_BeziehungZu.SelectedIndex > 0 Then
                ' One writing connection serves the duplicate check, the main row and the reverse
                ' row.
                DB_OpenForWriting(False)

                ' Existiert die Beziehung bereits?
                '---------------------------------
                Dim P As Long = ACC_ExecSelect("Select * from T07_Beziehung where (T07_FromTyp = " & CLng(Val(.t_FromTyp.Text)) & ") and " &
                                               "(T07_FromRef = " & CLng(Val(.t_FromRef.Text)) & ") and " &
                                               "(T07_ToTyp = " & ToTyp.ToString & ") and " &
                                               "(T07_ToRef = " & ToRef.ToString & ") and " &
                                               "(T07_Filter = 0)", DBRS)
                DBRS.Close()
                ' The duplicate check applies only to new relations. While editing, the query
                ' finds the edited row itself, so P is 1 there and must not block the save.
                If P > 0 And BZ_ID = 0 Then
                    MsgBox("Eine solche Beziehung existiert bereits!",
                           MsgBoxStyle.Exclamation,
                           " > FEHLENDE ODER FALSCHE EINGABE <")
                    CloseDBCon()
                    .Tag = 0
                    Return False
                End If


                ' Datensatz neu anlegen
                '----------------------
                If BZ_ID = 0 Then
                    ' CreateBeziehungRec is given all-zero values and an empty text, and it
                    ' returns the new row's ID. The row is selected again below and its fields are
                    ' filled in. NewRec tells the reverse step to create a row rather than update
                    ' one.
                    BZ_ID = CreateBeziehungRec(0, 0, 0, 0, "")
                    NewRec = True
                End If


                If ACC_ExecSelect("Select * from T07_Beziehung where T07_ID = " & BZ_ID.ToString, DBRS) = 1 Then
                    ' CByte and CLng need numeric text in t_FromTyp and t_FromRef. These mask
                    ' fields are the source side of the relation.
                    DBRS.Fields("T07_FromTyp").Value = CByte(.t_FromTyp.Text)       ' Aktuelle Maske
                    DBRS.Fields("T07_FromRef").Value = CLng(.t_FromRef.Text)        ' Aktuelle Maske
                    DBRS.Fields("T07_ToTyp").Value = CByte(ToTyp)
                    DBRS.Fields("T07_ToRef").Value = CLng(ToRef)
                    DBRS.Fields("T07_Beschreibung").Value = .t_Beschreibung.Text
                    DBRS.Update()
                    DBRS.Close()
                    .btn_Save_Beziehung.Tag = 0
                Else
                    MsgBox("Fehler beim Anlegen der Beziehung!",
                           MsgBoxStyle.Exclamation,
                           " # DATENBANK-FEHLER # ")
                    Return False
                End If

                ' Umkehrbeziehung anlegen oder überschreiben
                If NewRec Then
                    ' anlegen
                    ' -------
                    BZ_ID = CreateBeziehungRec(0, 0, 0, 0, "")
                    ' The reverse row mirrors the main row: its From side is the chosen target,
                    ' its To side is the mask's source, and its description comes from
                    ' t_Beschreibung2. BZ_ID is reused here for the new reverse row's ID.
                    If ACC_ExecSelect("Select * from T07_Beziehung where T07_ID = " & BZ_ID.ToString, DBRS) = 1 Then
                        DBRS.Fields("T07_FromTyp").Value = ToTyp
                        DBRS.Fields("T07_FromRef").Value = ToRef
                        DBRS.Fields("T07_ToTyp").Value = CByte(.t_FromTyp.Text)
                        DBRS.Fields("T07_ToRef").Value = CLng(.t_FromRef.Text)
                        DBRS.Fields("T07_Beschreibung").Value = .t_Beschreibung2.Text
                        DBRS.Update()
                        DBRS.Close()
                        .btn_Save_Beziehung.Tag = 0
                    Else
                        MsgBox("Fehler beim Anlegen der umgekehrten Beziehung!",
                               MsgBoxStyle.Exclamation,
                               " # DATENBANK-FEHLER # ")
                        Return False
                    End If
                Else
                    ' überschreiben
                    ' -------------
                    If ACC_ExecSelect("Select * from T07_Beziehung where (T07_ID = " & CLng(Val(.t_GegenBez_ID.Text)) & ")", DBRS) = 1 Then
                        ' Updaten
                        ' ------
                        DBRS.Fields("T07_Beschreibung").Value = .t_Beschreibung2.Text
                        ' When editing, the reverse row is found only through t_GegenBez_ID, and
                        ' only its description changes. If no single row matches, nothing is
                        ' written for the reverse side.
                        DBRS.Update()
                        DBRS.Close()
                    End If
                End If

                CloseDBCon()
            End If
        End With

        Return True
    End Function


    ' Löschen der Beziehung
    '======================
    Public Function Delete_Beziehung(ID As String, FromRef As String, FromTyp As en_Beziehung) As Boolean
        ' Soft-deletes the relation with the given ID by setting T07_Filter to 1. If the user
        ' answers Yes, it also flags the counterpart row. It then sets the form's Tag by target
        ' type as Save_Beziehung does, and it always returns True.
        Dim DBRS As New ADODB.Recordset
        Dim DoDelete As Integer


        DB_OpenForWriting(False)
        SetDBTableValue1("T07_Beziehung", CLng(ID), "T07_Filter", 1, False)

        ' Gleich auch die Gegenseite löschen?
        ' -----------------------------------
        DoDelete = MsgBox("Soll die Gegenbeziehung gleich mit gelöscht werden?",
                          MsgBoxStyle.YesNo,
                          "Beziehung zwischen Kartei-Objekten löschen")
        If DoDelete = MsgBoxResult.Yes Then
            ' The counterpart is matched by a To side equal to this relation's source and a
            ' FromRef equal to t_ToRef, which Load_Beziehung filled. It is flagged only when
            ' exactly one unfiltered row matches.
            If ACC_ExecSelect("Select * from T07_Beziehung where (T07_ToRef = " & CLng(Val(FromRef)) &
                                ") and (T07_ToTyp = " & CByte(FromTyp) & ") and " &
                                "(T07_FromRef = " & CLng(Val(Form_Beziehung.t_ToRef.Text)) & ") and (T07_Filter = 0)", DBRS) = 1 Then
                DBRS.Fields("T07_Filter").Value = 1
                DBRS.Update()
                DBRS.Close()
            End If
        End If
        CloseDBCon()

        With Form_Beziehung
            If .rb_Character.Checked Then
                .Tag = 1
            End If
            If .rb_Ort.Checked Then
                .Tag = 2
            End If
            If .rb_Ding.Checked Then
                .Tag = 3
            End If
        End With
        Return True
    End Function


    ' Ausgabe von den verschiedenen Kategorien von Beziehungen zwischen Charakteren
    '==============================================================================
    Public Sub Load_Beziehungen(FromTyp As en_Beziehung,
                                FromRef As Long,
                                ToTyp As en_Beziehung,
                                DGV As DataGridView,
                                ByRef AnzCharaktere As Integer,
                                ByRef AnzOrte As Integer,
                                ByRef AnzDinge As Integer)
        ' Counts the source's unfiltered relations to characters, places and things into the three
        ' ByRef arguments, then shows only the ToTyp category in the grid. Each query joins
        ' T07_Beziehung to the target's table on T07_ToRef, so a relation whose target row is
        ' missing is neither counted nor shown. The literal T07_ToTyp values 0, 1 and 2 stand for
        ' person, place and object rows here.
        Dim SQLChar As String = ""
        Dim SQLOrt As String = ""
        Dim SQLDing As String = ""
        Dim DBRS As New ADODB.Recordset


        DB_OpenForReading(False, False)

        SQLChar = "Select T07_ID, T10_ID, T10_Name, T07_Beschreibung, T07_FromTyp, T07_FromRef, T07_ToTyp, T07_ToRef, T07_Filter " &
                  "from T07_Beziehung, T10_Person where " &
                  "(T07_FromTyp = " & CByte(FromTyp) & ") and (T07_FromRef = " & FromRef.ToString & ") and (T07_ToTyp = 0) and " &
                  "(T07_ToRef = T10_ID) and (T07_Filter = 0)"
        AnzCharaktere = ACC_ExecSelect(SQLChar, DBRS)
        DBRS.Close()

        SQLOrt = "Select T07_ID, T20_ID, T20_Bezeichnung, T07_Beschreibung, T07_FromTyp, T07_FromRef, T07_ToTyp, T07_ToRef, T07_Filter " &
                 "from T07_Beziehung, T20_Ort where " &
                 "(T07_FromTyp = " & CByte(FromTyp) & ") and (T07_FromRef = " & FromRef.ToString & ") and (T07_ToTyp = 1) and " &
                 "(T07_ToRef = T20_ID) and (T07_Filter = 0)"
        AnzOrte = ACC_ExecSelect(SQLOrt, DBRS)
        DBRS.Close()

        SQLDing = "Select T07_ID, T30_ID, T30_Bezeichnung, T07_Beschreibung, T07_FromTyp, T07_FromRef, T07_ToTyp, T07_ToRef, T07_Filter " &
                  "from T07_Beziehung, T30_Objekt where " &
                  "(T07_FromTyp = " & CByte(FromTyp) & ") and (T07_FromRef = " & FromRef.ToString & ") and (T07_ToTyp = 2) and " &
                  "(T07_ToRef = T30_ID) and (T07_Filter = 0)"
        AnzDinge = ACC_ExecSelect(SQLDing, DBRS)
        DBRS.Close()

        ' Ausgabe in Datagrid
        Select Case ToTyp
            Case en_Beziehung.Charakter
                ' This ACC_ExecSelect overload fills the grid, so the chosen category's query runs
                ' a second time.
                ACC_ExecSelect(SQLChar, DGV, Nothing)
            Case en_Beziehung.Ort
                ACC_ExecSelect(SQLOrt, DGV, Nothing)
            Case en_Beziehung.Ding
                ACC_ExecSelect(SQLDing, DGV, Nothing)
        End Select

        ' After loading, no grid row stays selected.
        DGV.ClearSelection()

        CloseDBCon()

    End Sub


    ' Beziehungen zu Objekt löschen, wenn gekappt
    Public Function DeleteBeziehungen(DeletedTyp As en_Beziehung, ID As String) As Integer
        ' Flags every unfiltered relation in which the removed object is the source or the target,
        ' and returns how many were flagged. For example, with relations 7→3 and 5→7 for type 1
        ' object 7, both rows get T07_Filter = 1 and the result is 2.
        Dim DBRS As New ADODB.Recordset
        Dim GelöschteBeziehungen As Integer = 0
        Dim ClosedBefore As Boolean = False

        ' A writing connection is opened only when DBConIsOpen is not 2. ClosedBefore remembers
        ' this so that only a connection opened here is closed.
        If DBConIsOpen <> 2 Then
            DB_OpenForWriting(False)
            ClosedBefore = True
        End If
        ACC_ExecSelect("Select T07_ID, T07_Beschreibung, T07_FromTyp, T07_FromRef, " &
                       "T07_ToTyp, T07_ToRef, T07_Filter " &
                       "from T07_Beziehung where " &
                       "(((T07_FromTyp = " & CByte(DeletedTyp) & ") and (T07_FromRef = " & CLng(Val(ID)) & ")) or " &
                       "((T07_ToTyp =" & CByte(DeletedTyp) & ") and (T07_ToRef =" & CLng(Val(ID)) & ")))" &
                       " and (T07_Filter = 0)", DBRS)
        Do While Not DBRS.EOF
            DBRS.Fields("T07_Filter").Value = 1
            GelöschteBeziehungen += 1
            DBRS.MoveNext()
        Loop
        ' The flags set in the loop are written together in one batch. The count therefore equals
        ' the number of rows changed.
        DBRS.UpdateBatch(ADODB.AffectEnum.adAffectAll)
        DBRS.Close()

        If ClosedBefore Then
            CloseDBCon()
        End If

        Return GelöschteBeziehungen
    End Function


    ' Projekt kopieren
    '=================
    Public Function Copy_Beziehungen() As Boolean
        ' Duplicates relations for copied objects. For each unfiltered relation, both ends are
        ' looked up in CopyTable; if either end is not there, the relation is skipped. Otherwise a
        ' new row is created with the new IDs, the same types and description, the login user and
        ' today's date. OldTypFrom and OldTypThru hold the new IDs that Find_IndexElement returns.
        Dim DBRS0 As New ADODB.Recordset
        Dim DBRS1 As New ADODB.Recordset
        Dim AnzRecs As Integer
        Dim ID_new As Long = 0


        DB_OpenForWriting(False)
        AnzRecs = ACC_ExecSelect("Select * from T07_Beziehung where (T07_Filter = 0)", DBRS0)
        Do While Not DBRS0.EOF
            ' Existieren die verlinkten Datensätze?
            Dim OldTypFrom As Integer = Find_IndexElement(DBRS0.Fields("T07_FromTyp").Value, DBRS0.Fields("T07_FromRef").Value)
            ' 0 means the source object was not copied, so the relation is left out.
            If OldTypFrom > 0 Then
                Dim OldTypThru As Integer = Find_IndexElement(DBRS0.Fields("T07_ToTyp").Value, DBRS0.Fields("T07_ToRef").Value)
                If OldTypThru > 0 Then
                    ' Neue Beziehung anlegen
                    '-----------------------
                    ID_new = CreateBeziehungRec(0, 0, 0, 0, "")
                    ' If a row just created cannot be read back, the copy stops and both open
                    ' resources are released before returning False.
                    If ACC_ExecSelect("Select * from T07_Beziehung where (T07_ID = " & ID_new.ToString & ")", DBRS1) = 1 Then
                        DBRS1.Fields("T07_FromTyp").Value = DBRS0.Fields("T07_FromTyp").Value
                        DBRS1.Fields("T07_FromRef").Value = OldTypFrom
                        DBRS1.Fields("T07_ToTyp").Value = DBRS0.Fields("T07_ToTyp").Value
                        DBRS1.Fields("T07_ToRef").Value = OldTypThru
                        DBRS1.Fields("T07_Beschreibung").Value = DBRS0.Fields("T07_Beschreibung").Value
                        DBRS1.Fields("T07_Filter").Value = 0
                        DBRS1.Fields("T07_ChangedBy").Value = LoginUserId
                        DBRS1.Fields("T07_ChangedOn").Value = Today
                        DBRS1.Update()
                        DBRS1.Close()
                    Else
                        MsgBox("Beziehung mit ID " & ID_new.ToString & " nicht gefunden!",
                               MsgBoxStyle.Exclamation,
                               " # DATENBANK-FEHLER # ")
                        DBRS0.Close()
                        CloseDBCon()
                        Return False
                    End If
                End If
            End If
            DBRS0.MoveNext()
        Loop
        DBRS0.Close()
        CloseDBCon()

        Return True
    End Function


    ' Beziehungen-Daten speichern
    '============================
    Public Function Backup_Beziehungen(PRJ_ID As Long, ByRef TF As IO.StreamWriter) As Boolean
        ' Writes every unfiltered relation whose two ends are both found in CopyTable as a text
        ' block. The Ref lines carry the IDs stored in the row, and Find_IndexElement here only
        ' decides which rows go into the file.
        Dim DBRS As New ADODB.Recordset
        Dim ID_alt As String
        Dim ID_neu As Integer
        Dim OldTyp As Integer


        DB_OpenForReading(False, False)
        If ACC_ExecSelect("Select * from T07_Beziehung where (T07_Filter = 0)", DBRS) > 0 Then
            Do While Not DBRS.EOF
                ID_alt = DBRS.Fields("T07_ID").Value.ToString
                OldTyp = Find_IndexElement(DBRS.Fields("T07_FromTyp").Value, DBRS.Fields("T07_FromRef").Value)
                If OldTyp > 0 Then
                    ID_neu = Find_IndexElement(DBRS.Fields("T07_ToTyp").Value, DBRS.Fields("T07_ToRef").Value)
                    If ID_neu > 0 Then
                        ' One block per relation: a start marker, five Field=Value lines in fixed
                        ' order, then an end marker. Restore_Beziehungen reads the lines in
                        ' exactly this order.
                        TF.WriteLine("## BEZIEHUNG")
                        TF.WriteLine("T07_FromTyp=" & DBRS.Fields("T07_FromTyp").Value.ToString)
                        TF.WriteLine("T07_FromRef=" & DBRS.Fields("T07_FromRef").Value.ToString)
                        TF.WriteLine("T07_ToTyp=" & DBRS.Fields("T07_ToTyp").Value.ToString)
                        TF.WriteLine("T07_ToRef=" & DBRS.Fields("T07_ToRef").Value.ToString)
                        TF.WriteLine("T07_Beschreibung=" & DBRS.Fields("T07_Beschreibung").Value.ToString)
                        TF.WriteLine("## BEZIEHUNG ENDE")
                    End If
                End If
                DBRS.MoveNext()
            Loop
        End If
        DBRS.Close()
        CloseDBCon()

        Return True
    End Function


    ' Beziehungen-Daten wieder herstellen
    '====================================
    Public Function Restore_Beziehungen(ByRef TF As IO.StreamReader) As Boolean
        ' Reads the file line by line, and each "## BEZIEHUNG" line starts one relation. The five
        ' values that follow are read in the order Backup_Beziehungen writes them. Both refs are
        ' mapped through CopyTable, and a record is created only when both ends are found. End
        ' markers and any other lines are skipped.
        Dim FromType As Byte
        Dim FromRef As Integer
        Dim ToType As Byte
        Dim ToRef As Integer
        Dim Ankerfrom_ID As Integer
        Dim Ankerto_ID As Integer
        Dim Beschr As String
        Dim LineInput As String


        DB_OpenForWriting(False)
        Do While Not TF.EndOfStream
            LineInput = TF.ReadLine
            Select Case LineInput
                Case "## BEZIEHUNG"
                    ' Each TFRead call is given the field name, the reader and a default of 0 or
                    ' the empty string. The order of these calls must match the write order.
                    FromType = TFRead_Byte("T07_FromTyp", TF, 0)
                    FromRef = TFRead_Integer("T07_FromRef", TF, 0)
                    ToType = TFRead_Byte("T07_ToTyp", TF, 0)
                    ToRef = TFRead_Integer("T07_ToRef", TF, 0)
                    Beschr = TFRead_String("T07_Beschreibung", TF, "")
                    ' Von
                    Ankerfrom_ID = Find_IndexElement(FromType, FromRef)
                    If Ankerfrom_ID > 0 Then
                        Ankerto_ID = Find_IndexElement(ToType, ToRef)
                        ' Here CreateBeziehungRec gets the mapped IDs directly, so no second
                        ' update of the row is needed.
                        If Ankerto_ID > 0 Then
                            ' Beziehung schreiben
                            CreateBeziehungRec(FromType, Ankerfrom_ID, ToType, Ankerto_ID, Beschr)
                        End If
                    End If
                Case "## BEZIEHUNG ENDE"
            End Select
        Loop
        CloseDBCon()

        Return True
    End Function


    ' Ermittle Objekt-ID im "Dictionary"
    '===================================
    Public Function Find_IndexElement(Typ As en_Beziehung, Search_ID As Integer) As Integer

        ' Linear search of CopyTable for the first entry with the same type and original ID. For
        ' an entry of type 0, original 12 and new 57, a call with (0, 12) returns 57 and a call
        ' with (0, 13) returns 0. Every caller takes 0 to mean the object is not mapped.
        For Each ct In CopyTable
            If ct.Typ = Typ AndAlso ct.Orig_ID = Search_ID Then
                Return CInt(ct.New_ID)
            End If
        Next

        Return 0
    End Function

End Module
