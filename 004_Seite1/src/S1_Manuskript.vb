' Provides the manuscript editor's actions: saving changed chapters, switching the toolbar between
' title-page mode and text mode, laying out controls when the form is resized, clearing highlights
' of index-card names and their aliases, and pasting clipboard text with project formatting and
' quote conversion. Chapter state lives in each tab page's Tag as a ty_KapitelListItem, and
' Save_Manuskript reads and resets KL_ID and KL_Changed there. Routines that touch the database
' open it, run their queries and then call CloseDBCon. Paste formatting comes from the shared
' project record AKtPrjData.
Imports System.Collections.Generic
Imports System.Drawing.Printing
Imports NorvoZo

Module S1_Manuskript

    '############################################################################
    Public Function Save_Manuskript() As Boolean
        '############################################################################
        ' Aktuellen Kapiteltext in das Datenbankfeld T50_Inhalt sichern ..
        Dim i As Integer = 0                    ' Kapitelzähler ..
        Dim aktTabPage As Integer = 0           '
        Dim AktPRJ_ID As Long = 0               '
        Dim tmp_KapitelListItem As ty_KapitelListItem           '
        ' Local alias for the chapter TabControl; later steps reach the same control again through
        ' Form_Manuskript.
        Dim m_Tabcontrol As TabControl = Form_Manuskript.Tab_Kapitel
        Dim Gesichert As Boolean = True

        ' aktuell aufgerufenen Tab ermitteln ..
        aktTabPage = m_Tabcontrol.SelectedIndex
        ' With no tab selected there is no chapter to save or record, so the routine reports
        ' success without touching the database or the Save button.
        If aktTabPage = -1 Then Return True

        ' was ist mit den anderen Kapiteln .. checken - und ggf. sichern ..
        For i = 0 To m_Tabcontrol.TabPages.Count - 1 Step 1

            ' Each tab's Tag carries its chapter item; a KL_ID of 0 marks a tab with no stored
            ' chapter, and such tabs are skipped.
            tmp_KapitelListItem = m_Tabcontrol.TabPages(i).Tag
            If tmp_KapitelListItem.KL_ID <> 0 Then

                ' A KL_Changed above zero means unsaved edits; every changed chapter is saved, not
                ' only the selected one.
                If tmp_KapitelListItem.KL_Changed > 0 Then ' sichern ..
                    If Not Save_KapitelText(tmp_KapitelListItem.KL_ID) Then

                        ' A failed save is recorded and reported, but the loop goes on so the
                        ' remaining chapters are still saved; the Save button then stays enabled.
                        Gesichert = False
                        Call MsgBox("Speichern fehlgeschlagen", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, " # DATENBANK-FEHLER # ")
                    Else
                        ' The reset flag is written back into the Tag. The tab title then loses
                        ' its last character, which is the change marker, and gets a space
                        ' instead, so "Kap1*" becomes "Kap1 ".
                        tmp_KapitelListItem.KL_Changed = 0
                        m_Tabcontrol.TabPages(i).Tag = tmp_KapitelListItem          ' Kapitel enthält keine Aenderungen mehr ..

                        ' Textmarkierung der betroffenen Tabpage auflösen
                        m_Tabcontrol.TabPages(i).Text = Left(m_Tabcontrol.TabPages(i).Text, Len(m_Tabcontrol.TabPages(i).Text) - 1) & " "
                    End If
                End If

            End If
        Next

        ' Only the local reference is cleared; the form's TabControl is still read below.
        m_Tabcontrol = Nothing

        ' Öffnen der DB für Schreibzugriffe ..
        Call DB_OpenForWriting()

        ' zuletzt geöffnetes Kapitel in der DB vermerken
        tmp_KapitelListItem = Form_Manuskript.Tab_Kapitel.TabPages(aktTabPage).Tag

        ' CLng throws if the project ID box holds non-numeric text; an ID of zero or less skips
        ' recording the last chapter.
        AktPRJ_ID = CLng(Form_Schreibtisch.t_PRJ_ID.Text)
        If AktPRJ_ID > 0 Then

            ' Stores the chapter ID of the selected tab in the project row as its last opened
            ' chapter.
            Call SetDBTableValue1("T01_Projekt", AktPRJ_ID, "T01_LastChapterRef", tmp_KapitelListItem.KL_ID)

        End If

        '##############################################################################################
        ' Fortschrittsanzegige aktivieren
        If IsSchreibzielAktiv(AktPRJ_ID) Then

            ' With a writing goal active, the project word count is read into the shared
            ' AnzWorteImProjekt, written back as the current counter, and then shown on the desk
            ' form's progress display, all while the database is still open.
            AnzWorteImProjekt = GetZählerstand(AktPRJ_ID)

            Call UpdateCurrentWordcounter(AktPRJ_ID, AnzWorteImProjekt)

            Call Form_Schreibtisch.Show_Fortschritt()
        End If
        '##############################################################################################

        ' Schließen der DB-Connection
        Call CloseDBCon()

        ' Toolbar-Button "Speichern" disablen ..
        If Gesichert Then Form_Manuskript.tsbtn_Save.Enabled = False


        ' Returns False if a chapter save failed. The failure is also reported through the message
        ' box.
        Return Gesichert


    End Function

    '############################################################################

    Public Function Save_Manuskript_As() As Boolean
        '############################################################################
        Call NotImplemented("Save_ManuskriptAs")

        Return True

    End Function


    '############################################################################
    Public Sub SwitchToolbarFunction(ByVal IsTitelei As Boolean)
        '############################################################################

        With Form_Manuskript

            ' The two branches are mirror images: title-page mode shows the font name and size
            ' boxes, filling the font list on every switch, and hides the color, search and
            ' marking buttons; text mode does the reverse.
            If IsTitelei Then
                Call Get_InstalledFonts(.tscb_Font)
                .tscb_Font.Visible = True
                .tscb_FontSize.Visible = True

                .tsbtn_StrikeOut.Visible = False
                .tsbtn_Zeichenfarbe.Visible = False         ' char color invisible
                .tsbtn_Hintergrundfarbe.Visible = False
                .tsbtn_ZeichenfarbeBlack.Visible = False
                .tsbtn_Suchen.Visible = False
                .tsbtn_MarkAll.Visible = False
                .tsbtn_Clear_Markierungen.Visible = False
                .tsbtn_Delete_Karteimarkierungen.Visible = False

            Else
                .tscb_Font.Visible = False
                .tscb_FontSize.Visible = False
                .tsbtn_StrikeOut.Visible = True
                .tsbtn_Zeichenfarbe.Visible = True          ' char color visible ..
                .tsbtn_Zeichenfarbe.Visible = True
                .tsbtn_Hintergrundfarbe.Visible = True
                .tsbtn_ZeichenfarbeBlack.Visible = True
                .tsbtn_Suchen.Visible = True
                .tsbtn_MarkAll.Visible = True
                .tsbtn_Clear_Markierungen.Visible = True
                .tsbtn_Delete_Karteimarkierungen.Visible = True

            End If

        End With

    End Sub ' SwitchToolbarFunction

    '############################################################################
    Public Sub Form_Manuskript_Resize()
        '############################################################################
        Dim Delta_Height As Integer
        Dim Delta_Width As Integer
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim ctrl As Control
        Dim Panel_ButtonTop As Integer

        With Form_Manuskript

            ' Sizes are kept relative to a base form of 1465 x 900. Each control gets its base
            ' size plus the growth, so for a form height of 1000 the delta is 100 and Tab_Kapitel
            ' becomes 888 high.
            Delta_Height = .Height - 900
            Delta_Width = .Width - 1465

            .Tab_Kapitel.Height = 788 + Delta_Height
            .Tab_Kapitel.Width = 910 + Delta_Width
            .pan_Listen.Height = 788 + Delta_Height
            .pan_Notizen.Height = 788 + Delta_Height

            ' With the form as its parent, this button's Top and Left are form coordinates,
            ' matching the Left values set below.
            .pic_ListPanExpand.Parent = Form_Manuskript
            ' Centers the panel buttons on the notes panel using integer division: Top 50, height
            ' 888 and button height 40 give 50 + 444 - 20 = 474.
            Panel_ButtonTop = .pan_Notizen.Top + .pan_Notizen.Height \ 2 - .pic_ListPanCollaps.Height \ 2

            .pic_ListPanCollaps.Top = Panel_ButtonTop
            .pic_ListPanExpand.Top = Panel_ButtonTop
            ' For each collapse/expand pair, only the visible button is placed sideways: a
            ' collapse button sits at its panel's edge, and an expand button sits at the form
            ' edge.
            If .pic_NotizPanCollaps.Visible Then
                .pic_NotizPanCollaps.Top = Panel_ButtonTop
                .pic_NotizPanCollaps.Left = .pan_Notizen.Left - .pic_NotizPanCollaps.Width
            Else
                .pic_NotizPanExpand.Top = Panel_ButtonTop
                .pic_NotizPanExpand.Left = Form_Manuskript.Width - 27
            End If

            If .pic_ListPanCollaps.Visible Then
                .pic_ListPanCollaps.Top = Panel_ButtonTop
                .pic_ListPanCollaps.Left = .pan_Listen.Left + .pan_Listen.Width
            Else
                .pic_ListPanExpand.Top = Panel_ButtonTop
                .pic_ListPanExpand.Left = 1
            End If


            ' Controls on every chapter tab are recognized by name prefix; the CType casts throw
            ' if a control named "Texteditor…" or "pan…" is of another type.
            For i = 0 To .Tab_Kapitel.TabPages.Count - 1 Step 1

                For j = 0 To .Tab_Kapitel.TabPages(i).Controls.Count - 1 Step 1

                    ctrl = .Tab_Kapitel.TabPages(i).Controls(j)

                    If Left(ctrl.Name, 10) = "Texteditor" Then

                        With CType(ctrl, TextControl)
                            .Height = 700 + Delta_Height
                            .Width = 900 + Delta_Width
                        End With

                    End If

                    If Left(ctrl.Name, 3) = "pan" Then
                        CType(ctrl, Panel).Height = 763 + Delta_Height
                    End If

                Next

            Next

        End With

    End Sub ' Form_Manuskript_Resize()


    '###########################################################################################
    Public Sub Remove_Karteimarkierungen(ByRef IDs As String, ByVal KTyp As Byte)
        '###########################################################################################
        '###########################################################################################

        Dim strSQL As String = ""
        Dim R As New ADODB.Recordset
        Dim rSyn As New ADODB.Recordset
        Dim HLID As String = ""
        Dim Synonym_HLID As String = ""
        Dim FT As Integer
        Dim KT_REF As Long = 0


        ' An empty list returns at once, leaving IDs unchanged and the database closed.
        If IDs = "" Then Exit Sub

        ' nur numerische IDs in die Abfrage übernehmen ..
        Dim ID_Liste As New List(Of String)
        Dim tmp_ID As Long = 0
        ' Keeps only entries that parse as Long, so " 3, x,7" becomes "3,7"; a non-numeric project
        ' ID box gives a project ID of 0.
        For Each tmp_Teil As String In IDs.Split(","c)
            If Long.TryParse(Trim(tmp_Teil), tmp_ID) Then ID_Liste.Add(tmp_ID.ToString)
        Next
        Dim Safe_IDs As String = String.Join(",", ID_Liste)
        Dim Safe_PRJ_ID As Long = 0
        Long.TryParse(Form_Schreibtisch.t_PRJ_ID.Text, Safe_PRJ_ID)

        ' Maps the card type to the T08_Datatyp code of its aliases: 0 gives 10, 1 gives 20, 2
        ' gives 30. Any other KTyp matches no case below and leaves strSQL empty.
        If KTyp = 0 Then FT = 10    ' Personenfilter
        If KTyp = 1 Then FT = 20    ' Orte
        If KTyp = 2 Then FT = 30    ' Gegenstände ..

        ' One combined option value built from flags is passed to every FindAndMark call.
        Dim tmp_TextControlSearchOptions As NorvoZo.FindOptions = CType(4 + 16 + 64, NorvoZo.FindOptions)

        ' HLID names the column whose text is searched, and Synonym_HLID names the ID column used
        ' to find that record's aliases.
        Select Case KTyp
            Case 0
                strSQL = "Select T10_ID, T10_Name from T10_Person where T10_ID in (" & Safe_IDs & ") order by T10_Name asc"
                HLID = "T10_Name"
                Synonym_HLID = "T10_ID"
            Case 1
                strSQL = "Select T20_ID, T20_Bezeichnung from T20_Ort where T20_ID in (" & Safe_IDs & ") order by T20_Bezeichnung asc"
                HLID = "T20_Bezeichnung"
                Synonym_HLID = "T20_ID"
            Case 2
                strSQL = "Select T30_ID, T30_Bezeichnung from T30_Objekt where T30_ID in (" & Safe_IDs & ") order by T30_Bezeichnung asc"
                HLID = "T30_Bezeichnung"
                Synonym_HLID = "T30_ID"

        End Select

        Call DB_OpenForReading()

        If CInt(ACC_ExecSelect(strSQL, R)) > 0 Then

            While Not R.EOF

                ' Each card name is searched with Color.Transparent as its mark color, and then
                ' its aliases get the same treatment.
                Call FindAndMark(R.Fields(HLID).Value.ToString, Color.Transparent, tmp_TextControlSearchOptions, True, True)

                KT_REF = CLng(R.Fields(Synonym_HLID).Value)

                ' Aliases must have filter 0, belong to the current project, have the card's type
                ' code and point at this card's ID.
                strSQL = "Select T08_ID, T08_Bezeichnung, T08_Datatyp, T08_DataRef, T08_Filter from T08_Aliasname " _
                    & "where (T08_Filter = 0) and (T08_ProjektRef = " & Safe_PRJ_ID.ToString & ") and (T08_Datatyp = " & FT.ToString & ") and (T08_DataRef =" & KT_REF.ToString & ")"

                If CInt(ACC_ExecSelect(strSQL, rSyn)) > 0 Then

                    While Not rSyn.EOF
                        Call FindAndMark(rSyn.Fields("T08_Bezeichnung").Value.ToString, Color.Transparent, tmp_TextControlSearchOptions, True, True)
                        rSyn.MoveNext()
                    End While

                End If

                ' rSyn is closed after every card so it can be reused for the next alias query.
                rSyn.Close()

                R.MoveNext()

            End While

        End If
        R.Close()

        Call CloseDBCon()

        ' IDs is ByRef, so the caller's list is emptied; the last search selection is then
        ' collapsed.
        IDs = ""
        Form_Manuskript.ManEd.Selection.Length = 0


    End Sub ' Remove_Karteimarkierungen()

    '###########################################################################################
    Public Sub InsertTextFromClipboard(ByVal StrgV As Boolean)
        '###########################################################################################

        Dim IPos As Integer = 0         ' Cursorposition
        Dim ClipboardTxt As String = ""
        Dim Txt_Laenge As Integer = 0
        Dim Saetze As Integer = 0       ' Anzahl der Sätze
        Dim Symb As String
        Dim Flag_open As Boolean = False
        Dim LeftIndent As Integer = 0   ' Einzug links

        '###################################################################
        '# Einfügen von Text aus Zwischenablage ..
        '###################################################################

        If StrgV Then
            ' When called for the paste key, the editor's last action is undone before the text is
            ' inserted here.
            Call Form_Manuskript.ManEd.Undo()
        End If

        If Not Clipboard.ContainsText() Then
            Call MsgBox("Andere Datenformate als TEXT werden zur Zeit nicht unterstützt!", MsgBoxStyle.Information, " + INFORMATION + ")

        Else

            ' Starts one undo group for the paste; both the error exit and the normal end close it
            ' with EndUndoAction.
            Form_Manuskript.ManEd.BeginUndoAction("")

            IPos = Form_Manuskript.ManEd.InputPosition.TextPosition

            Dim Alt_InsertionMode As NorvoZo.InsertionMode = Form_Manuskript.ManEd.InsertionMode
            ' Switches to overwrite mode for the insert. Only the error path restores the saved
            ' mode; the normal end sets InsertText.
            Form_Manuskript.ManEd.InsertionMode = NorvoZo.InsertionMode.Overwrite
            Form_Manuskript.ManEd.Selection.Length = 0

            Try
                ClipboardTxt = Clipboard.GetText()

                Txt_Laenge = Len(ClipboardTxt)

            Catch

                Call MsgBox("Fehler beim Einfügen von Text aus der Zwischenablage", MsgBoxStyle.OkOnly, "Seite-1")
                Form_Manuskript.ManEd.InsertionMode = Alt_InsertionMode
                Form_Manuskript.ManEd.EndUndoAction()

                Exit Sub

            End Try

            ' After inserting, the selection is reset to span the pasted text, so a 35-character
            ' paste at position 120 selects 120 to 154 for the formatting below.
            Form_Manuskript.ManEd.Selection.Text = ClipboardTxt
            Form_Manuskript.ManEd.Selection.Start = IPos
            Form_Manuskript.ManEd.Selection.Length = Txt_Laenge

            ' Saetze works only as a first-paragraph flag. The loop runs over every paragraph in
            ' the editor, leaves the first unchanged, and gives every later one the project indent
            ' with an equal negative hanging indent.
            Saetze = 1

            LeftIndent = MmToTwips(AKtPrjData.T01_EinzugLinks)

            With Form_Manuskript.ManEd

                For Each para As NorvoZo.Paragraph In .Paragraphs

                    If Saetze > 1 Then
                        para.Format.LeftIndent = LeftIndent
                        para.Format.HangingIndent = -LeftIndent
                    Else
                        Saetze = 2

                    End If

                Next

            End With

            Form_Manuskript.ManEd.Selection.ParagraphFormat.LineSpacing = AKtPrjData.T01_Zeilenabstand

            Form_Manuskript.ManEd.Selection.FontName = AKtPrjData.T01_Body_Fontname

            ' The project font size is in points, and the editor takes twentieths of a point, so
            ' 12 pt becomes 240.
            Form_Manuskript.ManEd.Selection.FontSize = AKtPrjData.T01_Body_FontSize * 20

            Form_Manuskript.ManEd.Selection.ForeColor = Color.Black


            Form_Manuskript.ManEd.Selection.Bold = False
            Form_Manuskript.ManEd.Selection.Italic = False
            Form_Manuskript.ManEd.Selection.Underline = CType(20992, FontUnderlineStyle)

            ' Evt. die alten Anführungszeichen konvertieren
            Dim tmp_Pos As Integer = 0

            Flag_open = False

            ' Quote style 1 turns guillemets and Chr(132)/Chr(147) into straight quotes. Style 2
            ' turns Chr(132)/Chr(147) into » and «, then straight quotes into alternating » and «.
            ' Style 3 turns guillemets into Chr(132)/Chr(147), then straight quotes into
            ' alternating Chr(132) and Chr(147).
            If AKtPrjData.T01_Anfuehrungszeichen = 1 Then

                Symb = "»"
                Call FindAndReplace(Form_Manuskript.ManEd, Symb, """")
                Symb = "«"
                Call FindAndReplace(Form_Manuskript.ManEd, Symb, """")
                Symb = Chr(132).ToString
                Call FindAndReplace(Form_Manuskript.ManEd, Symb, """")
                Symb = Chr(147).ToString
                Call FindAndReplace(Form_Manuskript.ManEd, Symb, """")

            Else

                If AKtPrjData.T01_Anfuehrungszeichen = 2 Then

                    Symb = Chr(132).ToString
                    Call FindAndReplace(Form_Manuskript.ManEd, Symb, "»")

                    Symb = Chr(147).ToString
                    Call FindAndReplace(Form_Manuskript.ManEd, Symb, "«")

                    ' Each straight quote found is overwritten, first as an opening mark and then
                    ' as a closing one, so a "b" c becomes a »b« c; the loop ends when Find
                    ' returns -1. Pairing runs over the whole document, so one unmatched quote
                    ' flips every later pair.
                    tmp_Pos = 0
                    ' jetzt retour konvertieren von " in die französischen Anführungszeichen
                    Do While tmp_Pos >= 0

                        tmp_Pos = Form_Manuskript.ManEd.Find("""", tmp_Pos, NorvoZo.FindOptions.MatchCase)

                        If tmp_Pos >= 0 Then
                            If Flag_open Then
                                Form_Manuskript.ManEd.Selection.Text = "«"
                            Else
                                Form_Manuskript.ManEd.Selection.Text = "»"
                            End If
                            Flag_open = Not Flag_open
                        End If

                    Loop


                End If

                If AKtPrjData.T01_Anfuehrungszeichen = 3 Then

                    Symb = "»"
                    Call FindAndReplace(Form_Manuskript.ManEd, Symb, Chr(132).ToString)

                    Symb = "«"
                    Call FindAndReplace(Form_Manuskript.ManEd, Symb, Chr(147).ToString)

                    ' jetzt retour konvertieren von " in die kleinen Doppelzeichen
                    tmp_Pos = 0

                    ' Same alternation as style 2, with Chr(132) as the opening mark and Chr(147)
                    ' as the closing mark.
                    Do While tmp_Pos >= 0

                        tmp_Pos = Form_Manuskript.ManEd.Find("""", tmp_Pos, NorvoZo.FindOptions.MatchCase)

                        If tmp_Pos >= 0 Then
                            If Flag_open Then
                                Form_Manuskript.ManEd.Selection.Text = Chr(147)
                            Else
                                Form_Manuskript.ManEd.Selection.Text = Chr(132)
                            End If

                            Flag_open = Not Flag_open

                        End If

                    Loop

                End If

            End If


            ' Closes the undo group, clears the selection and leaves the editor in insert mode.
            Form_Manuskript.ManEd.EndUndoAction()
            Form_Manuskript.ManEd.Selection.Length = 0
            Form_Manuskript.ManEd.InsertionMode = NorvoZo.InsertionMode.InsertText

        End If

    End Sub

End Module
