' Loads, shows, saves, soft-deletes, copies, backs up and restores the "Ding" objects of table
' T30_Objekt, together with their alias rows in T08_Aliasname and their album images in T41_Album.
' Load_Objekte fills the shared array Dyn_Objekte and adds one button per object to Form_Objekte.
' Show_Objekt copies one array entry into the form's text boxes, and Save_Objekt writes those
' boxes back to the database. Backup_Objekte writes a marker-delimited text file that
' Restore_Objekte reads back in the same key order. Copy and restore record each old and new ID
' pair in CopyTable.
Imports Seite_1.S1_Definitions
Imports Seite_1.S1_DBCreation
Imports Seite_1.S1_GlobalFunctions

Module S1_Objekte

#Region "Structures"
    Public T31_AliasTable() As Long
    ''' <summary>
    ''' Alias ID and name pair; it is not used by the code in this module.
    ''' </summary>
    Public Structure ty_Aliase
        Dim Alias_ID As Long
        Dim Alias_Name As String
    End Structure
    ''' <summary>
    ''' In-memory copy of one T30_Objekt row, plus the button that selects it in
    ''' Form_Objekte.pan_Buttons. HasChanged is set to False on load and again after a successful
    ''' save.
    ''' </summary>
    Public Structure ty_Objekte
        Dim btn_Objekt As Button
        Dim ID As Long
        Dim Bezeichnung As String
        Dim Groesse As String
        Dim Gewicht As String
        Dim Farbe As String
        Dim Oberfläche As String
        Dim Material As String
        Dim Aggregatzustand As String
        Dim Custom1_Titel As String
        Dim Custom1_Value As String
        Dim Custom2_Titel As String
        Dim Custom2_Value As String
        Dim Custom3_Titel As String
        Dim Custom3_Value As String
        Dim Custom4_Titel As String
        Dim Custom4_Value As String
        Dim UndSonst As String
        Dim HasChanged As Boolean
    End Structure
#End Region

