' Manages the chapter records of a project in table T02_Kapitel and the editor tabs that show
' them. New chapters go through Create_Kapitel, which fills the dialog via ClearKapitelMask;
' Save_KapitelData then writes the dialog back, and Load_KapitelData fills it for an existing
' record. Load_Kapitelliste fills the manager grid and preselects rows. Load_Selected_Kapitel
' turns the selected rows into tabs built by Create_Editor, and Save_KapitelText,
' Update_PaperValues, MoveKapitel, ReNumber_Kapitel, Delete_Kapitel and Backup/Restore_Kapitel
' maintain the records afterwards. Every database step is bracketed by DB_OpenForReading or
' DB_OpenForWriting and CloseDBCon, and the module fields below carry selection and loading state
' between these calls.
Imports ADODB
Imports Seite_1.S1_Database
Imports System.IO
Imports Seite_1.S1_GlobalFunctions
Imports NorvoZo
Imports Seite_1.S1_Definitions
Imports Seite_1.S1_DBCreation
Imports Seite_1.S1_Suchen
Imports Seite_1.S1_Notizen
Imports Seite_1.S1_Projekt
Imports Seite_1.S1_Manuskript

Module S1_Kapitel

    Public KapitelIdx As Integer = -1
    ''' <summary>
    ''' Appended to each editor's name in Create_Editor; Load_Selected_Kapitel resets it to 0 before
    ''' it builds the tabs.
    ''' </summary>
    Public KapitelCt As Integer = 0
    ''' <summary>
    ''' Holds up to 101 chapter IDs that MoveKapitel captures from the grid selection; the first 0
    ''' slot marks the end when Load_Kapitelliste restores the selection in mode 2.
    ''' </summary>
    Public SelKaps(100) As Integer
    ''' <summary>
    ''' True only while Load_Selected_Kapitel rebuilds the tabs; it is set back to False just before
    ''' the manuscript form is shown.
    ''' </summary>
    Public LoadingManuskript As Boolean = False
    ''' <summary>
    ''' Set back to True at the end of every Load_Selected_Kapitel run.
    ''' </summary>
    Public FirstChangeEvent As Boolean = True

    ''' <summary>
    ''' Prepares Form_Kapitel for a new chapter and proposes the next free number, which is the
    ''' highest non-deleted number plus one. For example, with chapters 0 to 7 present it proposes
    ''' 8; with no rows at all the proposal stays 0. Returns False, without touching the form, when
    ''' the highest number is already 255.
    ''' </summary>
    Function ClearKapitelMask(ByVal PRJ_ID As String) As Boolean
        Dim rst As New Recordset
        Dim NeueKapitelNr As Integer = 0

        DB_OpenForReading(False, False)

        ' Val turns a non-numeric ID into 0 instead of throwing. Descending order puts the highest
        ' chapter number in the first row, so only that row is read.
        If ACC_ExecSelect("Select * from T02_Kapitel where (T02_ProjektRef = " + CLng(Val(PRJ_ID)).ToString + ") and (T02_Filter = 0) order by T02_KapitelNr desc", rst) > 0 Then
            NeueKapitelNr = CByte(rst.Fields("T02_KapitelNr").Value)
            If NeueKapitelNr < 255 Then
                NeueKapitelNr += 1
            Else
                ' T02_KapitelNr is handled as a Byte here and in the save path, so 255 is the last
                ' number that can be handed out.
                MsgBox("Mehr als 255 Kapitel in einem Projekt sind nicht möglich!", MsgBoxStyle.Exclamation, " # DATENBANK-FEHLER # ")
                ' The early return must close the connection itself, because the common CloseDBCon
                ' below is skipped.
                CloseDBCon()
                Return False
            End If
        End If
        CloseDBCon()

        With Form_Kapitel
            ' An ID of 0 is what makes Save_KapitelData create a new record instead of updating
            ' one.
            .t_KAP_ID.Text = 0
            .t_PRJ_Ref.Text = PRJ_ID
            .t_KapitelNr.Text = NeueKapitelNr
            .t_KapitelNr.Enabled = True
            .t_KapitelNr.BackColor = Color.White
            .t_KapitelTitel.Text = ""
            .t_KapitelTitel.BackColor = Color.White
            .t_KapitelTitel.Enabled = True
            .t_KapitelTitel.Visible = True
            .t_Version.Text = ""
            .t_Version.Enabled = True
            ' The version box stays enabled but hidden for a new chapter; Load_KapitelData shows
            ' it only when a stored version exists.
            .t_Version.Visible = False
            .lbl_Version.Visible = False
            .t_Kurzfassung.Text = ""
            .t_Kurzfassung.BackColor = Color.White
            .dt_KapVon.Value = Today
            ' Default time frame: today until two years from today.
            .dt_KapBis.Value = DateAdd(DateInterval.Year, 2, Today)
            .btn_LoadText.Visible = False
            ' The colour and time-frame panels appear only when ProgramCategory is above 1.
            If ProgramCategory > 1 Then
                .pan_Farben.Visible = True
                .pan_Zeitrahmen.Visible = True
            Else
                .pan_Farben.Visible = False
                .pan_Zeitrahmen.Visible = False
            End If
            .btn_Save_KapitelData.Enabled = True
            ' Both tags start at 0 here, and Save_KapitelData sets them back to 0 after a
            ' successful save.
            .btn_Save_KapitelData.Tag = 0
            .Tag = 0
        End With

        Return True

    End Function

    ''' <summary>
    ''' Creates the front-matter record with chapter number 0. CreateKapitelRec supplies the new ID,
    ''' and the row is then selected again by that ID and filled field by field. Number 0 gets
    ''' special handling elsewhere: it gets no header or indents, its tab shows no number, and
    ''' ReNumber_Kapitel keeps it at 0.
    ''' </summary>
    Sub Create_Titelei(ByVal PRJ_ID As String)
        Dim NewID As Long = 0
        Dim rst As New ADODB.Recordset

        DB_OpenForWriting(False)

        ' The new record is created inside the write connection opened just above, which the field
        ' update below also uses.
        NewID = CreateKapitelRec()

        ' The fields are filled only when exactly one row comes back for the new ID.
        If ACC_ExecSelect("Select * from T02_Kapitel where T02_ID = " + NewID.ToString, rst) = 1 Then
            With rst
                .Fields("T02_ProjektRef").Value = CLng(PRJ_ID)
                .Fields("T02_KapitelNr").Value = 0
                .Fields("T02_KapitelColor").Value = 0
                .Fields("T02_Titel").Value = "Titelei (Vorschaltseiten)"
                .Fields("T02_AnzahlSeiten").Value = 0
                .Fields("T02_AnzahlWorte").Value = 0
                .Fields("T02_AnzahlZeichen").Value = 0
                .Fields("T02_AngelegtAm").Value = Today
                .Fields("T02_Text").Value = ""
                .Fields("T02_Kurzfassung").Value = ""
                .Fields("T02_Export").Value = 0
                .Fields("T02_ShowTitle").Value = 0
                .Fields("T02_BlankLineBefore").Value = 0
                .Fields("T02_BlankLineAfter").Value = 0
                .Fields("T02_ZeitrahmenVon").Value = Today
                .Fields("T02_ZeitrahmenBis").Value = Today
                .Fields("T02_Loaded").Value = 0
                .Fields("T02_Fertig").Value = 0
                .Fields("T02_Version").Value = ""
                .Fields("T02_Filter").Value = 0
                .Fields("T02_ChangedBy").Value = LoginUserId
                .Fields("T02_ChangedOn").Value = Today
                .Update()
                .Close()
            End With
        End If

        CloseDBCon()

    End Sub

    ''' <summary>
    ''' Runs the front-matter step before ClearKapitelMask so the proposed number already sees the
    ''' row with number 0. With only the front matter present, the highest number is 0 and the
    ''' dialog proposes 1.
    ''' </summary>
    Sub Create_Kapitel(ByVal PRJ_ID As String, Optional ByVal TiteleiAnlegen As Boolean = False)

        With Form_Kapitel
            If TiteleiAnlegen Then
                Create_Titelei(PRJ_ID)
            End If

            ' At the 255 limit the dialog is not shown at all.
            If Not ClearKapitelMask(PRJ_ID) Then Exit Sub

            ' Modal call; Save_KapitelData ends it by hiding the form.
            .ShowDialog()

        End With

    End Sub

    ''' <summary>
    ''' Fills Form_Kapitel from one existing record for editing. The chapter text is not read here,
    ''' only the metadata. If no row matches, the form keeps its previous contents and a message is
    ''' shown.
    ''' </summary>
    Sub Load_KapitelData(ByVal Kap_ID As Long)
        Dim rst As New ADODB.Recordset

        DB_OpenForReading(False, False)

        If ACC_ExecSelect("Select * from T02_Kapitel where T02_ID = " + Kap_ID.ToString, rst) = 1 Then

            With Form_Kapitel
                .t_KAP_ID.Text = rst.Fields("T02_ID").Value.ToString
                .t_PRJ_Ref.Text = rst.Fields("T02_ProjektRef").Value.ToString
                .t_KapitelNr.Text = rst.Fields("T02_KapitelNr").Value.ToString
                .t_KapitelTitel.Text = rst.Fields("T02_Titel").Value.ToString
                .t_Version.Text = rst.Fields("T02_Version").Value.ToString
                .t_Kurzfassung.Text = rst.Fields("T02_Kurzfassung").Value.ToString
                .dt_KapVon.Value = rst.Fields("T02_ZeitrahmenVon").Value
                .dt_KapBis.Value = rst.Fields("T02_ZeitrahmenBis").Value
                .btn_LoadText.Visible = True
                .btn_LoadText.Enabled = True
                ' A string comparison with "" is True for any non-empty text, so the version box
                ' and its label appear only when a version is stored.
                If .t_Version.Text > "" Then
                    .t_Version.Visible = True
                    .lbl_Version.Visible = True
                Else
                    .t_Version.Visible = False
                    .lbl_Version.Visible = False
                End If

            End With
        Else
            MsgBox("Kapitel-Datensatz mit ID " + Kap_ID.ToString + " nicht gefunden")
        End If

        CloseDBCon()

    End Sub

    ''' <summary>
    ''' Writes the dialog contents to T02_Kapitel. An ID of 0 in t_KAP_ID creates a new record,
    ''' after a duplicate check on number plus version among the project's non-deleted chapters.
    ''' Returns False for an empty title or a duplicate; the not-found branch only shows a message
    ''' and still reaches Return True.
    ''' </summary>
    Function Save_KapitelData() As Boolean
        Dim rst As New ADODB.Recordset
        Dim Kap_ID As Long = 0
        Dim KapNr As Byte = 0
        Dim NeueKapNr As Boolean = False

        ' The text box is converted implicitly to Long; 0 selects the create path below.
        Kap_ID = Form_Kapitel.t_KAP_ID.Text

        ' The title check runs before any connection is opened, so this early return has nothing
        ' to close.
        If Form_Kapitel.t_KapitelTitel.Text = "" Then
            MsgBox("Der Kapitel-Titel MUSS ausgefüllt sein!", MsgBoxStyle.Exclamation, " ! ! WARNUNG ! !")
            Return False
        End If

        DB_OpenForWriting(False)

        If Kap_ID = 0 Then
            ' Neuer Kapitel-Datensatz
            KapNr = Form_Kapitel.t_KapitelNr.Text
            ' Looks for other non-deleted chapters of the same project with the same number.
            If ACC_ExecSelect("Select * from T02_Kapitel where (T02_KapitelNr = " + KapNr.ToString + ") and (T02_ProjektRef = " + CLng(Val(Form_Kapitel.t_PRJ_Ref.Text)).ToString + ") and (T02_Filter = 0)", rst) > 0 Then
                ' Neues Kapitel existiert bereits - check Version
                While rst.EOF = False
                    ' Only an identical version string counts as a duplicate. For example, if
                    ' chapter 3 exists with version "", a new chapter 3 with version "" is
                    ' rejected, while version "B" is accepted and both rows then share number 3.
                    If Form_Kapitel.t_Version.Text = rst.Fields("T02_Version").Value.ToString Then
                        NeueKapNr = True
                        Exit While
                    End If
                    rst.MoveNext()
                End While
                If NeueKapNr Then
                    MsgBox("Es gibt bereits ein Kapitel mit dieser Nummer und dieser Versionsbezeichnung!" & vbCrLf & "Bitte Kapitelnummer oder Versionsbezeichnung ändern.", MsgBoxStyle.Exclamation, " ! ! WARNUNG ! !")
                    CloseDBCon()
                    Return False
                End If
                Kap_ID = CreateKapitelRec()
            Else
                ' Kapitel existiert noch nicht
                Kap_ID = CreateKapitelRec()
            End If
            ' Closing here only runs on the create path, so the recordset is free before it is
            ' reused for the select by ID below.
            rst.Close()
        End If

        ' Both paths meet here: an existing chapter keeps its form ID, and a new one uses the ID
        ' from CreateKapitelRec.
        If ACC_ExecSelect("Select * from T02_Kapitel where T02_ID = " + Kap_ID.ToString, rst) = 1 Then

            With Form_Kapitel
                rst.Fields("T02_ProjektRef").Value = CLng(.t_PRJ_Ref.Text)
                rst.Fields("T02_KapitelNr").Value = CByte(.t_KapitelNr.Text)
                rst.Fields("T02_Titel").Value = .t_KapitelTitel.Text
                rst.Fields("T02_Version").Value = .t_Version.Text
                rst.Fields("T02_Kurzfassung").Value = .t_Kurzfassung.Text
                rst.Fields("T02_ZeitrahmenVon").Value = .dt_KapVon.Value
                rst.Fields("T02_ZeitrahmenBis").Value = .dt_KapBis.Value
                ' Every save through the dialog resets T02_Fertig to 0.
                rst.Fields("T02_Fertig").Value = 0
                rst.Fields("T02_Filter").Value = 0
                rst.Fields("T02_ChangedBy").Value = LoginUserId
                rst.Fields("T02_ChangedOn").Value = Now()
                rst.Update()
                rst.Close()

                .btn_Save_KapitelData.Tag = 0

                ' The form gets the real ID back, so a new record reads as existing if the form is
                ' used again.
                .t_KAP_ID.Text = Kap_ID.ToString
                ' Hiding the form ends the modal ShowDialog started in Create_Kapitel.
                .Hide()

                Form_Kapitel.Tag = 0
            End With

        Else
            MsgBox("Kapitel-Datensatz mit ID " + Form_Kapitel.t_KAP_ID.Text + " nicht gefunden")
        End If

        CloseDBCon()

        Return True

    End Function

    ''' <summary>
    ''' Builds a comma-separated list of the KL_ID of every tab in Form_Manuskript, in tab order.
    ''' Because Load_Selected_Kapitel adds a closing "+" tab with ID 0, two open chapters 12 and 15
    ''' give "12,15,0".
    ''' </summary>
    Function Get_LoadedKapitel() As String
        Dim listItem As ty_KapitelListItem
        Dim i As Integer = 0

        Get_LoadedKapitel = ""
        With Form_Manuskript
            For i = 0 To .Tab_Kapitel.TabPages.Count - 1
                ' The comma is added only once the list already has an entry, so there is no
                ' leading separator.
                If Get_LoadedKapitel > "" Then Get_LoadedKapitel = Get_LoadedKapitel + ","
                ' Every tab Tag is expected to hold a ty_KapitelListItem, as set in Create_Editor.
                listItem = .Tab_Kapitel.TabPages(i).Tag
                Get_LoadedKapitel = Get_LoadedKapitel + listItem.KL_ID.ToString
            Next
        End With

    End Function

    ''' <summary>
    ''' Fills the chapter manager grid for one project, preselects rows according to PreSelection
    ''' and updates the counters. Mode 0 selects rows with T02_Loaded = 1, mode 1 selects rows whose
    ''' ID is open as a Manuskript tab, and mode 2 selects the IDs held in SelKaps. A project ID of
    ''' "0" returns without any change.
    ''' </summary>
    Sub Load_Kapitelliste(ByVal PRJ_ID As String, ByRef DGV As DataGridView, ByVal PreSelection As Byte)
        Dim rst As New ADODB.Recordset
        Dim i As Integer = 0
        Dim k As Integer
        Dim l As Long
        Dim SQLstring As String
        Dim LastKapNr As Integer = -1
        Dim Rows As DataGridViewRow
        Dim SelRows As DataGridViewRow = Nothing
        Dim KapCt As Integer = 0
        Dim KapSeitenCt As Integer = 0
        Dim KapWorteCt As Long = 0
        Dim KapZeichenCt As Long = 0
        Dim i1 As Byte = 0
        Dim GridCt As Long
        Dim listItem As ty_KapitelListItem

        If PRJ_ID = "0" Then Exit Sub

        With Form_Kapitelmanager

            .t_PRJ_ID.Text = PRJ_ID

            DB_OpenForReading(False, False)

            ' Cell indexes used here and in Load_Selected_Kapitel follow this column list: 0
            ' T02_ID, 1 T02_KapitelNr, 2 T02_Titel, 3 T02_Version, 4 T02_AnzahlSeiten, 7 T02_Fertig, 11
            ' T02_Loaded, 14 T01_Bezeichnung. Changing the select order changes them.
            SQLstring = "Select T02_ID, T02_KapitelNr, T02_Titel, T02_Version, T02_AnzahlSeiten, T02_AnzahlWorte, T02_AnzahlZeichen, " _
                & "T02_Fertig, T02_Export, T02_ZeitrahmenVon, T02_ZeitrahmenBis, T02_Loaded, T02_Filter, T02_ProjektRef, T01_Bezeichnung, T01_ID " _
                & "from T01_Projekt, T02_Kapitel where (T01_ID = T02_ProjektRef) and (T02_ProjektRef = " + CLng(Val(PRJ_ID)).ToString + ") And " _
                & "(T02_Filter = 0) order by T02_KapitelNr, T02_Version asc"

            ' ACC_ExecSelect binds the result into the grid and returns the row count.
            GridCt = ACC_ExecSelect(SQLstring, DGV, Nothing)
            ' The read connection is closed before Create_Titelei opens its own write connection.
            CloseDBCon()

            ' An empty project gets its number-0 front matter, and the grid is filled again; no
            ' preselection or title update follows on this path.
            If GridCt = 0 Then
                Seite_1.S1_Kapitel.Create_Titelei(PRJ_ID)
                ACC_ExecSelect(SQLstring, DGV, Nothing)
            Else

                ' The project title comes from column 14 (T01_Bezeichnung) of the first row, which
                ' is the same for every row of the join.
                .t_Projekttitel.Text = DGV.Rows(0).Cells(14).Value.ToString
                ' The selection is cleared first, so only the rows chosen by the mode below end up
                ' selected.
                DGV.ClearSelection()

                Select Case PreSelection
                    Case 0
                        For i = 0 To DGV.Rows.Count - 1
                            l = DGV.Rows(i).Cells(0).Value
                            ' Column 11 is T02_Loaded, which Save_LastLoadedKapitel maintains when
                            ' the manuscript is saved.
                            If CByte(DGV.Rows(i).Cells(11).Value) = 1 Then DGV.Rows(i).Selected = True
                        Next

                    Case 1

                        For i = 0 To DGV.Rows.Count - 1
                            l = DGV.Rows(i).Cells(0).Value
                            For k = 0 To Form_Manuskript.Tab_Kapitel.TabPages.Count - 1
                                listItem = Form_Manuskript.Tab_Kapitel.TabPages(k).Tag
                                ' A row is selected as soon as any tab carries its ID.
                                If l = listItem.KL_ID Then
                                    DGV.Rows(i).Selected = True
                                    Exit For
                                End If
                            Next k
                        Next i


                    Case 2
                        For i = 0 To DGV.Rows.Count - 1
                            l = DGV.Rows(i).Cells(0).Value
                            k = 0
                            ' Scans SelKaps until the first 0 slot, which is why MoveKapitel
                            ' clears all slots before it fills them.
                            While SelKaps(k) > 0
                                If SelKaps(k) = l Then
                                    DGV.Rows(i).Selected = True
                                End If
                                k += 1
                            End While
                        Next


                End Select

            End If
            ' Updates the open and delete buttons to match the selection made above.
            CheckSelectionAllowed()

            .frm_Zählwerk.BackColor = Color.Transparent

            ' The counters are summed for the project in Form_Schreibtisch.t_PRJ_ID, with a query
            ' that is separate from the grid query.
            SQLstring = "Select T02_ID, T02_AnzahlSeiten, T02_AnzahlWorte, T02_AnzahlZeichen, T02_Filter, T02_ProjektRef from T02_Kapitel where (T02_ProjektRef = " + CLng(Val(Form_Schreibtisch.t_PRJ_ID.Text)).ToString + ") And (T02_Filter = 0)"
            DB_OpenForReading(False, False)
            KapCt = ACC_ExecSelect(SQLstring, rst)

            If KapCt > 0 Then
                While Not rst.EOF
                    ' Sums over all non-deleted chapters. For example, chapters with 10 and 12
                    ' pages give 22 in lbl_Ct_Seiten; KapCt is the number of rows returned.
                    KapSeitenCt += CInt(rst.Fields("T02_AnzahlSeiten").Value)
                    KapWorteCt += CLng(rst.Fields("T02_AnzahlWorte").Value)
                    KapZeichenCt += CLng(rst.Fields("T02_AnzahlZeichen").Value)
                    rst.MoveNext()
                End While
                rst.Close()
            End If
            CloseDBCon()

            .lbl_Ct_Kapitel.Text = KapCt.ToString
            .lbl_Ct_Seiten.Text = KapSeitenCt.ToString
            .lbl_Ct_Wörter.Text = KapWorteCt.ToString
            .lbl_Ct_Zeichen.Text = KapZeichenCt.ToString

            ' Paints adjacent rows that share a chapter number, such as two versions, in
            ' PowderBlue. The grid is ordered by number and then version, so numbers 1, 2, 2, 3
            ' colour the second and third rows. On the first row LastKapNr is -1, which cannot
            ' match a Byte, so SelRows is not read while it is still Nothing.
            For Each Rows In .dgv_Kapitelliste.Rows
                i1 = Rows.Cells(1).Value
                If i1 = LastKapNr Then
                    SelRows.DefaultCellStyle.BackColor = Color.PowderBlue
                    Rows.DefaultCellStyle.BackColor = Color.PowderBlue
                End If
                LastKapNr = i1
                SelRows = Rows
            Next

            .btn_Export.Visible = True
            .frm_Zählwerk.BackColor = Color.Transparent

        End With

    End Sub

    ''' <summary>
    ''' Enables the open and delete buttons only while at least one grid row is selected; both start
    ''' disabled on every call.
    ''' </summary>
    Sub CheckSelectionAllowed()

        With Form_Kapitelmanager
            .btn_Open_Kapitel.Enabled = False
            .btn_Delete_Kapitel.Enabled = False
            If .dgv_Kapitelliste.SelectedRows.Count > 0 Then
                .btn_Open_Kapitel.Enabled = True
                .btn_Delete_Kapitel.Enabled = True
            End If
        End With

    End Sub

    ''' <summary>
    ''' Gives the section a fresh header that shows Titel in the project's headline font, size,
    ''' style and alignment. If a header already exists, a warning is shown and the header is
    ''' removed and added again, so the section ends up with a single header either way.
    ''' </summary>
    Sub InsertHeader(ByRef CS As Section, ByVal Titel As String)
        ' Sections Header Kapitelüberschrift eintragen
        Dim hftype As HeaderFooterType = HeaderFooterType.Header
        Dim hf As HeaderFooter

        hf = CS.HeadersAndFooters.GetItem(hftype)
        If IsNothing(hf) Then
            CS.HeadersAndFooters.Add(hftype)
            hf = CS.HeadersAndFooters.GetItem(hftype)
        Else
            MsgBox("Kapitelheader ist bereits im Text enthalten, wird gelöscht.", MsgBoxStyle.Exclamation, "Datenfehler")
            CS.HeadersAndFooters.Remove(hftype)
            CS.HeadersAndFooters.Add(hftype)
            hf = CS.HeadersAndFooters.GetItem(hftype)
        End If

        With hf.Selection
            .FontName = AKtPrjData.T01_HL_Fontname
            ' The stored headline size is multiplied by 20 for this property, so a value of 14
            ' becomes 280.
            .FontSize = CInt(AKtPrjData.T01_HL_FontSize * 20)
            .ForeColor = Color.Black
            ' T01_HL_FontStyle is a bit set: bit 1 means bold and bit 2 means italic. A value of 3
            ' sets both.
            If (AKtPrjData.T01_HL_FontStyle And 1) Then .Bold = True
            If (AKtPrjData.T01_HL_FontStyle And 2) Then .Italic = True
            ' Alignment values other than 0, 1 and 2 leave the header's current alignment
            ' unchanged.
            Select Case AKtPrjData.T01_HL_Align
                Case 0
                    .ParagraphFormat.Alignment = HorizontalAlignment.Left
                Case 1
                    .ParagraphFormat.Alignment = HorizontalAlignment.Center
                Case 2
                    .ParagraphFormat.Alignment = HorizontalAlignment.Right
            End Select
            .Text = Titel
        End With

        ' The header is placed at a distance of 2 cm, converted by HF_cm.
        hf.Distance = S1_GlobalFunctions.HF_cm(2)

    End Sub

    ''' <summary>
    ''' Builds the editor for one tab: a ruler, a status bar holding the word label and a refresh
    ''' icon, and a text control set up from AKtPrjData's page size, margins, indents, spacing,
    ''' paper colour and body font. The chapter metadata goes into the page Tag. The new label is
    ''' handed back through Worte. Returns the control, or Nothing when it has no section, in which
    ''' case no controls are added to the page.
    ''' </summary>
    Function Create_Editor(ByVal EditorPage As TabPage, ByVal Kap_ID As Long, ByVal Kap_Nr As Integer, ByVal KapTitel As String, ByVal Kap_Version As String, ByVal Kap_Fertig As Byte, ByRef Worte As Label) As TextControl

        Dim TE As TextControl
        Dim EditZeile As StatusBar
        Dim rhdr As RulerBar
        Dim listItem As New ty_KapitelListItem
        Dim i4 As Integer
        Dim TE_UpdateWordcounter As PictureBox

        listItem.KL_ID = Kap_ID
        listItem.KL_Nr = Kap_Nr
        listItem.KL_Version = Kap_Version
        listItem.KL_Fertig = Kap_Fertig
        ' Change flag and length start at 0 for every new tab.
        listItem.KL_Changed = 0
        listItem.KL_Length = 0
        listItem.KL_Titel = KapTitel
        ' Other routines cast this Tag straight to ty_KapitelListItem to find a tab's chapter ID
        ' and number.
        EditorPage.Tag = listItem

        ' Linealzeile zuweisen
        rhdr = New RulerBar() With {
            .EnablePageMargins = True,
            .Alignment = RulerBarAlignment.Top,
            .ScaleUnit = RulerBarScaleUnit.Centimeters,
            .Top = 6,
            .Width = 900,
            .Dock = DockStyle.Top,
            .Visible = False
        }

        ' Load_Selected_Kapitel finds this label by its name "Wortzähler" inside the status bar.
        Worte = New Label() With {
            .Name = "Wortzähler",
            .Top = 3,
            .Left = 420,
            .AutoSize = True,
            .BackColor = Color.Transparent
        }

        ' Editorzeile zuweisen
        EditZeile = New StatusBar() With {
            .Name = "StatusZeile",
            .LineText = "Zeile ",
            .PageCounterText = "  von ",
            .PageText = "Seite ",
            .ShowColumn = True,
            .ColumnText = "Position ",
            .ShowKeyStates = True,
            .ShowLine = True,
            .ShowPage = True,
            .ShowPageCounter = True,
            .ShowLanguage = False,
            .ShowSection = False,
            .ShowSectionCounter = False,
            .ShowZoom = True,
            .ShowZoomTrackBar = True,
            .Height = 26,
            .Dock = DockStyle.Bottom
        }

        ' Editor und Linealzeile zuweisen
        TE = New TextControl() With {
            .Top = 30,
            .Left = 6,
            .PageUnit = MeasuringUnit.Centimeter,
            .Height = 713,
            .Width = rhdr.Width,
            .Dock = DockStyle.Fill,
            .Tag = 0
        }

        TE.Focus()
        ' Save_KapitelText and Update_PaperValues recognise the editor by the first 10 characters,
        ' "Texteditor", so this prefix must stay.
        TE.Name = "Texteditor" & KapitelCt.ToString

        TE.RulerBar = rhdr
        TE.RulerBar.Show()
        TE.StatusBar = EditZeile
        TE.ViewMode = ViewMode.DraftView
        TE.BorderStyle = BorderStyle.FixedSingle
        TE.ControlChars = False
        TE.ScrollBars = ScrollBars.Both
        TE.AllowDrag = True
        TE.AllowDrop = True
        TE.AcceptsTab = True
        ' Undo stays off during setup; Load_Selected_Kapitel turns it on again after each tab has
        ' been loaded and formatted.
        TE.AllowUndo = False

        ' Linear search for the project's paper format ID; if no entry matches, the control keeps
        ' its default page size.
        Dim PapCt As Integer = LBound(PaperSizes)
        Do While PapCt <= UBound(PaperSizes)
            If PaperSizes(PapCt).T42_ID = AKtPrjData.T01_PapierformatRef Then
                TE.PageSize.Width = PaperSizes(PapCt).T42_Breite
                TE.PageSize.Height = PaperSizes(PapCt).T42_Laenge
                Exit Do
            End If
            PapCt += 1
        Loop
        TE.Landscape = False
        With TE.PageMargins
            .Top = AKtPrjData.T01_Rand_oben
            .Left = AKtPrjData.T01_Rand_links
            .Right = AKtPrjData.T01_Rand_rechts
            .Bottom = AKtPrjData.T01_Rand_unten
        End With

        ' The left indent and a hanging indent of the same amount with the opposite sign are both
        ' derived from the same millimetre value.
        i4 = S1_GlobalFunctions.MmToTwips(AKtPrjData.T01_EinzugLinks)
        TE.ParagraphFormat.LeftIndent = i4
        TE.ParagraphFormat.HangingIndent = -i4

        TE.ParagraphFormat.LineSpacing = AKtPrjData.T01_Zeilenabstand
        TE.ParagraphFormat.TopDistance = S1_GlobalFunctions.MmToTwips(AKtPrjData.T01_AbsatzAbstandVor)
        TE.ParagraphFormat.BottomDistance = S1_GlobalFunctions.MmToTwips(AKtPrjData.T01_AbsatzAbstandNach)

        ' The paper colour is stored as an ARGB integer.
        TE.BackColor = Color.FromArgb(AKtPrjData.T01_Papierfarbe)
        TE.Font = New Font(AKtPrjData.T01_Body_Fontname, AKtPrjData.T01_Body_FontSize, FontStyle.Regular)

        TE.Zoom(100)
        TE.Text = ""
        TE.ShowMiniToolbar = MiniToolbarButton.None
        TE.SpellChecker = Form_Schreibtisch.TxSpellCheck
        ' Spell checking is attached but switched off, while hyphenation and language detection
        ' are on.
        TE.IsSpellCheckingEnabled = False
        TE.IsHyphenationEnabled = True
        TE.IsLanguageDetectionEnabled = True

        TE.CreateControl()

        ' add an event
        AddHandler TE.TextContextMenuOpening, AddressOf Form_Manuskript.ContextMenuOpening
        ' Activation and deactivation of headers and footers both go to the same handler.
        AddHandler TE.HeaderFooterActivated, AddressOf Form_Manuskript.HeaderActivated
        AddHandler TE.HeaderFooterDeactivated, AddressOf Form_Manuskript.HeaderActivated
        AddHandler TE.DoubleClick, AddressOf Form_Manuskript.Texteditor_DoubleClick
        AddHandler TE.KeyPress, AddressOf Form_Manuskript.Texteditor_Keypress
        AddHandler TE.HelpRequested, AddressOf Form_Manuskript.Texteditor_HelpRequested
        AddHandler TE.GotFocus, AddressOf Form_Manuskript.Texteditor_GotFocus
        AddHandler TE.LostFocus, AddressOf Form_Manuskript.Texteditor_LostFocus
        AddHandler TE.KeyDown, AddressOf Form_Manuskript.Texteditor_KeyDown

        Dim TabPositions(13) As Integer
        Dim Tabtypes(13) As TabType
        Dim KapTitel2 As String = ""

        ' Without a section nothing else can be set up, so the function returns Nothing; callers
        ' must check for that before using the editor.
        Dim sect As Section = TE.Sections.GetItem
        If sect Is Nothing Then
            MsgBox("Sections-Objekt ist nicht instanziiert")
            Return Nothing
        End If

        ' A footer is added to every new editor. KapTitel2 is empty here, so the footer starts
        ' without text.
        sect.HeadersAndFooters.Add(HeaderFooterType.Footer)
        Dim headerCS As HeaderFooter = sect.HeadersAndFooters.GetItem(HeaderFooterType.Footer)
        headerCS.Distance = 100

        Dim Sl As Selection = headerCS.Selection
        With Sl
            .FontName = "Calibri"
            .FontSize = 180
            .ParagraphFormat.Alignment = HorizontalAlignment.Left
            .Text += KapTitel2
            ' check, if more than one page exists
            If TE.Pages > 1 Then
                Dim SeitenNrFeld As PageNumberField = New PageNumberField(1, NumberFormat.ArabicNumbers)
                Dim GesamtSeitenNrFeld As New NorvoZo.PageNumberField(1, NumberFormat.ArabicNumbers)

                .Start = 0
                .Length = 15
                .FontSize = 200
                .Bold = True
                .Start = 8
                .Length = 0
                headerCS.PageNumberFields.Add(SeitenNrFeld)
                .Start = 13
                .Length = 0
                ' set the page number format
                GesamtSeitenNrFeld.Editable = False
                GesamtSeitenNrFeld.DoubledInputPosition = True
                GesamtSeitenNrFeld.ShowNumberOfPages = True
                ' add the field to the header's PageNumberFields collection
                headerCS.PageNumberFields.Add(GesamtSeitenNrFeld)
            End If
        End With

        ' A small icon inside the status bar lets the user refresh the word count through
        ' UpdateWordcounter_Click.
        TE_UpdateWordcounter = New PictureBox()
        With TE_UpdateWordcounter
            .Name = "UpdateWordcounter"
            .Top = 2
            .Left = 625
            .Height = 24
            .Width = 24
            .SizeMode = PictureBoxSizeMode.Zoom
            Load_Icon(.Image, GraphicsPath + "Update.png")
            AddHandler .Click, AddressOf Form_Manuskript.UpdateWordcounter_Click
        End With

        EditorPage.Controls.Add(TE)
        EditorPage.Controls.Add(EditZeile)
        ' The word label and the refresh icon sit inside the status bar, not on the page itself.
        EditZeile.Controls.Add(Worte)
        ' The form's WordCounter always points to the label of the editor created most recently.
        Form_Manuskript.WordCounter = Worte
        EditZeile.Controls.Add(TE_UpdateWordcounter)

        Return TE

    End Function

    ''' <summary>
    ''' Replaces all manuscript tabs with the chapters selected in the manager grid, in grid order,
    ''' followed by a closing "+" tab with ID 0. For each chapter it builds an editor, loads the
    ''' stored RTF, adds the title header, sets the tab text, and reapplies paper size, indents,
    ''' quote style and margins. It then loads notes, sets up the toolbar and the word count, and
    ''' shows the form.
    ''' </summary>
    Sub Load_Selected_Kapitel()

        Dim KapID As Long = 0
        Dim LastKapNr As Integer = 0
        Dim KapiDrin As Long = 0
        Dim InKapID As Integer = 0
        Dim i As Integer = 0
        ' The arrays hold one entry per selected chapter plus the closing slot set after
        ' collection.
        Dim KapID2(Form_Kapitelmanager.dgv_Kapitelliste.SelectedRows.Count) As Long
        Dim KapTitel2(Form_Kapitelmanager.dgv_Kapitelliste.SelectedRows.Count) As String
        Dim KapNr2(Form_Kapitelmanager.dgv_Kapitelliste.SelectedRows.Count) As Integer
        Dim KapVersion2(Form_Kapitelmanager.dgv_Kapitelliste.SelectedRows.Count) As String
        Dim KapFertig2(Form_Kapitelmanager.dgv_Kapitelliste.SelectedRows.Count) As Byte
        Dim KapTxt As String = ""
        Dim i1 As Integer = 0
        Dim s As String = "---"
        Dim PrjID As Long = CLng(Form_Schreibtisch.t_PRJ_ID.Text)
        Dim TE As TextControl = Nothing
        Dim Worte As Label = Nothing
        Dim sect As Section
        Dim PapCt As Integer
        Dim selt As String
        Dim startpos As Integer
        Const DefaultQMark As String = """"
        Dim OffQMark As Boolean = False

        With Form_Manuskript

            LoadingManuskript = True

            ' Saving stays disabled during the rebuild and is disabled again at the end.
            .tsbtn_Save.Enabled = False
            .Cursor = Cursors.WaitCursor

            KapitelCt = 0

            ' The tab control's Tag is 0 while tabs are rebuilt and 1 once they are complete.
            .Tab_Kapitel.Tag = 0
            ' Disposing a page also removes it from the collection, so the loop runs from the last
            ' index down to keep the remaining indexes valid.
            For OldIdx As Integer = .Tab_Kapitel.TabPages.Count - 1 To 0 Step -1
                .Tab_Kapitel.TabPages(OldIdx).Dispose()
            Next
            .Tab_Kapitel.TabPages.Clear()

            With Form_Kapitelmanager
                With .dgv_Kapitelliste
                    ' Grid rows are walked in display order and each is checked against
                    ' SelectedRows, so the tabs follow chapter order and not the order in which
                    ' rows were clicked.
                    For i1 = 0 To .Rows.Count - 1
                        For Each Rows As DataGridViewRow In .SelectedRows
                            If Rows.Equals(.Rows(i1)) Then
                                Try
                                    KapID = Rows.Cells(0).Value
                                    KapNr2(i) = Rows.Cells(1).Value
                                    s = Rows.Cells(2).Value.ToString
                                    KapVersion2(i) = Rows.Cells(3).Value.ToString
                                    KapFertig2(i) = CLng(Rows.Cells(7).Value)

                                    KapID2(i) = KapID
                                    KapTitel2(i) = s
                                    i = i + 1
                                    InKapID = InKapID + 1
                                Catch
                                    Rows.Cells(0).Value = 0
                                End Try
                                Exit For
                            End If
                        Next
                    Next
                End With
                ' The loop below handles index InKapID as the "+" tab and does not take that tab's
                ' ID from this slot.
                KapID2(i) = 9999
            End With

            LastKapNr = 0
            ' Runs one step past the chapters. For example, with two selected chapters, tabs 0 and
            ' 1 load them and tab 2 becomes the "+" tab.
            For i1 = 0 To InKapID
                If i1 = InKapID Then
                    KapID = 0
                    ' The "+" tab gets an editor with ID 0, so it skips the database load and the
                    ' number-dependent formatting below.
                    s = "     +     "
                Else
                    KapID = KapID2(i1)
                    s = KapTitel2(i1)
                    ' The first chapter's ID is kept for Load_Notizen after the loop.
                    If i1 = 0 Then KapiDrin = KapID
                End If
                .Tab_Kapitel.TabPages.Add(s)

                ' For the "+" tab the number, version and finished flag come from the extra array
                ' slot, which still holds its default values.
                TE = Create_Editor(.Tab_Kapitel.TabPages(i1), KapID, KapNr2(i1), s, KapVersion2(i1), KapFertig2(i1), Worte)

                If Not IsNothing(TE) Then
                    sect = TE.Sections.GetItem

                    TE.AllowUndo = False

                    If KapID > 0 Then

                        Dim KapNr As String = ""
                        Dim KapVersion As String = ""
                        Dim rst As New ADODB.Recordset
                        Dim ls As LoadSettings

                        ls = New LoadSettings
                        ls.LoadSubTextParts = True
                        ls.LoadDocumentBackColor = True

                        DB_OpenForReading(False, False)

                        If ACC_ExecSelect("Select * from T02_Kapitel where T02_ID = " + KapID.ToString, rst) = 1 Then
                            KapNr = rst.Fields("T02_KapitelNr").Value.ToString
                            KapVersion = rst.Fields("T02_Version").Value.ToString
                            KapTxt = rst.Fields("T02_Text").Value.ToString

                            ' An empty stored text is not loaded, so the editor stays empty.
                            If KapTxt > "" Then
                                TE.Load(KapTxt, StringStreamType.RichTextFormat, ls)
                            End If
                            ' Only numbered chapters get a header, and only when the project
                            ' setting T01_ShowTitle is 1.
                            If CByte(KapNr) > 0 Then
                                If AKtPrjData.T01_ShowTitle = 1 Then InsertHeader(sect, s)
                            End If
                            ' Tab labels: the front matter shows only its title. A chapter that
                            ' repeats the previous tab's number also shows its version, cut to 10
                            ' characters plus "...". For example, chapter 3 with version
                            ' "Überarbeitung2" becomes "3. Title [Überarbeit...]". Because of the
                            ' grid order, the first version of a number shows no bracket.
                            If CByte(KapNr) = 0 Then
                                .Tab_Kapitel.TabPages(i1).Text = s + "    "
                            Else
                                If LastKapNr = CByte(KapNr) Then
                                    If Len(KapVersion) > 10 Then
                                        .Tab_Kapitel.TabPages(i1).Text = KapNr + ". " + s + " [" + Microsoft.VisualBasic.Left(KapVersion, 10) + "...]  "
                                    Else
                                        .Tab_Kapitel.TabPages(i1).Text = KapNr + ". " + s + " [" + KapVersion + "]  "
                                    End If
                                Else
                                    .Tab_Kapitel.TabPages(i1).Text = KapNr + ". " + s + "    "
                                End If
                            End If

                            rst.Close()
                        Else
                            MsgBox("Kapitel-Datensatz mit ID " + KapID.ToString + " nicht gefunden")
                        End If

                        CloseDBCon()

                        ' Leaves the cursor at the start with nothing selected after loading.
                        TE.Selection.Length = 0
                        ' ManEd is the first tab's editor, and the word count and toolbar setup
                        ' after the loop use it.
                        If i1 = 0 Then Form_Manuskript.ManEd = TE

                        If ProgramCategory > 1 Then Mark_Notizen()

                        ' Remembers this chapter's number so the next tab can detect a repeated
                        ' number, i.e. a version.
                        LastKapNr = CByte(KapNr)

                    End If

                    ' The paper size is set again after TE.Load, so the project's size is the one
                    ' that stays in effect.
                    For PapCt = 0 To UBound(PaperSizes)
                        If PaperSizes(PapCt).T42_ID = AKtPrjData.T01_PapierformatRef Then
                            TE.PageSize.Width = PaperSizes(PapCt).T42_Breite
                            TE.PageSize.Height = PaperSizes(PapCt).T42_Laenge
                            Exit For
                        End If
                    Next

                    ' The front matter and the "+" tab both have number 0, so they keep the
                    ' editor's indents and spacing as they are.
                    If (KapNr2(i1) <> 0) Then

                        Dim I3 As Integer
                        Dim newp As Boolean
                        Dim pa As Paragraph

                        I3 = MmToTwips(AKtPrjData.T01_EinzugLinks)
                        TE.ParagraphFormat.LeftIndent = I3
                        TE.ParagraphFormat.HangingIndent = -I3

                        newp = False
                        ' The first paragraph gets no indent, and every following paragraph gets
                        ' the project's indent pair.
                        For Each pa In TE.Paragraphs
                            If newp Then
                                pa.Format.LeftIndent = I3
                                pa.Format.HangingIndent = -I3
                            Else
                                newp = True
                                pa.Format.LeftIndent = 0
                                pa.Format.HangingIndent = 0
                            End If
                        Next

                        TE.ParagraphFormat.LineSpacing = AKtPrjData.T01_Zeilenabstand

                        TE.ParagraphFormat.TopDistance = MmToTwips(AKtPrjData.T01_AbsatzAbstandVor)
                        TE.ParagraphFormat.BottomDistance = MmToTwips(AKtPrjData.T01_AbsatzAbstandNach)

                        TE.BackColor = Color.FromArgb(AKtPrjData.T01_Papierfarbe)
                        TE.Font = New Font(AKtPrjData.T01_Body_Fontname, AKtPrjData.T01_Body_FontSize, FontStyle.Regular)

                    End If


                    ' Quote style 0 leaves the text unchanged; 1, 2 and 3 convert the quotation
                    ' marks as below.
                    If AKtPrjData.T01_Anfuehrungszeichen > 0 Then

                        ' The opening/closing toggle restarts for every tab, so the pairing is
                        ' counted per chapter.
                        OffQMark = False

                        ' Style 1 turns the chevrons and the characters from Chr(132) and Chr(147)
                        ' into the plain double quote.
                        If AKtPrjData.T01_Anfuehrungszeichen = 1 Then
                            selt = ChrW(187) ' »
                            FindAndReplace(TE, selt, DefaultQMark)
                            selt = ChrW(171) ' «
                            FindAndReplace(TE, selt, DefaultQMark)
                            selt = Chr(132).ToString
                            FindAndReplace(TE, selt, DefaultQMark)
                            selt = Chr(147).ToString
                            FindAndReplace(TE, selt, DefaultQMark)
                        End If

                        ' Style 2 first maps the Chr(132) and Chr(147) characters to » and «, then
                        ' replaces the remaining plain quotes alternately with » and «. For
                        ' example, "a" "b" becomes »a« »b«.
                        If AKtPrjData.T01_Anfuehrungszeichen = 2 Then

                            selt = Chr(132).ToString
                            FindAndReplace(TE, selt, ChrW(187))
                            selt = Chr(147).ToString
                            FindAndReplace(TE, selt, ChrW(171))

                            startpos = 0
                            ' startpos is not advanced, because each hit is replaced and the next
                            ' Find from the same position reaches the following quote. The loop
                            ' ends once Find returns a negative position.
                            Do While startpos >= 0
                                startpos = TE.Find(DefaultQMark, startpos, FindOptions.NoMessageBox)
                                If startpos >= 0 Then
                                    If OffQMark Then
                                        TE.Selection.Text = ChrW(171)
                                    Else
                                        TE.Selection.Text = ChrW(187)
                                    End If
                                    OffQMark = Not OffQMark
                                End If
                            Loop

                        End If

                        ' Style 3 works the other way: chevrons become the Chr(132) and Chr(147)
                        ' characters, and plain quotes alternate between those two.
                        If AKtPrjData.T01_Anfuehrungszeichen = 3 Then
                            selt = ChrW(187)
                            FindAndReplace(TE, selt, Chr(132).ToString)
                            selt = ChrW(171)
                            FindAndReplace(TE, selt, Chr(147).ToString)

                            startpos = 0
                            Do While startpos >= 0
                                startpos = TE.Find(DefaultQMark, startpos, FindOptions.NoMessageBox)
                                If startpos >= 0 Then
                                    If OffQMark Then
                                        TE.Selection.Text = Chr(147)
                                    Else
                                        TE.Selection.Text = Chr(132)
                                    End If
                                    OffQMark = Not OffQMark
                                End If
                            Loop
                        End If

                    End If

                    ' Section margins come from the project data; the page is always set to
                    ' portrait.
                    With sect
                        .Format.PageMargins.Top = AKtPrjData.T01_Rand_oben
                        .Format.PageMargins.Left = AKtPrjData.T01_Rand_links
                        .Format.PageMargins.Right = AKtPrjData.T01_Rand_rechts
                        .Format.PageMargins.Bottom = AKtPrjData.T01_Rand_unten
                        .Format.Landscape = False
                    End With
                End If

                ' Undo is switched on again only after all programmatic changes to this tab are
                ' done.
                TE.AllowUndo = True

            Next i1

            .Tab_Kapitel.PerformLayout()
            .Tab_Kapitel.Tag = 1
            ' Opens the first chapter's tab.
            .Tab_Kapitel.SelectedIndex = 0

            S1_Suchen.Find_Datenbankobjekte()

            ' Notizen laden
            S1_Notizen.Load_Notizen(PrjID, KapiDrin)

            ' Passes True when the first tab is the front matter (number 0).
            Seite_1.S1_Manuskript.SwitchToolbarFunction(KapNr2(0) = 0)

            .tscb_Font.SelectedItem = "Calibri"
            .tscb_FontSize.Text = "12"
            .tsbtn_Save.Enabled = False

            ' Writes the word and character counts of the first tab's editor into the label named
            ' "Wortzähler" inside the status bar that Find_Control returns.
            Dim FindStatusLine As NorvoZo.StatusBar = CType(S1_Suchen.Find_Control("StatusZeile"), NorvoZo.StatusBar)
            If Not IsNothing(FindStatusLine) Then
                For Each ctr As Control In CType(FindStatusLine, Control).Controls
                    If ctr.Name = "Wortzähler" Then
                        Dim WCT As Label = CType(ctr, Label)
                        WCT.Text = "Wörter:  " & S1_Suchen.CountWords(Form_Manuskript.ManEd) & "  |  Zeichen:  " & Form_Manuskript.ManEd.TextChars.Count
                        WCT.BringToFront()
                    End If
                Next
            End If

            .Cursor = Cursors.Arrow

            ' Cleared before Show, so handlers that run from showing the form see the load as
            ' finished.
            LoadingManuskript = False

            Form_Manuskript.Show()

        End With

        ' Runs after Show, so the layout is computed for the visible form.
        Form_Manuskript_Resize()

        With Form_Schreibtisch
            .pic_Manuskript.Visible = True
            .btx_Manuskript.Text = " Manuskript"
            .btx_Manuskript.Visible = True
        End With
        Form_Manuskript.BringToFront()

        FirstChangeEvent = True

    End Sub

    ''' <summary>
    ''' Saves the RTF of the tab whose KL_ID equals Kap_ID. Selections in the character, place and
    ''' object grids are cleared first. Every header is removed before saving, so T02_Text holds no
    ''' header, and the header text becomes the stored title, cut to 250 characters. Page, word and
    ''' character counts are updated, and the header is rebuilt afterwards when the settings ask for
    ''' one. Returns False only when the record is missing.
    ''' </summary>
    Function Save_KapitelText(ByVal Kap_ID As Long) As Boolean
        Dim rst As New ADODB.Recordset
        Dim Number As Integer
        Dim j As Integer = 0
        Dim ctl As Control
        Dim ManEd As TextControl = Nothing
        Dim KapTxt As String = ""
        Dim KapiHeader As String = ""
        Dim hf As HeaderFooter
        Dim sect As Section
        Dim listItem As ty_KapitelListItem
        Dim Worte As Long = 0

        ' ========== Markierungen in Charakterdatengrids zurücksetzen
        Dim selRow As String

        ' For each of the three grids, the selection is dropped and Remove_Karteimarkierungen is
        ' called with the row's key and a type: 0 for characters, 1 for places, 2 for objects.
        For Each r As DataGridViewRow In Form_Manuskript.dgv_Charaktere.SelectedRows
            r.Selected = False
            selRow = r.Cells(0).Value.ToString
            Remove_Karteimarkierungen(selRow, 0)
        Next

        For Each r1 As DataGridViewRow In Form_Manuskript.dgv_Orte.SelectedRows
            r1.Selected = False
            selRow = r1.Cells(0).Value.ToString
            Remove_Karteimarkierungen(selRow, 1)
        Next
        For Each r2 As DataGridViewRow In Form_Manuskript.dgv_Objekte.SelectedRows
            r2.Selected = False
            selRow = r2.Cells(0).Value.ToString
            Remove_Karteimarkierungen(selRow, 2)
        Next
        ' =================================================================================

        With Form_Manuskript.Tab_Kapitel

            For Number = 0 To .TabPages.Count - 1
                listItem = .TabPages(Number).Tag
                If Kap_ID = listItem.KL_ID Then
                    For j = 0 To .TabPages(Number).Controls.Count - 1
                        ctl = .TabPages(Number).Controls(j)
                        ' Editors are found through the "Texteditor" name prefix given in
                        ' Create_Editor.
                        If Left(ctl.Name, 10) = "Texteditor" Then
                            ManEd = ctl
                            sect = ManEd.Sections.GetItem()
                            hf = sect.HeadersAndFooters.GetItem(HeaderFooterType.Header)
                            If Not IsNothing(hf) Then
                                ' The header text is read before removal; it becomes the title
                                ' written to T02_Titel below.
                                KapiHeader = hf.Selection.Text
                                ' check for more than one header
                                While Not IsNothing(hf)
                                    sect.HeadersAndFooters.Remove(HeaderFooterType.Header)
                                    hf = sect.HeadersAndFooters.GetItem(HeaderFooterType.Header)
                                End While
                            End If
                            ManEd.Save(KapTxt, StringStreamType.RichTextFormat)

                            ' With an empty result nothing is written, and the header removed
                            ' above is not created again.
                            If KapTxt > "" Then

                                ' Makes sure the stored text ends with a line break.
                                If Right(KapTxt, 2) <> vbCrLf Then KapTxt += vbCrLf

                                DB_OpenForWriting(False)

                                ' Daten in Tabelle T02_Kapitel speichern
                                If ACC_ExecSelect("Select * from T02_Kapitel where (T02_ID = " + Kap_ID.ToString + ")", rst) = 1 Then
                                    rst.Fields("T02_Text").Value = KapTxt
                                    If KapiHeader > "" Then
                                        ' For example, a header of 260 characters is stored as its
                                        ' first 250 characters.
                                        If Len(KapiHeader) > 250 Then
                                            MsgBox("Kapiteltitel ist zu lang! Wird auf 250 Zeichen gekürzt.")
                                            KapiHeader = Microsoft.VisualBasic.Left(KapiHeader, 250)
                                        End If
                                        ' The title field is written only when the text actually
                                        ' differs.
                                        If rst.Fields("T02_Titel").Value.ToString <> KapiHeader Then
                                            rst.Fields("T02_Titel").Value = KapiHeader
                                        End If
                                    End If
                                    rst.Fields("T02_ChangedOn").Value = Now()
                                    Worte = CountWords(ManEd)
                                    rst.Fields("T02_AnzahlSeiten").Value = ManEd.Pages
                                    rst.Fields("T02_AnzahlWorte").Value = Worte
                                    rst.Fields("T02_AnzahlZeichen").Value = ManEd.TextChars.Count
                                    rst.Update()
                                    rst.Close()

                                    ' The connection is closed before the header is rebuilt,
                                    ' because that step only touches the editor.
                                    CloseDBCon()

                                    ' Kap-Header aufbereiten (nach Einstellungen TITEL ANZEIGEN)
                                    If listItem.KL_Nr > 0 AndAlso AKtPrjData.T01_ShowTitle = 1 Then
                                        hf = sect.HeadersAndFooters.GetItem(HeaderFooterType.Header)
                                        If IsNothing(hf) Then
                                            sect.HeadersAndFooters.Add(HeaderFooterType.Header)
                                            hf = sect.HeadersAndFooters.GetItem(HeaderFooterType.Header)
                                        End If
                                        With hf.Selection
                                            .ForeColor = Color.Black
                                            .FontName = AKtPrjData.T01_HL_Fontname
                                            .FontSize = CInt(AKtPrjData.T01_HL_FontSize * 20)
                                            ' The style bits are turned into explicit True or
                                            ' False, so a style without bold also clears bold.
                                            .Bold = If(AKtPrjData.T01_HL_FontStyle And 1, True, False)
                                            .Italic = If(AKtPrjData.T01_HL_FontStyle And 2, True, False)
                                            Select Case AKtPrjData.T01_HL_Align
                                                Case 0
                                                    .ParagraphFormat.Alignment = HorizontalAlignment.Left
                                                Case 1
                                                    .ParagraphFormat.Alignment = HorizontalAlignment.Center
                                                Case 2
                                                    .ParagraphFormat.Alignment = HorizontalAlignment.Right
                                            End Select
                                            .Text = KapiHeader
                                        End With
                                    End If

                                Else
                                    MsgBox("Kapitel-Datensatz mit ID " + Kap_ID.ToString + " nicht gefunden", MsgBoxStyle.Exclamation, " # DATENBANK-FEHLER # ")
                                    CloseDBCon()
                                    Return False
                                End If
                            End If
                        End If
                    Next
                End If
            Next

        End With

        Return True

    End Function

    ''' <summary>
    ''' Stores the current project as the last opened one and flags each of its chapters in
    ''' T02_Loaded: 1 if a tab is open for it, 0 otherwise. Load_Kapitelliste mode 0 uses this flag
    ''' to preselect rows. Nothing happens unless Form_Manuskript is active, and the flags are left
    ''' untouched while the manager grid is empty.
    ''' </summary>
    Sub Save_LastLoadedKapitel()

        Dim rs As New Recordset
        Dim i As Integer = 0
        Dim LastKapFound As Boolean
        Dim KapID, NewLastKap As Long

        If Not Form_Manuskript.FormActive Then Exit Sub

        DB_OpenForWriting(False)

        ' Writes the current project ID to T00_LastProjekt, and the reopen button keeps the same
        ' ID in its Tag.
        SetDBTableValue1("T00_System", 1, "T00_LastProjekt", CInt(Form_Schreibtisch.t_PRJ_ID.Text), False)
        Form_Schreibtisch.tsbtn_Open_LastProject.Enabled = True
        Form_Schreibtisch.tsbtn_Open_LastProject.Tag = Form_Schreibtisch.t_PRJ_ID.Text
        ' This query has no T02_Filter condition, so logically deleted chapters are flagged as
        ' well, in this case with 0.
        If ACC_ExecSelect("Select * from T02_Kapitel where T02_ProjektRef = " + CLng(Val(Form_Schreibtisch.t_PRJ_ID.Text)).ToString + " order by T02_KapitelNr asc", rs) > 0 Then
            If Not Form_Kapitelmanager.dgv_Kapitelliste.Rows.Count = 0 Then
                Dim listItem As ty_KapitelListItem

                While Not rs.EOF
                    NewLastKap = rs.Fields("T02_ID").Value
                    LastKapFound = False
                    For i = 0 To Form_Manuskript.Tab_Kapitel.TabPages.Count - 1
                        Try
                            listItem = Form_Manuskript.Tab_Kapitel.TabPages(i).Tag
                        Catch
                            Continue For
                        End Try
                        KapID = listItem.KL_ID
                        If NewLastKap = KapID Then
                            LastKapFound = True
                            Exit For
                        End If
                    Next
                    If LastKapFound Then
                        rs.Fields("T02_Loaded").Value = 1
                    Else
                        rs.Fields("T02_Loaded").Value = 0
                    End If
                    rs.MoveNext()
                End While
                ' All changed rows are written together in one batch.
                rs.UpdateBatch()
            End If
            rs.Close()
        End If
        CloseDBCon()

    End Sub

    ''' <summary>
    ''' Moves every selected chapter one number up (Direction 1) or down (Direction 2) by swapping
    ''' numbers with its neighbour, including every version that shares either number. The selected
    ''' IDs go to SelKaps first, so the reload at the end selects the same chapters again. Downward
    ''' moves are processed from the bottom so that a block moves together. For example, with A=3,
    ''' B=4, C=5 and A and B moved down, B and C swap first and then A and C, which gives A=4, B=5,
    ''' C=3.
    ''' </summary>
    Sub MoveKapitel(ByVal Direction As Integer)
        ' Direction 1 = Kapitel eins nach oben
        '           2 = Kapitel eins nach unten

        Dim rst As New ADODB.Recordset
        Dim rs As New ADODB.Recordset
        Dim Rows As DataGridViewRow
        Dim i As Integer = 0
        Dim AktKapNr As Integer = 0
        Dim NewKapNr As Integer = 0
        Dim SelCt As Integer = 0

        With Form_Kapitelmanager.dgv_Kapitelliste

            ' All 101 slots are cleared so the 0 end marker directly follows the new entries.
            For i = 0 To 100
                SelKaps(i) = 0
            Next i

            For Each Rows In .SelectedRows
                SelKaps(SelCt) = Rows.Cells(0).Value
                SelCt += 1
            Next

            DB_OpenForWriting(False)

            If Direction = 1 Then
                For i = 0 To .Rows.Count - 1
                    For Each Rows In .SelectedRows
                        If Rows.Equals(.Rows(i)) Then

                            Dim KapID As Long = .Rows(i).Cells(0).Value
                            AktKapNr = .Rows(i).Cells(1).Value
                            Dim KapTitel As String = .Rows(i).Cells(3).Value.ToString
                            ' Number 1 is the upper limit because 0 belongs to the front matter.
                            If AktKapNr > 1 Then
                                NewKapNr = AktKapNr - 1
                                ' Both groups are selected before either is renumbered; a later
                                ' select of the current number would pick up rows just moved to
                                ' it.
                                ACC_ExecSelect("Select * from T02_Kapitel where T02_ProjektRef = " + CLng(Val(Form_Kapitelmanager.t_PRJ_ID.Text)).ToString + " and (T02_KapitelNr = " + NewKapNr.ToString + ") and (T02_Filter = 0)", rs)
                                ACC_ExecSelect("Select * from T02_Kapitel where T02_ProjektRef = " + CLng(Val(Form_Kapitelmanager.t_PRJ_ID.Text)).ToString + " and (T02_KapitelNr = " + AktKapNr.ToString + ") and (T02_Filter = 0)", rst)
                                While rs.EOF = False
                                    rs.Fields("T02_KapitelNr").Value = AktKapNr
                                    rs.MoveNext()
                                End While
                                rs.UpdateBatch()
                                rs.Close()
                                While rst.EOF = False
                                    rst.Fields("T02_KapitelNr").Value = NewKapNr
                                    rst.MoveNext()
                                End While
                                rst.UpdateBatch()
                                rst.Close()
                                ' Leaves the inner loop once this grid row has been handled.
                                Exit For
                            Else
                                MsgBox("Kapitel kann nicht weiter nach oben verschoben werden!", MsgBoxStyle.Exclamation, " ! ! WARNUNG ! !")
                                GoTo Schluss  ' sind wir fertig
                            End If
                        End If
                    Next
                Next

            End If

            If Direction = 2 Then
                For i = .Rows.Count - 1 To 0 Step -1
                    For Each Rows In .SelectedRows
                        If Rows.Equals(.Rows(i)) Then
                            ' The limit here is the last grid row, not a number value.
                            If i < .Rows.Count - 1 Then
                                Dim KapID As Long = .Rows(i).Cells(0).Value
                                AktKapNr = .Rows(i).Cells(1).Value
                                NewKapNr = AktKapNr + 1
                                ACC_ExecSelect("Select * from T02_Kapitel where T02_ProjektRef = " + CLng(Val(Form_Kapitelmanager.t_PRJ_ID.Text)).ToString + " and (T02_KapitelNr = " + AktKapNr.ToString + ") and (T02_Filter = 0)", rs)
                                ACC_ExecSelect("Select * from T02_Kapitel where T02_ProjektRef = " + CLng(Val(Form_Kapitelmanager.t_PRJ_ID.Text)).ToString + " and (T02_KapitelNr = " + NewKapNr.ToString + ") and (T02_Filter = 0)", rst)
                                While rs.EOF = False
                                    rs.Fields("T02_KapitelNr").Value = NewKapNr
                                    rs.MoveNext()
                                End While
                                rs.UpdateBatch()
                                rs.Close()
                                While rst.EOF = False
                                    rst.Fields("T02_KapitelNr").Value = AktKapNr
                                    rst.MoveNext()
                                End While
                                rst.UpdateBatch()
                                rst.Close()
                                Exit For
                            Else
                                MsgBox("Kapitel kann nicht weiter nach unten verschoben werden!", MsgBoxStyle.Exclamation, " ! ! WARNUNG ! !")
                                GoTo Schluss  ' sind wir fertig
                            End If
                        End If
                    Next
                Next

            End If
        End With
