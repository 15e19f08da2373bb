''' <summary>
''' Builds a manuscript from the current project's chapters, formats it in the export form's text
''' control, and writes it to a file or a printer. OpenExportDialog loads the exportable chapter
''' rows into the export grid and proposes a file name. Check_Kapitel tallies the chapter manager's
''' grid into the shared KapitelInfo array. ManuskriptExportVorschau appends each chapter, writes
''' its start and end positions into KapitelInfo, and then applies page size, indents, quote marks,
''' margins and footers. ManuskriptExportieren saves the result, and for the e-book case also reads
''' KapitelInfo to write the OPF file and one HTML file per chapter. Check_Kapitel has to size
''' KapitelInfo before the preview indexes it, and the per-chapter HTML export reads the positions
''' that the preview stored.
''' </summary>
Module S1_Export

    ' --- CLASSVARIABLEN für diese Klasse

    Public Structure ty_Kapitel
        ''' <summary>
        ''' Title from grid column 2; when several selected rows share a chapter number, the last
        ''' one read wins.
        ''' </summary>
        Dim KL_Titel As String
        ''' <summary>
        ''' Number of selected rows with this chapter number: 0 means not selected and above 1 means
        ''' selected more than once; the export skips entries with 0.
        ''' </summary>
        Dim KL_Counter As Integer
        ''' <summary>
        ''' Page and text positions are filled only by ManuskriptExportVorschau: the start is taken
        ''' before the heading is inserted and the end after the chapter text is appended.
        ''' </summary>
        Dim KL_Startseite As Integer
        Dim KL_StartPos As Integer
        Dim KL_Endseite As Integer
        Dim KL_EndPos As Integer
    End Structure
    ''' <summary>
    ''' Indexed by chapter number, so entry 0 is the front-matter chapter that the preview puts in
    ''' its own section.
    ''' </summary>
    Private KapitelInfo() As ty_Kapitel


    ' --------------------------------------------------------------------------------------------------------------------------------------------------------------
    '* Funk.: Projekt-Export
    '* --------------------------------------------------------------------------------------------------------------------------------------------------------------

    Public Function Get_ProjektTitel(Optional ByVal AlsFilename As Boolean = False) As String
        Dim TitelStr As String = ""

        ' The connection is opened only for this one lookup, keyed by the project ID text on the
        ' desk form.
        DB_OpenForReading()
        TitelStr = GetDBTableValue("T01_Projekt", Form_Schreibtisch.t_PRJ_ID.Text, "T01_Bezeichnung").ToString
        CloseDBCon()

        ' With AlsFilename the title is passed to Clean_Filename, because it becomes part of the
        ' export path.
        If AlsFilename Then
            Clean_Filename(TitelStr)
        End If
        Return TitelStr
    End Function

    Public Sub OpenExportDialog()
        Dim RS As New ADODB.Recordset
        Dim ExpFilename As String = ""
        Dim Records As Long

        DB_OpenForReading()
        ' Only chapters of this project with T02_Export = 1 and T02_Filter = 0 are loaded into the
        ' export grid, sorted by chapter number and then version. Val followed by CLng turns the
        ' ID text into a number, so "12abc" becomes 12 and non-numeric text becomes 0.
        Records = ACC_ExecSelect("Select T02_ID, T02_KapitelNr, T02_Titel, T02_Version, T02_Export, T02_Filter, T02_ProjektRef from T02_Kapitel where (T02_ProjektRef = " & CLng(Val(Form_Schreibtisch.t_PRJ_ID.Text)).ToString & ") and (T02_Export = 1) and (T02_Filter = 0) order by T02_KapitelNr, T02_Version asc", Form_Export.dgv_Kapitelliste)
        CloseDBCon()
        ' With no matching rows the export form is never shown.
        If Records = 0 Then
            MsgBox("Keine Kapitel zum Export gefunden!", MsgBoxStyle.Exclamation, " ! ! ABBRUCH ! !")
            RS = Nothing
            Exit Sub
        End If

        ExpFilename = Get_ProjektTitel(True)

        With Form_Export
            .txc_Export.Text = ""
            .rb_PlainText.Checked = True
            ' The path has no extension; ManuskriptExportieren appends one that matches the chosen
            ' format.
            .t_Exportdatei.Text = ExportPath & ExpFilename
            ' Both buttons stay disabled until a preview has been built; the preview then enables
            ' only btn_Exportieren.
            .btn_Normseite.Enabled = False
            .btn_Exportieren.Enabled = False
            .Show()
        End With

    End Sub

    Public Function Check_Kapitel() As Boolean
        Dim Index As Integer = 0
        Dim Msg As String = "Bei Deiner Auswahl stimmt was nicht!" & ControlChars.NewLine & ControlChars.NewLine
        Dim max As Integer = 0
        Dim Status As Boolean = True
        Dim noKap As Boolean = False
        Dim mltKap As Boolean = False
        Dim ix As Integer

        ' The array's upper bound is the chapter number in column 1 of the grid's last row, so the
        ' grid is expected to be sorted by chapter number. For example, a last row with chapter 12
        ' gives entries 0 to 12. CByte rejects numbers above 255, and an empty grid makes max
        ' equal to -1, so the row lookup fails.
        max = Form_Kapitelmanager.dgv_Kapitelliste.Rows.Count - 1
        ReDim KapitelInfo(CByte(Form_Kapitelmanager.dgv_Kapitelliste.Rows(max).Cells(1).Value))
        For ix = 0 To UBound(KapitelInfo)
            KapitelInfo(ix).KL_Counter = 0
            KapitelInfo(ix).KL_Startseite = 0
            KapitelInfo(ix).KL_StartPos = 0
            KapitelInfo(ix).KL_Endseite = 0
            KapitelInfo(ix).KL_EndPos = 0
        Next

        ' Only rows with column 8 equal to 1 are counted, each one against its chapter number from
        ' column 1.
        For Each DGR As DataGridViewRow In Form_Kapitelmanager.dgv_Kapitelliste.Rows
            Index = CByte(DGR.Cells(1).Value)
            If CInt(DGR.Cells(8).Value) = 1 Then
                KapitelInfo(Index).KL_Counter += 1
                KapitelInfo(Index).KL_Titel = DGR.Cells(2).Value.ToString
            End If
        Next
        ' The check starts at 1, so chapter 0 is never reported as missing or duplicated.
        For Index = 1 To UBound(KapitelInfo)
            If KapitelInfo(Index).KL_Counter = 0 Then
                Msg &= "- Kapitel Nr. " & Index.ToString & " wurde GAR NICHT ausgewählt" & ControlChars.NewLine
                noKap = True
            End If
            If KapitelInfo(Index).KL_Counter > 1 Then
                Msg &= "- Kapitel Nr. " & Index.ToString & " wurde MEHRFACH ausgewählt" & ControlChars.NewLine
                mltKap = True
            End If
        Next
        ' A duplicate blocks the export outright. A missing chapter only raises a Yes/No question,
        ' and with neither problem Status stays True and no message appears. Example: counters 1,
        ' 0, 2 for chapters 1 to 3 list chapter 2 as missing and chapter 3 as duplicated, and the
        ' function returns False without asking.
        If mltKap Then
            Msg &= ControlChars.NewLine & "Bitte korrigieren." & ControlChars.NewLine
            MsgBox(Msg, MsgBoxStyle.Exclamation, "Plausibilitätsprüfung für Manuskript-Export")
            Status = False
        Else
            If noKap Then
                Msg &= ControlChars.NewLine & "Du hast nicht alle Kapitel ausgewählt! Trotzdem weitermachen?"
                If MsgBox(Msg, MsgBoxStyle.YesNo, "Plausibilitätsprüfung für Manuskript-Export") = MsgBoxResult.Yes Then
                    Status = True
                Else
                    Status = False
                End If
            End If
        End If

        Return Status
    End Function

    Public Sub ManuskriptExportVorschau()
        Dim RS As New ADODB.Recordset
        Dim KapNr As String = ""
        Dim Version As Byte = 0
        Dim KapTitel As String = ""
        Dim KapSeitentitel As String = ""
        Dim KapText As String = ""
        Dim Appendsettings As New NorvoZo.AppendSettings
        Dim IP As NorvoZo.InputPosition
        Dim sSearch As String
        Dim Pos As Long = 0, sPos As Integer
        Dim prevSectionStart As Integer = 0
        Dim tmp As String = ""
        Dim Section1, Section2 As NorvoZo.Section
        Dim NewSectionStart As Integer = 0
        Dim sectnr As Integer = 1
        Dim tmpHFTxt As String

        ' Control characters and editing are enabled only in AdminMode; otherwise the preview
        ' shows text only.
        With Form_Export
            .txc_Export.Text = ""
            .txc_Export.ControlChars = False
            If AdminMode Then
                .txc_Export.EditMode = NorvoZo.EditMode.ReadAndWrite
                .txc_Export.ControlChars = True
            End If
            DB_OpenForReading()
            ' Rows are used in grid order, which is chapter number and then version; column 4 is
            ' T02_Export from the grid query.
            For Each DGR As DataGridViewRow In .dgv_Kapitelliste.Rows
                If CInt(DGR.Cells(4).Value) = 1 Then  'es soll exportiert werden
                    ' Version holds the chapter number from column 1, not T02_Version. A value
                    ' above 255 overflows the Byte.
                    Version = DGR.Cells(1).Value  ' => Index = Kapitelnummer
                    ' Chapter 0 marks the first section as the front matter. When there is no
                    ' chapter 0, the first section becomes Section2, so the whole text is
                    ' formatted as the main part.
                    If Version = 0 Then
                        Section1 = .txc_Export.Sections.Item(1)

                    Else
                        If IsNothing(Section2) Then
                            If IsNothing(Section1) Then
                                Section2 = .txc_Export.Sections.Item(1)
                            End If
                        End If
                        ' Chapters from 2 onward get a separator in front: a form feed when each
                        ' chapter should start on a new page, and two line breaks otherwise.
                        If Version > 1 Then
                            If .ch_Newpage.Checked Then
                                .txc_Export.Append(ControlChars.FormFeed, NorvoZo.StringStreamType.PlainText, Appendsettings)
                            Else
                                .txc_Export.Append(ControlChars.NewLine & ControlChars.NewLine, NorvoZo.StringStreamType.PlainText, Appendsettings)
                            End If
                        End If
                    End If
                    ' Column 0 is T02_ID, and rows with an ID of 0 or less are skipped.
                    Pos = DGR.Cells(0).Value
                    If Pos > 0 Then
                        ' The full record is read again because T02_Text is not part of the grid
                        ' query; only an exact single match is processed.
                        If ACC_ExecSelect("Select * from T02_Kapitel where T02_ID = " & Pos.ToString, RS) = 1 Then
                            KapNr = RS.Fields("T02_KapitelNr").Value.ToString
                            KapTitel = RS.Fields("T02_Titel").Value.ToString
                            tmp = RS.Fields("T02_Version").Value.ToString
                            KapSeitentitel = ""
                            ' The chapter number indexes KapitelInfo, so a number above the bound
                            ' set by Check_Kapitel fails here.
                            Version = CByte(KapNr)
                            ' Example: chapter "3" with title "Winter" and both boxes checked
                            ' gives "3. Winter".
                            If .ch_Kapitelnummern.Checked Then
                                KapSeitentitel = KapNr.ToString & ". "
                            End If
                            If .ch_KapitelTitel.Checked Then
                                KapSeitentitel &= KapTitel.ToString
                            End If

                            ' The position before anything is inserted marks the chapter start in
                            ' KapitelInfo and later in the indent pass.
                            IP = .txc_Export.InputPosition
                            prevSectionStart = IP.TextPosition
                            KapitelInfo(Version).KL_Startseite = IP.Page
                            KapitelInfo(Version).KL_StartPos = prevSectionStart

                            ' The string comparison only tests for a non-empty heading, and
                            ' chapter 0 never gets one. Without page breaks the heading is wrapped
                            ' in line breaks so it stands apart from the previous chapter.
                            If KapSeitentitel > "" And Version > 0 Then
                                If .ch_Newpage.Checked Then
                                    KapSeitentitel &= ControlChars.NewLine
                                Else
                                    KapSeitentitel = ControlChars.NewLine & KapSeitentitel & ControlChars.NewLine
                                End If
                                ' The heading is inserted at the chapter start and then selected
                                ' by its length, so the heading font, style and alignment apply
                                ' only to it.
                                .txc_Export.InsertionMode = NorvoZo.InsertionMode.InsertText
                                With .txc_Export.Selection
                                    .Start = prevSectionStart
                                    .Text = KapSeitentitel
                                    .Length = Len(KapSeitentitel)
                                    .FontName = AKtPrjData.T01_HL_Fontname
                                    ' The stored size is scaled by 20, so 14 becomes 280.
                                    .FontSize = AKtPrjData.T01_HL_FontSize * 20
                                    .ForeColor = Color.Black
                                    ' T01_HL_FontStyle is a bit set: 1 is bold and 2 is italic, so
                                    ' 3 gives both and 2 gives italic only.
                                    If AKtPrjData.T01_HL_FontStyle And 1 Then
                                        .Bold = True
                                    Else
                                        .Bold = False
                                    End If
                                    If AKtPrjData.T01_HL_FontStyle And 2 Then
                                        .Italic = True
                                    Else
                                        .Italic = False
                                    End If
                                    ' Any value other than 0, 1 or 2 leaves the alignment
                                    ' unchanged.
                                    Select Case AKtPrjData.T01_HL_Align
                                        Case 0
                                            .ParagraphFormat.Alignment = NorvoZo.HorizontalAlignment.Left
                                        Case 1
                                            .ParagraphFormat.Alignment = NorvoZo.HorizontalAlignment.Center
                                        Case 2
                                            .ParagraphFormat.Alignment = NorvoZo.HorizontalAlignment.Right
                                    End Select
                                End With
                            End If
                            KapText = RS.Fields("T02_Text").Value.ToString
                            If KapText > "" Then
                                ' The body is appended as rich text after the heading; an empty
                                ' text adds nothing.
                                .txc_Export.Append(KapText, NorvoZo.StringStreamType.RichTextFormat, Appendsettings)
                            End If
                            ' The input position after the append is the chapter end.
                            ' NewSectionStart is overwritten for every chapter, so after the loop
                            ' it holds the end of the last one processed.
                            IP = .txc_Export.InputPosition
                            KapitelInfo(Version).KL_Endseite = IP.Page
                            KapitelInfo(Version).KL_EndPos = IP.TextPosition
                            NewSectionStart = IP.TextPosition
                            If Version = 0 Then
                                ' Trennen der Sections und Titelei auf ungerade Seite
                                If .txc_Export.Sections.Add(NorvoZo.SectionBreakKind.OddPageSectionBreak Or NorvoZo.SectionBreakKind.ClearTextFrames Or NorvoZo.SectionBreakKind.LinkPreviousPagesHeadersAndFooters, .txc_Export.InputPosition.TextPosition) = True Then
                                    Section2 = .txc_Export.Sections(2)
                                    IP = .txc_Export.InputPosition
                                    sectnr = IP.Page + 1
                                End If
                                ' The input moves to the start of the new section, so the
                                ' following chapters are appended there.
                                .txc_Export.InputPosition = New NorvoZo.InputPosition(Section2.Start)
                            End If
                            ' Closing the recordset lets the same object be reused for the next
                            ' chapter's select.
                            RS.Close()
                        Else
                            MsgBox("Kapitel-Datensatz mit ID " & Pos.ToString & " nicht gefunden")
                        End If
                        ' Collapses any selection left over from the heading formatting before the
                        ' next row is processed.
                        .txc_Export.Selection.Length = 0
                    End If
                End If
            Next
            ' IP is the position read last, usually the end of the last chapter. Ending on an odd
            ' page such as 7 inserts a form feed, so the text runs onto page 8.
            If IP.Page Mod 2 > 0 Then
                IP = .txc_Export.InputPosition
                prevSectionStart = IP.TextPosition
                With .txc_Export.Selection
                    .Start = prevSectionStart
                    .Length = 0
                    .Text = ControlChars.FormFeed
                End With
            End If
            ' The connection stays open for the whole loop because each row needs its own select.
            CloseDBCon()
        End With
        ' F O R M A T I E R U N G
        With Form_Export.txc_Export
            ' The page size is taken in millimetres from the PaperSizes entry that matches the
            ' project's paper format; with no match the current size stays.
            .PageUnit = NorvoZo.MeasuringUnit.Millimeter
            For ix As Integer = 0 To PaperSizes.Length - 1
                If PaperSizes(ix).T42_ID = AKtPrjData.T01_PapierformatRef Then
                    .PageSize.Width = PaperSizes(ix).T42_Breite
                    .PageSize.Height = PaperSizes(ix).T42_Laenge
                    Exit For
                End If
            Next
            Dim aktPos As Long = 0
            Dim Switch As Byte = 0
            Dim indent As Integer = 0

            indent = MmToTwips(AKtPrjData.T01_EinzugLinks)

            ' Only paragraphs starting at or after NewSectionStart are handled. aktPos adds each
            ' paragraph's length plus one, so paragraphs of length 10 and 5 start at 0 and 11.
            ' When a start matches a chapter's KL_StartPos for chapters 0 to Version, that
            ' paragraph and the next one get no indent. Every other paragraph gets the project
            ' indent as left indent and its negative as hanging indent.
            For Each p As NorvoZo.Paragraph In .Paragraphs
                If p.Start >= NewSectionStart Then
                    ' Test: Handelt es sich um den Absatz mit dem Kapitelstart Text
                    If Switch = 0 Then
                        For ix As Integer = 0 To Version
                            If aktPos = KapitelInfo(ix).KL_StartPos Then
                                Switch = 1
                                Exit For
                            End If
                        Next
                    End If
                    ' wenn ja, dann keine Einzüge bis zum absatzende
                    aktPos += p.Length + 1
                    Select Case Switch
                        Case 1
                            p.Format.LeftIndent = 0
                            p.Format.HangingIndent = 0
                            Switch = 2
                        Case 2
                            p.Format.LeftIndent = 0
                            p.Format.HangingIndent = 0
                            Switch = 0
                        Case Else
                            p.Format.LeftIndent = indent
                            p.Format.HangingIndent = -indent
                    End Select
                    ' Every paragraph in this range is left-aligned, including headings that
                    ' received their own alignment earlier.
                    p.Format.Alignment = NorvoZo.HorizontalAlignment.Left
                End If
            Next
            .ParagraphFormat.LineSpacing = AKtPrjData.T01_Zeilenabstand

            ' Jetzt noch die korrekten AnführungsZeichen bauen
            Dim IsOpening As Boolean = False
            ' Code 1 turns the four typographic marks into straight quotes. Code 2 turns codes 132
            ' and 147 into » and « and then pairs up the straight quotes. Code 3 turns » and «
            ' into codes 132 and 147 and pairs the straight quotes the same way. Any other value
            ' leaves the quotes unchanged.
            If AKtPrjData.T01_Anfuehrungszeichen = 1 Then
                ' Deutschland
                sSearch = "»"
                FindAndReplace(Form_Export.txc_Export, sSearch, """")
                sSearch = "«"
                FindAndReplace(Form_Export.txc_Export, sSearch, """")
                sSearch = Chr(132).ToString
                FindAndReplace(Form_Export.txc_Export, sSearch, """")
                sSearch = Chr(147).ToString
                FindAndReplace(Form_Export.txc_Export, sSearch, """")
            Else
                If AKtPrjData.T01_Anfuehrungszeichen = 2 Then
                    ' Österreich
                    sSearch = Chr(132).ToString
                    FindAndReplace(Form_Export.txc_Export, sSearch, "»")
                    sSearch = Chr(147).ToString
                    FindAndReplace(Form_Export.txc_Export, sSearch, "«")
                    sPos = 0
                    ' The loop runs until Find returns a negative position. Find selects the
                    ' match, and the match is replaced through Selection.Text. The search restarts
                    ' at the same position, which works because the replacement is no longer a
                    ' straight quote. Quotes alternate between opening and closing: with code 2,
                    ' "a" "b" becomes »a« »b«. An odd number of quotes shifts every later pair.
                    Do While sPos >= 0
                        sPos = Form_Export.txc_Export.Find("""", sPos, NorvoZo.FindOptions.MatchCase)
                        If sPos >= 0 Then
                            If IsOpening Then
                                Form_Export.txc_Export.Selection.Text = "«"
                            Else
                                Form_Export.txc_Export.Selection.Text = "»"
                            End If
                            IsOpening = Not IsOpening
                        End If
                    Loop
                End If
                If AKtPrjData.T01_Anfuehrungszeichen = 3 Then
                    ' Schweiz
                    sSearch = "»"
                    FindAndReplace(Form_Export.txc_Export, sSearch, Chr(132).ToString)
                    sSearch = "«"
                    FindAndReplace(Form_Export.txc_Export, sSearch, Chr(147).ToString)
                    sPos = 0
                    Do While sPos >= 0
                        sPos = Form_Export.txc_Export.Find("""", sPos, NorvoZo.FindOptions.MatchCase)
                        If sPos >= 0 Then
                            If IsOpening Then
                                Form_Export.txc_Export.Selection.Text = Chr(147)
                            Else
                                Form_Export.txc_Export.Selection.Text = Chr(132)
                            End If
                            IsOpening = Not IsOpening
                        End If
                    Loop
                End If
            End If
            ' Clears the text background of the whole document.
            .SelectAll()
            .Selection.TextBackColor = Color.Transparent
            Dim tmpHF As NorvoZo.HeaderFooter
            Dim tmpHF2 As NorvoZo.HeaderFooter
            ' The front-matter section restarts its page numbering. It gets a page-number footer
            ' on even pages only when ch_PageNoTitelei is checked, 15 mm from the edge, and
            ' centred only when the centre picture shows as pressed (Fixed3D).
            If Not IsNothing(Section1) Then
                With Section1
                    .Select()
                    .Format.PageMargins.Top = AKtPrjData.T01_Rand_oben
                    .Format.PageMargins.Left = AKtPrjData.T01_Rand_links
                    .Format.PageMargins.Right = AKtPrjData.T01_Rand_rechts
                    .Format.PageMargins.Bottom = AKtPrjData.T01_Rand_unten
                    .Format.Landscape = False
                    .Format.RestartPageNumbering = True
                    .HeadersAndFooters.Remove(NorvoZo.HeaderFooterType.FooterEven)

                    If Form_Export.ch_PageNoTitelei.Checked Then
                        .HeadersAndFooters.Add(NorvoZo.HeaderFooterType.FooterEven)
                        tmpHF = .HeadersAndFooters.GetItem(NorvoZo.HeaderFooterType.FooterEven)
                        tmpHF.Distance = MmToTwips(15)

                        With tmpHF.Selection
                            .FontName = AKtPrjData.T01_Body_Fontname
                            .FontSize = AKtPrjData.T01_Body_FontSize * 20
                            If Form_Export.pic_Align_Center.BorderStyle = BorderStyle.Fixed3D Then
                                .ParagraphFormat.Alignment = NorvoZo.HorizontalAlignment.Center
                            End If
                            Dim pnr As New NorvoZo.PageNumberField(1, NorvoZo.NumberFormat.VerticalBars)
                            tmpHF.PageNumberFields.Add(pnr)
                            .Start = 8
                            .Length = 0
                            .Bold = False
                        End With
                    End If
                End With
            End If
            ' The main section gets a first-page footer and an even-page footer. Both carry a page
            ' number that starts at sectnr and are placed 15 mm from the edge.
            If Not IsNothing(Section2) Then
                With Section2
                    .Select()
                    .Format.PageMargins.Top = AKtPrjData.T01_Rand_oben
                    .Format.PageMargins.Left = AKtPrjData.T01_Rand_links
                    .Format.PageMargins.Right = AKtPrjData.T01_Rand_rechts
                    .Format.PageMargins.Bottom = AKtPrjData.T01_Rand_unten
                    .Format.Landscape = False
                    .HeadersAndFooters.Remove(NorvoZo.HeaderFooterType.FooterEven)

                    .HeadersAndFooters.Add(NorvoZo.HeaderFooterType.FooterFirst)
                    .HeadersAndFooters.Add(NorvoZo.HeaderFooterType.FooterEven)
                    tmpHF = .HeadersAndFooters.GetItem(NorvoZo.HeaderFooterType.FooterEven)
                    tmpHF.Distance = MmToTwips(15)

                    With tmpHF.Selection
                        .FontName = AKtPrjData.T01_Body_Fontname
                        .FontSize = AKtPrjData.T01_Body_FontSize * 20
                        .ParagraphFormat.LineSpacing = 100
                        ' The pressed alignment picture sets the even-page footer's alignment; the
                        ' first-page footer further down swaps left and right and keeps centre.
                        If Form_Export.pic_Align_Left.BorderStyle = BorderStyle.Fixed3D Then
                            .ParagraphFormat.Alignment = NorvoZo.HorizontalAlignment.Left
                        End If
                        If Form_Export.pic_Align_Center.BorderStyle = BorderStyle.Fixed3D Then
                            .ParagraphFormat.Alignment = NorvoZo.HorizontalAlignment.Center
                        End If
                        If Form_Export.pic_Align_Right.BorderStyle = BorderStyle.Fixed3D Then
                            .ParagraphFormat.Alignment = NorvoZo.HorizontalAlignment.Right
                        End If
                        Dim pnr As New NorvoZo.PageNumberField(sectnr, NorvoZo.NumberFormat.DoubleByteArabicNumberString)
                        tmpHF.PageNumberFields.Add(pnr)
                        tmpHFTxt = GetDBTableValue("T00_System", 1, "T00_Besitzer").ToString

                        ' The footer title is the desk form's project label with "Projekt: "
                        ' removed and wrapped in straight quotes, e.g. "Projekt: Winter" becomes
                        ' "Winter" in quotes. It is appended only when ch_Autor is checked.
                        tmpHFTxt = Form_Schreibtisch.lbl_Projekttitel.Text
                        tmpHFTxt = tmpHFTxt.Replace("Projekt: ", "")
                        tmpHFTxt = """" & tmpHFTxt & """"

                        If Form_Export.ch_Autor.Checked Then
                            tmpHF.Selection.Text &= ControlChars.NewLine & Form_Export.t_Autor.Text & ": " & tmpHFTxt
                        End If

                    End With
                    tmpHF2 = .HeadersAndFooters.GetItem(NorvoZo.HeaderFooterType.FooterFirst)
                    tmpHF2.Distance = MmToTwips(15)

                    With tmpHF2.Selection
                        .FontName = AKtPrjData.T01_Body_Fontname
                        .FontSize = AKtPrjData.T01_Body_FontSize * 20
                        .ParagraphFormat.LineSpacing = 100
                        If Form_Export.pic_Align_Left.BorderStyle = BorderStyle.Fixed3D Then
                            .ParagraphFormat.Alignment = NorvoZo.HorizontalAlignment.Right
                        End If
                        If Form_Export.pic_Align_Center.BorderStyle = BorderStyle.Fixed3D Then
                            .ParagraphFormat.Alignment = NorvoZo.HorizontalAlignment.Center
                        End If
                        If Form_Export.pic_Align_Right.BorderStyle = BorderStyle.Fixed3D Then
                            .ParagraphFormat.Alignment = NorvoZo.HorizontalAlignment.Left
                        End If

                        Dim pnr As New NorvoZo.PageNumberField(sectnr, NorvoZo.NumberFormat.DoubleByteArabicNumberString)
                        tmpHF2.PageNumberFields.Add(pnr)

                        If Form_Export.ch_Autor.Checked Then
                            tmpHF2.Selection.Text &= ControlChars.NewLine & Form_Export.t_Autor.Text & ": " & tmpHFTxt
                        End If
                    End With
                End With
            Else
                ' With no main section the preview stops with both buttons disabled; any
                ' front-matter formatting done above stays in place.
                MsgBox("Keine exportierbaren Kapitel vorhanden!", MsgBoxStyle.Exclamation, " ! ! WARNUNG ! !")
                Form_Export.btn_Exportieren.Enabled = False
                Form_Export.btn_Normseite.Enabled = False
                Exit Sub
            End If
            .Selection.Length = 0
            .Focus()
            ' Only a finished preview enables the export button.
            Form_Export.btn_Exportieren.Enabled = True
            Form_Export.btn_Normseite.Enabled = False
        End With

    End Sub

    Public Sub ManuskriptExportieren()
        Dim ExpDateiName As String
        Dim ExportDir As String
        Dim F_KapTitel As String = ""

        With Form_Export
            ' Each checked format writes its own file, named from the path field plus an
            ' extension. Plain text is written as the control's unformatted text.
            If .rb_PlainText.Checked Then
                ExpDateiName = .t_Exportdatei.Text & ".txt"
                System.IO.File.WriteAllText(ExpDateiName, .txc_Export.Text)
            End If
            If .rb_Word.Checked Then
                ExpDateiName = .t_Exportdatei.Text & ".doc"
                .txc_Export.Save(ExpDateiName, NorvoZo.StreamType.MSWord)
            End If
            If .rb_RichText.Checked Then
                ExpDateiName = .t_Exportdatei.Text & ".rtf"
                .txc_Export.Save(ExpDateiName, NorvoZo.StreamType.RichTextFormat)
            End If
            If .rb_HTML.Checked Then
                ExpDateiName = .t_Exportdatei.Text & ".html"
                .txc_Export.Save(ExpDateiName, NorvoZo.StreamType.HTMLFormat)
            End If
            If .rb_PDF.Checked Then
                ExpDateiName = .t_Exportdatei.Text & ".pdf"
                .txc_Export.Save(ExpDateiName, NorvoZo.StreamType.AdobePDF)
            End If
            ' HTML-Temp is deleted with its contents and recreated on each run. Every exported KapitelInfo
            ' entry from 0 up is then saved as its own HTML file, named after its title with
            ' spaces as underscores, so equal titles write the same file.
            If .rb_ebook.Checked Then
                ' The OPF file is written before HTML-Temp is rebuilt; both depend on KL_Counter
                ' from Check_Kapitel.
                Create_OPF_File()
                ExportDir = ExportPath & "HTML-Temp"
                Dim TempdirInfo As New System.IO.DirectoryInfo(ExportDir)
                If TempdirInfo.Exists Then
                    TempdirInfo.Delete(True)
                End If
                TempdirInfo.Create()
                For Ix As Integer = 0 To UBound(KapitelInfo)
                    ' Chapters left out of the export have no title and no text range.
                    If KapitelInfo(Ix).KL_Counter = 0 Then Continue For
                    F_KapTitel = KapitelInfo(Ix).KL_Titel.Replace(" ", "_")
                    ExpDateiName = ExportDir & "\" & F_KapTitel & ".html"
                    ' The chapter range comes from the positions recorded by
                    ' ManuskriptExportVorschau, so the preview must have run first.
                    .txc_Export.Selection.Start = KapitelInfo(Ix).KL_StartPos
                    .txc_Export.Selection.Length = KapitelInfo(Ix).KL_EndPos - KapitelInfo(Ix).KL_StartPos
                    .txc_Export.Selection.Save(ExpDateiName, NorvoZo.StreamType.HTMLFormat)
                Next
            End If

            ' The confirmation appears even when no format option is checked.
            MsgBox("Export abgeschlossen", MsgBoxStyle.Information, " + INFORMATION + ")
        End With
    End Sub

    Public Sub ManuskriptAusdrucken()
        Dim POD As New PrintDialog
        Dim PSetup As New System.Drawing.Printing.PrinterSettings
        Dim PrtDoc As New System.Drawing.Printing.PrintDocument

        ' Requests one collated copy at the printer's default duplex setting; the classic dialog
        ' allows printing to a file, a selection or a page range.
        PSetup.Copies = 1
        PSetup.Duplex = Drawing.Printing.Duplex.Default
        PSetup.Collate = True
        POD.AllowPrintToFile = True
        POD.AllowSelection = True
        POD.UseEXDialog = False
        POD.PrinterSettings = PSetup
        POD.AllowSomePages = True
        ' Cancelling prints nothing. On OK the dialog's settings go to a new PrintDocument, which
        ' the text control prints.
        If POD.ShowDialog(Form_Export) = DialogResult.OK Then
            PrtDoc.PrinterSettings = POD.PrinterSettings
            Form_Export.txc_Export.Print(PrtDoc)
        End If
    End Sub

    ''' <summary>
    ''' Writes the e-book package file (OPF) next to the export file: title, author and one entry
    ''' per chapter, in chapter order, for the HTML files that ManuskriptExportieren then writes
    ''' into HTML-Temp.
    ''' </summary>
    Public Sub Create_OPF_File()
        Dim F_KapTitel As String = ""

        ' Any existing file is overwritten, and the UTF-8 encoding is written without a byte-order
        ' mark, in line with the encoding declared in the first line.
        Using TF As New System.IO.StreamWriter(Form_Export.t_Exportdatei.Text & ".opf", False, New System.Text.UTF8Encoding(False))
            TF.WriteLine("<?xml version=""1.0"" encoding=""UTF-8""?>")
            TF.WriteLine("<package xmlns=""http://www.idpf.org/2007/opf"" version=""2.0"" unique-identifier=""BookId"">")
            TF.WriteLine("  <metadata xmlns:dc=""http://purl.org/dc/elements/1.1/"">")
            ' Title and author are escaped so that characters such as & and < do not break the
            ' XML. Get_ProjektTitel opens its own database connection.
            TF.WriteLine("    <dc:title>" & System.Security.SecurityElement.Escape(Get_ProjektTitel()) & "</dc:title>")
            TF.WriteLine("    <dc:creator>" & System.Security.SecurityElement.Escape(Form_Export.t_Autor.Text) & "</dc:creator>")
            TF.WriteLine("    <dc:language>de</dc:language>")
            ' The identifier is built from the project ID text.
            TF.WriteLine("    <dc:identifier id=""BookId"">Seite-1-Projekt-" & Form_Schreibtisch.t_PRJ_ID.Text & "</dc:identifier>")
            TF.WriteLine("  </metadata>")
            TF.WriteLine("  <manifest>")
            ' Chapters skipped here match those skipped by the HTML export, so every href points
            ' to a file that gets written. Example: chapter 3 titled "Der Anfang" yields id kap3
            ' and HTML-Temp/Der_Anfang.html.
            For Ix As Integer = 0 To UBound(KapitelInfo)
                If KapitelInfo(Ix).KL_Counter = 0 Then Continue For
                F_KapTitel = KapitelInfo(Ix).KL_Titel.Replace(" ", "_")
                TF.WriteLine("    <item id=""kap" & Ix.ToString & """ href=""HTML-Temp/" & System.Security.SecurityElement.Escape(F_KapTitel) & ".html"" media-type=""application/xhtml+xml""/>")
            Next
            TF.WriteLine("  </manifest>")
            TF.WriteLine("  <spine>")
            ' The spine lists the same ids in ascending chapter number, and this sets the reading
            ' order.
            For Ix As Integer = 0 To UBound(KapitelInfo)
                If KapitelInfo(Ix).KL_Counter = 0 Then Continue For
                TF.WriteLine("    <itemref idref=""kap" & Ix.ToString & """/>")
            Next
            TF.WriteLine("  </spine>")
            TF.WriteLine("</package>")
        End Using
    End Sub


End Module