#Region "Variablen"
    Dim ObjektTabCt As Byte = 0
    ''' <summary>
    ''' Filled by Load_Objekte from index 1 upward, so index 0 stays unused. The t_ArrIdx box holds
    ''' an index into this array.
    ''' </summary>
    Public Dyn_Objekte() As ty_Objekte
    ''' <summary>
    ''' Stays -1 until Show_Objekt stores the index of the entry it displays.
    ''' </summary>
    Public ActObjektIndex As Integer = -1
#End Region

#Region "Subroutines"
    ''' <summary>
    ''' Resets Form_Objekte to an empty mask. t_OB_ID and t_ArrIdx become "0", which Save_Objekt
    ''' reads as "create a new row". Name, if given, prefills the designation box.
    ''' </summary>
    Sub Clear_ObjekteMask(Optional ByVal Name As String = "")

        Dim TmpForm As Form_Objekte = Form_Objekte

        TmpForm.t_OB_ID.Text = "0"
        TmpForm.t_ArrIdx.Text = "0"
        TmpForm.t_AN_ID.Text = "0"
        TmpForm.t_Bezeichnung.Text = Name
        TmpForm.t_AlteBezeichnung.Text = ""
        TmpForm.t_Grösse.Text = ""
        TmpForm.t_Gewicht.Text = ""
        TmpForm.t_Farbe.Text = ""
        TmpForm.t_Oberfläche.Text = ""
        TmpForm.t_Material.Text = ""
        TmpForm.t_Aggregatzustand.Text = ""
        TmpForm.t_Custom1.Text = ""
        TmpForm.t_Custom2.Text = ""
        TmpForm.t_Custom3.Text = ""
        TmpForm.t_Custom4.Text = ""
        TmpForm.t_Custom1Titel.Text = ""
        TmpForm.t_Custom2Titel.Text = ""
        TmpForm.t_Custom3Titel.Text = ""
        TmpForm.t_Custom4Titel.Text = ""
        TmpForm.t_UndSonst.Text = ""
        TmpForm.t_NeuerAlias.Text = ""
        TmpForm.t_NeuerAlias.Visible = False

        TmpForm.dgv_ObjektAliase.Rows.Clear()
        TmpForm.dgv_Beziehungen.Rows.Clear()

        TmpForm.btn_Charaktere.BackColor = Col_Charaktere
        TmpForm.btn_Orte.BackColor = Col_Orte
        TmpForm.btn_Dinge.BackColor = Col_Dinge
        TmpForm.btn_Create_Alias.Text = "Neuer Aliasname"
        TmpForm.btn_Create_Alias.Enabled = True
        TmpForm.btn_Save_Objekt.Enabled = True
        ' A Tag of 0 on the save button is also set by Show_Objekt and Save_Objekt whenever the
        ' mask matches the stored data.
        TmpForm.btn_Save_Objekt.Tag = 0

    End Sub

    ''' <summary>
    ''' Fills DGV with the project's active objects, those with T30_Filter = 0, sorted by name.
    ''' Returns True only when ACC_ExecSelect reports a positive result.
    ''' </summary>
    Public Function Load_ObjekteListe(ByVal PRJ_ID As String,
                                      ByVal DGV As DataGridView) As Boolean

        Dim RS As New ADODB.Recordset
        Dim ErrCode As Long
        Dim Sel As String = ""

        Load_ObjekteListe = False

        ' The string comparison is true for any non-empty search text. Single quotes are doubled
        ' so the text stays inside the LIKE literal. For example, O'Neil becomes O''Neil.
        If Form_Schreibtisch.t_Search_Objekte.Text > "" Then
            Sel = "and (T30_Bezeichnung like '%" & Replace(Form_Schreibtisch.t_Search_Objekte.Text, "'", "''") & "%')"
        End If

        DB_OpenForReading(False, False)
        ErrCode = ACC_ExecSelect("Select T30_ID, T30_Bezeichnung, T30_ProjektRef, T30_Filter from T30_Objekt where (T30_ProjektRef = " & PRJ_ID & ") And (T30_Filter = 0) " & Sel & " order by T30_Bezeichnung", DGV, Nothing)
        CloseDBCon()

        If ErrCode > 0 Then
            Load_ObjekteListe = True
        End If

    End Function

    ''' <summary>
    ''' Shows Dyn_Objekte(Idx) in Form_Objekte and makes it the active entry. It loads the entry's
    ''' aliases and relations, then labels the three relation buttons with the counts that
    ''' Load_Beziehungen returns through CharCt, OrtCt and DingCt.
    ''' </summary>
    Public Sub Show_Objekt(ByVal Idx As Integer)

        Dim CharCt As Integer = 0
        Dim OrtCt As Integer = 0
        Dim DingCt As Integer = 0

        With Dyn_Objekte(Idx)

            ActObjektIndex = Idx

            Form_Objekte.Location = WinPos_Objekte

            Form_Objekte.t_OB_ID.Text = .ID.ToString
            Form_Objekte.t_ArrIdx.Text = Idx.ToString

            Form_Objekte.t_Bezeichnung.Text = .Bezeichnung
            ' t_AlteBezeichnung keeps the name as loaded, so a later rename can be compared with
            ' it.
            Form_Objekte.t_AlteBezeichnung.Text = .Bezeichnung
            Form_Objekte.t_Grösse.Text = .Groesse
            Form_Objekte.t_Gewicht.Text = .Gewicht
            Form_Objekte.t_Farbe.Text = .Farbe
            Form_Objekte.t_Oberfläche.Text = .Oberfläche
            Form_Objekte.t_Material.Text = .Material
            Form_Objekte.t_Aggregatzustand.Text = .Aggregatzustand
            Form_Objekte.t_Custom1.Text = .Custom1_Value
            Form_Objekte.t_Custom2.Text = .Custom2_Value
            Form_Objekte.t_Custom3.Text = .Custom3_Value
            Form_Objekte.t_Custom4.Text = .Custom4_Value
            Form_Objekte.t_Custom1Titel.Text = .Custom1_Titel
            Form_Objekte.t_Custom2Titel.Text = .Custom2_Titel
            Form_Objekte.t_Custom3Titel.Text = .Custom3_Titel
            Form_Objekte.t_Custom4Titel.Text = .Custom4_Titel
            Form_Objekte.t_UndSonst.Text = .UndSonst

            Load_AliasnamenListe(Form_Objekte.dgv_ObjektAliase, en_TX_Typ.Ding, .ID)
            Load_Beziehungen(en_Beziehung.Ding, .ID, en_Beziehung.Charakter, Form_Objekte.dgv_Beziehungen, CharCt, OrtCt, DingCt)

            Form_Objekte.btn_Charaktere.Text = "Charakteren (" & CharCt.ToString & ")"
            Form_Objekte.btn_Orte.Text = "Orten (" & OrtCt.ToString & ")"
            Form_Objekte.btn_Dinge.Text = "Dingen (" & DingCt.ToString & ")"
            Form_Objekte.btn_Create_Alias.Enabled = True
            Form_Objekte.btn_Save_Objekt.Tag = 0

            Form_Objekte.BringToFront()

        End With

    End Sub

    ''' <summary>
    ''' Loads the objects whose IDs are listed in OB_IDs, a comma-separated list placed inside an
    ''' SQL IN clause. It rebuilds the button row, shows the form and selects the first object by
    ''' clicking its button.
    ''' </summary>
    Public Sub Load_Objekte(ByVal OB_IDs As String)
        Dim RS As New ADODB.Recordset
        Dim ErrCode As Integer
        Dim i As Integer = 1
        Dim Bez As String = ""
        Dim FlowX As Integer = 1

        DB_OpenForReading(False, False)
        Clear_ObjekteMask()

        ' The buttons are copied out before the panel is cleared, because disposing controls while
        ' enumerating the live collection would change it. Controls.Clear alone only detaches
        ' them.
        Dim OldButtons(Form_Objekte.pan_Buttons.Controls.Count - 1) As Control
        Form_Objekte.pan_Buttons.Controls.CopyTo(OldButtons, 0)
        Form_Objekte.pan_Buttons.Controls.Clear()
        For Each OldBtn As Control In OldButtons
            OldBtn.Dispose()
        Next

        ErrCode = ACC_ExecSelect("Select * from T30_Objekt where T30_ID in ( " & OB_IDs & ") order by T30_Bezeichnung asc", RS)
        If ErrCode > 0 Then
            ' The select result serves as the upper bound. Rows go into indices 1 to ErrCode, and
            ' index 0 is left empty.
            ReDim Dyn_Objekte(ErrCode)

            With RS
                While Not .EOF
                    With Dyn_Objekte(i)
                        .btn_Objekt = New System.Windows.Forms.Button
                        ' The button's Tag carries the array index of its object, which the click
                        ' handler receives through the sender.
                        .btn_Objekt.Tag = i
                        .btn_Objekt.AutoSize = True
                        Bez = RS.Fields("T30_Bezeichnung").Value.ToString
                        .btn_Objekt.Text = Bez
                        ' Buttons are placed left to right, each 2 pixels after the previous one.
                        ' With widths 60 and 80, the Left values are 1, 63 and 145.
                        .btn_Objekt.Left = FlowX
                        .btn_Objekt.Top = 1
                        .btn_Objekt.FlatStyle = FlatStyle.Flat
                        Form_Objekte.pan_Buttons.Controls.Add(.btn_Objekt)
                        AddHandler .btn_Objekt.Click, AddressOf Form_Objekte.Objekt_Click
                        .ID = RS.Fields("T30_ID").Value
                        .Bezeichnung = RS.Fields("T30_Bezeichnung").Value.ToString
                        .Groesse = RS.Fields("T30_Groesse").Value.ToString
                        .Gewicht = RS.Fields("T30_Gewicht").Value.ToString
                        .Farbe = RS.Fields("T30_Farbe").Value.ToString
                        .Oberfläche = RS.Fields("T30_Oberfläche").Value.ToString
                        .Material = RS.Fields("T30_Material").Value.ToString
                        .Aggregatzustand = RS.Fields("T30_Aggregatzustand").Value.ToString
                        .Custom1_Titel = RS.Fields("T30_Custom1_Titel").Value.ToString
                        ' A title of "..." is shown as an empty box. The same is done for all four
                        ' custom titles.
                        If .Custom1_Titel = "..." Then
                            .Custom1_Titel = ""
                        End If
                        .Custom1_Value = RS.Fields("T30_Custom1_Value").Value.ToString
                        .Custom2_Titel = RS.Fields("T30_Custom2_Titel").Value.ToString
                        If .Custom2_Titel = "..." Then
                            .Custom2_Titel = ""
                        End If
                        .Custom2_Value = RS.Fields("T30_Custom2_Value").Value.ToString
                        .Custom3_Titel = RS.Fields("T30_Custom3_Titel").Value.ToString
                        If .Custom3_Titel = "..." Then
                            .Custom3_Titel = ""
                        End If
                        .Custom3_Value = RS.Fields("T30_Custom3_Value").Value.ToString
                        .Custom4_Titel = RS.Fields("T30_Custom4_Titel").Value.ToString
                        If .Custom4_Titel = "..." Then
                            .Custom4_Titel = ""
                        End If
                        .Custom4_Value = RS.Fields("T30_Custom4_Value").Value.ToString
                        .UndSonst = RS.Fields("T30_UndSonst").Value.ToString
                        .HasChanged = False

                        FlowX += .btn_Objekt.Width + 2

                        i += 1
                    End With
                    RS.MoveNext()
                End While
            End With
        End If
        CloseDBCon()

        If Form_Objekte.WindowState = FormWindowState.Minimized Then Form_Objekte.WindowState = FormWindowState.Normal
        Form_Objekte.Location = WinPos_Objekte
        Form_Objekte.Show()

        ' The relation view is switched to characters first. Clicking the first object's button
        ' then runs the handler that displays it.
        Form_Objekte.btn_Charaktere.PerformClick()
        Dyn_Objekte(1).btn_Objekt.PerformClick()
    End Sub

    ''' <summary>
    ''' Writes the mask back to T30_Objekt. It returns False without writing when the name is blank
    ''' or CheckForDuplicates rejects it.
    ''' </summary>
    Public Function Save_Objekt() As Boolean

        Dim RS As New ADODB.Recordset
        Dim TmpIdx As Integer = 0
        Dim TmpOB_ID As Long = 0
        Dim New_Ob As Boolean = False

        Save_Objekt = False

        If Trim(Form_Objekte.t_Bezeichnung.Text) = "" Then
            Exit Function
        End If

        DB_OpenForWriting(False)

        With Form_Objekte

            ' This is the ID that Clear_ObjekteMask or Show_Objekt put into the box. Zero means
            ' the mask holds a new object.
            TmpOB_ID = .t_OB_ID.Text

            If CheckForDuplicates(.t_Bezeichnung.Text, "T30_Objekt", TmpOB_ID) = False Then
                CloseDBCon()
                Exit Function
            End If

            TmpIdx = .t_ArrIdx.Text

            If TmpOB_ID = 0 Then
                TmpOB_ID = CreateObjektRec(Form_Schreibtisch.t_PRJ_ID.Text)
                New_Ob = True
            Else
                ' For an existing object, the ID is taken from the array entry at t_ArrIdx rather
                ' than from the text box.
                TmpOB_ID = Dyn_Objekte(TmpIdx).ID
            End If

            ' The fields are written only when exactly one row matches. Otherwise nothing is
            ' updated, but the form state is still reset below.
            If ACC_ExecSelect("Select * from T30_Objekt where T30_ID = " & TmpOB_ID.ToString, RS) = 1 Then
                RS.Fields("T30_Bezeichnung").Value = .t_Bezeichnung.Text
                RS.Fields("T30_Groesse").Value = .t_Grösse.Text
                RS.Fields("T30_Gewicht").Value = .t_Gewicht.Text
                RS.Fields("T30_Farbe").Value = .t_Farbe.Text
                RS.Fields("T30_Oberfläche").Value = .t_Oberfläche.Text
                RS.Fields("T30_Material").Value = .t_Material.Text
                RS.Fields("T30_Aggregatzustand").Value = .t_Aggregatzustand.Text
                RS.Fields("T30_Custom1_Titel").Value = .t_Custom1Titel.Text
                RS.Fields("T30_Custom1_Value").Value = .t_Custom1.Text
                RS.Fields("T30_Custom2_Titel").Value = .t_Custom2Titel.Text
                RS.Fields("T30_Custom2_Value").Value = .t_Custom2.Text
                RS.Fields("T30_Custom3_Titel").Value = .t_Custom3Titel.Text
                RS.Fields("T30_Custom3_Value").Value = .t_Custom3.Text
                RS.Fields("T30_Custom4_Titel").Value = .t_Custom4Titel.Text
                RS.Fields("T30_Custom4_Value").Value = .t_Custom4.Text
                RS.Fields("T30_UndSonst").Value = .t_UndSonst.Text


                RS.Update()
                RS.Close()
            End If

            .btn_Create_Alias.Enabled = True

            ' For a new object, the created ID is put back into the mask, so a second save updates
            ' this row instead of creating another one.
            If TmpIdx = 0 Then
                .t_OB_ID.Text = TmpOB_ID.ToString
            Else
                Dyn_Objekte(.t_ArrIdx.Text).HasChanged = False
            End If

            .btn_Save_Objekt.Tag = 0

        End With

        ' The connection is closed before the reloads, because Load_Objekte and Load_ObjekteListe
        ' each open and close their own connection.
        CloseDBCon()

        If New_Ob = True Then
            ' A new object is reloaded on its own, which rebuilds Dyn_Objekte and the button row
            ' to contain only this object.
            Load_Objekte(TmpOB_ID.ToString)
        End If

        Load_ObjekteListe(Form_Schreibtisch.t_PRJ_ID.Text, Form_Schreibtisch.dgv_Objekte)
        ' After every successful save, the desk list is refreshed with the current search filter.
        Find_Datenbankobjekte()

        Save_Objekt = True

    End Function

    ''' <summary>
    ''' Soft-deletes an object by setting T30_Filter to 1, which hides it from every query here that
    ''' requires Filter = 0. It then removes the object's aliases, relations and album entries. The
    ''' result is a text summary with one line for each kind of deleted data.
    ''' </summary>
    Public Function Delete_Objekt(ByVal PRJ_ID As Long,
                                  ByVal ID As Long) As String

        Dim TmpStr As String = "   Gelöschte Aliase: "
        Dim TmpStr2 As String = "   Gelöschte Bilder: "
        Dim DeletedBeziehungen As Integer = 0
        Dim WasClosed As Boolean = False

        ' The connection is opened, and later closed, only when DBConIsOpen is not 2. Otherwise
        ' the connection is left as the caller had it.
        If DBConIsOpen <> 2 Then
            DB_OpenForWriting(False)
            WasClosed = True
        End If

        SetDBTableValue1("T30_Objekt", ID, "T30_Filter", 1, False)

        TmpStr &= Delete_Aliasnamen(en_TX_Typ.Ding, ID)
        DeletedBeziehungen = DeleteBeziehungen(en_Beziehung.Ding, ID.ToString)
        TmpStr2 &= S1_Album.Delete_Album(en_TX_Typ.Ding, ID)

        If WasClosed = True Then
            CloseDBCon()
        End If

        Return TmpStr & vbCrLf & "   Gelöschte Beziehungen: " & DeletedBeziehungen.ToString & vbCrLf & TmpStr2 & vbCrLf

    End Function

    ''' <summary>
    ''' Copies every active object of project PRJ_ID into NewPRJ_ID, together with its aliases and
    ''' existing image files. It returns False at once for PRJ_ID 0. If a freshly created row cannot
    ''' be read back, it stops and returns False, and the objects copied before that point remain in
    ''' the new project.
    ''' </summary>
    Public Function Copy_Objekte(ByVal PRJ_ID As Long,
                                 ByVal NewPRJ_ID As Long) As Boolean

        Dim RS_Fetch As New ADODB.Recordset
        Dim RS_Save As New ADODB.Recordset
        Dim RS_Akz As New ADODB.Recordset
        Dim RS_Album As New ADODB.Recordset
        Dim ErrCode As Integer
        Dim CopyEntry As ty_CopyTable
        Dim AlteObID As Long = 0
        Dim NewObID As Long = 0
        Dim NewAlbumID As Long = 0
        Dim OrgID As Long = 0
        Dim AlbumFI As IO.FileInfo
        Dim FileName As String = ""
        Dim FileExt As String = ""
        Dim NewFileName As String = ""
        Dim LenDif As Integer

        Copy_Objekte = False

        If PRJ_ID = 0 Then
            Exit Function
        End If

        DB_OpenForWriting(False)

        ErrCode = ACC_ExecSelect("Select * from T30_Objekt where (T30_ProjektRef = " & PRJ_ID.ToString & ") and (T30_Filter = 0)", RS_Fetch)

        With RS_Fetch
            While Not .EOF
                OrgID = .Fields("T30_ID").Value

                ' A new row is created first and then filled through a second recordset. Each old
                ' and new ID pair goes into CopyTable.
                NewObID = CreateObjektRec(NewPRJ_ID)

                ErrCode = ACC_ExecSelect("Select * from T30_Objekt where (T30_ID = " & NewObID.ToString & ")", RS_Save)
                If ErrCode = 1 Then
                    CopyEntry = New ty_CopyTable
                    CopyEntry.Typ = en_Beziehung.Ding
                    CopyEntry.Orig_ID = OrgID
                    CopyEntry.New_ID = RS_Save.Fields("T30_ID").Value
                    CopyTable.Add(CopyEntry)

                    With RS_Save
                        .Fields("T30_ProjektRef").Value = NewPRJ_ID
                        .Fields("T30_Bezeichnung").Value = RS_Fetch.Fields("T30_Bezeichnung").Value
                        .Fields("T30_Groesse").Value = RS_Fetch.Fields("T30_Groesse").Value
                        .Fields("T30_Gewicht").Value = RS_Fetch.Fields("T30_Gewicht").Value
                        .Fields("T30_Farbe").Value = RS_Fetch.Fields("T30_Farbe").Value
                        .Fields("T30_Oberfläche").Value = RS_Fetch.Fields("T30_Oberfläche").Value
                        .Fields("T30_Material").Value = RS_Fetch.Fields("T30_Material").Value
                        .Fields("T30_Aggregatzustand").Value = RS_Fetch.Fields("T30_Aggregatzustand").Value
                        .Fields("T30_Custom1_Titel").Value = RS_Fetch.Fields("T30_Custom1_Titel").Value
                        .Fields("T30_Custom1_Value").Value = RS_Fetch.Fields("T30_Custom1_Value").Value
                        .Fields("T30_Custom2_Titel").Value = RS_Fetch.Fields("T30_Custom2_Titel").Value
                        .Fields("T30_Custom2_Value").Value = RS_Fetch.Fields("T30_Custom2_Value").Value
                        .Fields("T30_Custom3_Titel").Value = RS_Fetch.Fields("T30_Custom3_Titel").Value
                        .Fields("T30_Custom3_Value").Value = RS_Fetch.Fields("T30_Custom3_Value").Value
                        .Fields("T30_Custom4_Titel").Value = RS_Fetch.Fields("T30_Custom4_Titel").Value
                        .Fields("T30_Custom4_Value").Value = RS_Fetch.Fields("T30_Custom4_Value").Value
                        .Fields("T30_UndSonst").Value = RS_Fetch.Fields("T30_UndSonst").Value
                        .Fields("T30_Filter").Value = 0
                        .Fields("T30_ChangedBy").Value = LoginUserId
                        .Fields("T30_ChangedOn").Value = Today

                        .Update()
                        .Close()
                    End With

                    '################ Aliase ##############

                    ErrCode = ACC_ExecSelect("Select * from T08_Aliasname where (T08_ProjektRef = " & PRJ_ID.ToString & ") and (T08_DataTyp = 30) and (T08_DataRef = " & OrgID.ToString & ")", RS_Akz)
                    While Not RS_Akz.EOF
                        CreateAliasNameRec(NewPRJ_ID, RS_Akz.Fields("T08_Bezeichnung").Value.ToString, RS_Akz.Fields("T08_DataTyp").Value, NewObID)
                        RS_Akz.MoveNext()
                    End While
                    RS_Akz.Close()

                    '################ Bilder ###############
                    ErrCode = ACC_ExecSelect("Select * from T41_Album where (T41_TX_Typ = " & en_TX_Typ.Ding & ") and (T41_TX_Ref = " & OrgID.ToString & ") and (T41_Filter = 0)", RS_Album)

                    If ErrCode > 0 Then

                        While Not RS_Album.EOF
                            ' An image whose file is missing under AlbumPath is skipped, so no
                            ' album row is created for it.
                            AlbumFI = New IO.FileInfo(AlbumPath & RS_Album.Fields("T41_Filename").Value.ToString)
                            If AlbumFI.Exists Then
                                ' The album row is created empty. Its type, owner and file name
                                ' are set by the two SetDBTableValues calls once the file has been
                                ' copied.
                                NewAlbumID = CreateAlbumRec(0, 0, "", "", "")
                                FileName = RS_Album.Fields("T41_Filename").Value.ToString
                                ' The last four characters are taken as the extension, which
                                ' assumes a dot plus three letters. The name is cut so the stem
                                ' and the "_ID" suffix fit within 44 characters. With ID 123, the
                                ' suffix "_123" leaves 40: "bild.jpg" becomes "bild_123.jpg", and
                                ' a 50-character name keeps its first 40 characters, then adds
                                ' "_123" and the extension.
                                FileExt = Right(FileName, 4)
                                Dim TmpStr As String = "_" & NewAlbumID.ToString
                                LenDif = 44 - Len(TmpStr)
                                If Len(FileName) > LenDif Then
                                    NewFileName = Left(FileName, LenDif) & TmpStr & FileExt
                                Else
                                    NewFileName = Left(FileName, Len(FileName) - 4) & TmpStr & FileExt
                                End If
                                AlbumFI.CopyTo(AlbumPath & NewFileName, True)
                                SetDBTableValues("T41_Album", NewAlbumID, "T41_TX_Typ", en_TX_Typ.Ding, "T41_TX_Ref", NewObID)
                                SetDBTableValues("T41_Album", NewAlbumID, "T41_Bezeichnung", RS_Album.Fields("T41_Bezeichnung").Value.ToString, "T41_Filename", NewFileName)
                            End If
                            RS_Album.MoveNext()
                        End While

                    End If
                    RS_Album.Close()

                Else
                    MsgBox("Objekt mit ID " & NewObID.ToString & " nicht gefunden!", MsgBoxStyle.Exclamation, " # DATENBANK-FEHLER # ")
                    Copy_Objekte = False
                    .Close()
                    CloseDBCon()
                    Exit Function
                End If

                .MoveNext()
            End While

            .Close()
        End With

        CloseDBCon()

        Copy_Objekte = True

    End Function

    ''' <summary>
    ''' Writes every active object of PRJ_ID to TF as a "## OBJEKT" block of key=value lines. Each
    ''' block is followed by "## ALIAS" blocks and "## BILD" blocks for that object. Existing image
    ''' files are copied to DestPath. It returns True.
    ''' </summary>
    Public Function Backup_Objekte(ByVal PRJ_ID As Long,
                                   ByRef TF As IO.StreamWriter,
                                   ByVal DestPath As String) As Boolean

        Dim RS_Objekt As New ADODB.Recordset
        Dim RS_Aliase As New ADODB.Recordset
        Dim RS_Album As New ADODB.Recordset
        Dim ErrCode As Integer
        Dim OB_ID As String = ""
        Dim FileInfo As IO.FileInfo
        Dim Filename As String
        Dim CopyEntry As ty_CopyTable

        DB_OpenForReading(False, False)


        With Form_Projekt

            ErrCode = ACC_ExecSelect("Select * from T30_Objekt where (T30_ProjektRef = " & PRJ_ID.ToString & ") and (T30_Filter = 0)", RS_Objekt)
            If ErrCode > 0 Then
                While Not RS_Objekt.EOF
                    OB_ID = RS_Objekt.Fields("T30_ID").Value.ToString

                    CopyEntry = New ty_CopyTable
                    CopyEntry.Typ = en_Beziehung.Ding
                    CopyEntry.Orig_ID = OB_ID
                    CopyEntry.New_ID = 1
                    ' The mapping entry records the original ID only. New_ID is set to 1 here.
                    CopyTable.Add(CopyEntry)

                    TF.WriteLine("## OBJEKT")
                    TF.WriteLine("T30_ID=" & OB_ID)
                    TF.WriteLine("T30_Bezeichnung=" & RS_Objekt.Fields("T30_Bezeichnung").Value.ToString)
                    TF.WriteLine("T30_Groesse=" & RS_Objekt.Fields("T30_Groesse").Value.ToString)
                    TF.WriteLine("T30_Gewicht=" & RS_Objekt.Fields("T30_Gewicht").Value.ToString)
                    TF.WriteLine("T30_Farbe=" & RS_Objekt.Fields("T30_Farbe").Value.ToString)
                    TF.WriteLine("T30_Oberfläche=" & RS_Objekt.Fields("T30_Oberfläche").Value.ToString)
                    TF.WriteLine("T30_Material=" & RS_Objekt.Fields("T30_Material").Value.ToString)
                    TF.WriteLine("T30_Aggregatzustand=" & RS_Objekt.Fields("T30_Aggregatzustand").Value.ToString)
                    TF.WriteLine("T30_Custom1_Titel=" & RS_Objekt.Fields("T30_Custom1_Titel").Value.ToString)
                    TF.WriteLine("T30_Custom1_Value=" & RS_Objekt.Fields("T30_Custom1_Value").Value.ToString)
                    TF.WriteLine("T30_Custom2_Titel=" & RS_Objekt.Fields("T30_Custom2_Titel").Value.ToString)
                    TF.WriteLine("T30_Custom2_Value=" & RS_Objekt.Fields("T30_Custom2_Value").Value.ToString)
                    TF.WriteLine("T30_Custom3_Titel=" & RS_Objekt.Fields("T30_Custom3_Titel").Value.ToString)
                    TF.WriteLine("T30_Custom3_Value=" & RS_Objekt.Fields("T30_Custom3_Value").Value.ToString)
                    TF.WriteLine("T30_Custom4_Titel=" & RS_Objekt.Fields("T30_Custom4_Titel").Value.ToString)
                    TF.WriteLine("T30_Custom4_Value=" & RS_Objekt.Fields("T30_Custom4_Value").Value.ToString)
                    TF.WriteLine("T30_UndSonst=" & RS_Objekt.Fields("T30_UndSonst").Value.ToString)
                    TF.WriteLine("## OBJEKT ENDE")

                    ErrCode = ACC_ExecSelect("Select * from T08_Aliasname where (T08_ProjektRef = " & PRJ_ID.ToString & ") and (T08_DataTyp = 30) and (T08_DataRef = " & OB_ID & ")", RS_Aliase)
                    If ErrCode > 0 Then
                        While Not RS_Aliase.EOF
                            TF.WriteLine("## ALIAS")
                            TF.WriteLine("T08_Bezeichnung=" & RS_Aliase.Fields("T08_Bezeichnung").Value.ToString)
                            TF.WriteLine("T08_DataTyp=" & RS_Aliase.Fields("T08_DataTyp").Value.ToString)
                            TF.WriteLine("## ALIAS ENDE")

                            RS_Aliase.MoveNext()
                        End While
                    End If
                    RS_Aliase.Close()

                    ErrCode = ACC_ExecSelect("Select * from T41_Album where (T41_TX_Typ = " & en_TX_Typ.Ding & ") and (T41_TX_Ref = " & OB_ID & ") and (T41_Filter = 0)", RS_Album)
                    If ErrCode > 0 Then
                        While Not RS_Album.EOF
                            FileInfo = New IO.FileInfo(AlbumPath & RS_Album.Fields("T41_Filename").Value.ToString)
                            ' An image whose file is missing is left out of the text file as well
                            ' as the copy, so every BILD block written has a file next to it.
                            If FileInfo.Exists Then
                                TF.WriteLine("## BILD")
                                TF.WriteLine("T41_Bezeichnung=" & RS_Album.Fields("T41_Bezeichnung").Value.ToString)
                                TF.WriteLine("T41_Filename=" & RS_Album.Fields("T41_Filename").Value.ToString)
                                TF.WriteLine("T41_Weblink=" & RS_Album.Fields("T41_Weblink").Value.ToString)
                                TF.WriteLine("## BILD ENDE")

                                Filename = RS_Album.Fields("T41_Filename").Value.ToString

                                If Filename > "" Then
                                    FileInfo.CopyTo(DestPath & "\" & Filename, True)
                                End If

                            End If

                            RS_Album.MoveNext()
                        End While
                    End If
                    RS_Album.Close()

                    RS_Objekt.MoveNext()
                End While
            End If

            RS_Objekt.Close()

        End With

        CloseDBCon()

        Backup_Objekte = True
    End Function

    ''' <summary>
    ''' Reads a file in the format Backup_Objekte writes and creates the rows in project NewPRJ_ID.
    ''' Image files are moved from TempFO into AlbumPath. It returns True.
    ''' </summary>
    Public Function Restore_Objekte(ByVal NewPRJ_ID As Long,
                                    ByVal TF As IO.StreamReader,
                                    ByVal TempFO As String) As Boolean

        Dim Buffer As String
        Dim RS_Objekt As New ADODB.Recordset
        Dim RS_Aliase As New ADODB.Recordset
        Dim RS_Album As New ADODB.Recordset
        Dim NewAlbumID As Long = 0
        Dim NewOb_ID As Long = 0
        Dim CopyEntry As ty_CopyTable
        Dim TmpStr As String
        Dim DataTyp As Byte
        Dim Alter_OB_ID As Long = 0
        Dim Titel As String
        Dim Filename As String
        Dim Weblink As String
        Dim FileInfo As IO.FileInfo
        Dim NewFileName As String = ""

        DB_OpenForWriting(False)

        While Not TF.EndOfStream

            Buffer = TF.ReadLine()

            ' The three checks run one after another on the current line. After each block, Buffer
            ' holds its end marker, so that same line cannot start another block.
            If Buffer = "## OBJEKT" Then
                NewOb_ID = CreateObjektRec(NewPRJ_ID)

                If ACC_ExecSelect("Select * from T30_Objekt where (T30_ID = " & NewOb_ID.ToString & ")", RS_Objekt) = 1 Then
                    ' The TFRead_ calls follow the exact key order that Backup_Objekte writes.
                    ' Reordering either side breaks the restore.
                    Alter_OB_ID = TFRead_Long("T30_ID", TF, 0)
                    CopyEntry = New ty_CopyTable
                    CopyEntry.Typ = en_Beziehung.Ding
                    CopyEntry.Orig_ID = Alter_OB_ID
                    CopyEntry.New_ID = NewOb_ID
                    CopyTable.Add(CopyEntry)

                    RS_Objekt.Fields("T30_ProjektRef").Value = NewPRJ_ID
                    RS_Objekt.Fields("T30_Bezeichnung").Value = TFRead_String("T30_Bezeichnung", TF, "")
                    RS_Objekt.Fields("T30_Groesse").Value = TFRead_String("T30_Groesse", TF, "")
                    RS_Objekt.Fields("T30_Gewicht").Value = TFRead_String("T30_Gewicht", TF, "")
                    RS_Objekt.Fields("T30_Farbe").Value = TFRead_String("T30_Farbe", TF, "")
                    RS_Objekt.Fields("T30_Oberfläche").Value = TFRead_String("T30_Oberfläche", TF, "")
                    RS_Objekt.Fields("T30_Material").Value = TFRead_String("T30_Material", TF, "")
                    RS_Objekt.Fields("T30_Aggregatzustand").Value = TFRead_String("T30_Aggregatzustand", TF, "")
                    RS_Objekt.Fields("T30_Custom1_Titel").Value = TFRead_String("T30_Custom1_Titel", TF, "")
                    RS_Objekt.Fields("T30_Custom1_Value").Value = TFRead_String("T30_Custom1_Value", TF, "")
                    RS_Objekt.Fields("T30_Custom2_Titel").Value = TFRead_String("T30_Custom2_Titel", TF, "")
                    RS_Objekt.Fields("T30_Custom2_Value").Value = TFRead_String("T30_Custom2_Value", TF, "")
                    RS_Objekt.Fields("T30_Custom3_Titel").Value = TFRead_String("T30_Custom3_Titel", TF, "")
                    RS_Objekt.Fields("T30_Custom3_Value").Value = TFRead_String("T30_Custom3_Value", TF, "")
                    RS_Objekt.Fields("T30_Custom4_Titel").Value = TFRead_String("T30_Custom4_Titel", TF, "")
                    RS_Objekt.Fields("T30_Custom4_Value").Value = TFRead_String("T30_Custom4_Value", TF, "")
                    RS_Objekt.Fields("T30_UndSonst").Value = TFRead_String("T30_UndSonst", TF, "")
                    RS_Objekt.Fields("T30_Filter").Value = 0
                    RS_Objekt.Fields("T30_ChangedBy").Value = LoginUserId
                    RS_Objekt.Fields("T30_ChangedOn").Value = Today

                End If

                ' Restore uses UpdateBatch rather than the Update that Copy_Objekte calls.
                RS_Objekt.UpdateBatch()
                RS_Objekt.Close()
                Buffer = TF.ReadLine()
                If Buffer <> "## OBJEKT ENDE" Then

                End If
            End If

            ' ALIAS and BILD blocks attach to NewOb_ID, the object from the most recent OBJEKT
            ' block, so they must follow their object in the file.
            If Buffer = "## ALIAS" Then
                TmpStr = TFRead_String("T08_Bezeichnung", TF, "")
                DataTyp = TFRead_Byte("T08_DataTyp", TF, 0)
                CreateAliasNameRec(NewPRJ_ID, TmpStr, DataTyp, NewOb_ID)

                Buffer = TF.ReadLine()
                If Buffer <> "## ALIAS ENDE" Then

                End If
            End If

            If Buffer = "## BILD" Then
                Titel = TFRead_String("T41_Bezeichnung", TF, "")
                Filename = TFRead_String("T41_Filename", TF, "")
                Weblink = TFRead_String("T41_Weblink", TF, "")
                ' The check is true only for a bare file name. A name containing directory parts
                ' is treated like a missing file and reported.
                Dim IsPlainFileName As Boolean = (IO.Path.GetFileName(Filename) = Filename)
                FileInfo = New IO.FileInfo(TempFO & "\" & Filename)

                If IsPlainFileName AndAlso FileInfo.Exists Then
                    NewAlbumID = CreateAlbumRec(en_TX_Typ.Ding, NewOb_ID, Titel, Filename, Weblink)


                    '#### Filename Verlängern
                    Dim FileExt As String

                    ' When AlbumPath already has a file of that name, the moved file gets the
                    ' "_ID" suffix with the same 44-character rule as Copy_Objekte, and the album
                    ' row is updated to the new name. Otherwise the name is kept.
                    If (New IO.FileInfo(AlbumPath & Filename)).Exists Then
                        Dim LenDif As Integer = 0

                        FileExt = Right(Filename, 4)
                        Dim TmpStr2 As String = "_" & NewAlbumID.ToString
                        LenDif = 44 - Len(TmpStr2)
                        If Len(Filename) > LenDif Then
                            NewFileName = Left(Filename, LenDif) & TmpStr2 & FileExt
                        Else
                            NewFileName = Left(Filename, Len(Filename) - 4) & TmpStr2 & FileExt
                        End If
                        FileInfo.MoveTo(AlbumPath & NewFileName)
                        SetDBTableValue1("T41_Album", NewAlbumID, "T41_Filename", NewFileName, False)
                    Else
                        FileInfo.MoveTo(AlbumPath & Filename)
                    End If

                Else
                    ' The album row is created only when the file is found, so a missing image
                    ' leaves no row behind.
                    MsgBox(Filename & " ist nicht im Zip-Paket enthalten!", MsgBoxStyle.Exclamation, "SYTEMFEHLER (Fehlende Bild-Datei)")

                End If

                Buffer = TF.ReadLine()
                If Buffer <> "## BILD ENDE" Then

                End If
            End If
        End While

        CloseDBCon()

        Return True

    End Function

#End Region

End Module