' Every path, including the warnings, ends here, so the connection is closed and the list reloaded
' with the previous selection.
Schluss:

        CloseDBCon()
        Load_Kapitelliste(Form_Schreibtisch.t_PRJ_ID.Text, Form_Kapitelmanager.dgv_Kapitelliste, 2)

    End Sub

    ''' <summary>
    ''' Applies the current project layout to one open editor: page size, paper colour, margins from
    ''' Form_Projekt's numeric fields, header and body fonts, indents, paragraph spacing, the quote
    ''' style from Form_Projekt's radio buttons, and finally whether the header is present. Exits
    ''' with a message if the editor has no section.
    ''' </summary>
    Private Sub Update_Kapitel(ByVal TE As TextControl, ByVal KapitelTitel As String, ByVal KapNr As Integer)
        Dim sect As Section = Nothing
        Dim hftype As HeaderFooterType
        Dim hf As HeaderFooter = Nothing
        Dim SearchPos As Integer = 0
        Dim NewQuote As Boolean = False
        Dim NewIndentRaw As Integer = 0
        Dim newp As Boolean
        Dim pa As Paragraph
        Dim TopDist As Integer = 0
        Dim BottomDist As Integer = 0
        Dim selt As String = ""

        TE.Focus()

        sect = TE.Sections.GetItem

        If sect Is Nothing Then
            MsgBox("Sections-Objekt ist nicht instanziiert", MsgBoxStyle.Exclamation, " # SYSTEMFEHLER # ")
            Exit Sub
        End If

        For i As Integer = 0 To UBound(PaperSizes)
            If PaperSizes(i).T42_ID = AKtPrjData.T01_PapierformatRef Then
                TE.PageSize.Width = PaperSizes(i).T42_Breite
                TE.PageSize.Height = PaperSizes(i).T42_Laenge
                Exit For
            End If
        Next

        TE.BackColor = Color.FromArgb(AKtPrjData.T01_Papierfarbe)
        With sect
            ' Margins are read from the project form's numeric fields, while the other values come
            ' from AKtPrjData.
            .Format.PageMargins.Left = Form_Projekt.nud_links.Value
            .Format.PageMargins.Right = Form_Projekt.nud_rechts.Value
            .Format.PageMargins.Top = Form_Projekt.nud_oben.Value
            .Format.PageMargins.Bottom = Form_Projekt.nud_unten.Value
            .Format.Landscape = False
        End With

        If KapNr > 0 Then
            hftype = HeaderFooterType.Header
            hf = sect.HeadersAndFooters.GetItem(hftype)
            If Not IsNothing(hf) Then
                ' The header is activated around each edit of its selection and deactivated
                ' afterwards.
                hf.Activate()
                If Not IsNothing(hf.Selection) Then
                    With hf.Selection
                        ' Selects the entire header text so the font applies to all of it.
                        .Start = 0
                        .Length = Len(.Text)
                        .FontName = AKtPrjData.T01_HL_Fontname
                        .FontSize = CInt(AKtPrjData.T01_HL_FontSize * 20)
                    End With
                End If
                hf.Deactivate()
            End If
        End If

        ' The body font and size are applied to the whole text; the size uses the same ×20 scale
        ' as the header.
        TE.SelectAll()
        TE.Selection.FontName = AKtPrjData.T01_Body_Fontname
        TE.Selection.FontSize = CInt(AKtPrjData.T01_Body_FontSize * 20)

        ' correct the indents

        newp = False
        NewIndentRaw = S1_GlobalFunctions.MmToTwips(AKtPrjData.T01_EinzugLinks)

        ' The first paragraph keeps its current indent here, and all later ones get the project
        ' indent pair.
        For Each pa In TE.Paragraphs
            If newp Then
                pa.Format.LeftIndent = NewIndentRaw
                pa.Format.HangingIndent = -NewIndentRaw
            Else
                newp = True
            End If
        Next

        TopDist = S1_GlobalFunctions.MmToTwips(AKtPrjData.T01_AbsatzAbstandVor)
        BottomDist = S1_GlobalFunctions.MmToTwips(AKtPrjData.T01_AbsatzAbstandNach)
        TE.ParagraphFormat.TopDistance = TopDist
        TE.ParagraphFormat.BottomDistance = BottomDist

        For Each pa In TE.Paragraphs
            With pa
                .Format.LineSpacing = AKtPrjData.T01_Zeilenabstand
                .Format.TopDistance = TopDist
                .Format.BottomDistance = BottomDist
            End With
        Next

        ' Same conversions as the stored quote styles in Load_Selected_Kapitel, chosen here by
        ' radio button; the chevron and upper/lower options are checked separately inside the Else
        ' branch.
        If Form_Projekt.rb_normal.Checked Then
            selt = ChrW(187)
            S1_Suchen.FindAndReplace(TE, selt, Chr(34).ToString)
            selt = ChrW(171)
            S1_Suchen.FindAndReplace(TE, selt, Chr(34).ToString)
            selt = Chr(132).ToString
            S1_Suchen.FindAndReplace(TE, selt, Chr(34).ToString)
            selt = Chr(147).ToString
            S1_Suchen.FindAndReplace(TE, selt, Chr(34).ToString)
        Else
            If Form_Projekt.rb_Chevrons.Checked Then
                selt = Chr(132).ToString
                S1_Suchen.FindAndReplace(TE, selt, ChrW(187))
                selt = Chr(147).ToString
                S1_Suchen.FindAndReplace(TE, selt, ChrW(171))

                SearchPos = 0
                Do While SearchPos >= 0
                    SearchPos = TE.Find(Chr(34).ToString, SearchPos, FindOptions.NoMessageBox)
                    If SearchPos >= 0 Then
                        If NewQuote Then
                            TE.Selection.Text = ChrW(171)
                        Else
                            TE.Selection.Text = ChrW(187)
                        End If
                        NewQuote = Not NewQuote
                    End If
                Loop

            End If
            If Form_Projekt.rb_ObenUnten.Checked Then
                selt = ChrW(187)
                S1_Suchen.FindAndReplace(TE, selt, Chr(132).ToString)
                selt = ChrW(171)
                S1_Suchen.FindAndReplace(TE, selt, Chr(147).ToString)

                SearchPos = 0
                Do While SearchPos >= 0
                    SearchPos = TE.Find(Chr(34).ToString, SearchPos, FindOptions.NoMessageBox)
                    If SearchPos >= 0 Then
                        If NewQuote Then
                            TE.Selection.Text = Chr(147)
                        Else
                            TE.Selection.Text = Chr(132)
                        End If
                        NewQuote = Not NewQuote
                    End If
                Loop
            End If
        End If

        If KapNr > 0 Then
            hftype = HeaderFooterType.Header
            hf = sect.HeadersAndFooters.GetItem(hftype)
            If Not IsNothing(hf) Then
                hf.Activate()
                If Not IsNothing(hf.Selection) Then
                    With hf.Selection
                        .Bold = If((AKtPrjData.T01_HL_FontStyle And 1) <> 0, True, False)
                        .Italic = If((AKtPrjData.T01_HL_FontStyle And 2) <> 0, True, False)
                    End With
                End If
                hf.Deactivate()
            End If
        End If

        If KapNr > 0 Then
            hftype = HeaderFooterType.Header
            hf = sect.HeadersAndFooters.GetItem(hftype)
            If Not IsNothing(hf) Then
                hf.Activate()
                If Not IsNothing(hf.Selection) Then
                    With hf.Selection
                        Select Case AKtPrjData.T01_HL_Align
                            Case 0
                                .ParagraphFormat.Alignment = HorizontalAlignment.Left
                            Case 1
                                .ParagraphFormat.Alignment = HorizontalAlignment.Center
                            Case 2
                                .ParagraphFormat.Alignment = HorizontalAlignment.Right
                        End Select
                    End With
                End If
                hf.Deactivate()
            End If
        End If

        ' Final header state: with T01_ShowTitle = 1, a missing header is inserted for numbered
        ' chapters and the method returns, while an existing header is kept. With any other
        ' setting an existing header is removed.
        hftype = HeaderFooterType.Header
        hf = sect.HeadersAndFooters.GetItem(hftype)

        If AKtPrjData.T01_ShowTitle = 1 Then
            If IsNothing(hf) Then
                If KapNr > 0 Then
                    InsertHeader(sect, KapitelTitel)
                    Exit Sub
                End If
                sect.HeadersAndFooters.Remove(hftype)
            End If

        Else    ' no Kapiteltitel
            If Not IsNothing(hf) Then
                sect.HeadersAndFooters.Remove(hftype)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Saves the project settings, reloads its metadata, then runs Update_Kapitel and
    ''' Save_KapitelText for every open numbered chapter, so the layout change is applied to the
    ''' text and stored. Form_Projekt.Loading is True for the whole run.
    ''' </summary>
    Sub Update_PaperValues()
        Dim AktTabPage As TabPage
        Dim AktKapNr As Integer
        Dim ManEd As TextControl = Nothing
        Dim ls As New LoadSettings
        Dim ctr As Control
        Dim listItem As ty_KapitelListItem
        Dim Number As Integer = 0
        Dim rst As New ADODB.Recordset
        Dim KapCt As Integer = 0
        Dim KapID2(1) As Long
        Dim KapLd(1) As Boolean
        Dim AKT As Integer = 0
        Dim Tab_idx As Integer = 0

        With Form_Projekt
            Tab_idx = Form_Manuskript.Tab_Kapitel.SelectedIndex
            .Loading = True
        End With

        ' Save_Projekt runs before Load_ProjektMetaData, so the metadata reloaded for the project
        ' reflects the state just saved.
        Save_Projekt()

        Form_Manuskript.tsbtn_Save.Enabled = False

        Load_ProjektMetaData(Form_Schreibtisch.t_PRJ_ID.Text)

        DB_OpenForReading(False, False)

        KapCt = ACC_ExecSelect("Select T02_ID, T02_KapitelNr, T02_Titel, T02_Filter, T02_ProjektRef from T02_Kapitel where " _
                & "(T02_ProjektRef = " + CLng(Val(Form_Schreibtisch.t_PRJ_ID.Text)).ToString + ") And (T02_Filter = 0) order by T02_KapitelNr asc", rst)

        If KapCt > 0 Then
            ' The arrays are sized KapCt + 1 and used from index 1 to KapCt.
            ReDim KapID2(KapCt)
            ReDim KapLd(KapCt)

            For AKT = 1 To KapCt
                KapID2(AKT) = rst.Fields("T02_ID").Value
                KapLd(AKT) = False
                rst.MoveNext()
            Next AKT
        End If

        CloseDBCon()

        ' set the margin
        For Each AktTabPage In Form_Manuskript.Tab_Kapitel.TabPages

            listItem = AktTabPage.Tag
            For AKT = 1 To KapCt
                If KapID2(AKT) = listItem.KL_ID Then
                    KapLd(AKT) = True
                End If
            Next AKT

            AktKapNr = listItem.KL_Nr

            ' Tabs numbered 0, which are the front matter and the "+" tab, are skipped.
            If AktKapNr <> 0 Then
                For Number = 0 To AktTabPage.Controls.Count - 1
                    ctr = AktTabPage.Controls(Number)
                    If Left(ctr.Name, 10) = "Texteditor" Then
                        ManEd = ctr
                        Exit For
                    End If
                Next
                If Not IsNothing(ManEd) Then
                    ManEd.AllowUndo = False

                    ' Only tabs with a real chapter ID are reformatted and saved.
                    If listItem.KL_ID > 0 Then
                        Update_Kapitel(ManEd, listItem.KL_Titel, listItem.KL_Nr)
                        Save_KapitelText(listItem.KL_ID)
                    End If

                    ManEd.AllowUndo = True
                Else
                    MsgBox("Keinen Texteditor auf diesem Register [" & AktTabPage.Text & "] gefunden!", MsgBoxStyle.Exclamation, " # SYSTEMFEHLER # ")
                End If
            End If

        Next
        Form_Manuskript.tsbtn_Save.Enabled = False
        Form_Projekt.Loading = False

    End Sub

    ''' <summary>
    ''' Deletes logically by setting T02_Filter to 1. Every list, number, backup and move query in
    ''' this module selects only T02_Filter = 0, so the chapter disappears from them while its row
    ''' and text stay in the table.
    ''' </summary>
    Sub Delete_Kapitel(ByVal Kap_ID As Long, ByVal DeleteAll As Boolean)
        Dim rst As New ADODB.Recordset
        Dim ls As New LoadSettings

        DB_OpenForWriting(False)

        ' logisch löschen
        If ACC_ExecSelect("Select * from T02_Kapitel where T02_ID = " + Kap_ID.ToString, rst) = 1 Then
            rst.Fields("T02_Filter").Value = 1
            rst.Update()
            rst.Close()
        Else
            MsgBox("Kapitel mit ID=" + Kap_ID.ToString + " wurde nicht gefunden!", MsgBoxStyle.Exclamation, " # DATENBANK-FEHLER # ")
        End If

        CloseDBCon()

    End Sub

    ''' <summary>
    ''' Gives the project's non-deleted chapters consecutive numbers in their current order. The
    ''' front matter keeps 0, and the first numbered chapter becomes 1. For example, 0, 2, 5, 5
    ''' becomes 0, 1, 2, 3, so versions that shared a number are split apart. Without front matter,
    ''' 2 and 5 become 1 and 2.
    ''' </summary>
    Sub ReNumber_Kapitel(ByVal PRJ_ID As String)

        Dim rst As New ADODB.Recordset
        Dim KapNr As Integer = 0

        DB_OpenForWriting(False)

        If ACC_ExecSelect("Select * from T02_Kapitel where (T02_ProjektRef =" + CLng(Val(PRJ_ID)).ToString + ") and (T02_Filter = 0) order by T02_KapitelNr asc", rst) > 0 Then
            While rst.EOF = False
                ' The jump to 1 happens only while KapNr is still 0 and the first row already has
                ' a number above 0, so a leading front matter takes 0.
                If KapNr = 0 And CByte(rst.Fields("T02_KapitelNr").Value) > 0 Then
                    KapNr = 1
                End If
                rst.Fields("T02_KapitelNr").Value = KapNr
                rst.MoveNext()
                KapNr += 1
            End While
            rst.UpdateBatch()
            rst.Close()
        End If

        CloseDBCon()

    End Sub

    ''' <summary>
    ''' Writes each non-deleted chapter of the project as a block framed by "## KAPITEL" and "##
    ''' KAPITEL ENDE", with key=value lines and the chapter's notes between them. The project notes
    ''' follow at the end under "## PROJEKTNOTIZEN" with chapter key -1. Restore_Kapitel reads these
    ''' keys in the same order, so the order must match on both sides.
    ''' </summary>
    Function Backup_Kapitel(ByVal PRJ_ID As Long, ByRef TF As StreamWriter, ByVal BackupRootPath As String) As Boolean
        Dim rst As New ADODB.Recordset
        Dim strText As String
        Dim sw As StreamWriter

        DB_OpenForReading(False, False)

        With Form_Projekt
            If ACC_ExecSelect("Select * from T02_Kapitel where (T02_ProjektRef = " + PRJ_ID.ToString + ") and (T02_Filter = 0)", rst) > 0 Then

                While rst.EOF = False
                    TF.WriteLine("## KAPITEL")
                    TF.WriteLine("T02_ID=" + rst.Fields("T02_ID").Value.ToString)
                    TF.WriteLine("T02_KapitelNr=" + rst.Fields("T02_KapitelNr").Value.ToString)
                    TF.WriteLine("T02_KapitelColor=" + rst.Fields("T02_KapitelColor").Value.ToString)
                    TF.WriteLine("T02_Titel=" + rst.Fields("T02_Titel").Value.ToString)
                    TF.WriteLine("T02_AnzahLSeiten=" + rst.Fields("T02_AnzahLSeiten").Value.ToString)
                    TF.WriteLine("T02_AnzahlWorte=" + rst.Fields("T02_AnzahlWorte").Value.ToString)
                    TF.WriteLine("T02_AnzahlZeichen=" + rst.Fields("T02_AnzahlZeichen").Value.ToString)
                    TF.WriteLine("T02_AngelegtAm=" + rst.Fields("T02_AngelegtAm").Value.ToString)

                    ' Dateiname für Kapiteltext erzeugen
                    strText = "Kapitel_" & rst.Fields("T02_ID").Value.ToString & ".rtf"
                    ' Text and summary go to separate RTF files in the backup folder, and only the
                    ' file name goes into the list. The name depends on the chapter ID.
                    sw = File.CreateText(BackupRootPath & "\" + strText)
                    sw.Write(rst.Fields("T02_Text").Value.ToString)
                    sw.Close()
                    TF.WriteLine("T02_Text=" & strText)

                    ' Dateiname für Kurzfassung erzeugen
                    strText = "Kapitelkurzfassung_" & rst.Fields("T02_ID").Value.ToString & ".rtf"
                    sw = File.CreateText(BackupRootPath + "\" + strText)
                    sw.Write(rst.Fields("T02_Kurzfassung").Value.ToString)
                    sw.Close()
                    TF.WriteLine("T02_Kurzfassung=" & strText)

                    TF.WriteLine("T02_Export=" + rst.Fields("T02_Export").Value.ToString)
                    TF.WriteLine("T02_ShowTitle=" + rst.Fields("T02_ShowTitle").Value.ToString)
                    TF.WriteLine("T02_BlankLineBefore=" + rst.Fields("T02_BlankLineBefore").Value.ToString)
                    TF.WriteLine("T02_BlankLineAfter=" + rst.Fields("T02_BlankLineAfter").Value.ToString)
                    TF.WriteLine("T02_ZeitrahmenVon=" + rst.Fields("T02_ZeitrahmenVon").Value.ToString)
                    TF.WriteLine("T02_ZeitrahmenBis=" + rst.Fields("T02_ZeitrahmenBis").Value.ToString)
                    TF.WriteLine("T02_Loaded=" + rst.Fields("T02_Loaded").Value.ToString)
                    TF.WriteLine("T02_Version=" + rst.Fields("T02_Version").Value.ToString)
                    TF.WriteLine("T02_Fertig=" + rst.Fields("T02_Fertig").Value.ToString)
                    TF.WriteLine("T02_Filter=" + rst.Fields("T02_Filter").Value.ToString)
                    TF.WriteLine("T02_ChangedBy=" + rst.Fields("T02_ChangedBy").Value.ToString)
                    TF.WriteLine("T02_ChangedOn=" + rst.Fields("T02_ChangedOn").Value.ToString)

                    ' The chapter's notes are written inside its block, before the end marker.
                    S1_Notizen.Backup_Notizen(PRJ_ID.ToString, rst.Fields("T02_ID").Value.ToString, TF)

                    TF.WriteLine("## KAPITEL ENDE")

                    rst.MoveNext()
                End While
            End If
        End With

        rst.Close()

        ' Projektnotizen backupen
        TF.WriteLine("## PROJEKTNOTIZEN")
        ' Passing -1 as the chapter selects the project-level notes.
        S1_Notizen.Backup_Notizen(PRJ_ID.ToString, "-1", TF)

        CloseDBCon()

        Return True

    End Function

    ''' <summary>
    ''' Reads a backup list written by Backup_Kapitel into the project NewPRJID. Each "## KAPITEL"
    ''' block becomes a new record with a fresh ID, followed by its notes; "## PROJEKTNOTIZEN"
    ''' restores the project notes. Lines that match neither marker are read and passed over.
    ''' </summary>
    Function Restore_Kapitel(ByVal NewPRJID As Long, ByRef TF As StreamReader, ByVal TempFO As String)
        ' NewPRJID - ID des zuvor angelegten Projektdatensatzes

        Dim rst As New ADODB.Recordset
        Dim Dir As String
        Dim sr As StreamReader
        Dim strText As String
        Dim NewKapID As Long

        DB_OpenForWriting(False)

        While TF.EndOfStream = False

            Dir = TF.ReadLine

            If Dir = "## KAPITEL" Then
                ' The new record is created first, and the backup's own ID is then read only to
                ' record the mapping.
                NewKapID = CreateKapitelRec()

                If ACC_ExecSelect("Select * from T02_Kapitel where (T02_ID = " + NewKapID.ToString + ")", rst) = 1 Then
                    Dim OldKapID As Long = TFRead_Long("T02_ID", TF, 0)

                    ' Copy-Tabelle ergänzen - Kapitel-ID (alt+neu) speichern
                    Dim myCopyTable As ty_CopyTable
                    myCopyTable.Typ = en_Beziehung.Kapitel
                    myCopyTable.Orig_ID = OldKapID
                    myCopyTable.New_ID = NewKapID
                    ' CopyTable keeps the old and new chapter IDs, so later restore steps can
                    ' translate references.
                    CopyTable.Add(myCopyTable)

                    rst.Fields("T02_ProjektRef").Value = NewPRJID
                    rst.Fields("T02_KapitelNr").Value = TFRead_Byte("T02_KapitelNr", TF, 0)
                    rst.Fields("T02_KapitelColor").Value = TFRead_Integer("T02_KapitelColor", TF, 0)
                    rst.Fields("T02_Titel").Value = TFRead_String("T02_Titel", TF, "")
                    rst.Fields("T02_AnzahLSeiten").Value = TFRead_Integer("T02_AnzahLSeiten", TF, 0)
                    rst.Fields("T02_AnzahlWorte").Value = TFRead_Integer("T02_AnzahlWorte", TF, 0)
                    rst.Fields("T02_AnzahlZeichen").Value = TFRead_Integer("T02_AnzahlZeichen", TF, 0)
                    rst.Fields("T02_AngelegtAm").Value = TFRead_Date("T02_AngelegtAm", TF)

                    ' Kapiteltext einlesen
                    strText = TFRead_String("T02_Text", TF, "")
                    ' The file name from the list is resolved through RestoreFilePath, which
                    ' throws for a name that points outside TempFO.
                    sr = File.OpenText(RestoreFilePath(TempFO, strText))
                    rst.Fields("T02_Text").Value = sr.ReadToEnd
                    sr.Close()
                    ' Kurzfassung einlesen
                    strText = TFRead_String("T02_Kurzfassung", TF, "")
                    sr = File.OpenText(RestoreFilePath(TempFO, strText))
                    rst.Fields("T02_Kurzfassung").Value = sr.ReadToEnd
                    sr.Close()

                    rst.Fields("T02_Export").Value = TFRead_Byte("T02_Export", TF, 0)
                    rst.Fields("T02_ShowTitle").Value = TFRead_Byte("T02_ShowTitle", TF, 0)
                    rst.Fields("T02_BlankLineBefore").Value = TFRead_Byte("T02_BlankLineBefore", TF, 0)
                    rst.Fields("T02_BlankLineAfter").Value = TFRead_Byte("T02_BlankLineAfter", TF, 0)
                    rst.Fields("T02_ZeitrahmenVon").Value = TFRead_Date("T02_ZeitrahmenVon", TF)
                    rst.Fields("T02_ZeitrahmenBis").Value = TFRead_Date("T02_ZeitrahmenBis", TF)
                    rst.Fields("T02_Loaded").Value = TFRead_Byte("T02_Loaded", TF, 0)
                    rst.Fields("T02_Version").Value = TFRead_String("T02_Version", TF, "")
                    rst.Fields("T02_Fertig").Value = TFRead_Byte("T02_Fertig", TF, 0)
                    rst.Fields("T02_Filter").Value = TFRead_Byte("T02_Filter", TF, 0)
                    ' The original editor and change date are taken from the backup, not from the
                    ' current login.
                    rst.Fields("T02_ChangedBy").Value = TFRead_Integer("T02_ChangedBy", TF, 0)
                    rst.Fields("T02_ChangedOn").Value = TFRead_Date("T02_ChangedOn", TF)
                End If

                rst.UpdateBatch()
                rst.Close()

                S1_Notizen.Restore_Notizen(NewPRJID.ToString, NewKapID.ToString, TF)
                ' Reset so no later block reuses this ID.
                NewKapID = 0

            ElseIf Dir = "## PROJEKTNOTIZEN" Then
                S1_Notizen.Restore_Notizen(NewPRJID.ToString, "-1", TF)
            End If

        End While

        CloseDBCon()

        Return True

    End Function

    ''' <summary>
    ''' Returns the full path of FileName inside BaseFolder, or throws IOException when the resolved
    ''' path lies outside it. Both paths are made absolute first, so "..\x.rtf" resolves above the
    ''' folder and is rejected. The trailing backslash on the base path makes the prefix check end
    ''' at a folder boundary, so base "X:\bak" does not accept "X:\bakup\x.rtf". The comparison
    ''' ignores case.
    ''' </summary>
    Private Function RestoreFilePath(ByVal BaseFolder As String, ByVal FileName As String) As String
        Dim basePath As String = Path.GetFullPath(BaseFolder + "\")
        Dim fullPath As String = Path.GetFullPath(BaseFolder + "\" + FileName)
        If Not fullPath.StartsWith(basePath, StringComparison.OrdinalIgnoreCase) Then
            Throw New IOException("Ungültiger Dateiname im Backup: " + FileName)
        End If
        Return fullPath
    End Function

End Module
