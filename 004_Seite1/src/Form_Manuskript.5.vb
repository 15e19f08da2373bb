' Handles the manuscript window's toolbar, context-menu, label and button events. Most handlers
' act directly on the current selection of the editor ManEd: clipboard, character and paragraph
' formatting, colors, page breaks and markings. The others open or position companion forms such
' as search, color choice, chapter data, help, calendar and plot tools. Each chapter tab in
' Tab_Kapitel carries a ty_KapitelListItem in its Tag, which the close, save, note and new-version
' handlers read and, where they change it, store back. Unsaved work is tracked by a tab title
' ending in "  *" together with the enabled state of tsbtn_Save, and the chapter-save handler
' keeps the two consistent.
Partial Public Class Form_Manuskript
    Inherits System.Windows.Forms.Form

    '---------- Kopieren ----------
    Private Sub tsbtn_Kopieren_Click(sender As Object, e As EventArgs) Handles tsbtn_Kopieren.Click, _
                                                                               cmItem_Kopieren.Click
        ' Clipboard.SetText throws on an empty string, so copying only happens when something is
        ' selected; Len also yields 0 if the selection text is Nothing.
        If Len(ManEd.Selection.Text) > 0 Then
            Clipboard.SetText(ManEd.Selection.Text)
        End If
    End Sub

    '---------- Einfügen ----------
    Private Sub tsbtn_Einfügen_Click(sender As Object, e As EventArgs) Handles tsbtn_Einfügen.Click, _
                                                                               cmItem_Paste.Click, _
                                                                               cmItem_Paste2.Click
        ' Shared by the toolbar button and both paste menu items; the actual insertion is
        ' delegated to InsertTextFromClipboard.
        InsertTextFromClipboard(False)
    End Sub

    '---------- Ausschneiden ----------
    Private Sub tsbtn_Cut_Click(sender As Object, e As EventArgs) Handles tsbtn_Cut.Click, _
                                                                          cmItem_Ausschneiden.Click
        ' Same guard as copy: with an empty selection nothing is placed on the clipboard and no
        ' text is removed.
        If Len(ManEd.Selection.Text) > 0 Then
            Clipboard.SetText(ManEd.Selection.Text)
            ' Replacing the selection with an empty string deletes the selected text after it has
            ' been put on the clipboard.
            ManEd.Selection.Text = ""
        End If
    End Sub

    '---------- Absatzeinzug erhöhen ----------
    Private Sub tsbtn_AbsatzeinzugPlus_Click(sender As Object, e As EventArgs) Handles tsbtn_AbsatzeinzugPlus.Click
        Dim LeftIndent As Integer

        ' Each click adds 170 to the left indent, capped at 2268; for example an indent of 2200
        ' would become 2370, which Math.Min limits to 2268, and further clicks leave it there.
        LeftIndent = ManEd.Selection.ParagraphFormat.LeftIndent
        LeftIndent = Math.Min(LeftIndent + 170, 2268)

        ManEd.Selection.ParagraphFormat.LeftIndent = LeftIndent
    End Sub

    '---------- Absatzeinzug verkleinern ----------
    Private Sub tsbtn_AbsatzeinzugMinus_Click(sender As Object, e As EventArgs) Handles tsbtn_AbsatzeinzugMinus.Click
        Dim LeftIndent As Integer

        LeftIndent = ManEd.Selection.ParagraphFormat.LeftIndent
        ' Each click removes 170 from the left indent and clamps at zero, so an indent of 100
        ' becomes -70 and is then stored as 0.
        LeftIndent = LeftIndent - 170

        If LeftIndent < 0 Then LeftIndent = 0
        ManEd.Selection.ParagraphFormat.LeftIndent = LeftIndent
    End Sub

    '---------- vergrößern ----------
    Private Sub tsbtn_Plus_Linespacing_Click(sender As Object, e As EventArgs) Handles tsbtn_Plus_Linespacing.Click
        Dim LineSpacing As Integer

        ' Raises the selection's line spacing by 2 per click, e.g. 100 becomes 102; the tooltips
        ' of both spacing buttons then show a spacing value.
        LineSpacing = ManEd.Selection.ParagraphFormat.LineSpacing
        ManEd.Selection.ParagraphFormat.LineSpacing = LineSpacing + 2

        tsbtn_Plus_Linespacing.ToolTipText = "Zeilenabstand vergrößern (" & LineSpacing.ToString & ")"
        tsbtn_Minus_Linespacing.ToolTipText = "Zeilenabstand verkleinern (" & LineSpacing.ToString & ")"
    End Sub

    '---------- verkleinern ----------
    Private Sub tsbtn_Minus_Linespacing_Click(sender As Object, e As EventArgs) Handles tsbtn_Minus_Linespacing.Click
        Dim LineSpacing As Integer

        ' Lowers the selection's line spacing by 2 per click, e.g. 102 becomes 100; unlike the
        ' indent handlers there is no lower bound here.
        LineSpacing = ManEd.Selection.ParagraphFormat.LineSpacing
        ManEd.Selection.ParagraphFormat.LineSpacing = LineSpacing - 2

        tsbtn_Plus_Linespacing.ToolTipText = "Zeilenabstand vergrößern (" & LineSpacing.ToString & ")"
        tsbtn_Minus_Linespacing.ToolTipText = "Zeilenabstand verkleinern (" & LineSpacing.ToString & ")"
    End Sub

    '---------- Standardformatierung ----------
    Private Sub tsbtn_Standard_Click(sender As Object, e As EventArgs)
        ' Resets the selection to plain black text on an ivory background by turning off bold,
        ' italic, underline and strikeout.
        With ManEd
            .Selection.Bold = False
            .Selection.Italic = False
            .Selection.Underline = NorvoZo.FontUnderlineStyle.None
            .Selection.Strikeout = False
            .Selection.TextBackColor = Color.Ivory
            .Selection.ForeColor = Color.Black
        End With
    End Sub

    '---------- Fett ----------
    Private Sub tsbtn_Fett_Click(sender As Object, e As EventArgs) Handles tsbtn_Fett.Click
        ' Toggles bold for the selection based on its current state.
        If ManEd.Selection.Bold Then
            ManEd.Selection.Bold = False
        Else
            ManEd.Selection.Bold = True
        End If
    End Sub

    '---------- Kursiv ----------
    Private Sub tsbtn_Kursiv_Click(sender As Object, e As EventArgs) Handles tsbtn_Kursiv.Click
        If ManEd.Selection.Italic Then
            ManEd.Selection.Italic = False
        Else
            ManEd.Selection.Italic = True
        End If
    End Sub

    '---------- Unterstrichen ----------
    Private Sub tsbtn_Unterstrichen_Click(sender As Object, e As EventArgs) Handles tsbtn_Underline.Click
        ' Only a single underline counts as underlined; any other underline style is replaced by a
        ' single underline rather than removed.
        If ManEd.Selection.Underline = NorvoZo.FontUnderlineStyle.Single Then
            ManEd.Selection.Underline = NorvoZo.FontUnderlineStyle.None
        Else
            ManEd.Selection.Underline = NorvoZo.FontUnderlineStyle.Single
        End If
    End Sub

    '---------- Durchgestrichen ----------
    Private Sub tsbtn_StrikeOut_Click(sender As Object, e As EventArgs) Handles tsbtn_StrikeOut.Click
        ' Toggles strikeout for the selection based on its current state.
        If ManEd.Selection.Strikeout Then
            ManEd.Selection.Strikeout = False
        Else
            ManEd.Selection.Strikeout = True
        End If
    End Sub

    '---------- Textfarbe ----------
    Private Sub tsbtn_Zeichenfarbe_ButtonClick(sender As Object, e As EventArgs) Handles tsbtn_Zeichenfarbe.ButtonClick
        ' The main part of the button reuses the color last chosen in Form_Farbauswahl without
        ' opening the dialog; only the drop-down part lets the user pick a new one.
        Dim SelectedForeColor As Color = Form_Farbauswahl.SelectedForeColor
        If ManEd.Selection.Length = 0 Then             'wenn keine Markierung vorhanden ist, soll der Insert_Point verändert werden
            ManEd.ForeColor = SelectedForeColor
        Else
            ' Only a change to selected text marks the document as changed by enabling the save
            ' button; changing the editor's own color does not.
            ManEd.Selection.ForeColor = SelectedForeColor
            tsbtn_Save.Enabled = True
        End If
    End Sub

    Private Sub tsbtn_Zeichenfarbe_DropDownClick(sender As Object, e As EventArgs) Handles tsbtn_Zeichenfarbe.DropDownOpening
        ' Uses the default instance of Form_Farbauswahl, so SelectedForeColor keeps its value
        ' between calls and is what the plain button click reads later.
        Dim FarbauswahlDlg As Form_Farbauswahl = Form_Farbauswahl
        Dim SelectedForeColor As Color

        With FarbauswahlDlg
            ' Places the dialog at the form's position offset by the notes panel's position.
            .Left = Me.Left + pan_Notizen.Left
            .Top = Me.Top + pan_Notizen.Top
            ' The no-color and transparent options are hidden because they apply only to
            ' background color.
            .lbl_BG_NoColor.Visible = False
            .BG_Transparent.Visible = False
            .Text = "Textfarbe auswählen"
            ' ShowDialog blocks until the dialog closes, so SelectedForeColor is read only after
            ' the user has made a choice.
            .ShowDialog()
            SelectedForeColor = .SelectedForeColor
        End With

        If ManEd.Selection.Length = 0 Then             'wenn keine Markierung vorhanden ist, soll der Insert_Point verändert werden
            ManEd.ForeColor = SelectedForeColor
        Else
            ManEd.Selection.ForeColor = SelectedForeColor
            tsbtn_Save.Enabled = True
        End If
    End Sub

    Private Sub tsbtn_ZeichenfarbeBlack_Click(sender As Object, e As EventArgs) Handles tsbtn_ZeichenfarbeBlack.Click
        ' Black is applied only to a non-empty selection; with nothing selected the click does
        ' nothing, and the save button is not enabled here.
        If ManEd.Selection.Length > 0 Then
            '---------- wenn eine Markierung vorhanden ist ----------
            ManEd.Selection.ForeColor = Color.Black
        End If
    End Sub

    '---------- Texthintergrundfarbe ----------
    Private Sub tsbtn_Hintergrundfarbe_ButtonClick(sender As Object, e As EventArgs) Handles tsbtn_Hintergrundfarbe.ButtonClick
        ' Same pattern as the text color button: reuses the last background color chosen in the
        ' dialog without showing it.
        Dim SelectedBackColor As Color = Form_Farbauswahl.SelectedBackColor
        If ManEd.Selection.Length = 0 Then             'wenn keine Markierung vorhanden ist, soll der Insert_Point verändert werden
            ManEd.TextBackColor = SelectedBackColor
        Else
            ' Only a change to selected text enables the save button.
            ManEd.Selection.TextBackColor = SelectedBackColor
            tsbtn_Save.Enabled = True
        End If
    End Sub

    '---------- Texthintergrundfarbe -------------------------
    Private Sub tsbtn_Hintergrundfarbe_DropDownClick(sender As Object, e As EventArgs) Handles tsbtn_Hintergrundfarbe.DropDownOpening
        Dim FarbauswahlDlg As Form_Farbauswahl = Form_Farbauswahl
        Dim SelectedBackColor As Color

        With FarbauswahlDlg
            .Left = Me.Left + pan_Notizen.Left
            .Top = Me.Top + pan_Notizen.Top
            ' For background color the no-color and transparent options are shown, unlike in the
            ' text color variant.
            .lbl_BG_NoColor.Visible = True
            .BG_Transparent.Visible = True
            .Text = "Text-Hintergrundfarbe auswählen"
            ' Modal call; SelectedBackColor is read after the dialog closes.
            .ShowDialog()
            SelectedBackColor = .SelectedBackColor
        End With

        If ManEd.Selection.Length = 0 Then             'wenn keine Markierung vorhanden ist, soll der Insert_Point verändert werden
            ManEd.TextBackColor = SelectedBackColor
        Else
            ManEd.Selection.TextBackColor = SelectedBackColor
            tsbtn_Save.Enabled = True
        End If
    End Sub

    '---------- Text Alignment Left ----------
    Private Sub tsbtn_Align_Left_Click(sender As Object, e As EventArgs) Handles tsbtn_Align_Left.Click
        ' Alignment is a paragraph property, so it affects the whole paragraphs touched by the
        ' selection.
        ManEd.Selection.ParagraphFormat.Alignment = NorvoZo.HorizontalAlignment.Left
    End Sub

    '---------- Text Alignment Center ----------
    Private Sub tsbtn_Align_Center_Click(sender As Object, e As EventArgs) Handles tsbtn_Align_Center.Click
        ManEd.Selection.ParagraphFormat.Alignment = NorvoZo.HorizontalAlignment.Center
    End Sub

    '--- Text Alignment Right ---
    Private Sub tsbtn_Align_Right_Click(sender As Object, e As EventArgs) Handles tsbtn_Align_Right.Click
        ManEd.Selection.ParagraphFormat.Alignment = NorvoZo.HorizontalAlignment.Right
    End Sub

    '--- Text Alignment Block ------------------
    Private Sub tsbtn_Align_Block_Click(sender As Object, e As EventArgs) Handles tsbtn_Align_Block.Click
        ManEd.Selection.ParagraphFormat.Alignment = NorvoZo.HorizontalAlignment.Justify
    End Sub

    '---------- Undo ----------
    Private Sub tsbtn_Undo_Click(sender As Object, e As EventArgs) Handles tsbtn_Undo.Click
        ManEd.Undo()
    End Sub

    '---------- Redo ----------
    Private Sub tsbtn_Redo_Click(sender As Object, e As EventArgs) Handles tsbtn_Redo.Click
        ManEd.Redo()
    End Sub

    '---------- Suchen/Ersetzen ----------
    Private Sub tsbtn_Suchen_Click(sender As Object, e As EventArgs) Handles tsbtn_Suchen.Click, _
                                                                             cmItem_SuchenErsetzen.Click, _
                                                                             cmItem_SearchAndReplace.Click
        With Form_SuchenImText
            ' Places the search window near the upper right of this form, 550 from its right edge
            ' and 50 below its top.
            .Left = Me.Left + Me.Width - 550
            .Top = Me.Top + 50

            ' Only selections shorter than 20 characters are taken as the search text, with
            ' trailing spaces removed; a 25-character selection leaves the search field empty
            ' instead.
            If Len(ManEd.Selection.Text) < 20 Then
                .t_Suchtext.Text = RTrim(ManEd.Selection.Text)
            Else
                .t_Suchtext.Text = ""
            End If

            ' Show is non-modal, so the user can keep editing while the search window stays open.
            .Show()
        End With
    End Sub

    '---------- Fußnote einfügen ----------
    Private Sub tsbtn_Fussnote_Click(sender As Object, e As EventArgs) Handles tsbtn_Fussnote.Click
        ' Reports the footnote function as not implemented through NotImplemented.
        NotImplemented("Fußnote einfügen")
    End Sub

    Private Sub tsbtn_Compare_Click(sender As Object, e As EventArgs)
        NotImplemented("Versionen vergleichen")
    End Sub

    '---------- Control Chars ein- bzw. ausschalten ----------
    Private Sub tsbtn_ControlChars_Click(sender As Object, e As EventArgs) Handles tsbtn_ControlChars.Click
        ManEd.ControlChars = Not ManEd.ControlChars                'Sichtbarkeit der Steuerzeichen umkehren
    End Sub

    '---------- New Page einfügen ----------
    Private Sub tsbtn_NewPage_Click(sender As Object, e As EventArgs) Handles tsbtn_NewPage.Click
        ' Inserts a form feed character (Chr 12) at the current input position as a page break.
        Dim Positon As Integer = 0
        Dim ctrlChar As String = Chr(12)                               'Formfeed

        ' The insertion point is taken from the input position, not from the current selection.
        Positon = ManEd.InputPosition.TextPosition

        ManEd.InsertionMode = NorvoZo.InsertionMode.Overwrite       '1
        ' Collapsing the selection to length 0 at that position means no existing text is replaced
        ' when the character is written.
        ManEd.Selection.Start = Positon
        ManEd.Selection.Length = 0
        ManEd.Selection.Text = ctrlChar
        ' The editor is switched back to insert mode afterwards so that normal typing inserts
        ' again.
        ManEd.InsertionMode = NorvoZo.InsertionMode.InsertText
    End Sub

    '---------- Notizen als Karteimarkierung eintragen ----------
    Private Sub tsbtn_MarkNotizen_Click(sender As Object, e As EventArgs) Handles tsbtn_MarkNotizen.Click
        ' The editor's Tag acts as a two-state switch: 0 runs Mark_Notizen and 1 runs
        ' Unmark_Notizen; any other value does nothing.
        Select Case CByte(ManEd.Tag)
            Case 0
                Mark_Notizen()
            Case 1
                Unmark_Notizen()
        End Select
    End Sub

    '---------- alles markieren ----------
    Private Sub tsbtn_MarkAll_Click(sender As Object, e As EventArgs) Handles tsbtn_MarkAll.Click
        ' Focus is set first so the selection becomes visible in the editor; the selection then
        ' spans from 0 over the full text length.
        ManEd.Focus()
        ManEd.Selection.Start = 0
        ManEd.Selection.Length = Len(ManEd.Text)
    End Sub

    Private Sub tsbtn_Delete_Karteimarkierungen_Click(sender As Object, e As EventArgs) Handles tsbtn_Delete_Karteimarkierungen.Click
        ' Removes the markings for the three list categories, passing the lists with the indices
        ' 0, 1 and 2.
        Remove_Karteimarkierungen(MarkedCharaktere, 0)
        Remove_Karteimarkierungen(MarkedOrte, 1)
        Remove_Karteimarkierungen(MarkedObjekte, 2)

        ' Clears the row selection in all three grids so none of them still appears tied to a
        ' marking.
        dgv_Charaktere.ClearSelection()
        dgv_Orte.ClearSelection()
        dgv_Objekte.ClearSelection()

        ' Sets MinInPos back to 999999, the same value the clear-markings handler uses.
        MinInPos = 999999
    End Sub

    Private Sub tsbtn_Clear_Markierungen_Click(sender As Object, e As EventArgs) Handles tsbtn_Clear_Markierungen.Click
        With ManEd
            ' Selects the whole text so the transparent background applies everywhere, which also
            ' removes any background colors the user set manually.
            .Selection.Start = 0
            .Selection.Length = Len(.Text)
            .Selection.TextBackColor = Color.Transparent
            ' Collapses the selection again so the full text does not stay highlighted; the caret
            ' is left at position 0.
            .Selection.Length = 0
        End With

        dgv_Charaktere.ClearSelection()
        dgv_Orte.ClearSelection()
        dgv_Objekte.ClearSelection()

        MinInPos = 999999
    End Sub

    '---------- Spellchecking an- bzw. abschalten ----------
    Private Sub tsbtn_SpellCheckOnOff_Click(sender As Object, e As EventArgs) Handles tsbtn_SpellCheckOn.Click, _
                                                                                      tsbtn_SpellCheckOff.Click
        ' Both buttons share this handler and only one of them is visible at a time: the On button
        ' while spell checking is off, the Off button while it is on.
        If ManEd.IsSpellCheckingEnabled Then
            ManEd.IsSpellCheckingEnabled = False
            tsbtn_SpellCheckOn.Visible = True
            tsbtn_SpellCheckOff.Visible = False
        Else
            ManEd.IsSpellCheckingEnabled = True
            tsbtn_SpellCheckOn.Visible = False
            tsbtn_SpellCheckOff.Visible = True
        End If
    End Sub

    '---------- Rechtschreiboptionen ----------
    Private Sub tsbtn_Rechtschreiboptionen_Click(sender As Object, e As EventArgs) Handles tsbtn_Rechtschreiboptionen.Click
        ' The spell-checking options dialog belongs to the TxSpellCheck component on
        ' Form_Schreibtisch, not to this form.
        Form_Schreibtisch.TxSpellCheck.OptionsDialog()
    End Sub

    '---------- Projektmanager aufrufen ------------------------
    Private Sub btn_Projektmanager_Click(sender As Object, e As EventArgs) Handles bty_Projektmanager.Click
        ' Opens the project data view at a position computed from this form's top and from the
        ' notes panel's left edge.
        Show_ProjektData(Me.Top + 62, Me.Left + pan_Notizen.Left - 345)
    End Sub

    '---------- Kapitelliste laden und anzeigen -----------------
    Private Sub btn_Kapitelmanager_Click(sender As Object, e As EventArgs) Handles bty_Kapitelmanager.Click
        ' Unsaved changes are indicated by the enabled save button; answering No continues to the
        ' chapter manager without saving.
        If tsbtn_Save.Enabled Then
            Select Case MsgBox("Sollen geänderte Kapitel jetzt gespeichert werden?", MsgBoxStyle.YesNo, "Sicherheitsnachfrage")
                Case MsgBoxResult.Yes
                    Save_Manuskript()
            End Select
        End If

        With Form_Kapitelmanager
            .Left = Me.Left + 190
            .Top = Me.Top + Tab_Kapitel.Top + 65

            .t_PRJ_ID.Text = Form_Schreibtisch.t_PRJ_ID.Text
            ' Loads the chapter list of the current project, taken from Form_Schreibtisch, into
            ' the manager's grid.
            Load_Kapitelliste(.t_PRJ_ID.Text, .dgv_Kapitelliste, 1)

            .btn_Export.Visible = False
            ' The export button is always hidden here, and the open-chapter button only appears
            ' while Form_Export is not visible.
            .btn_Open_Kapitel.Visible = Not Form_Export.Visible

            .BringToFront()
            .Show()
        End With
    End Sub

    '---------- Hilfe anzeigen -------------------
    Private Sub btn_Hilfe_Click(sender As Object, e As EventArgs) Handles bty_Hilfe.Click
        ' Loads help page 1 before showing the help form.
        LoadHelpPage(1, True, False)
        Form_Hilfe.Show()
    End Sub

    '---------- Kapitel schließen ----------
    Private Sub cmItem_CloseKapitel_Click(sender As Object, e As EventArgs) Handles cmItem_CloseKapitel.Click
        ' The selected tab's Tag holds the chapter item; KL_Changed greater than 0 means the text
        ' was edited since the last save.
        Dim KL As ty_KapitelListItem = Tab_Kapitel.SelectedTab.Tag

        If KL.KL_Changed > 0 Then
            Select Case MsgBox("Der Text in diesem Kapitel wurde geändert. Soll er gespeichert werden?", _
                               MsgBoxStyle.YesNo, _
                               "Sicherheitsnachfrage")
                Case MsgBoxResult.Yes
                    ' Saving writes the text for the chapter's KL_ID; on success the user is
                    ' informed and closing continues.
                    If Not Save_KapitelText(KL.KL_ID) Then
                        MsgBox("Speichern des Kapiteltextes ist fehlgeschlagen!", _
                                MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, _
                                " # DATENBANK-FEHLER # ")
                        ' The tab stays open, so the unsaved text is not lost.
                        Exit Sub
                    Else
                        MsgBox("Kapiteltext wurde gespeichert", MsgBoxStyle.OkOnly, " + INFORMATION + ")
                    End If

                ' Answering No discards the changes and closes the chapter.
                Case MsgBoxResult.No
            End Select
        End If

        ' When only two tab pages are left, closing a chapter closes the whole manuscript form
        ' instead of removing the tab.
        If Tab_Kapitel.TabPages.Count = 2 Then
            Me.Close()
        Else
            Tab_Kapitel.TabPages.Remove(Tab_Kapitel.SelectedTab)
        End If
    End Sub

    '---------- Kapitel speichern ------------------------------------
    Private Sub cmItem_Save_Kapitel_Click(sender As Object, e As EventArgs) Handles cmItem_Save_Kapitel.Click
        Dim KL As ty_KapitelListItem
        Dim RestChanges As Boolean = False

        ' Saves the selected chapter regardless of KL_Changed; a failed save leaves the change
        ' count, title marker and save button as they were.
        KL = Tab_Kapitel.SelectedTab.Tag
        If Not Save_KapitelText(KL.KL_ID) Then
            MsgBox("Speichern des Kapiteltextes ist fehlgeschlagen!", _
                                   MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, _
                                   " # DATENBANK-FEHLER # ")
        Else
            ' The success message appears only in admin mode.
            If AdminMode Then MsgBox("Kapiteltext wurde gespeichert", MsgBoxStyle.OkOnly, " + INFORMATION + ")
            KL.KL_Changed = 0
            ' Stores the item back in the tab's Tag so later reads of the Tag see the reset change
            ' count.
            Tab_Kapitel.SelectedTab.Tag = KL
            ' Removes the three-character change marker "  *" from the end of the title, e.g.
            ' "Kapitel 3  *" becomes "Kapitel 3".
            If Strings.Right(Tab_Kapitel.SelectedTab.Text, Len("  *")) = "  *" Then
                Tab_Kapitel.SelectedTab.Text = Strings.Left(Tab_Kapitel.SelectedTab.Text, Len(Tab_Kapitel.SelectedTab.Text) - Len("  *"))
            End If

            ' The global save button is disabled only when no other tab title still ends with the
            ' change marker; one remaining marked tab keeps it enabled.
            If tsbtn_Save.Enabled Then
                For Each tab As TabPage In Tab_Kapitel.TabPages
                    If Strings.Right(tab.Text, Len("  *")) = "  *" Then
                        RestChanges = True
                        Exit For
                    End If
                Next
                If Not RestChanges Then
                    tsbtn_Save.Enabled = False
                End If
            End If
        End If
    End Sub

    '---------- Notiz in aktuelles Kapitel einfügen ----------
    Private Sub tsmItem_Insert_Notiz(sender As Object, e As EventArgs) Handles tsm_NotizEinfügen.Click
        ' Creates a note for the selected chapter from the fields of Copied_Notiz (project, text,
        ' priority and status).
        Dim KL As ty_KapitelListItem = Tab_Kapitel.TabPages.Item(Tab_Kapitel.SelectedIndex).Tag

        With Copied_Notiz
            Create_Notiz(2, 0, .Notiz_ProjektRef, KL.KL_ID, .Notiz_Text, 10, 10, 160, 170, .Notiz_Prio, .Notiz_Status)
        End With
    End Sub

    '---------- Alle Notizen dieses Kapitels löschen ----------
    Private Sub tsmItem_DeleteAll_Notizen_Click(sender As Object, e As EventArgs) Handles tsm_Delete_All.Click
        Dim NotizID As Long
        Dim Notiz As Control

        ' Needs a Yes answer; No leaves all notes untouched.
        Select Case MsgBox("Sollen wirklich ALLE Notizen für dieses Kapitel gelöscht werden?", MsgBoxStyle.YesNo, "Sicherheitsnachfrage")
            Case MsgBoxResult.Yes
                For Each Notiz In pan_Notizen.Controls
                    ' Only controls whose name starts with "Notiz" are treated as notes; their Tag
                    ' holds the note's database ID.
                    If Strings.Left(Notiz.Name, 5) = "Notiz" Then
                        NotizID = CType(Notiz, Panel).Tag
                        ' For each note, T09_Filter is set to 1 in table T09_Notiz; this handler
                        ' does not delete the database row itself.
                        SetDBTableValue1("T09_Notiz", NotizID, "T09_Filter", 1, False)
                    End If
                Next
                ' Clearing the panel removes every control in it, including any that were not
                ' notes.
                pan_Notizen.Controls.Clear()

            Case MsgBoxResult.No
        End Select
    End Sub

    '---------- Neue Notiz erzeugen -------- zu diesem Kapitel ----------
    Private Sub tsm_Create_Notiz_Click(sender As Object, e As EventArgs) Handles tsm_NeueNotiz.Click
        Dim KL As ty_KapitelListItem

        ' CLng throws if the project ID text is not numeric.
        Dim ProjektRef As Long = CLng(Form_Schreibtisch.t_PRJ_ID.Text)
        KL = Tab_Kapitel.SelectedTab.Tag
        ' A new note starts with empty text, normal priority and status Neu.
        Create_Notiz(2, 0, ProjektRef, KL.KL_ID, "", 10, 10, 140, 120, en_Priorität.Normal, en_WorkStatus.Neu)
    End Sub

    '---------- neue Version des Textes als neues Kapitel speichern ----------
    Private Sub tsbtn_SaveAsNewVersion_Click(sender As Object, e As EventArgs) Handles tsbtn_SaveAsNewVersion.Click
        Dim oldKL As ty_KapitelListItem = Nothing
        Dim oldIdx As Integer
        Dim oldKAP_ID As Long = 0
        Dim Kalender_ID As Long = 0

        ' Creates a new chapter version next to the existing text instead of overwriting it;
        ' anything but Yes leaves everything unchanged.
        Select Case MsgBox("Das gerade bearbeitete Kapitel wird jetzt als NEUE VERSION parallel zum bisherigen Text gespeichert. " & _
                                " Ist das so gewollt?", MsgBoxStyle.YesNo, "Speichern als neue Version")
            Case MsgBoxResult.Yes
                With Tab_Kapitel
                    ' Remembers the tab index and its item so the same tab can be updated after
                    ' the modal dialog returns.
                    oldIdx = .SelectedIndex
                    oldKL = .TabPages(oldIdx).Tag
                End With

                oldKAP_ID = 0
                With Form_Kapitel
                    ' A chapter ID of "0" prepares Form_Kapitel for a new record, while chapter
                    ' number and title are copied from the old chapter and locked.
                    .t_KAP_ID.Text = "0"
                    .t_PRJ_Ref.Text = Form_Schreibtisch.t_PRJ_ID.Text
                    .t_KapitelNr.Text = oldKL.KL_Nr.ToString
                    .t_KapitelNr.Enabled = False
                    .t_KapitelTitel.Text = oldKL.KL_Titel
                    .t_KapitelTitel.Enabled = False

                    .lbl_Version.Visible = True
                    ' The new version is named "Variante 1" unless the user changes it in the
                    ' dialog.
                    .t_Version.Text = "Variante 1"
                    .t_Version.Visible = True

                    .t_Kurzfassung.Text = ""
                    .pan_Farben.Visible = False

                    ' Only when a calendar exists are its start and end dates read into the date
                    ' fields; the read connection is opened and closed around these two reads.
                    Kalender_ID = CLng(Form_Schreibtisch.t_CAL_ID.Text)
                    If Kalender_ID > 0 Then
                        DB_OpenForReading(False, False)
                        .dt_KapVon.Value = CDate(GetDBTableValue("T04_Kalender", Kalender_ID, "T04_Beginn"))
                        .dt_KapBis.Value = CDate(GetDBTableValue("T04_Kalender", Kalender_ID, "T04_Ende"))
                        CloseDBCon()
                    End If

                    ' Modal call; afterwards t_KAP_ID is read back, and a value above 0 means the
                    ' dialog produced a chapter ID, since it was set to "0" beforehand.
                    .ShowDialog()
                    oldKAP_ID = CLng(.t_KAP_ID.Text)

                    If oldKAP_ID > 0 Then
                        ' The tab now refers to the new chapter ID and version, so later saves
                        ' from this tab go to the new version rather than the old chapter.
                        oldKL.KL_ID = oldKAP_ID
                        oldKL.KL_Version = .t_Version.Text
                        Tab_Kapitel.TabPages(oldIdx).Tag = oldKL

                        ' The write connection is opened before Save_KapitelText and closed
                        ' afterwards whether or not saving succeeded.
                        DB_OpenForWriting(False)
                        If Save_KapitelText(oldKAP_ID) Then
                            MsgBox("Kapitel wurde als neue Version gespeichert.", MsgBoxStyle.OkOnly, " + INFORMATION + ")
                        Else
                            MsgBox("Speichern des Kapiteltextes ist fehlgeschlagen!", _
                                    MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, _
                                    " ! ! WARNUNG ! !")
                        End If
                        CloseDBCon()
                    End If
                End With
        End Select
    End Sub

    Private Sub btn_Kalender_Click(sender As Object, e As EventArgs) Handles bty_Kalender.Click
        ' A calendar ID of "0" means no calendar exists; Yes resets the new-calendar fields and
        ' opens the calendar form modally.
        If Form_Schreibtisch.t_CAL_ID.Text = "0" Then
            Select Case MsgBox("Es wurde noch kein Kalender angelegt. Möchtest Du das jetzt tun?", _
                                MsgBoxStyle.YesNo, "Sicherheitsnachfrage")
                Case MsgBoxResult.Yes
                    Clear_KalenderNeu()
                    Form_Kalender.ShowDialog()
                Case MsgBoxResult.No

            End Select
        Else
            ' With a calendar present, the year overview is loaded with both arguments set to 0.
            Load_Jahresübersicht(0, 0)
        End If
    End Sub

    Private Sub tsbtn_Open_Kapitelinfo(sender As Object, e As EventArgs) Handles tsbtn_KapitelInfo.Click
        Dim KL As ty_KapitelListItem = Tab_Kapitel.SelectedTab.Tag
        ' Loads the selected chapter's data into Form_Kapitel before the dialog's panels are
        ' configured.
        Load_KapitelData(KL.KL_ID)

        With Form_Kapitel
            ' Color and time-frame panels are shown only when ProgramCategory is above 1.
            If ProgramCategory > 1 Then
                .pan_Farben.Visible = True
                .pan_Zeitrahmen.Visible = True
            Else
                .pan_Farben.Visible = False
                .pan_Zeitrahmen.Visible = False
            End If

            .t_KapitelTitel.SelectedText = ""
            .btn_Save_KapitelData.Enabled = True
            .btn_Save_KapitelData.Tag = 0   '   btn_Save_KapitelData_Click in Form-Kapitel soll KapitelText NICHT mit speichern!

            ' Both pin images share the same spot, so showing one and hiding the other switches
            ' the pin state; the form opens with the pin-on image visible.
            .pic_PinOn.Top = 10
            .pic_PinOn.Left = 382

            .pic_PinOff.Top = 10
            .pic_PinOff.Left = 382

            .pic_PinOn.Visible = True
            .pic_PinOff.Visible = False

            ' The info window stays on top of other windows, and KapInfoIsShown records that it is
            ' open.
            .TopMost = True
            KapInfoIsShown = True

            .Show()
        End With
    End Sub

    '---------- Button  Schreibtisch  ----------
    Private Sub bty_Schreibtisch_Click(sender As Object, e As EventArgs) Handles bty_Schreibtisch.Click
        With Form_Schreibtisch
            ' A minimized desk window is restored first, because bringing it to front alone would
            ' leave it minimized.
            If .WindowState = FormWindowState.Minimized Then .WindowState = FormWindowState.Normal
            .BringToFront()
        End With
    End Sub

    '---------- Listen der Orte, Dinge und Charktere laden, um Karteitest zu markieren -------------------------
    Private Sub btn_Update_Listen_Click(sender As Object, e As EventArgs) Handles btn_Update_Listen.Click
        ' Reloads the places, things and characters that are used to mark the text.
        Find_Datenbankobjekte()
    End Sub

    '---------- Label Wo-Liste ----------
    Private Sub Tipps_Click(sender As Object, e As EventArgs) Handles lbl_KapitelNotizen.Click, _
                                                                      lbl_WoCharaktere.Click, _
                                                                      lbl_WoOrte.Click, _
                                                                      lbl_WoDinge.Click
        ' The sender is one of the four help labels; its name selects the help page.
        Dim sender_lbl As Label = CType(sender, Label)
        ' Whatever LoadHelpPage may set, GlobalHelp_ID ends with the value it had before the
        ' click, because it is saved here and restored after the help form is shown.
        LastHelp_ID = GlobalHelp_ID
        Select Case sender_lbl.Name
            Case "lbl_WoOrte" : LoadHelpPage(52, True, False)            'Wo-Liste Orte
            Case "lbl_WoDinge" : LoadHelpPage(53, True, False)           'Wo-Liste Dinge
            Case "lbl_WoCharaktere" : LoadHelpPage(51, True, False)      'Wo-Liste Charaktere
            Case "lbl_KapitelNotizen" : LoadHelpPage(36, True, False)    'Kapitel-Notizen
        End Select

        Form_Hilfe.Show()
        GlobalHelp_ID = LastHelp_ID
    End Sub

    Private Sub Tipps_MouseEnter(sender As Object, e As EventArgs) Handles lbl_KapitelNotizen.MouseEnter, _
                                                                           lbl_WoDinge.MouseEnter, _
                                                                           lbl_WoOrte.MouseEnter, _
                                                                           lbl_WoCharaktere.MouseEnter
        ' Assigns the form's cursor; the matching MouseLeave handler sets it back to the arrow.
        Cursor = Cursors.Hand
    End Sub

    Private Sub Tipps_MouseLeave(sender As Object, e As EventArgs) Handles lbl_KapitelNotizen.MouseLeave, _
                                                                           lbl_WoDinge.MouseLeave, _
                                                                           lbl_WoOrte.MouseLeave, _
                                                                           lbl_WoCharaktere.MouseLeave
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub btn_PlotDesigner_Click(sender As Object, e As EventArgs) Handles bty_PlotDesigner.Click
        ' Load_Plotboards returns 0, 1 or -1 here: 1 shows the plot maker, -1 does nothing, and 0
        ' leads to a second call whose result 1 also shows it.
        Select Case Load_Plotboards(Form_Schreibtisch.t_PRJ_ID.Text)
            Case 0 '   keine Plotboards
                Select Case Load_Plotboards(Form_Schreibtisch.t_PRJ_ID.Text)
                    Case 1
                        Form_Plotmaker.Show()
                End Select

            Case 1
                Form_Plotmaker.Show()

            Case -1

        End Select
    End Sub

    Private Sub bty_Zeitstrahl_Click(sender As Object, e As EventArgs) Handles bty_Zeitstrahl.Click
        ' A project ID of "0" means no project is selected, and a calendar ID of "0" means the
        ' project has no calendar; either case only shows a message.
        If Form_Schreibtisch.t_PRJ_ID.Text = "0" Then
            MsgBox("Du hast noch kein Projekt ausgewählt", MsgBoxStyle.Information, " + INFORMATION + ")
        Else
            If Form_Schreibtisch.t_CAL_ID.Text = "0" Then
                MsgBox("Für dieses Projekt wurde noch kein Kalender angelegt.", MsgBoxStyle.Information, "Kalender fehlt")
            Else
                Select Case ProgramCategory
                End Select

                ' The timeline is loaded for the project starting from the calendar's T04_Beginn
                ' date.
                Load_Zeitstrahl(Form_Schreibtisch.t_PRJ_ID.Text, _
                                CDate(GetDBTableValue("T04_Kalender", CLng(Form_Schreibtisch.t_CAL_ID.Text), "T04_Beginn")), _
                                0)
            End If
        End If
    End Sub

    Private Sub tsbtn_WWEinstellungen_Click(sender As Object, e As EventArgs) Handles tsbtn_WWEinstellungen.Click
        ' Opens the settings window for word repetition.
        Form_Wortwiederholung.Show()
    End Sub

    Private Sub tsbtn_Wortwiederholung_Click(sender As Object, e As EventArgs) Handles tsbtn_Wortwiederholung.Click
        Dim CurTab As TabPage
        Dim Texteditor As NorvoZo.TextControl

        With Tab_Kapitel
            ' Uses the first control on the selected tab whose name begins with "Texteditor"; if
            ' there is none, nothing happens.
            CurTab = .TabPages(.SelectedIndex)

            For i = 0 To CurTab.Controls.Count - 1
                If Strings.Left(CurTab.Controls(i).Name, 10) = "Texteditor" Then
                    Texteditor = CType(CurTab.Controls(i), NorvoZo.TextControl)
                    ' The exclusion lists are read in before each run so that
                    ' MarkWortwiederholungen works with their current contents.
                    AusschlusslistenEinlesen()
                    ' Exit Sub stops after the first editor found, so at most one editor per tab
                    ' is processed.
                    MarkWortwiederholungen(Texteditor)
                    Exit Sub
                End If
            Next
        End With
    End Sub

    Private Sub tsbtn_Füllwörter_Click(sender As Object, e As EventArgs) Handles tsbtn_Füllwörter.Click
        Dim CurTab As TabPage
        Dim Texteditor As NorvoZo.TextControl

        With Tab_Kapitel
            ' Finds the editor of the selected tab the same way as the word-repetition handler,
            ' but marks filler words without reading exclusion lists first.
            CurTab = .TabPages(.SelectedIndex)

            For i = 0 To CurTab.Controls.Count - 1
                If Strings.Left(CurTab.Controls(i).Name, 10) = "Texteditor" Then
                    Texteditor = CType(CurTab.Controls(i), NorvoZo.TextControl)
                    MarkFüllwörter(Texteditor)
                    Exit Sub
                End If
            Next
        End With
    End Sub

End Class
