' Manages the world texts of a project. It loads them into the world form and shows them there,
' saves them as RTF files referenced from table T37_Welt, soft deletes them, copies them into
' another project, and writes and reads them in a text backup. Load_Welt reads the chosen records
' into the module array Dyn_Welt and builds one button per world. Show_Welt fills the form from
' one array slot. Save_Welt writes the form back either to that slot's record or, when the form's
' slot index is 0, to a record found by ID or newly created. Each world carries PDF links
' (T36_PDF_Link) and album images (T41_Album), which copy, backup and restore handle together with
' it.
Imports System.IO
Imports System.Convert
Imports NorvoZo
Imports ADODB


Module S1_Welt

	''' <summary>
	''' One loaded world: its panel button, record ID, title, the RTF file path stored in T37_Welt,
	''' and a change flag that Load_Welt and Save_Welt reset to False.
	''' </summary>
	Private Structure ty_Welt
        Dim btn_Welt As Windows.Forms.Button
		Dim ID As Long
        Dim Bezeichnung As String
        Dim Welt As String
        Dim HasChanged As Boolean
    End Structure

    ''' <summary>
    ''' Filled by Load_Welt from index 1 up to the record count. Index 0 is never filled, so a form
    ''' slot index of 0 means the shown world has no entry here. Set to Nothing when no record
    ''' matched.
    ''' </summary>
    Private Dyn_Welt() As ty_Welt
	Private WeltTabCt As Byte = 0


	''' <summary>
	''' Puts the form into the state of a new, unsaved world. ID and slot index "0" make Save_Welt
	''' create a record, the delete button is hidden and the PDF list is emptied.
	''' </summary>
	Sub Clear_Welt_Mask()

		With Form_Welt

			.t_WE_ID.Text = "0"
			.t_ArrIdx.Text = "0"
			.t_Bezeichnung.Text = ""

			.txc_Welttext.Text = ""

			.btn_Delete_Welt.Visible = False
			.btn_Save_Welt.Enabled = True
			.btn_Save_Welt.Tag = 0

			.lbo_PDF_Filenames.Items.Clear()

            SetCancelButtonText( .btn_Cancel,  .btn_Save_Welt)

        End With

	End Sub


    ''' <summary>
    ''' Fills the form from array slot Idx, which must lie between 1 and the count loaded by
    ''' Load_Welt. The form is cleared first so nothing from the previously shown world remains. ID
    ''' and slot index are then written so a later Save_Welt updates this record.
    ''' </summary>
    Sub Show_Welt(ByVal Idx As Integer)

        Dim TX_Settings As New LoadSettings
        Dim s_Path As String = ""
		Dim PgMargins As New PageMargins
		With Dyn_Welt(Idx)

        Clear_Welt_Mask()

            Form_Welt.Location = WinPos_Welt

            Form_Welt.t_WE_ID.Text = .ID.ToString
            Form_Welt.t_ArrIdx.Text = Idx.ToString

            Form_Welt.t_Bezeichnung.Text = .Bezeichnung

            Form_Welt.txc_Welttext.Text = .Welt

            ' PDF links are looked up by the desk's project ID and the world ID just written to
            ' the form.
            Call Load_PDF_Dokumente_Welt(Form_Schreibtisch.t_PRJ_ID.Text, CStr(Form_Welt.t_WE_ID.Text))

			TX_Settings.LoadImages = True
			s_Path = .Welt
            ' The stored path is loaded only when it is not empty, with images included, and the
            ' RTF content replaces the path text set above. A failed load only shows a message.
            If s_Path > "" Then
                Try

                    Form_Welt.txc_Welttext.Load(s_Path, StreamType.RichTextFormat, TX_Settings)

                Catch

                    MsgBox("Weltdatei konnte nicht geladen werden")

                End Try
			End If

			' Reset after loading, as in Clear_Welt_Mask and Save_Welt.
			Form_Welt.btn_Save_Welt.Tag = 0

            Form_Welt.btn_Delete_Welt.Visible = True

            Form_Welt.BringToFront()

        End With

    End Sub


    ''' <summary>
    ''' Fills the form's PDF list with the file names of the active links (T36_Filter = 0) of one
    ''' world in one project, and returns whether the query reported rows. Val turns each ID text
    ''' into a number, so non-numeric text puts an ID of 0 into the query.
    ''' </summary>
    Function Load_PDF_Dokumente_Welt(ByVal PRJ_ID As String, ByVal WE_ID As String) As Boolean

        Dim rs_T36_PDF_Link As New ADODB.Recordset
        Dim lRecCt As Long = 0

        Form_Welt.lbo_PDF_Filenames.Items.Clear()

        Call DB_OpenForReading(False, False)

        lRecCt = ACC_ExecSelect("Select T36_ID, T36_Bezeichnung, T36_ProjektRef, T36_WeltRef, T36_Filename, T36_Filter from T36_PDF_Link " _
                               & "where (T36_ProjektRef = " & CLng(Val(PRJ_ID)).ToString & ") and (T36_WeltRef = " & CLng(Val(WE_ID)).ToString & ") and (T36_Filter = 0) order by T36_Filename", rs_T36_PDF_Link)

        ' The recordset is walked and closed only when the query reported rows.
        If lRecCt > 0 Then

            Do While rs_T36_PDF_Link.EOF = False
                Form_Welt.lbo_PDF_Filenames.Items.Add(rs_T36_PDF_Link.Fields("T36_Filename").Value)
                rs_T36_PDF_Link.MoveNext()
            Loop
            rs_T36_PDF_Link.Close()

        End If

        Call CloseDBCon()
        Return lRecCt > 0

    End Function


    ''' <summary>
    ''' Loads the active worlds of a project into the grid, sorted by title, then removes rows
    ''' according to the desk's search text. Returns whether the query reported rows, even if the
    ''' filter then removed all of them.
    ''' </summary>
    Function Load_WeltListe(ByVal PRJ_ID As String, ByVal DGV As Windows.Forms.DataGridView) As Boolean

        Dim rs As New ADODB.Recordset
        Dim lRecCt As Long = 0

        Call DB_OpenForReading(False, False)

        lRecCt = ACC_ExecSelect("Select T37_ID, T37_Bezeichnung, T37_ProjektRef, T37_Filter from T37_Welt where (T37_ProjektRef = " & CLng(Val(PRJ_ID)).ToString & ") And (T37_Filter = 0) order by T37_Bezeichnung", DGV, Nothing)

        Call CloseDBCon()

        ' With search text on the desk only the topics whose title contains it stay (case ignored).
        For Each Row As DataGridViewRow In DGV.Rows.Cast(Of DataGridViewRow).ToList()
            ' Cell 1 is T37_Bezeichnung, the second selected column. The rows are iterated over a
            ' copied list, so removing them doesn't disturb the loop. An empty search text makes
            ' InStr return 1, so every row stays.
            If InStr(Row.Cells(1).Value.ToString, Form_Schreibtisch.t_Search_Welt.Text, CompareMethod.Text) = 0 Then DGV.Rows.Remove(Row)
        Next

        Return lRecCt > 0

    End Function


    ''' <summary>
    ''' Loads the worlds whose IDs come as a comma-separated list. It fills Dyn_Welt and builds one
    ''' button per world in the form's panel, ordered by title, then shows the form and clicks the
    ''' first button.
    ''' </summary>
    Sub Load_Welt(Welt_IDs As String)

        Dim rs_T37 As New ADODB.Recordset
        Dim lRecCt As Long = 0
        Dim Idx As Integer = 1
        Dim Btn_Left As Integer = 1
        Dim sBez As String = ""
		Dim TabIndex As Integer = 15

        Call DB_OpenForReading(False, False)

        Call Clear_Welt_Mask()

        Dim sIDList As String = ""
        ' Each entry passes through Val, so "3, 5,x" becomes the list 3,5,0. An empty argument
        ' yields "in (0)".
        For Each sID As String In Split(Welt_IDs, ",")
            If sIDList <> "" Then sIDList = sIDList & ","
            sIDList = sIDList & CLng(Val(sID)).ToString
        Next

        lRecCt = ACC_ExecSelect("Select * from T37_Welt where T37_ID in ( " & sIDList & ") order by T37_Bezeichnung asc", rs_T37)

        If lRecCt > 0 Then

            ' Sized to the record count, which gives slots 0 to lRecCt; the loop fills them from
            ' 1.
            ReDim Dyn_Welt(lRecCt)

            Form_Welt.pan_Buttons.Controls.Clear()

            Do While rs_T37.EOF = False

				With Dyn_Welt(Idx)
					'Erstellen von BUTTONS im Panel
					.btn_Welt = New Windows.Forms.Button
					Set_ButtonStyle(.btn_Welt)
					' The tag holds the array slot, which links the button to its Dyn_Welt entry
					' for the click handler.
					.btn_Welt.Tag = Idx
                    .btn_Welt.AutoSize = True
                    sBez = rs_T37.Fields("T37_Bezeichnung").Value.ToString
                    .btn_Welt.Text = sBez
                    .btn_Welt.Left = Btn_Left
                    .btn_Welt.Top = 1
                    .btn_Welt.Height = 30
                    .btn_Welt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
                    .btn_Welt.TabIndex = TabIndex
                    .btn_Welt.Visible = True
                    ' The first button, which is clicked at the end, is shown highlighted and the
                    ' others grey.
                    If Idx = 1 Then
                        .btn_Welt.BackColor = Color.LightGreen
                        .btn_Welt.ForeColor = Color.Black
                    Else
                        .btn_Welt.BackColor = Color.LightGray
                        .btn_Welt.ForeColor = Color.Gray
                    End If
                    Form_Welt.pan_Buttons.Controls.Add( .btn_Welt)
                    AddHandler .btn_Welt.Click, AddressOf Form_Welt.Welt_Click


                    .ID = CLng(rs_T37.Fields("T37_ID").Value)
                    .Bezeichnung = rs_T37.Fields("T37_Bezeichnung").Value.ToString
                    .Welt = rs_T37.Fields("T37_Welt").Value.ToString

                    .HasChanged = False

                    ' Buttons line up left to right with a 2 pixel gap: a button starting at 1 and
                    ' 80 wide puts the next one at 83. Tab indexes run from 15 upward in title
                    ' order.
                    Btn_Left = Btn_Left + .btn_Welt.Width + 2

                    Idx = Idx + 1
                    rs_T37.MoveNext()
					TabIndex = TabIndex + 1
				End With
			Loop
            rs_T37.Close()

            Form_Welt.btn_Delete_Welt.Visible = True
            Form_Welt.btn_Delete_Welt.Enabled = True

        Else
            ' No match leaves no array and an empty panel, so the final click below is skipped.
            Dyn_Welt = Nothing
            Form_Welt.pan_Buttons.Controls.Clear()
        End If

        Call CloseDBCon()

        Form_Welt.Show()
        Form_Welt.WindowState = Windows.Forms.FormWindowState.Normal
        Form_Welt.Location = WinPos_Welt

        ' Clicking the first button runs the form's Welt_Click handler for slot 1, as a user click
        ' would.
        If Dyn_Welt IsNot Nothing AndAlso IsNothing(Dyn_Welt(1).btn_Welt) = False Then
            Dyn_Welt(1).btn_Welt.PerformClick()
        End If

    End Sub


    ''' <summary>
    ''' Writes the form's title and text to T37_Welt and returns False only when the RTF file could
    ''' not be written. The record is chosen by the array slot when it is above 0, else by the ID
    ''' field, else by a record newly created for the desk's project.
    ''' </summary>
    Function Save_Welt() As Boolean

        Dim Idx As Integer = 0
        Dim rs As New ADODB.Recordset
        Dim WE_ID As Long = 0
        Dim SavSetting As New SaveSettings
        Dim s_Path As String = ""
        Dim SaveOK As Boolean = True
		Call DB_OpenForWriting(False)
		With Form_Welt
			' The text is converted to Integer; 0 means the form holds a world without array slot,
			' new while t_WE_ID is "0".
			Idx = .t_ArrIdx.Text
			If Idx = 0 Then
                WE_ID = CLng(Val(.t_WE_ID.Text))
                If WE_ID = 0 Then WE_ID = CreateWeltRec(Form_Schreibtisch.t_PRJ_ID.Text)
			Else
                WE_ID = Dyn_Welt(Idx).ID
            End If

            If ACC_ExecSelect("Select * from T37_Welt where T37_ID = " & WE_ID.ToString, rs) = 1 Then

                Try
                    ' The file is named after the record ID, padded to at least four digits: ID 7
                    ' gives T37_ID-0007.rtf in WeltPath, and ID 12345 gives T37_ID-12345.rtf.
                    s_Path = WeltPath & "T37_ID-" & WE_ID.ToString("0000") & ".rtf"
                    SavSetting.ImageExportFilterIndex = 3
                    SavSetting.ImageCompressionQuality = 60
                    ' Images in the text are saved as separate files at quality 60.
                    SavSetting.ImageSaveMode = NorvoZo.ImageSaveMode.SaveAsFile
                    Form_Welt.txc_Welttext.Save(s_Path, StreamType.RichTextFormat, SavSetting)
                Catch
                    MsgBox( Err.Description, vbOKOnly, "Fehler beim Speichern des Welttextes")
                    s_Path = rs.Fields("T37_Welt").Value.ToString
                    SaveOK = False
                End Try


                rs.Fields("T37_Bezeichnung").Value =  .t_Bezeichnung.Text
                ' If saving the file raised an error, the record keeps the path it already had.
                rs.Fields("T37_Welt").Value = s_Path
                rs.Update()
                rs.Close()

            End If

            ' A world without a slot gets its ID written back, so a second save updates the same
            ' record instead of creating another. A loaded world has its array entry updated
            ' instead.
            If Idx = 0 Then
                .t_WE_ID.Text = WE_ID.ToString
            Else
                Dyn_Welt(Idx).Bezeichnung = .t_Bezeichnung.Text
                Dyn_Welt(Idx).Welt = s_Path
                Dyn_Welt(.t_ArrIdx.Text ).HasChanged = False
            End If
            .btn_Save_Welt.Tag = 0
        End With

        Call CloseDBCon()

        ' The desk's world list is reloaded so that a changed or new title appears there.
        Call Load_WeltListe(Form_Schreibtisch.t_PRJ_ID.Text, Form_Schreibtisch.dgv_Welt)

        Return SaveOK

    End Function


    ''' <summary>
    ''' Acts when the clipboard holds text starting with "http", which includes https. It takes that
    ''' text to have just been pasted so that it ends at the cursor, and selects that many
    ''' characters backwards from the input position. It replaces them with a line break and puts
    ''' the address as a link into a new text frame at the cursor.
    ''' </summary>
    Sub CheckAndHandleHyperlinks_Welt(ByRef TE As TextControl, Optional ByVal AskForName As Boolean = False)

		Dim sTmpText As String = ""
		Dim hyperlink As HypertextLink
		Dim IP As InputPosition = TE.InputPosition

		' Without text on the clipboard GetData yields Nothing, which If turns into an empty
		' string, so the test below fails.
		sTmpText = If(Clipboard.GetData(DataFormats.Text), "").ToString
		If Left(sTmpText, 4) = "http" Then

			TE.Selection.Start = IP.TextPosition - Len(sTmpText)
			TE.Selection.Length = Len(sTmpText)
			TE.Selection.Text = vbNewLine
			hyperlink = New HypertextLink(sTmpText, sTmpText)
			' create new text frame
			Dim size As System.Drawing.Size
			' The frame is 4 mm high and 180 mm wide, converted to twips.
			size.Height = MmToTwips(4)
			size.Width = MmToTwips(180)
			Dim textFrame = New TextFrame(size)

			' add new text frame at the current cursor position
			TE.TextFrames.Add(textFrame, TE.InputPosition.TextPosition)

			' apply hyperlinks to text frame
			textFrame.HypertextLinks.Add(hyperlink)

			' apply a different font color and underline style
			textFrame.Selection.Start = hyperlink.Start - 1
			textFrame.Selection.Length = hyperlink.Length
			textFrame.Selection.ForeColor = Color.Blue
			textFrame.Selection.Underline = FontUnderlineStyle.Dash
			' Collapsing the selection keeps the formatting and leaves no highlighted range in the
			' frame.
			textFrame.Selection.Length = 0

		End If


    End Sub

	''' <summary>
	''' Soft deletes a world by setting T37_Filter to 1, which hides it from the list, copy and
	''' backup queries here, since they ask for T37_Filter = 0. It then deletes the world's album
	''' images and returns their result appended to "   Gelöschte Bilder: ".
	''' </summary>
	Function Delete_Welt(ByVal PRJ_ID As Long, ByVal ID As Long) As String

		Dim FlagIsClosed As Boolean = False
		Dim sAPL_Result As String = "   Gelöschte Bilder: "

		' A connection is opened only when DBConIsOpen is not 2, and only then closed at the end,
		' so a connection already open in that state stays open for the caller.
		If DBConIsOpen <> 2 Then
			Call DB_OpenForWriting(False)
			FlagIsClosed = True
		End If

        Call SetDBTableValue1("T37_Welt", ID, "T37_Filter", 1, False)

        sAPL_Result = sAPL_Result & Delete_Album(en_TX_Typ.Welt ,ID )

        If FlagIsClosed Then Call CloseDBCon()

		Return sAPL_Result

	End Function


    ''' <summary>
    ''' Duplicates every active world of project PRJ_ID into project NewPRJ_ID, with its RTF file,
    ''' its active PDF links and its album images, each file copied under a new name. Returns False
    ''' at once for PRJ_ID 0. It aborts with a message when a newly created record can't be read
    ''' back, and worlds copied up to then remain.
    ''' </summary>
    Function Copy_Welt(ByVal PRJ_ID As Long,   ByVal NewPRJ_ID As Long) As Boolean

		Dim rs_T37_Source As New ADODB.Recordset
		Dim rs_T37_Dest As New ADODB.Recordset
        Dim rs_T36 As New ADODB.Recordset
        Dim rs_T41 As New ADODB.Recordset
        Dim New_ID As Long = 0
        Dim New_PDFLink_ID As Long = 0
        Dim New_AL_ID As Long = 0
        Dim Old_WE_ID As Long = 0

        If PRJ_ID = 0 Then
			Copy_Welt = False
			Exit Function
		End If

		Dim strSource As String = ""
		Dim strDest As String = ""
        Dim fInfo As FileInfo


        Call DB_OpenForWriting(False)
        Dim lCt As Integer = ACC_ExecSelect("Select * from T37_Welt where (T37_ProjektRef = " & PRJ_ID.ToString & ") and (T37_Filter = 0)", rs_T37_Source)

        Do While rs_T37_Source.EOF = False

            Old_WE_ID = rs_T37_Source.Fields("T37_ID").Value
            New_ID = CreateWeltRec(NewPRJ_ID)

            If ACC_ExecSelect("Select * from T37_Welt where (T37_ID = " & New_ID.ToString & ")", rs_T37_Dest) = 1 Then

                rs_T37_Dest.Fields("T37_ProjektRef").Value = NewPRJ_ID
                rs_T37_Dest.Fields("T37_Bezeichnung").Value = rs_T37_Source.Fields("T37_Bezeichnung").Value
                ' The copy gets its own copy of the original's RTF file, named after the copy's own
                ' ID as Save_Welt names it.
                Dim OldRTF As String = rs_T37_Source.Fields("T37_Welt").Value.ToString
                Dim NewRTF As String = WeltPath & "T37_ID-" & New_ID.ToString("0000") & ".rtf"
                ' The RTF file is copied only if it exists. Otherwise the copy keeps the
                ' original's stored path, so both records then name the same file.
                If OldRTF > "" AndAlso File.Exists(OldRTF) Then
                    File.Copy(OldRTF, NewRTF, True)
                    rs_T37_Dest.Fields("T37_Welt").Value = NewRTF
                Else
                    rs_T37_Dest.Fields("T37_Welt").Value = rs_T37_Source.Fields("T37_Welt").Value
                End If

                rs_T37_Dest.Fields("T37_Filter").Value = 0
                rs_T37_Dest.Fields("T37_ChangedBy").Value = LoginUserId
                rs_T37_Dest.Fields("T37_ChangedOn").Value = Today
                rs_T37_Dest.Update()
                rs_T37_Dest.Close()


                If ACC_ExecSelect("Select * from T36_PDF_Link where (T36_WeltRef = " & Old_WE_ID.ToString & ") and (T36_Filter = 0)", rs_T36) > 0 Then
                    Do While rs_T36.EOF = False
                        ' Links whose file is missing in WeltPDFPath are skipped, so the copy may
                        ' have fewer links than the original.
                        fInfo = New FileInfo(WeltPDFPath & rs_T36.Fields("T36_Filename").Value.ToString)

                        If fInfo.Exists Then
                            ' The link is created with the name "NEU" and renamed once the copied
                            ' file's name is known, because that name contains the new link's ID.
                            New_PDFLink_ID = CreatePDFLinkRec(NewPRJ_ID, 0, New_ID, "NEU", rs_T36.Fields("T36_Bezeichnung").Value.ToString)
                            strSource = rs_T36.Fields("T36_Filename").Value.ToString
                            ' The last four characters, the extension, are replaced by "_" plus
                            ' the new ID: plan.pdf with new ID 58 becomes plan_58.pdf.
                            strDest = Left(strSource, Len(strSource) - 4) & "_" & New_PDFLink_ID.ToString & ".pdf"
                            fInfo.CopyTo(WeltPDFPath & strDest, True)
                            SetDBTableValue1("T36_PDF_Link", New_PDFLink_ID, "T36_Filename", strDest, False)
                        End If
                        rs_T36.MoveNext()
                    Loop
                End If
                rs_T36.Close()


                ' Only album rows of type 40 that refer to the old world are copied, and only
                ' those whose file exists in AlbumPath.
                If ACC_ExecSelect("Select * from T41_Album where (T41_TX_Typ = 40) and (T41_TX_Ref = " & Old_WE_ID.ToString & ") and (T41_Filter = 0)", rs_T41) > 0 Then
                    Do While rs_T41.EOF = False
                        fInfo = New FileInfo(AlbumPath & rs_T41.Fields("T41_Filename").Value.ToString)

                        If fInfo.Exists Then
                            ' The album record starts empty and gets its type, owner, title and
                            ' file name set afterwards.
                            New_AL_ID = CreateAlbumRec(0, 0, "", "", "")
                            strSource = rs_T41.Fields("T41_Filename").Value.ToString
                            Dim sLaenge As String = Right(strSource, 4)
                            Dim sID_Text As String = "_" & New_AL_ID.ToString
                            ' The name is cut so the part before the extension stays within 44
                            ' characters, ID suffix included. With suffix "_123" a 50-character
                            ' name keeps its first 40 characters, then "_123" and its last four
                            ' characters, 48 in all. A 20-character name loses its last four,
                            ' giving 16 + 4 + 4 = 24.
                            Dim sZiel As Integer = 44 - Len(sID_Text)

                            If Len(strSource) > sZiel Then
                                strDest = Left(strSource, sZiel) & sID_Text & sLaenge
                            Else
                                strDest = Left(strSource, Len(strSource) - 4) & sID_Text & sLaenge
                            End If
                            fInfo.CopyTo(AlbumPath & strDest, True)

                            SetDBTableValues("T41_Album", New_AL_ID, "T41_TX_Typ", en_TX_Typ.Welt, "T41_TX_Ref", New_ID)

                            SetDBTableValues("T41_Album", New_AL_ID, "T41_Bezeichnung", rs_T41.Fields("T41_Bezeichnung").Value.ToString, "T41_Filename", strDest)
                        End If
                        rs_T41.MoveNext()
                    Loop
                End If
                rs_T41.Close()

            Else
                MsgBox("Welt-Daten mit ID " & New_ID.ToString & " nicht gefunden!", vbExclamation, " # DATENBANK-FEHLER # ")
                rs_T37_Source.Close()
                Call CloseDBCon()
                Copy_Welt = False
                Exit Function
			End If

			rs_T37_Source.MoveNext()
		Loop

		rs_T37_Source.Close()

        Call CloseDBCon()

        Copy_Welt = True

    End Function


    ''' <summary>
    ''' Writes each active world of the project to the writer as a "## Welt" block, followed by its
    ''' "## PDFLINK" and "## BILD" blocks, and copies the files they name into DestPath.
    ''' Restore_Welt reads this layout back key by key, so the key order here must match the order
    ''' it reads them in.
    ''' </summary>
    Function Backup_Welt(ByVal PRJ_ID As Long,  ByRef TF As StreamWriter, ByVal DestPath As String) As Boolean

        Dim rs_WE As New ADODB.Recordset
        Dim rs_PDF As New ADODB.Recordset
        Dim rs_AL As New ADODB.Recordset
        Dim WE_ID As String
        Dim fInfo As FileInfo
        Dim sTmpFile As String = ""
        Call DB_OpenForReading(False, False)
        Dim frm_Projekt As Form_Projekt = Form_Projekt

        If ACC_ExecSelect("Select * from T37_Welt where (T37_ProjektRef = " & PRJ_ID.ToString & ") and (T37_Filter = 0)", rs_WE) > 0 Then

            Do While rs_WE.EOF = False

                TF.WriteLine("## Welt")
                WE_ID = rs_WE.Fields("T37_ID").Value.ToString
                TF.WriteLine("T37_Bezeichnung=" & rs_WE.Fields("T37_Bezeichnung").Value.ToString)
				sTmpFile = rs_WE.Fields("T37_Welt").Value.ToString  ' Path

				' The RTF file is copied into DestPath under the name Get_FilenameFromPath
				' returns, and that name is what the key receives.
				If sTmpFile > "" Then

					fInfo = New FileInfo(sTmpFile)
					If fInfo.Exists Then
                        sTmpFile = Get_FilenameFromPath(sTmpFile)
                        fInfo.CopyTo(DestPath & "\" & sTmpFile, True)
                    Else
                        sTmpFile = ""
                    End If
                End If
                ' The key is always written; without a stored path or with a missing RTF file its
                ' value is empty.
                TF.WriteLine("T37_Welt=" & sTmpFile)

                TF.WriteLine("## Welt ENDE")


                If ACC_ExecSelect("Select * from T36_PDF_Link where (T36_WeltRef = " & WE_ID.ToString & ") and (T36_Filter = 0)", rs_PDF) > 0 Then

                    Do While rs_PDF.EOF = False

                        fInfo = New FileInfo(WeltPDFPath & rs_PDF.Fields("T36_Filename").Value.ToString)
                        ' PDF and image blocks are written only when their file exists, so each
                        ' such block in the backup has its file beside it.
                        If fInfo.Exists Then
                            TF.WriteLine("## PDFLINK")
                            TF.WriteLine("T36_Bezeichnung=" & rs_PDF.Fields("T36_Bezeichnung").Value.ToString)
                            TF.WriteLine("T36_Filename=" & rs_PDF.Fields("T36_Filename").Value.ToString)
                            TF.WriteLine("## PDFLINK ENDE")
                            sTmpFile = rs_PDF.Fields("T36_Filename").Value.ToString
                            If sTmpFile > "" Then
                                fInfo.CopyTo(DestPath & "\" & sTmpFile, True)
                            End If

                        End If
                        rs_PDF.MoveNext()
                    Loop
                End If
                rs_PDF.Close()


                ' Album rows of type 40 that belong to this world.
                If ACC_ExecSelect("Select * from T41_Album where (T41_TX_Typ = 40) and (T41_TX_Ref = " & WE_ID.ToString & ") and (T41_Filter = 0)", rs_AL) > 0 Then

                    Do While rs_AL.EOF = False

                        fInfo = New FileInfo(AlbumPath & rs_AL.Fields("T41_Filename").Value.ToString)
                        If fInfo.Exists Then
                            TF.WriteLine("## BILD")
                            TF.WriteLine("T41_Bezeichnung=" & rs_AL.Fields("T41_Bezeichnung").Value.ToString)
                            TF.WriteLine("T41_Filename=" & rs_AL.Fields("T41_Filename").Value.ToString)
                            TF.WriteLine("T41_Weblink=" & rs_AL.Fields("T41_Weblink").Value.ToString)

                            TF.WriteLine("## BILD ENDE")
                            sTmpFile = rs_AL.Fields("T41_Filename").Value.ToString
                            If sTmpFile > "" Then
                                fInfo.CopyTo(DestPath & "\" & sTmpFile, True)
                            End If

                        End If
                        rs_AL.MoveNext()
                    Loop
                End If
                rs_AL.Close()

                rs_WE.MoveNext()
            Loop

        End If
        rs_WE.Close()

        Call CloseDBCon()
        Return True

    End Function


    ''' <summary>
    ''' Reads a backup written by Backup_Welt line by line and recreates its worlds, PDF links and
    ''' images in project NewPRJ_ID, moving their files from folder TempFO into the target folders.
    ''' PDF and image blocks attach to the most recently created world, so they must follow their
    ''' world in the stream, as Backup_Welt writes them.
    ''' </summary>
    Function Restore_Welt(ByVal NewPRJ_ID As Long, ByVal TF As StreamReader, ByVal TempFO As String) As Boolean

        Dim rs As New ADODB.Recordset
        Dim rs1 As New ADODB.Recordset
        Dim rs2 As New ADODB.Recordset
        Dim New_PDFLink_ID As Long = 0
        Dim New_AL_ID As Long = 0
        Dim New_WE_ID As Long = 0
        Dim Alt_Bez As String
        Dim Old_PDF_Filename As String = ""
        Dim AL_Bez As String
        Dim Old_AL_Filename As String
        Dim AL_Weblink As String
        Dim Old_WE_Filename As String
        Dim Tmp_InputLine As String
        Dim fInfo As FileInfo
        Dim strDest As String = ""

        Call DB_OpenForWriting(False)


        Do While TF.EndOfStream = False

            Tmp_InputLine = TF.ReadLine()

            If Tmp_InputLine = "## Welt" Then
                New_WE_ID = CreateWeltRec(NewPRJ_ID)
                If ACC_ExecSelect("Select * from T37_Welt where (T37_ID = " & New_WE_ID.ToString & ")", rs) = 1 Then
                    rs.Fields("T37_ProjektRef").Value = (NewPRJ_ID)
                    rs.Fields("T37_Bezeichnung").Value = TFRead_String("T37_Bezeichnung", TF, "")
                    ' Path.GetFileName strips any folder part, so only a bare name is looked up in
                    ' TempFO.
                    Old_WE_Filename = Path.GetFileName(TFRead_String("T37_Welt", TF, ""))
                    fInfo = New FileInfo(TempFO & "\" & Old_WE_Filename)
                    If fInfo.Exists Then
                        Dim fInfoTgt = New FileInfo(WeltPath & Old_WE_Filename)
                        ' A file of the same name already in WeltPath is kept. The restored file
                        ' is renamed with "_" and the new world ID, cut to 44 characters as in
                        ' Copy_Welt, and the record stores the full target path.
                        If fInfoTgt.Exists Then

                            Dim sLaenge As String = ""
                            Dim ZielLaenge As Integer = 0
                            sLaenge = Right(Old_WE_Filename, 4)
                            Dim sID_Text As String = "_" & New_WE_ID.ToString
                            ZielLaenge = 44 - Len(sID_Text)

                            If Len(Old_WE_Filename) > ZielLaenge Then
                                strDest = Left(Old_WE_Filename, ZielLaenge) & sID_Text & sLaenge
                            Else
                                strDest = Left(Old_WE_Filename, Len(Old_WE_Filename) - 4) & sID_Text & sLaenge
                            End If

                            fInfo.MoveTo(WeltPath & strDest)
                            rs.Fields("T37_Welt").Value = WeltPath & strDest
                        Else
                            fInfo.MoveTo(WeltPath & Old_WE_Filename)
                            rs.Fields("T37_Welt").Value = WeltPath & Old_WE_Filename
                        End If
                    Else
                        ' Without the file the record is still saved as active, but with no path
                        ' taken from the backup.
                        MsgBox(Old_WE_Filename & " ist nicht im Zip-Paket enthalten!", vbExclamation, "SYTEMFEHLER (Fehlende Welt-RTF-Datei)")
                    End If
                    rs.Fields("T37_Filter").Value = 0
                    rs.Fields("T37_ChangedBy").Value = LoginUserId
                    rs.Fields("T37_ChangedOn").Value = Today
                End If
                rs.UpdateBatch()
                rs.Close()
                ' Reads the line after the block. As that is the end marker, the PDFLINK and BILD
                ' checks below don't match in this pass.
                Tmp_InputLine = TF.ReadLine()
                If Tmp_InputLine <> "## Welt ENDE" Then
                End If


            End If

            If Tmp_InputLine = "## PDFLINK" Then
                Alt_Bez = TFRead_String("T36_Bezeichnung", TF, "")
                Old_PDF_Filename = Path.GetFileName(TFRead_String("T36_Filename", TF, ""))

                fInfo = New FileInfo(TempFO & "\" & Old_PDF_Filename)
                If fInfo.Exists Then

                    ' The link record gets the bare file name, and it is renamed only when that
                    ' name already exists in WeltPDFPath.
                    New_PDFLink_ID = CreatePDFLinkRec(NewPRJ_ID, 0, New_WE_ID, Old_PDF_Filename, Alt_Bez)
                    Dim fInfoTgt = New FileInfo(WeltPDFPath & Old_PDF_Filename)
                    If fInfoTgt.Exists Then

                        Dim sLaenge As String = ""
                        Dim ZielLaenge As Integer = 0
                        sLaenge = Right(Old_PDF_Filename, 4)
                        Dim sID_Text As String = "_" & New_PDFLink_ID.ToString
                        ZielLaenge = 44 - Len(sID_Text)

                        If Len(Old_PDF_Filename) > ZielLaenge Then
                            strDest = Left(Old_PDF_Filename, ZielLaenge) & sID_Text & sLaenge
                        Else
                            strDest = Left(Old_PDF_Filename, Len(Old_PDF_Filename) - 4) & sID_Text & sLaenge
                        End If

                        fInfo.MoveTo(WeltPDFPath & strDest)
                        Call SetDBTableValue1("T36_PDF_Link", New_PDFLink_ID, "T36_Filename", strDest, False)
                    Else
                        fInfo.MoveTo(WeltPDFPath & Old_PDF_Filename)
                    End If

                    Tmp_InputLine = TF.ReadLine()
                    If Tmp_InputLine = "## PDFLINK ENDE" Then

                    Else

                    End If

                Else
                    MsgBox(Old_PDF_Filename & " ist nicht im Zip-Paket enthalten!", vbExclamation, "SYTEMFEHLER (Fehlende Welt-PDF-Datei)")

                End If

            End If

            If Tmp_InputLine = "## BILD" Then

                AL_Bez = TFRead_String("T41_Bezeichnung", TF, "")
                Old_AL_Filename = Path.GetFileName(TFRead_String("T41_Filename", TF, ""))
                AL_Weblink = TFRead_String("T41_Weblink", TF, "")

                fInfo = New FileInfo(TempFO & "\" & Old_AL_Filename)
                If fInfo.Exists Then

                    ' The new image is attached with type 40 to the world created last.
                    New_AL_ID = CreateAlbumRec(40, New_WE_ID, AL_Bez, Old_AL_Filename, AL_Weblink)

                    Dim fInfoTgt = New FileInfo(AlbumPath & Old_AL_Filename)
                    If fInfoTgt.Exists Then

                        Dim sLaenge As String = ""
                        Dim ZielLaenge As Integer = 0
                        sLaenge = Right(Old_AL_Filename, 4)
                        Dim sID_Text As String = "_" & New_AL_ID.ToString
                        ZielLaenge = 44 - Len(sID_Text)

                        If Len(Old_AL_Filename) > ZielLaenge Then
                            strDest = Left(Old_AL_Filename, ZielLaenge) & sID_Text & sLaenge
                        Else
                            strDest = Left(Old_AL_Filename, Len(Old_AL_Filename) - 4) & sID_Text & sLaenge
                        End If

                        fInfo.MoveTo(AlbumPath & strDest)
                        Call SetDBTableValue1("T41_Album", New_AL_ID, "T41_Filename", strDest, False)
                    Else
                        fInfo.MoveTo(AlbumPath & Old_AL_Filename)
                    End If
                Else
                    MsgBox(Old_AL_Filename & " ist nicht im Zip-Paket enthalten!", vbExclamation, "SYTEMFEHLER (Fehlende Welt-Bild-Datei)")
                End If

                ' Consumes the end marker line, so the next pass starts at the first line of the
                ' next block.
                Tmp_InputLine = TF.ReadLine()
                If Tmp_InputLine <> "## BILD ENDE" Then
                End If

            End If

        Loop

        Call CloseDBCon()
        Return True

    End Function

End Module
