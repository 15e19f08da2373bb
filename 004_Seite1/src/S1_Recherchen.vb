' Manages a project's research entries (T35_Recherche) with their linked PDF files (T36_PDF_Link)
' and album images (T41_Album). It lists the entries on the desk grid, shows and edits one on
' Form_Recherche, saves its fields and rich text file, soft-deletes it, copies it to another
' project, and writes it to or reads it back from a backup text stream. Load_Recherchen fills the
' module-level array Dyn_Recherche and one button per entry, whose Tag is the slot index.
' Show_Recherche copies one slot into the form, and Save_Recherche writes the form back to both
' the record and the slot. The database routines open the connection first and close it with
' CloseDBCon afterwards, except that Delete_Recherche leaves the connection alone when DBConIsOpen
' is 2. Backup_Recherchen and Restore_Recherchen share one format of marker lines and key=value
' lines, so the order of writes in one must match the order of reads in the other.
Imports System.IO
Imports System.Text.RegularExpressions

Module S1_Recherchen

    ' Struktur für die Recherchen
    Private Structure ty_Recherche
        ''' <summary>
        ''' One loaded entry: the button shown for it in pan_Buttons plus a copy of the
        ''' T35_Recherche columns the form edits, so Show_Recherche fills the form fields from
        ''' memory and only the PDF list is read again from the database.
        ''' </summary>
        Dim btn_Recherche As Button
        ''' <summary>
        ''' T35_ID of the record; Save_Recherche writes to this ID when the form is bound to an
        ''' existing slot.
        ''' </summary>
        Dim ID As Long
        Dim Bezeichnung As String
        Dim Custom1_Titel As String
        Dim Custom1_Value As String
        Dim Custom2_Titel As String
        Dim Custom2_Value As String
        Dim Custom3_Titel As String
        Dim Custom3_Value As String
        Dim Custom4_Titel As String
        Dim Custom4_Value As String
        ''' <summary>
        ''' Full path of the rich text file as stored in T35_Recherchen; Show_Recherche skips
        ''' loading when it is empty.
        ''' </summary>
        Dim Recherche As String
        ''' <summary>
        ''' Set to False when the slot is loaded and again after each save of it.
        ''' </summary>
        Dim HasChanged As Boolean
    End Structure
    ''' <summary>
    ''' Filled from index 1 upward by Load_Recherchen; index 0 stays empty because a t_ArrIdx of 0
    ''' marks an entry without a slot. Set to Nothing when the requested IDs yield no records.
    ''' </summary>
    Private Dyn_Recherche() As ty_Recherche
    Private RechTabCt As Byte = 0

    ' ----------------------------------------------------- '
    '   GUI-STUFF
    ' ----------------------------------------------------- '
    ' ----------------------------------------------------- '
    '   Form_Recherche Maske clearen
    '
    Public Sub Clear_RechercheMask()

        ' Resets the form to the state of a new, unsaved entry: t_RE_ID and t_ArrIdx at "0" are
        ' what Save_Recherche reads as "create a record", and the delete button is hidden because
        ' nothing is stored yet that could be deleted.
        With Form_Recherche
            .t_RE_ID.Text = "0"
            .t_ArrIdx.Text = "0"
            .t_Bezeichnung.Text = ""
            .t_Custom1.Text = ""
            .t_Custom2.Text = ""
            .t_Custom3.Text = ""
            .t_Custom4.Text = ""
            .t_Custom1Titel.Text = ""
            .t_Custom2Titel.Text = ""
            .t_Custom3Titel.Text = ""
            .t_Custom4Titel.Text = ""
            .txc_Recherchetext.Text = ""
            .btn_Delete_Recherche.Visible = False

            .btn_Save_Recherche.Enabled = True
            ' Tag 0 is the same value Save_Recherche sets after a successful save.
            .btn_Save_Recherche.Tag = 0
            .lbo_PDF_Filenames.Items.Clear()

            Call SetCancelButtonText(.btn_Cancel, .btn_Save_Recherche)
        End With

    End Sub

    ' ----------------------------------------------------- '
    ' Show Recherche auf der gegebenen Position des Datenarrays
    '
    Public Sub Show_Recherche(Idx As Integer)

        ' Idx must point at a slot filled by Load_Recherchen, so it ranges from 1 to the number of
        ' loaded records. The form is cleared first so that the fields, PDF list and text of the
        ' previous entry don't remain.
        Dim LAS As New NorvoZo.LoadSettings
        Dim RePath As String = ""
        Dim PM As New NorvoZo.PageMargins

        With Dyn_Recherche(Idx)

            Clear_RechercheMask()

            ' Every shown entry puts the form back at the stored window position
            ' WinPos_Recherchen.
            Form_Recherche.Location = WinPos_Recherchen
            Form_Recherche.t_RE_ID.Text = .ID.ToString
            Form_Recherche.t_ArrIdx.Text = Idx.ToString
            Form_Recherche.t_Bezeichnung.Text = .Bezeichnung
            Form_Recherche.t_Custom1.Text = .Custom1_Value
            Form_Recherche.t_Custom2.Text = .Custom2_Value
            Form_Recherche.t_Custom3.Text = .Custom3_Value
            Form_Recherche.t_Custom4.Text = .Custom4_Value
            Form_Recherche.t_Custom1Titel.Text = .Custom1_Titel
            Form_Recherche.t_Custom2Titel.Text = .Custom2_Titel
            Form_Recherche.t_Custom3Titel.Text = .Custom3_Titel
            Form_Recherche.t_Custom4Titel.Text = .Custom4_Titel
            ' The PDF list is queried for the project on the desk and the ID written to t_RE_ID
            ' just above, so this call must come after that assignment.
            Load_PDF_Dokumente(Form_Schreibtisch.t_PRJ_ID.Text, Form_Recherche.t_RE_ID.Text)

            ' Embedded images of the rich text file are loaded along with the text.
            LAS.LoadImages = True

            RePath = .Recherche
            ' The string comparison is True for any non-empty path, so entries without a saved
            ' text file keep the empty editor left by Clear_RechercheMask.
            If RePath > "" Then
                Try
                    Form_Recherche.txc_Recherchetext.Load(RePath, NorvoZo.StreamType.RichTextFormat, LAS)

                Catch
                    ' A missing or unreadable file only produces a message; the fields and PDF
                    ' list of the entry are still shown.
                    MsgBox("Recherchedatei konnte nicht geladen werden")

                End Try
            End If

            ' Reset after the text is loaded, so the freshly shown entry starts with the same Tag
            ' value as a saved one.
            Form_Recherche.btn_Save_Recherche.Tag = 0
            ' Unlike after Clear_RechercheMask, a shown entry exists in the database and can be
            ' deleted.
            Form_Recherche.btn_Delete_Recherche.Visible = True
            Form_Recherche.BringToFront()

        End With

    End Sub

    ' ----------------------------------------------------- '
    ' PDF-Dokumente einer Recherche anzeigen
    '
    Public Function Load_PDF_Dokumente(PRJ_ID As String, RE_ID As String) As Boolean

        ' Lists the file names of the active PDF links (T36_Filter = 0) of one entry, sorted by
        ' name, and returns True when at least one exists.
        Dim DBReci As ADODB.Recordset = New ADODB.Recordset
        Dim Ct As Long = 0

        ' Cleared before the query, so an entry without links shows an empty list rather than the
        ' previous entry's files.
        Form_Recherche.lbo_PDF_Filenames.Items.Clear()

        ' Load the data
        DB_OpenForReading(False, False)

        ' Select 
        Ct = ACC_ExecSelect("Select T36_ID, T36_Bezeichnung, T36_ProjektRef, T36_RechercheRef, T36_Filename, T36_Filter from T36_PDF_Link " _
                            & "where (T36_ProjektRef = " & CLng(Val(PRJ_ID)) & ") and (T36_RechercheRef = " & CLng(Val(RE_ID)) & ") and (T36_Filter = 0)" _
                            & " order by T36_Filename",
                            DBReci)

        ' Val and CLng turn the ID texts into numbers before they go into the SQL, so "12abc"
        ' becomes 12 and non-numeric text becomes 0. The recordset is only read and closed when
        ' the select reported rows.
        If Ct > 0 Then

            While Not DBReci.EOF
                Form_Recherche.lbo_PDF_Filenames.Items.Add(DBReci.Fields("T36_Filename").Value)
                DBReci.MoveNext()

            End While
            DBReci.Close()

        End If

        CloseDBCon()

        ' The result reflects the row count of the select.
        If Ct > 0 Then Return True Else Return False

    End Function

    ' ----------------------------------------------------- '
    ' FUNKTION Load_RecherchenListe
    ' Parameter:
    '      DGV       Grid für die Anzeige der Liste
    '      PRJ_ID    das zu selektierende Projekt
    ' Returns       False, wenn keine Daten zum Projekt in der DB vorhanden sind
    '
    Public Function Load_RecherchenListe(PRJ_ID As String, DGV As DataGridView) As Boolean

        ' Fills the desk grid with the project's active entries (T35_Filter = 0) sorted by title,
        ' then removes rows that don't match the desk search box.
        Dim DBReci As ADODB.Recordset = New ADODB.Recordset
        Dim Ct As Long = 0

        ' Load the data
        DB_OpenForReading(False, False)

        ' Select 
        Ct = ACC_ExecSelect("Select T35_ID, T35_Bezeichnung, T35_ProjektRef, T35_Filter from T35_Recherche " _
            & "where (T35_ProjektRef = " & CLng(Val(PRJ_ID)) & ") And (T35_Filter = 0)" _
            & " order by T35_Bezeichnung",
            DGV, Nothing)

        ' The connection can be closed before filtering because the rows are already in the grid.
        CloseDBCon()

        ' With search text on the desk only the entries whose title contains it stay (case ignored).
        For Each Row As DataGridViewRow In DGV.Rows.Cast(Of DataGridViewRow).ToList()
            ' Cells(1) is the second column, which in the select is T35_Bezeichnung. Search text
            ' "bau" keeps a row titled "Neubau Halle" and removes "Statik". The loop walks a
            ' ToList copy because removing from DGV.Rows while enumerating it directly would break
            ' the enumeration.
            If InStr(Row.Cells(1).Value.ToString, Form_Schreibtisch.t_Search_Recherche.Text, CompareMethod.Text) = 0 Then DGV.Rows.Remove(Row)
        Next

        ' The return value uses the database count, so it can be True even when the search removed
        ' every row.
        If Ct > 0 Then Return True Else Return False

    End Function

    ' ----------------------------------------------------- '
    ' Load Recherchen
    ' Frontend "Recherche-Daten" zu einem Recherche-Tag
    '       Prüfen, ob PU-Werte angelegt wurde 
    '       und evtl. neu anlegen
    '
    '       Nur für Schreibtisch Recherchen
    '
    Public Sub Load_Recherchen(Recherchen_IDs As String)

        ' Recherchen_IDs is a comma-separated ID list. Each record found gets a slot in
        ' Dyn_Recherche and a button in pan_Buttons, and at the end the first button is clicked so
        ' that its entry is shown.
        Dim i As Integer
        ' Slots start at 1, in line with the rule that t_ArrIdx 0 means no slot.
        Dim Dyn_RE_Idx As Integer = 1
        Dim DBReci As ADODB.Recordset = New ADODB.Recordset
        Dim TX As String = ""
        ' Left edge of the next button; each button is placed 2 pixels after the right edge of the
        ' previous one.
        Dim xPos As Integer = 1
        ' Tab order of the buttons starts at 15 and rises by one per button.
        Dim Tab As Integer = 15
        ' Keeps only digits, commas and spaces so the text can go into the IN clause; "12, 34x"
        ' becomes "12, 34", and Nothing becomes an empty string.
        Dim SafeIDs As String = Regex.Replace(If(Recherchen_IDs, ""), "[^0-9, ]", "")

        ' Alles clearen
        DB_OpenForReading(False, False)
        ' Clearing the mask first means that when no records are found, the form is left as for a
        ' new entry.
        Call Clear_RechercheMask()

        i = ACC_ExecSelect("Select * from T35_Recherche where T35_ID in ( " & SafeIDs & ") order by T35_Bezeichnung asc", DBReci)

        If i > 0 Then

            ' ReDim to i gives indices 0 to i, so i records fit into slots 1 to i with slot 0
            ' unused.
            ReDim Dyn_Recherche(i)

            ' Alle Buttons löschen und zu Tag neu laden
            Form_Recherche.pan_Buttons.Controls.Clear()

            While Not DBReci.EOF

                With Dyn_Recherche(Dyn_RE_Idx)

                    .btn_Recherche = New Button

                    Call S1_GlobalFunctions.Set_ButtonStyle(.btn_Recherche)
                    ' The Tag carries the slot index, which is what distinguishes the buttons for
                    ' the shared click handler.
                    .btn_Recherche.Tag = Dyn_RE_Idx
                    .btn_Recherche.AutoSize = True
                    TX = DBReci.Fields("T35_Bezeichnung").Value.ToString
                    .btn_Recherche.Text = TX
                    .btn_Recherche.Left = xPos
                    .btn_Recherche.Top = 1
                    .btn_Recherche.Height = 30
                    .btn_Recherche.FlatStyle = FlatStyle.Flat
                    .btn_Recherche.TabIndex = Tab
                    .btn_Recherche.Visible = True

                    ' Only the first button starts highlighted; it is also the one clicked at the
                    ' end of this routine.
                    If Dyn_RE_Idx = 1 Then
                        .btn_Recherche.BackColor = Color.LightGreen
                        .btn_Recherche.ForeColor = Color.Black
                    Else
                        .btn_Recherche.BackColor = Color.LightGray
                        .btn_Recherche.ForeColor = Color.Gray
                    End If

                    Form_Recherche.pan_Buttons.Controls.Add(.btn_Recherche)
                    ' AddHandler is applied to a newly created Button each time, so no control
                    ' gets the handler twice.
                    AddHandler .btn_Recherche.Click, AddressOf Form_Recherche.Recherche_Click

                    ' The ID is kept so that Save_Recherche can update this record later.
                    .ID = DBReci.Fields("T35_ID").Value
                    .Bezeichnung = DBReci.Fields("T35_Bezeichnung").Value.ToString
                    .Custom1_Titel = DBReci.Fields("T35_Custom1_Titel").Value.ToString
                    .Custom1_Value = DBReci.Fields("T35_Custom1_Value").Value.ToString
                    .Custom2_Titel = DBReci.Fields("T35_Custom2_Titel").Value.ToString
                    .Custom2_Value = DBReci.Fields("T35_Custom2_Value").Value.ToString
                    .Custom3_Titel = DBReci.Fields("T35_Custom3_Titel").Value.ToString
                    .Custom3_Value = DBReci.Fields("T35_Custom3_Value").Value.ToString
                    .Custom4_Titel = DBReci.Fields("T35_Custom4_Titel").Value.ToString
                    .Custom4_Value = DBReci.Fields("T35_Custom4_Value").Value.ToString

                    ' Path of the rich text file; Show_Recherche loads the editor from here.
                    .Recherche = DBReci.Fields("T35_Recherchen").Value.ToString

                    .HasChanged = False

                    ' Uses the width after AutoSize has fitted the button to its text: a first
                    ' button 80 wide at x 1 puts the next one at 83.
                    xPos = xPos + .btn_Recherche.Width + 2
                End With
                Dyn_RE_Idx = Dyn_RE_Idx + 1
                DBReci.MoveNext()
                Tab = Tab + 1
            End While
            DBReci.Close()

            With Form_Recherche
                .btn_Delete_Recherche.Visible = True
                .btn_Delete_Recherche.Enabled = True

            End With
        Else
            ' With no records, the array is dropped and the old buttons are removed, so no slot
            ' from an earlier call can be shown or saved.
            Dyn_Recherche = Nothing
            Form_Recherche.pan_Buttons.Controls.Clear()
        End If

        CloseDBCon()

        ' The form is shown in both cases, at the stored window position.
        Form_Recherche.Show()
        Form_Recherche.WindowState = FormWindowState.Normal
        Form_Recherche.Location = WinPos_Recherchen

        ' The Then branch is empty. Only when a first slot with a button exists is it clicked,
        ' which raises that button's Click event and so shows the entry.
        If IsNothing(Dyn_Recherche) OrElse IsNothing(Dyn_Recherche(1).btn_Recherche) Then
        Else
            Dyn_Recherche(1).btn_Recherche.PerformClick()

        End If


    End Sub

    ' ----------------------------------------------------- '
    ' FUNKTION Save Recherche-Fields form Form_Recherche
    '
    Public Function Save_Recherche() As Boolean

        ' Writes the form into T35_Recherche, saves the editor text to an RTF file named after the
        ' record ID, updates the matching slot and reloads the desk list. Returns False only when
        ' the RTF could not be saved.
        Dim DBREREC As ADODB.Recordset = New ADODB.Recordset
        Dim RECount As Integer = 0
        Dim NewRecID As Long = 0
        Dim SaveSet As New NorvoZo.SaveSettings
        Dim RTFPath As String = ""
        Dim SaveOK As Boolean = True

        ' Load the data
        DB_OpenForWriting(False)

        ' Check Recherche Eintrag existiert (ansonsten grow a new one)
        With Form_Recherche

            ' Index to array
            RECount = .t_ArrIdx.Text

            ' t_ArrIdx "0", as set by Clear_RechercheMask, marks an entry without a slot; it is new
            ' while t_RE_ID is "0". Any other value is an index into Dyn_Recherche.
            If RECount = 0 Then
                ' Neuer Eintrag, sofern noch kein Record angelegt wurde
                NewRecID = CLng(Val(.t_RE_ID.Text))
                ' For a new entry the record is created only once. After the first save t_RE_ID
                ' holds its ID, so the next save finds a non-zero value and uses that record
                ' instead of creating another.
                If NewRecID = 0 Then NewRecID = CreateRechercheRec(Form_Schreibtisch.t_PRJ_ID.Text)

            Else
                ' Vorhandener Eintrag
                NewRecID = Dyn_Recherche(RECount).ID

            End If

            ' The fields are written only when exactly one record with that ID is found.
            If ACC_ExecSelect("Select * from T35_Recherche where T35_ID = " & NewRecID.ToString, DBREREC) = 1 Then

                ' Save RTF
                Try
                    ' The name uses the ID with at least four digits: ID 7 gives T35_ID-0007.rtf,
                    ' and ID 12345 gives T35_ID-12345.rtf.
                    RTFPath = RecherchePath & "T35_ID-" & NewRecID.ToString("0000") & ".rtf"

                    SaveSet.ImageExportFilterIndex = 3
                    SaveSet.ImageCompressionQuality = 60
                    SaveSet.ImageSaveMode = NorvoZo.ImageSaveMode.Delayed

                    .txc_Recherchetext.Save(RTFPath, NorvoZo.StreamType.RichTextFormat, SaveSet)

                Catch
                    MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Fehler beim Speichern des Recherchetextes")
                    ' The record keeps the path it already had.
                    RTFPath = DBREREC.Fields("T35_Recherchen").Value.ToString
                    SaveOK = False

                End Try

                ' The form fields are written whether or not the RTF save succeeded.
                DBREREC.Fields("T35_Bezeichnung").Value = .t_Bezeichnung.Text
                DBREREC.Fields("T35_Custom1_Titel").Value = .t_Custom1Titel.Text
                DBREREC.Fields("T35_Custom1_Value").Value = .t_Custom1.Text
                DBREREC.Fields("T35_Custom2_Titel").Value = .t_Custom2Titel.Text
                DBREREC.Fields("T35_Custom2_Value").Value = .t_Custom2.Text
                DBREREC.Fields("T35_Custom3_Titel").Value = .t_Custom3Titel.Text
                DBREREC.Fields("T35_Custom3_Value").Value = .t_Custom3.Text
                DBREREC.Fields("T35_Custom4_Titel").Value = .t_Custom4Titel.Text
                DBREREC.Fields("T35_Custom4_Value").Value = .t_Custom4.Text

                ' Recherche
                DBREREC.Fields("T35_Recherchen").Value = RTFPath
                DBREREC.Update()
                DBREREC.Close()
            End If

            If RECount = 0 Then
                ' Writing the ID back is what makes the next save of this new entry reuse its
                ' record.
                .t_RE_ID.Text = NewRecID.ToString
            Else
                ' Only existing entries have a slot whose values and change flag can be refreshed.
                Dyn_Recherche(RECount).Bezeichnung = .t_Bezeichnung.Text
                Dyn_Recherche(RECount).Custom1_Titel = .t_Custom1Titel.Text
                Dyn_Recherche(RECount).Custom1_Value = .t_Custom1.Text
                Dyn_Recherche(RECount).Custom2_Titel = .t_Custom2Titel.Text
                Dyn_Recherche(RECount).Custom2_Value = .t_Custom2.Text
                Dyn_Recherche(RECount).Custom3_Titel = .t_Custom3Titel.Text
                Dyn_Recherche(RECount).Custom3_Value = .t_Custom3.Text
                Dyn_Recherche(RECount).Custom4_Titel = .t_Custom4Titel.Text
                Dyn_Recherche(RECount).Custom4_Value = .t_Custom4.Text
                Dyn_Recherche(RECount).Recherche = RTFPath
                ' Indexes the array through t_ArrIdx again, which holds the same number as
                ' RECount.
                Dyn_Recherche(.t_ArrIdx.Text).HasChanged = False
            End If

            ' Tag only returns to 0 after a complete save, so a failed RTF save leaves it as it
            ' was.
            If SaveOK Then .btn_Save_Recherche.Tag = 0

        End With

        CloseDBCon()

        ' Reloads the desk grid so a changed title shows there. It opens and closes its own
        ' connection after this one has been closed.
        Call Load_RecherchenListe(Form_Schreibtisch.t_PRJ_ID.Text, Form_Schreibtisch.dgv_Recherche)

        Return SaveOK

    End Function

    ' ----------------------------------------------------- '
    ' FUNKTION: Check TE for Hyperlink-Text
    '
    ' Returns Nothing
    '
    Public Sub CheckAndHandleHyperlinks(ByRef TE As NorvoZo.TextControl, Optional AskForName As Boolean = False)

        ' Expects the caret to sit right after text just pasted from the clipboard. If the
        ' clipboard text starts with "http", that pasted text is replaced by a line break, and the
        ' address is added again as a blue, underlined hyperlink in a text frame of its own.
        Dim TX As String = ""
        ' The caret position is captured before the selection changes, because the pasted text is
        ' found by counting back from it.
        Dim InPos As NorvoZo.InputPosition = TE.InputPosition
        Dim Llink As NorvoZo.HypertextLink
        Dim TF As NorvoZo.TextFrame
        Dim TFSize As Size

        ' A clipboard without text gives an empty string, which doesn't start with "http", so
        ' nothing happens.
        TX = If(Clipboard.GetData(DataFormats.Text), "").ToString
        ' Both http and https addresses pass this check.
        If Left(TX, 4) = "http" Then

            ' Caret at 120 after pasting a 25-character address selects positions 95 to 119.
            TE.Selection.Start = InPos.TextPosition - Len(TX)
            TE.Selection.Length = Len(TX)
            TE.Selection.Text = vbCrLf


            ' the HypertextLink object
            Llink = New NorvoZo.HypertextLink(TX, TX)

            ' create a text frame
            TFSize.Height = MmToTwips(4)
            ' Frame of 4 mm height and 180 mm width, converted to twips by MmToTwips.
            TFSize.Width = MmToTwips(180)
            TF = New NorvoZo.TextFrame(TFSize)

            ' The frame is inserted at the caret position taken after the replaced text was
            ' removed.
            TE.TextFrames.Add(TF, TE.InputPosition.TextPosition)

            ' The link, whose text and target are both the address, goes into the frame rather
            ' than into the main text.
            TF.HypertextLinks.Add(Llink)

            'add highlighting to hyperlink textfields
            TF.Selection.Start = CType(Llink, NorvoZo.TextField).Start - 1
            ' The selection starts one position before the field's Start value and spans its
            ' length, so the colour and underline apply to the link text.
            TF.Selection.Length = CType(Llink, NorvoZo.TextField).Length

            TF.Selection.ForeColor = Color.Blue
            TF.Selection.Underline = NorvoZo.FontUnderlineStyle.SingleAccounting

            ' Length 0 collapses the selection, so the highlighting stays but nothing remains
            ' selected.
            TF.Selection.Length = 0

        End If

    End Sub

    ' ------------------------------------------------------------------------ '
    '   Funktion: Recherche löschen (Filter=1)
    '
    ' Parameter:
    '           ID        ID in Tabelle
    ' Returns   Deletemessage
    '
    Public Function Delete_Recherche(PRJ_ID As Long, ID As Long) As String

        '    Recherche löschen
        '    Die dem Album zugehörigen Bilder löschen
        Dim FlagStayInDB As Boolean = False
        ' Soft-deletes the entry by setting T35_Filter to 1, which the list, copy and backup
        ' selects exclude, and removes its album images through Delete_Album. The result is this
        ' prefix followed by Delete_Album's message.
        Dim DeleteMessage As String = "   Gelöschte Bilder: "

        ' When DBConIsOpen is 2, the open connection is used and left open; otherwise one is
        ' opened for writing here and closed at the end.
        If DBConIsOpen = 2 Then
            FlagStayInDB = True
        Else
            DB_OpenForWriting(False)
        End If

        SetDBTableValue1("T35_Recherche", ID, "T35_Filter", 1, False)
        DeleteMessage = DeleteMessage & Delete_Album(en_TX_Typ.Recherche, ID)

        If Not FlagStayInDB Then
            CloseDBCon()
        End If

        Return DeleteMessage

    End Function

    ' ------------------------------------------------------------------------ '
    '   Funktion: Copy Recherchen zu einem Projekt
    '
    ' Parameter:
    '           ProjektID (alte ID)
    '           NewPRJ_ID (neue ID)
    ' Returns   false wenn projekt leer ist
    '
    Public Function Copy_Recherchen(PRJ_ID As Long, NewPRJ_ID As Long) As Boolean

        ' Duplicates each active entry of PRJ_ID into NewPRJ_ID: a new record with the same
        ' fields, its own copy of the RTF file, and copies of the existing PDF files and album
        ' images with new records, all pointing at the new entry's ID.
        Dim rways1_RS As New ADODB.Recordset
        Dim rways2_RS As New ADODB.Recordset
        Dim rways3_RS As New ADODB.Recordset
        Dim rways4_RS As New ADODB.Recordset
        Dim CT As Integer
        Dim NewRecID As Long = 0
        Dim NewPDFID As Long = 0
        Dim NewAL_ID As Long = 0
        Dim OldREID As Long = 0

        ' PRJ_ID 0 returns False before any connection is opened.
        If PRJ_ID = 0 Then ' must be an Error
            Return False
        End If

        ' Load the data
        DB_OpenForWriting(False)

        ' Select die Recherchen des Projekts
        CT = ACC_ExecSelect("Select * from T35_Recherche where (T35_ProjektRef = " & PRJ_ID.ToString & ") and (T35_Filter = 0)", rways1_RS)

        While Not rways1_RS.EOF

            ' The original ID is kept to find the PDF links and images that belong to it.
            OldREID = rways1_RS.Fields("T35_ID").Value

            ' Alle Recherche-Records kopieren
            NewRecID = CreateRechercheRec(NewPRJ_ID)

            ' The new record comes from CreateRechercheRec and is then filled through a second
            ' select on its ID.
            CT = ACC_ExecSelect("Select * from T35_Recherche where (T35_ID = " & NewRecID.ToString & ")", rways2_RS)
            If CT = 1 Then
                rways2_RS.Fields("T35_ProjektRef").Value = NewPRJ_ID
                rways2_RS.Fields("T35_Bezeichnung").Value = rways1_RS.Fields("T35_Bezeichnung").Value
                rways2_RS.Fields("T35_Custom1_Titel").Value = rways1_RS.Fields("T35_Custom1_Titel").Value
                rways2_RS.Fields("T35_Custom1_Value").Value = rways1_RS.Fields("T35_Custom1_Value").Value
                rways2_RS.Fields("T35_Custom2_Titel").Value = rways1_RS.Fields("T35_Custom2_Titel").Value
                rways2_RS.Fields("T35_Custom2_Value").Value = rways1_RS.Fields("T35_Custom2_Value").Value
                rways2_RS.Fields("T35_Custom3_Titel").Value = rways1_RS.Fields("T35_Custom3_Titel").Value
                rways2_RS.Fields("T35_Custom3_Value").Value = rways1_RS.Fields("T35_Custom3_Value").Value
                rways2_RS.Fields("T35_Custom4_Titel").Value = rways1_RS.Fields("T35_Custom4_Titel").Value
                rways2_RS.Fields("T35_Custom4_Value").Value = rways1_RS.Fields("T35_Custom4_Value").Value
                ' The copy gets its own copy of the original's RTF file, named after the copy's
                ' own ID as Save_Recherche names it.
                Dim OldRTF As String = rways1_RS.Fields("T35_Recherchen").Value.ToString
                Dim NewRTF As String = RecherchePath & "T35_ID-" & NewRecID.ToString("0000") & ".rtf"
                ' Only an existing file is copied, overwriting any file of the new name. Otherwise
                ' the copy keeps the original's path, so both records then refer to the same file.
                If OldRTF > "" AndAlso File.Exists(OldRTF) Then
                    File.Copy(OldRTF, NewRTF, True)
                    rways2_RS.Fields("T35_Recherchen").Value = NewRTF
                Else
                    rways2_RS.Fields("T35_Recherchen").Value = rways1_RS.Fields("T35_Recherchen").Value
                End If
                ' The copy is marked active and stamped with the current user and date.
                rways2_RS.Fields("T35_Filter").Value = 0
                rways2_RS.Fields("T35_ChangedBy").Value = LoginUserId
                rways2_RS.Fields("T35_ChangedOn").Value = Today
                rways2_RS.Update()
                rways2_RS.Close()

                ' replicate the PDF-Links Records to the new ID
                CT = ACC_ExecSelect("Select * from T36_PDF_Link where (T36_RechercheRef = " & OldREID.ToString _
                                    & ") and (T36_Filter = 0)", rways3_RS)
                If CT > 0 Then
                    ' loop the list and copy the files
                    While Not rways3_RS.EOF
                        Dim CopyPdf As System.IO.FileInfo

                        ' PDF names are relative to RechPDFPath; a link whose file is missing is
                        ' skipped and gets no new record.
                        CopyPdf = New FileInfo(RechPDFPath & rways3_RS.Fields("T36_Filename").Value.ToString)
                        If CopyPdf.Exists Then
                            NewPDFID = CreatePDFLinkRec(NewPRJ_ID, NewRecID, 0, "NEU", rways3_RS.Fields("T36_Bezeichnung").Value.ToString)
                            Dim NewFileName As String = rways3_RS.Fields("T36_Filename").Value.ToString
                            ' The last four characters are dropped and "_ID.pdf" is appended, so
                            ' "Plan.pdf" with new link ID 88 becomes "Plan_88.pdf". The record is
                            ' created with the name "NEU" and then given this name.
                            Dim NewFileName_0 As String = Left(NewFileName, Len(NewFileName) - 4) & "_" & NewPDFID.ToString & ".pdf"
                            CopyPdf.CopyTo(RechPDFPath & NewFileName_0, True)
                            SetDBTableValue1("T36_PDF_Link", NewPDFID, "T36_Filename", NewFileName_0, False)
                        End If
                        rways3_RS.MoveNext()
                    End While
                End If
                rways3_RS.Close()

                ' Copy all the images from this project recherche
                CT = ACC_ExecSelect("Select * from T41_Album where (T41_TX_Typ = " & en_TX_Typ.Recherche & ") and (T41_TX_Ref = " _
                       & OldREID.ToString & ") and (T41_Filter = 0)", rways4_RS)
                If CT > 0 Then
                    ' loop the list and copy the files
                    While Not rways4_RS.EOF
                        Dim CopyImage As FileInfo

                        ' Image names are relative to AlbumPath; a missing file is skipped and
                        ' gets no new record.
                        CopyImage = New FileInfo(AlbumPath & rways4_RS.Fields("T41_Filename").Value.ToString)
                        If CopyImage.Exists Then
                            ' Created empty, then given type, entry reference, title and file name
                            ' by the two SetDBTableValues calls below.
                            NewAL_ID = CreateAlbumRec(0, 0, "", "", "")
                            Dim NewFileName As String = rways4_RS.Fields("T41_Filename").Value.ToString
                            Dim NewFileName_0 As String = Right(NewFileName, 4)
                            Dim NewFileName_1 As String = "_" & NewAL_ID.ToString
                            ' With new album ID 501 the suffix "_501" gives TrimSize 40. A
                            ' 50-character name keeps its first 40 characters plus "_501" plus its
                            ' last four, and "foto.jpg" becomes "foto_501.jpg". Either way the
                            ' result has at most 48 characters.
                            Dim TrimSize As Integer = 44 - Len(NewFileName_1)
                            If Len(NewFileName) > TrimSize Then
                                NewFileName_0 = Left(NewFileName, TrimSize) & NewFileName_1 & NewFileName_0
                            Else
                                NewFileName_0 = Left(NewFileName, Len(NewFileName) - 4) & NewFileName_1 & NewFileName_0
                            End If
                            CopyImage.CopyTo(AlbumPath & NewFileName_0, True)
                            SetDBTableValues("T41_Album", NewAL_ID, "T41_TX_Typ", en_TX_Typ.Recherche, "T41_TX_Ref", NewRecID)
                            SetDBTableValues("T41_Album", NewAL_ID, "T41_Bezeichnung", rways4_RS.Fields("T41_Bezeichnung").Value.ToString, "T41_Filename", NewFileName_0)
                        End If
                        rways4_RS.MoveNext()
                    End While
                End If
                rways4_RS.Close()
            Else

                ' A new record that can't be read back ends the copy: the message is shown, the
                ' connection is closed and False is returned, and entries copied before it remain.
                MsgBox("Recherche mit ID " & NewRecID.ToString & " nicht gefunden!", MsgBoxStyle.Exclamation, " # DATENBANK-FEHLER # ")
                rways1_RS.Close()
                CloseDBCon()
                Copy_Recherchen = False
                Exit Function

            End If

            rways1_RS.MoveNext()

        End While
        rways1_RS.Close()

        CloseDBCon()

        Return True

    End Function


    ' ----------------------------------------------------- '
    ' FUNKTION  Backup Recherchen und deren Kinder
    '
    ' parameters:       Stream to write to
    ' returns:          True if parent exists and is not deleted else false
    '
    Public Function Backup_Recherchen(PRJ_ID As Long, ByRef TF As StreamWriter, DestPath As String) As Boolean

        ' Writes each active entry of the project to TF as key=value lines between "## RECHERCHE"
        ' and "## RECHERCHE ENDE", followed by "## PDFLINK" and "## BILD" blocks for its links and
        ' images. The referenced files are copied flat into DestPath. Always returns True.
        Dim RERS As New ADODB.Recordset
        Dim PDFRS As New ADODB.Recordset
        Dim ALRS As New ADODB.Recordset
        Dim DatenZeileS As String
        Dim RE_ID As String = ""
        Dim PDF_ID As String = ""
        Dim PDF_Bezeichnung As String = ""
        Dim Filename As String = ""
        Dim RC As Integer = 0
        Dim SourceFile As FileInfo
        Dim BackupFilename As String = ""
        Dim sFullSourceFile As String

        DB_OpenForReading(False, False)


        With Form_Projekt
            ' Die Projekt-Recherchen kopieren und die
            ' Recherche-PDF's auch kopieren inkl. Bilder (imgR_..)
            ' T_35_Recherche

            ' Recherche kopieren
            RC = ACC_ExecSelect("Select * from T35_Recherche where (T35_ProjektRef = " & PRJ_ID.ToString & ") and (T35_Filter = 0)", RERS)

            If RC > 0 Then
                While Not RERS.EOF

                    ' The field lines below must stay in the order in which Restore_Recherchen
                    ' reads them with TFRead_String.
                    TF.WriteLine("## RECHERCHE")

                    ' Kept to select this entry's PDF links and images after its block is written.
                    RE_ID = RERS.Fields("T35_ID").Value.ToString

                    DatenZeileS = "T35_Bezeichnung=" + RERS.Fields("T35_Bezeichnung").Value.ToString
                    TF.WriteLine(DatenZeileS)

                    DatenZeileS = "T35_Custom1_Titel=" + RERS.Fields("T35_Custom1_Titel").Value.ToString
                    TF.WriteLine(DatenZeileS)

                    DatenZeileS = "T35_Custom1_Value=" + RERS.Fields("T35_Custom1_Value").Value.ToString
                    TF.WriteLine(DatenZeileS)

                    DatenZeileS = "T35_Custom2_Titel=" + RERS.Fields("T35_Custom2_Titel").Value.ToString
                    TF.WriteLine(DatenZeileS)

                    DatenZeileS = "T35_Custom2_Value=" + RERS.Fields("T35_Custom2_Value").Value.ToString
                    TF.WriteLine(DatenZeileS)

                    DatenZeileS = "T35_Custom3_Titel=" + RERS.Fields("T35_Custom3_Titel").Value.ToString
                    TF.WriteLine(DatenZeileS)

                    DatenZeileS = "T35_Custom3_Value=" + RERS.Fields("T35_Custom3_Value").Value.ToString
                    TF.WriteLine(DatenZeileS)

                    DatenZeileS = "T35_Custom4_Titel=" + RERS.Fields("T35_Custom4_Titel").Value.ToString
                    TF.WriteLine(DatenZeileS)

                    DatenZeileS = "T35_Custom4_Value=" + RERS.Fields("T35_Custom4_Value").Value.ToString
                    TF.WriteLine(DatenZeileS)

                    ' Recherche-Richtext
                    ' Pfad + Filename kopieren
                    sFullSourceFile = RERS.Fields("T35_Recherchen").Value.ToString

                    ' The "T35_Recherchen=" line is always written. Without a stored path or if the
                    ' file is missing, the value is left empty.
                    BackupFilename = ""
                    ' Only the bare file name is written; the restore looks it up in its temp
                    ' folder and moves it under RecherchePath.
                    If sFullSourceFile > "" Then
                        SourceFile = New FileInfo(sFullSourceFile)
                        If SourceFile.Exists Then
                            BackupFilename = Get_FilenameFromPath(sFullSourceFile)
                            SourceFile.CopyTo(DestPath & "\" & BackupFilename, True)

                        Else
                            BackupFilename = ""
                        End If
                    End If
                    DatenZeileS = "T35_Recherchen=" & BackupFilename
                    TF.WriteLine(DatenZeileS)

                    TF.WriteLine("## RECHERCHE ENDE")

                    ' Backup von PDFLinks
                    RC = ACC_ExecSelect("Select * from T36_PDF_Link where (T36_RechercheRef = " & RE_ID.ToString & ") and (T36_Filter = 0)", PDFRS)

                    ' PDF and image blocks follow their entry's block, because the restore
                    ' attaches each one to the most recently restored entry.
                    If RC > 0 Then
                        While Not PDFRS.EOF

                            ' nur existierende Dateien übertragen
                            sFullSourceFile = RechPDFPath & PDFRS.Fields("T36_Filename").Value.ToString
                            SourceFile = New FileInfo(sFullSourceFile)
                            ' A link whose file is missing is left out entirely, both its block
                            ' and its file.
                            If SourceFile.Exists Then

                                TF.WriteLine("## PDFLINK")

                                DatenZeileS = "T36_Bezeichnung=" + PDFRS.Fields("T36_Bezeichnung").Value.ToString
                                TF.WriteLine(DatenZeileS)

                                DatenZeileS = "T36_Filename=" + PDFRS.Fields("T36_Filename").Value.ToString
                                TF.WriteLine(DatenZeileS)

                                TF.WriteLine("## PDFLINK ENDE")

                                ' PDF-File kopieren
                                PDF_ID = PDFRS.Fields("T36_Filename").Value.ToString
                                ' The stored name is reused as the name of the copy in DestPath,
                                ' which is the name the restore looks for.
                                If PDF_ID > "" Then
                                    SourceFile.CopyTo(DestPath & "\" & PDF_ID, True)
                                End If
                            End If
                            PDFRS.MoveNext()
                        End While
                    End If
                    PDFRS.Close()

                    ' Backup von Bildern
                    RC = ACC_ExecSelect("Select * from T41_Album where (T41_TX_Typ = " & en_TX_Typ.Recherche & ") and (T41_TX_Ref = " _
                                        & RE_ID.ToString & ") and (T41_Filter = 0)", ALRS)

                    ' Images follow the same scheme, with the web link as a third value.
                    If RC > 0 Then
                        While Not ALRS.EOF

                            ' nur existierende Bilder übertragen
                            SourceFile = New FileInfo(AlbumPath & ALRS.Fields("T41_Filename").Value.ToString)
                            If SourceFile.Exists Then

                                TF.WriteLine("## BILD")

                                DatenZeileS = "T41_Bezeichnung=" + ALRS.Fields("T41_Bezeichnung").Value.ToString
                                TF.WriteLine(DatenZeileS)

                                DatenZeileS = "T41_Filename=" + ALRS.Fields("T41_Filename").Value.ToString
                                TF.WriteLine(DatenZeileS)

                                DatenZeileS = "T41_Weblink=" + ALRS.Fields("T41_Weblink").Value.ToString
                                TF.WriteLine(DatenZeileS)

                                TF.WriteLine("## BILD ENDE")

                                ' Bild-File kopieren
                                PDF_ID = ALRS.Fields("T41_Filename").Value.ToString
                                If PDF_ID > "" Then
                                    SourceFile.CopyTo(DestPath & "\" & PDF_ID, True)
                                End If
                            End If
                            ALRS.MoveNext()
                        End While
                    End If
                    ALRS.Close()

                    RERS.MoveNext()
                End While
            End If
        End With
        RERS.Close()

        CloseDBCon()

        Return True

    End Function

    ' ----------------------------------------------------- '
    ' FUNKTION  Restore Recherchen und deren Kinder aus TempFile
    '
    ' parameters:       Stream to read from
    '                   TempFilenames of RTF or PDF
    ' returns:          True if parent exists and is not deleted else false
    '
    Public Function Restore_Recherchen(NewPRJ_ID As Long, TF As StreamReader, TempFO As String) As Boolean

        ' Reads the stream written by Backup_Recherchen line by line and acts on three start
        ' markers. Each "## RECHERCHE" creates a new entry in NewPRJ_ID, and the PDF and image
        ' blocks after it are attached to that entry. Files are moved from TempFO into the program
        ' folders and renamed when a file of that name already exists there. Always returns True.
        Dim RERS As New ADODB.Recordset
        Dim PDFRS As New ADODB.Recordset
        Dim ALRS As New ADODB.Recordset
        Dim Daten As String
        Dim NewPDF_ID As Long = 0
        Dim NewAL_ID As Long = 0
        ' Keeps its value across loop passes, so later PDF and image blocks use the last entry
        ' created; it is 0 until the first entry block.
        Dim NewRE_ID As Long = 0
        Dim ChildName As String = ""
        Dim Description As String
        Dim Filename As String = ""
        Dim Weblink As String
        Dim SourceFile As FileInfo
        Dim NewFilename As String = ""

        ' Load the data
        DB_OpenForWriting(False)


        ' Die Projekt-Recherchen
        While Not TF.EndOfStream

            ' Lines that are not a start marker, such as end markers not already read inside a
            ' block, are read and otherwise ignored.
            Daten = TF.ReadLine

            If Daten = "## RECHERCHE" Then

                ' The record is created first and then filled field by field in the order of the
                ' backup lines.
                NewRE_ID = CreateRechercheRec(NewPRJ_ID)

                If ACC_ExecSelect("Select * from T35_Recherche where (T35_ID = " & NewRE_ID.ToString & ")", RERS) = 1 Then
                    RERS.Fields("T35_ProjektRef").Value = NewPRJ_ID
                    RERS.Fields("T35_Bezeichnung").Value = TFRead_String("T35_Bezeichnung", TF, "")
                    RERS.Fields("T35_Custom1_Titel").Value = TFRead_String("T35_Custom1_Titel", TF, "")
                    RERS.Fields("T35_Custom1_Value").Value = TFRead_String("T35_Custom1_Value", TF, "")
                    RERS.Fields("T35_Custom2_Titel").Value = TFRead_String("T35_Custom2_Titel", TF, "")
                    RERS.Fields("T35_Custom2_Value").Value = TFRead_String("T35_Custom2_Value", TF, "")
                    RERS.Fields("T35_Custom3_Titel").Value = TFRead_String("T35_Custom3_Titel", TF, "")
                    RERS.Fields("T35_Custom3_Value").Value = TFRead_String("T35_Custom3_Value", TF, "")
                    RERS.Fields("T35_Custom4_Titel").Value = TFRead_String("T35_Custom4_Titel", TF, "")
                    RERS.Fields("T35_Custom4_Value").Value = TFRead_String("T35_Custom4_Value", TF, "")

                    ' Recherchen
                    ChildName = Path.GetFileName(TFRead_String("T35_Recherchen", TF, ""))
                    ' GetFileName strips any directory part, so the file is only looked up
                    ' directly in TempFO.
                    SourceFile = New FileInfo(TempFO & "\" & ChildName)
                    If SourceFile.Exists Then
                        ' check if the file already exists in the OCL-Subfolder and create another name
                        Dim MoveToFile As FileInfo
                        MoveToFile = New FileInfo(RecherchePath & ChildName)
                        ' On a name clash the entry ID is put before the extension, with the same
                        ' trimming as for copied images: "T35_ID-0007.rtf" restored as entry 230
                        ' becomes "T35_ID-0007_230.rtf".
                        If MoveToFile.Exists Then
                            Dim Extension As String
                            Dim NewDestFilename As String
                            Dim TrimSize As Integer = 0
                            Extension = Right(ChildName, 4)
                            NewDestFilename = "_" & NewRE_ID.ToString
                            TrimSize = 44 - Len(NewDestFilename)
                            If Len(ChildName) > TrimSize Then
                                NewFilename = Left(ChildName, TrimSize) & NewDestFilename & Extension
                            Else
                                NewFilename = Left(ChildName, Len(ChildName) - 4) & NewDestFilename & Extension
                            End If
                            ' MoveTo takes the file out of TempFO; the record stores the full path
                            ' under RecherchePath.
                            SourceFile.MoveTo(RecherchePath & NewFilename)
                            RERS.Fields("T35_Recherchen").Value = RecherchePath & NewFilename
                        Else
                            SourceFile.MoveTo(RecherchePath & ChildName)
                            RERS.Fields("T35_Recherchen").Value = RecherchePath & ChildName
                        End If
                    Else
                        ' Without its RTF file the entry's other fields are still saved; only
                        ' T35_Recherchen is not written here.
                        MsgBox(ChildName & " ist nicht im Zip-Paket enthalten!", MsgBoxStyle.Exclamation, "SYTEMFEHLER (Fehlende Recherche-RTF-Datei)")
                    End If
                    RERS.Fields("T35_Filter").Value = 0
                    RERS.Fields("T35_ChangedBy").Value = LoginUserId
                    RERS.Fields("T35_ChangedOn").Value = Today
                End If
                RERS.UpdateBatch()
                RERS.Close()

                ' Reads the line after the block, which in the backup format is the end marker.
                Daten = TF.ReadLine
                If Daten = "## RECHERCHE ENDE" Then
                End If
            End If

            ' Restore PDF-Recherche-Dokumente
            If Daten = "## PDFLINK" Then

                ' Title and file name are read in the order Backup_Recherchen wrote them.
                Description = TFRead_String("T36_Bezeichnung", TF, "")
                Filename = Path.GetFileName(TFRead_String("T36_Filename", TF, ""))
                SourceFile = New FileInfo(TempFO & "\" & Filename)
                If SourceFile.Exists Then

                    ' NEU anlegen
                    NewPDF_ID = CreatePDFLinkRec(NewPRJ_ID, NewRE_ID, 0, Filename, Description)

                    ' check if the file already exists in the OCL-Subfolder and create another name
                    Dim MoveToFile As FileInfo
                    MoveToFile = New FileInfo(RechPDFPath & Filename)
                    ' The record was created with the original name and is only renamed when the
                    ' move needs a new one: "Gutachten.pdf" with new link ID 57 becomes
                    ' "Gutachten_57.pdf".
                    If MoveToFile.Exists Then
                        Dim Extension As String
                        Dim NewDestFilename As String
                        Dim TrimSize As Integer = 0
                        Extension = Right(Filename, 4)
                        NewDestFilename = "_" & NewPDF_ID.ToString
                        TrimSize = 44 - Len(NewDestFilename)
                        If Len(Filename) > TrimSize Then
                            NewFilename = Left(Filename, TrimSize) & NewDestFilename & Extension
                        Else
                            NewFilename = Left(Filename, Len(Filename) - 4) & NewDestFilename & Extension
                        End If
                        SourceFile.MoveTo(RechPDFPath & NewFilename)
                        SetDBTableValue1("T36_PDF_Link", NewPDF_ID, "T36_Filename", NewFilename, False)
                    Else
                        SourceFile.MoveTo(RechPDFPath & Filename)
                    End If
                    ' The end marker is read here only when the file was found; otherwise the next
                    ' loop pass reads it and ignores it.
                    Daten = TF.ReadLine
                    If Daten = "## PDFLINK ENDE" Then
                    End If


                Else
                    MsgBox(Filename & " ist nicht im Zip-Paket enthalten!", MsgBoxStyle.Exclamation, "SYTEMFEHLER (Fehlende Recherche-PDF-Datei)")
                End If
            End If

            ' Restore Bilder
            If Daten = "## BILD" Then

                Description = TFRead_String("T41_Bezeichnung", TF, "")
                Filename = Path.GetFileName(TFRead_String("T41_Filename", TF, ""))
                ' The web link goes into the new album record along with title and file name.
                Weblink = TFRead_String("T41_Weblink", TF, "")

                SourceFile = New FileInfo(TempFO & "\" & Filename)
                If SourceFile.Exists Then

                    ' NEU anlegen
                    NewAL_ID = CreateAlbumRec(en_TX_Typ.Recherche, NewRE_ID, Description, Filename, Weblink)

                    ' check if the file already exists in the OCL-Subfolder and create another name
                    Dim MoveToFile As FileInfo
                    MoveToFile = New FileInfo(AlbumPath & Filename)
                    ' Same clash handling as for PDF files, with the album ID as the suffix.
                    If MoveToFile.Exists Then
                        Dim Extension As String
                        Dim NewDestFilename As String
                        Dim TrimSize As Integer = 0
                        Extension = Right(Filename, 4)
                        NewDestFilename = "_" & NewAL_ID.ToString
                        TrimSize = 44 - Len(NewDestFilename)
                        If Len(Filename) > TrimSize Then
                            NewFilename = Left(Filename, TrimSize) & NewDestFilename & Extension
                        Else
                            NewFilename = Left(Filename, Len(Filename) - 4) & NewDestFilename & Extension
                        End If
                        SourceFile.MoveTo(AlbumPath & NewFilename)
                        SetDBTableValue1("T41_Album", NewAL_ID, "T41_Filename", NewFilename, False)
                    Else
                        SourceFile.MoveTo(AlbumPath & Filename)
                    End If
                Else
                    MsgBox(Filename & " ist nicht im Zip-Paket enthalten!", MsgBoxStyle.Exclamation, "SYTEMFEHLER (Fehlende Recherche-Bild-Datei)")
                End If

                ' The image end marker is read whether or not the file was found.
                Daten = TF.ReadLine
                If Daten = "## BILD ENDE" Then
                End If
            End If
        End While

        CloseDBCon()

        Return True

    End Function

End Module
