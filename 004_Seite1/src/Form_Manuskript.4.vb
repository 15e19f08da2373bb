' Event handlers for the manuscript editor form, acting on the current chapter's text editor held
' in ManEd. Key presses drive paragraph indents, keyboard shortcuts and quotation-mark pairing.
' Edits mark the chapter tab as unsaved, and header edits rename the tab. Further handlers pick
' context menus, fold side panels, highlight entity names from the grids, and create or switch
' chapters. Each chapter tab's Tag holds its ty_KapitelListItem record and each panel's Tag holds
' 0 or 1 for collapsed or expanded. The Changed handler is attached while the editor has focus and
' detached when it loses focus.
Imports NorvoZo

Partial Public Class Form_Manuskript
    Inherits System.Windows.Forms.Form

#Region "Editor Manuskripts"


    ''' <summary>
    ''' Key handling runs in three stages on every key press: Enter adjusts indents, then Ctrl
    ''' combinations act as shortcuts, and only without Ctrl is a typed double quote swapped for the
    ''' project's chosen quotation marks.
    ''' </summary>
    Public Sub Texteditor_Keypress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

        ' The caret is saved before any Find call so the quotation-mark branches can put it back
        ' before inserting.
        Dim ip As NorvoZo.InputPosition = ManEd.InputPosition

        Dim FirstPos As Integer = 0
        Dim SecondPos As Integer = 0
        Dim searchOptions As NorvoZo.FindOptions


        'Paragraphen-Behandlung: Einrücken
        Dim leftNewIndent As Integer = 0
        ' The paragraph collection and its count are read here but not used by the later steps.
        Dim collection As ParagraphCollection = ManEd.Paragraphs
        Dim count As Integer = collection.Count

        ' ChrW(13) is Enter, so this block runs once per paragraph break and before the shortcut
        ' checks, even when Ctrl is held.
        If e.KeyChar = ChrW(13) Then

            'leftIndent für neuen Absatz
            leftNewIndent = MmToTwips(AKtPrjData.T01_EinzugLinks)

            ' i only tells the first paragraph from the second: the first pass sets i to 2, so the
            ' second pass takes the indent branch.
            Dim i As Integer = 1

            'GetEnumerator holt alle p hervor

            Dim enumerator As ParagraphCollection.ParagraphEnumerator =
    ManEd.Paragraphs.GetEnumerator()
            ' The enumerator starts at the first paragraph of the document, so only the first two
            ' paragraphs are touched: the first is reset to zero indent, the second gets the
            ' project indent, and then the loop exits.
            While enumerator.MoveNext()
                'current holt p nach p
                Dim currentParagraph As Paragraph = enumerator.Current
                ' The indent is written as a left indent paired with a hanging indent of the same
                ' size but negative sign; a T01_EinzugLinks given in millimetres becomes twips
                ' through MmToTwips first.
                If i > 1 Then
                    currentParagraph.Format.LeftIndent = leftNewIndent
                    currentParagraph.Format.HangingIndent = -leftNewIndent
                    Exit While
                Else
                    i = 2
                    currentParagraph.Format.LeftIndent = 0
                    currentParagraph.Format.HangingIndent = 0
                End If

            End While
        End If

        'Shortcuts und Tastatur-Behandlung
        If My.Computer.Keyboard.CtrlKeyDown Then
            ' With Ctrl held, KeyChar carries the control code of the letter, its position in the
            ' alphabet, so F arrives as ChrW(6) and K as ChrW(11).
            If My.Computer.Keyboard.ShiftKeyDown Then
                Select Case e.KeyChar
                    Case ChrW(6)    'STRG & SHIFT & F (BOLD)
                        ManEd.Selection.Bold = True
                    Case ChrW(11)    'STRG & SHIFT & K (Italic)
                        ManEd.Selection.Italic = True
                    Case ChrW(21)    'STRG & SHIFT & U (All Underline)
                        ManEd.Selection.Underline = NorvoZo.FontUnderlineStyle.ThickSingleLine
                End Select
            Else    'Nur STRG
                ' e.Handled is never set in the shortcut branches, so the key still reaches the
                ' editor after the action here has run.
                Select Case e.KeyChar
                    Case ChrW(1)    'STRG & A
                        ManEd.SelectAll()
                    Case ChrW(3)    'STRG & C
                        ' An empty selection leaves the clipboard untouched instead of clearing
                        ' it.
                        If Len(ManEd.Selection.Text) > 0 Then My.Computer.Clipboard.SetText(ManEd.Selection.Text)
                    ' Ctrl+H arrives as ChrW(8), the same code as Backspace; inside the Ctrl
                    ' branch both open the same search as Ctrl+F.
                    Case ChrW(6), ChrW(8)   'STRG & F
                        ' ChrW(8) entspricht STRG & H 
                        tsbtn_Suchen.PerformClick()   ' Suchbutton im Werkzeugstreifen Simulieren
                    Case ChrW(16)   'STRG & P
                        tsbtn_Drucken.PerformClick()
                    Case ChrW(22)   'STRG & V
                        ' Paste goes through InsertTextFromClipboard rather than the editor's own
                        ' paste, with True passed as its single argument.
                        InsertTextFromClipboard(True)
                End Select
            End If
        Else    'Ohne STRG

            'Setzen von Hochkommata
            searchOptions = NorvoZo.FindOptions.MatchCase
            ' Only a straight double quote typed without Ctrl is replaced; T01_Anfuehrungszeichen
            ' picks the style: 1 keeps it, 2 and 3 pick an opening or closing mark from what lies
            ' ahead of the caret.
            If e.KeyChar = """" Then
                Select Case AKtPrjData.T01_Anfuehrungszeichen
                    ' No e.Handled here, so the straight quote is inserted by the editor as typed.
                    Case 1
                        ' Gerade Anführungszeichen ( " ) bleiben gerade Zeichen.
                    Case 2
                        ' Deutsche Sonderzeichen
                        FirstPos = ManEd.Find("«", ip.TextPosition, searchOptions)
                        ' Find is searched from the caret with MatchCase, and a result above zero
                        ' counts as found, so a mark at position 0 is treated as missing.
                        If FirstPos > 0 Then
                            SecondPos = ManEd.Find("»", ip.TextPosition, searchOptions)
                            ' The caret saved in ip is put back so the chosen mark replaces the
                            ' current selection at the typing position.
                            ManEd.InputPosition = ip
                            If SecondPos > 0 Then
                                ' Both marks found: if the next « lies before the next », e.g. «
                                ' at 40 and » at 55, an opening « is inserted; if » comes first, a
                                ' closing » is inserted.
                                If (SecondPos > FirstPos) Then
                                    ManEd.Selection.Text = "«"
                                    e.Handled = True
                                Else
                                    ManEd.Selection.Text = "»"
                                    e.Handled = True
                                End If
                            Else
                                ManEd.Selection.Text = "«"
                                e.Handled = True
                            End If
                        Else
                            ' No « was found from the caret, so the choice rests on » alone.
                            SecondPos = ManEd.Find("»", ip.TextPosition, searchOptions)
                            ManEd.InputPosition = ip
                            ' A » ahead without a matching « gets an opening «; with neither mark
                            ' ahead a closing » is inserted.
                            If SecondPos > 0 Then
                                ManEd.Selection.Text = "«"
                                e.Handled = True
                            Else
                                ManEd.Selection.Text = "»"
                                e.Handled = True
                            End If
                        End If
                    ' Same decision tree as style 2, with Chr(147) taking the place of « and
                    ' Chr(132) the place of ».
                    Case 3
                        ' Typografische Anführungszeichen
                        FirstPos = ManEd.Find(Chr(147).ToString, ip.TextPosition, searchOptions)
                        ' Chr(147) and Chr(132) are looked up and inserted as single-character
                        ' strings, so the same MatchCase search and position comparisons apply to
                        ' them.
                        If FirstPos > 0 Then
                            SecondPos = ManEd.Find(Chr(132).ToString, ip.TextPosition, searchOptions)
                            ManEd.InputPosition = ip
                            If SecondPos > 0 Then
                                If (SecondPos > FirstPos) Then
                                    ManEd.Selection.Text = Chr(147).ToString
                                    e.Handled = True
                                Else
                                    ManEd.Selection.Text = Chr(132).ToString
                                    e.Handled = True
                                End If
                            Else
                                ManEd.Selection.Text = Chr(147).ToString
                                e.Handled = True
                            End If
                        Else
                            SecondPos = ManEd.Find(Chr(132).ToString, ip.TextPosition, searchOptions)
                            ManEd.InputPosition = ip
                            If SecondPos > 0 Then
                                ManEd.Selection.Text = Chr(147).ToString
                                e.Handled = True
                            Else
                                ManEd.Selection.Text = Chr(132).ToString
                                e.Handled = True
                            End If
                        End If
                End Select

            End If

        End If

    End Sub

    Public Sub Texteditor_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' The word-count label is found by its name "Wortzähler" among the status bar's child controls
    ''' and kept in WordCounter; nothing happens if the status bar named "StatusZeile" is not found.
    ''' </summary>
    Public Sub UpdateWordcounter_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim StatusZeile As NorvoZo.StatusBar = (CType(Find_Control("StatusZeile"), NorvoZo.StatusBar))
        If IsNothing(StatusZeile) = False Then
            For Each ctrl As Control In StatusZeile.Controls
                If ctrl.Name = "Wortzähler" Then
                    WordCounter = CType(ctrl, System.Windows.Forms.Label)
                    ' The label reads "Wörter:  N  |  Zeichen:  M", with N from CountWords on the
                    ' current editor and M the editor's character count.
                    WordCounter.Text = "Wörter:  " & CountWords(ManEd) & "  |  Zeichen:  " & ManEd.TextChars.Count
                    WordCounter.BringToFront()
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Attaching Changed on focus and detaching it on focus loss means edits only raise change
    ''' tracking while the editor is focused; each Got must be matched by a Lost, or the handler
    ''' would be attached twice and count every edit twice.
    ''' </summary>
    Public Sub Texteditor_GotFocus(ByVal sender As Object, ByVal e As EventArgs)
        AddHandler CType(sender, TextControl).Changed, AddressOf Texteditor_Changed
    End Sub
    Public Sub Texteditor_LostFocus(ByVal sender As Object, ByVal e As EventArgs)
        RemoveHandler CType(sender, TextControl).Changed, AddressOf Texteditor_Changed
    End Sub

    ''' <summary>
    ''' Marks the current chapter as unsaved: enables Save, tags the tab title with an asterisk on
    ''' the first change and counts changes in KL_Changed.
    ''' </summary>
    Public Sub ActivateChangeFlag()
        Dim myTextEditor As TextControl = ManEd
        Dim para As TabPage = myTextEditor.Parent
        Dim KapitelElement As ty_KapitelListItem
        tsbtn_Save.Enabled = True   'Save-Icon aktivieren
        'Content als ungespeichert kennzeichnen:
        para = Tab_Kapitel.TabPages(Tab_Kapitel.SelectedIndex)
        KapitelElement = Tab_Kapitel.SelectedTab.Tag
        ' The title is edited only when KL_Changed is 0, so the asterisk is added once per unsaved
        ' period, not on every edit.
        If KapitelElement.KL_Changed = 0 Then
            ' The last character of the title is dropped and "  *" appended, e.g. "3. Anfang    "
            ' with four trailing spaces becomes "3. Anfang     *".
            para.Text = Microsoft.VisualBasic.Left(para.Text, Len(para.Text) - 1) + "  *"
        End If
        ' KL_Changed counts edits since the count was last reset and is written back to the tab's
        ' Tag.
        KapitelElement.KL_Changed += 1
        Tab_Kapitel.SelectedTab.Tag = KapitelElement
    End Sub

    ''' <summary>
    ''' Besides the editor's Changed event, attached at focus, the listed formatting and editing
    ''' toolbar buttons route here, so each of them also counts as a change.
    ''' </summary>
    Public Sub Texteditor_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles tsbtn_Cut.Click, tsbtn_Align_Left.Click, tsbtn_Align_Center.Click, tsbtn_Align_Right.Click, tsbtn_Align_Block.Click, tsbtn_NewPage.Click, tsbtn_Einfügen.Click, tsbtn_AbsatzeinzugPlus.Click, tsbtn_AbsatzeinzugMinus.Click, tsbtn_Plus_Linespacing.Click, tsbtn_Minus_Linespacing.Click, tsbtn_ZeichenfarbeBlack.Click, tsbtn_Clear_Markierungen.Click, tsbtn_StrikeOut.Click, tsbtn_Kursiv.Click, tsbtn_Fett.Click, tsbtn_Underline.Click
        ' While a manuscript is loading, the change events that loading raises do not mark the
        ' chapter.
        If LoadingManuskript = True Then Exit Sub
        ' FirstChangeEvent swallows exactly one change event and clears itself; the next change
        ' marks the chapter.
        If FirstChangeEvent = True Then
            FirstChangeEvent = False
            Exit Sub
        End If

        ActivateChangeFlag()

    End Sub

    ''' <summary>
    ''' Reads the first-page header text into the tab title; HeaderActive flips on every call, and
    ''' the title is rewritten only on the calls where it turns False.
    ''' </summary>
    Public Sub HeaderActivated(ByVal sender As Object, ByVal e As NorvoZo.HeaderFooterEventArgs)
        Dim para As TabPage = ManEd.Parent
        Dim TXSec As NorvoZo.Section = ManEd.Sections.GetItem()
        Dim HeadType As NorvoZo.HeaderFooterType
        Dim kapitelText As String
        Dim KapitelElement As ty_KapitelListItem

        ' Being a toggle, HeaderActive relies on the events arriving in strict pairs; one missed
        ' event inverts which call rewrites the title.
        HeaderActive = Not (HeaderActive)

        para = Tab_Kapitel.TabPages(Tab_Kapitel.SelectedIndex)
        KapitelElement = Tab_Kapitel.SelectedTab.Tag
        ' Before reading, a FirstPageHeader is added to the current section, and its selected text
        ' is then used as the chapter title.
        If (HeaderActive = False) Then
            kapitelText = ""
            'Manuskriptuberschrift einschreiben:
            HeadType = HeaderFooterType.FirstPageHeader
            TXSec.HeadersAndFooters.GetItem(HeadType)
            TXSec.HeadersAndFooters.Add(HeadType)
            'Überschriftstext aus Editorzeile einlesen:
            kapitelText = (TXSec.HeadersAndFooters.GetItem(HeadType).Selection.Text)
            ' The title is built as chapter number, dot and header text, then "  *", e.g. KL_Nr 3
            ' and header "Anfang" give "3. Anfang  *".
            para.Text = System.Convert.ToString(KapitelElement.KL_Nr) + ". " + kapitelText + "  *"
        End If
    End Sub

    ''' <summary>
    ''' The menu shown depends on where the right click lands: text area, text frame, table cell, or
    ''' anything else, which cancels the menu.
    ''' </summary>
    Public Sub ContextMenuOpening(ByVal sender As Object, ByVal e As TextContextMenuEventArgs)
        Select Case e.ContextMenuLocation
            Case ContextMenuLocation.TextArea

                ' The trimmed selection is kept in SelectedWord for the thesaurus handler; item 9
                ' is enabled only if the clipboard holds text.
                e.TextContextMenu = cm_Datenbank
                SelectedWord = RTrim(ManEd.Selection.Text)
                'Es kann nur etwas aus der Datenbank eingefügt werden, wenn überhaupt Text vorhanden ist
                cm_Datenbank.Items.Item(9).Enabled = Clipboard.ContainsText 'InsertfromDB
                cm_Datenbank.Items.Item(0).Enabled = True 'Thesaurus

            Case ContextMenuLocation.TextFrame
                e.TextContextMenu = cm_Editor
                SelectedWord = ""

                ' A text frame shows cm_Editor and clears SelectedWord, while the enable state of
                ' cm_Datenbank's first item follows the clipboard.
                cm_Datenbank.Items.Item(0).Enabled = Clipboard.ContainsText

            ' A table cell leaves the menu the event already carries.
            Case ContextMenuLocation.TableCell

            Case Else
                e.Cancel = True
        End Select
    End Sub

    ''' <summary>
    ''' The spell-check form is placed relative to this form and the notes panel, filled with
    ''' SelectedWord and shown modally; afterwards its UserResult replaces the current selection.
    ''' </summary>
    Private Sub cmItem_Thesaurus_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmItem_Thesaurus.Click
        ManEd.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Form_SpellCheck.Left = Me.Left + pan_Notizen.Left - 20
        Form_SpellCheck.Top = Me.Top + 100
        Form_SpellCheck.lbl_Begriff.Text = SelectedWord
        ManEd.Cursor = System.Windows.Forms.Cursors.Arrow
        Form_SpellCheck.ShowDialog()
        ' Comparing with "" is true for any non-empty result, so an empty or missing result leaves
        ' the text unchanged.
        If Form_SpellCheck.UserResult > "" Then
            ManEd.Selection.Text = Form_SpellCheck.UserResult
        End If
    End Sub

    Private Sub tsbtn_Save_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbtn_Save.Click
        Save_Manuskript()
    End Sub

    ''' <summary>
    ''' One handler serves the collapse and expand icons of the three entity panels, which are
    ''' stacked vertically with 5 pixels between them and a fixed X of 5.
    ''' </summary>
    Private Sub CollapsExpandEntityList(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pic_Collaps_Objekte.MouseUp, pic_Collaps_Charaktere.MouseUp, pic_Collaps_Orte.MouseUp, pic_Expand_Charaktere.MouseUp, pic_Expand_Orte.MouseUp, pic_Expand_Objekte.MouseUp
        Dim Location As System.Drawing.Point
        Location.X = 5

        If sender.Equals(pic_Collaps_Charaktere) Or sender.Equals(pic_Expand_Charaktere) Then
            With pan_ManCharaktere
                ' Tag 0 means collapsed and 1 expanded; CByte of an unset Tag gives 0, so a panel
                ' without a Tag is treated as collapsed and expands on the first click.
                If CByte(.Tag) = 0 Then
                    'Expand
                    .Height = 240
                    .Tag = 1
                    pic_Expand_Charaktere.Visible = False
                    pic_Collaps_Charaktere.Visible = True
                Else
                    'Collaps
                    .Height = 38
                    .Tag = 0
                    pic_Expand_Charaktere.Left = 122
                    pic_Expand_Charaktere.Top = 10
                    pic_Expand_Charaktere.Visible = True
                    pic_Collaps_Charaktere.Visible = False
                End If
                ' Panels below the resized one are pushed down, e.g. characters at Y 10 collapsed
                ' to 38 puts places at 53, and places 240 high then puts objects at 298.
                Location.Y = .Location.Y + .Height + 5
                pan_ManOrte.Location = Location
                Location.Y = pan_ManOrte.Location.Y + pan_ManOrte.Height + 5
                pan_ManObjekte.Location = Location
            End With

        End If

        ' Resizing the places panel only moves the objects panel below it; the places panel keeps
        ' its own position.
        If sender.Equals(pic_Collaps_Orte) Or sender.Equals(pic_Expand_Orte) Then

            'Collapse/Expand Orte 
            With pan_ManOrte
                If CByte(.Tag) = 0 Then
                    'Expand
                    .Height = 240
                    .Tag = 1
                    pic_Expand_Orte.Visible = False
                    pic_Collaps_Orte.Visible = True
                Else
                    'Collaps
                    .Height = 38
                    .Tag = 0
                    pic_Expand_Orte.Left = 122
                    pic_Expand_Orte.Top = 10
                    pic_Expand_Orte.Visible = True
                    pic_Collaps_Orte.Visible = False
                End If
                Location.Y = pan_ManOrte.Location.Y + pan_ManOrte.Height + 5
                pan_ManObjekte.Location = Location
            End With
        End If

        ' The objects panel is the last in the stack, so its height changes without moving any
        ' other panel.
        If sender.Equals(pic_Collaps_Objekte) Or sender.Equals(pic_Expand_Objekte) Then

            'Collapse/Expand Objekte
            With pan_ManObjekte
                If CByte(.Tag) = 0 Then
                    'Expand
                    .Height = 240
                    .Tag = 1
                    pic_Expand_Objekte.Visible = False
                    pic_Collaps_Objekte.Visible = True
                Else
                    'Collaps
                    .Height = 38
                    .Tag = 0
                    pic_Expand_Objekte.Left = 122
                    pic_Expand_Objekte.Top = 10
                    pic_Expand_Objekte.Visible = True
                    pic_Collaps_Objekte.Visible = False
                End If
            End With

        End If

    End Sub
    ''' <summary>
    ''' The list panel toggles between 160 pixels and zero width; its Tag holds 0 for collapsed and
    ''' 1 for expanded, like the entity panels.
    ''' </summary>
    Private Sub ListResize(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pic_ListPanExpand.MouseUp, pic_ListPanCollaps.MouseUp
        Dim IconTop As Integer
        With pan_Listen
            ' The icon is centred on the notes panel using the notes icon's height, e.g. Top 100,
            ' Height 400 and a 20-pixel icon give 100 + 200 − 10 = 290.
            IconTop = pan_Notizen.Top + (pan_Notizen.Height \ 2) - (pic_NotizPanCollaps.Height \ 2)
            ' Expanded, the collapse icon sits at the panel's right edge; collapsed, the expand
            ' icon sits at X 1.
            If CByte(.Tag) = 0 Then
                'Expand
                .Width = 160
                .Tag = 1
                pic_ListPanCollaps.Visible = True
                pic_ListPanExpand.Visible = False
                pic_ListPanCollaps.Top = IconTop
                pic_ListPanCollaps.Left = pan_Listen.Left + pan_Listen.Width
            Else
                'Collaps
                .Width = 0
                .Tag = 0
                pic_ListPanCollaps.Visible = False
                pic_ListPanExpand.Visible = True
                pic_ListPanExpand.Top = IconTop
                pic_ListPanExpand.Left = 1
            End If
        End With
    End Sub

    ''' <summary>
    ''' The notes panel toggles between 330 pixels and zero width, with its Tag as the 0 or 1 state.
    ''' </summary>
    Private Sub NotizResize(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pic_NotizPanCollaps.MouseUp, pic_NotizPanExpand.MouseUp
        Dim IconTop As Integer
        With pan_Notizen
            IconTop = pan_Notizen.Top + (pan_Notizen.Height \ 2) - (pic_NotizPanCollaps.Height \ 2)
            If CByte(.Tag) = 0 Then
                'Expand
                .Width = 330
                .Tag = 1
                pic_NotizPanExpand.Visible = False
                pic_NotizPanCollaps.Top = IconTop
                ' The collapse icon is placed just left of the expanded panel, flush against its
                ' edge.
                pic_NotizPanCollaps.Left = .Left - pic_NotizPanCollaps.Width
                pic_NotizPanCollaps.Visible = True
            Else
                'Collaps
                .Width = 0
                .Tag = 0
                pic_NotizPanCollaps.Visible = False
                pic_NotizPanExpand.Visible = True
                pic_NotizPanExpand.Top = IconTop
                ' Collapsed, the expand icon is pinned 27 pixels in from the form's right side.
                pic_NotizPanExpand.Left = Me.Width - 27
            End If
        End With
    End Sub


    ''' <summary>
    ''' Loads the chapter data for the selected tab before showing the chapter dialog modally.
    ''' </summary>
    Private Sub Item_KapitelBearbeiten_Click(ByVal sender As Object, ByVal e As EventArgs)

        Load_KapitelData(CType(Tab_Kapitel.TabPages(Tab_Kapitel.SelectedIndex).Tag, Long))
        Form_Kapitel.ShowDialog()

    End Sub


    ' Under Mono a right press already selects the row; the toggle below reads the state before it.
    Private RowWasSelected As Boolean = False
    ''' <summary>
    ''' Header cells give RowIndex −1 and are skipped, so RowWasSelected keeps its earlier value.
    ''' </summary>
    Private Sub dgv_CellMouseDown(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles dgv_Charaktere.CellMouseDown, dgv_Orte.CellMouseDown, dgv_Objekte.CellMouseDown
        If e.RowIndex >= 0 Then RowWasSelected = CType(sender, DataGridView).Rows(e.RowIndex).Selected
    End Sub

    ''' <summary>
    ''' Left click reloads the entities for all selected rows; right click toggles the clicked row
    ''' and highlights every remaining selected entity and its aliases in the text.
    ''' </summary>
    Private Sub dgv_CellMouseUp(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles dgv_Charaktere.CellMouseUp, dgv_Orte.CellMouseUp, dgv_Objekte.CellMouseUp
        Dim RowIndex As Integer = e.RowIndex
        Dim ID As Long = 0
        Dim SearchString As String = ""
        Dim rs As New ADODB.Recordset
        Dim FoundItem As String
        Dim Datentyp As Byte = 0
        Dim searchOptions As NorvoZo.FindOptions
        Dim ColNr As Integer = 0
        Dim myDataGrid As DataGridView = CType(sender, DataGridView)
        Dim SearchstringAliasList As String = ""
        Dim row As DataGridViewRow

        ' Clicks on header cells carry a negative RowIndex and are ignored.
        If RowIndex < 0 Then
            Exit Sub
        End If

        Select Case e.Button
            Case MouseButtons.Left
                'Ausgewählte Zeilen in SearchString übertragen
                For Each row In myDataGrid.SelectedRows
                    ID = CLng(row.Cells(0).Value)
                    If SearchString > "" Then SearchString = SearchString + ","
                    SearchString = SearchString + ID.ToString
                Next

                'Alle alten Markierungen fallen lassen:
                For ColNr = 0 To myDataGrid.RowCount - 1
                    ' Despite its name, ColNr runs over rows, resetting each row's second cell to
                    ' the grid's default back colour.
                    myDataGrid.Rows(ColNr).Cells(1).Style.BackColor = myDataGrid.DefaultCellStyle.BackColor
                Next

                ' With no selected rows nothing is loaded.
                If SearchString > "" Then

                    If myDataGrid.Equals(dgv_Charaktere) Then
                        Load_Charaktere(SearchString)
                    End If

                    If myDataGrid.Equals(dgv_Orte) Then
                        Load_Orte(SearchString)
                    End If

                    If myDataGrid.Equals(dgv_Objekte) Then
                        Load_Objekte(SearchString)
                    End If
                End If

            Case MouseButtons.Right
                'Karteimarkierung vorhanden?
                If RowWasSelected = True Then
                    ' A row that was selected before the press is deselected and its markings
                    ' removed, with 0, 1 or 2 naming the grid; otherwise the row is selected.
                    myDataGrid.Rows(RowIndex).Selected = False
                    Select Case myDataGrid.Name
                        Case "dgv_Charaktere"
                            Remove_Karteimarkierungen(myDataGrid.Rows(RowIndex).Cells(0).Value.ToString, 0)
                        Case "dgv_Orte"
                            Remove_Karteimarkierungen(myDataGrid.Rows(RowIndex).Cells(0).Value.ToString, 1)
                        Case "dgv_Objekte"
                            Remove_Karteimarkierungen(myDataGrid.Rows(RowIndex).Cells(0).Value.ToString, 2)
                    End Select
                Else
                    myDataGrid.Rows(RowIndex).Selected = True
                End If


                SearchstringAliasList = ""

                'Suchbegriffe aus der zugrundeliegenden Datenbank holen und in die Suchliste eintragen.

                DB_OpenForReading(False, False)
                ' Entity names and aliases are matched as whole words regardless of case.
                searchOptions = NorvoZo.FindOptions.WholeWord + NorvoZo.FindOptions.NoUpperLowerCaseMatch

                ' The loop rebuilds the comma ID list from the rows still selected after the
                ' toggle and marks each entity name and its aliases.
                For Each row In myDataGrid.SelectedRows
                    ID = CLng(row.Cells(0).Value)
                    If SearchstringAliasList > "" Then SearchstringAliasList = SearchstringAliasList + ","
                    SearchstringAliasList = SearchstringAliasList + ID.ToString
                    FoundItem = row.Cells(1).Value.ToString
                    Select Case myDataGrid.Name
                        Case "dgv_Charaktere"
                            FindAndMark(FoundItem, Col_Charaktere, searchOptions, True, True)
                        Case "dgv_Orte"
                            FindAndMark(FoundItem, Col_Orte, searchOptions, True, True)
                        Case "dgv_Objekte"
                            FindAndMark(FoundItem, Col_Dinge, searchOptions, True, True)
                    End Select
                    ' The grid sets the data type used in the alias table: 10 for characters, 20
                    ' for places, 30 for objects.
                    If myDataGrid.Equals(dgv_Charaktere) Then Datentyp = 10
                    If myDataGrid.Equals(dgv_Orte) Then Datentyp = 20
                    If myDataGrid.Equals(dgv_Objekte) Then Datentyp = 30

                    'Bezeichnungen aus Aliasliste hinzufügen
                    If CInt(ACC_ExecSelect("Select T08_ID, T08_Bezeichnung, T08_Datatyp, T08_DataRef, T08_Filter from T08_Aliasname where (T08_Filter = 0) and (T08_ProjektRef = " & CLng(Val(Form_Schreibtisch.t_PRJ_ID.Text)).ToString & ") and (T08_Datatyp = " & Datentyp.ToString & ") and (T08_DataRef =" & ID.ToString & ")", rs)) > 0 Then
                        ' Each alias row from the query is marked with the grid's list colour
                        ' instead of the colour used for the main name.
                        While Not (rs.EOF)
                            FoundItem = rs.Fields.Item("T08_Bezeichnung").Value.ToString
                            Select Case myDataGrid.Name
                                Case "dgv_Charaktere"
                                    FindAndMark(FoundItem, Col_CharaktereList, searchOptions, True, True)
                                Case "dgv_Orte"
                                    FindAndMark(FoundItem, Col_OrteList, searchOptions, True, True)
                                Case "dgv_Objekte"
                                    FindAndMark(FoundItem, Col_DingeList, searchOptions, True, True)
                            End Select
                            rs.MoveNext()
                        End While
                    End If
                    ' The recordset is closed once per selected row so the same object can be
                    ' reused on the next row.
                    rs.Close()
                Next
                ' The ID list of the marked entities is stored per grid, replacing what was stored
                ' for that grid before.
                Select Case myDataGrid.Name
                    Case "dgv_Charaktere"
                        MarkedCharaktere = SearchstringAliasList
                    Case "dgv_Orte"
                        MarkedOrte = SearchstringAliasList
                    Case "dgv_Objekte"
                        MarkedObjekte = SearchstringAliasList
                End Select
                ' The connection opened before the loop is closed after all rows; ending with a
                ' zero-length selection leaves the caret without a highlighted range.
                CloseDBCon()
                ManEd.Selection.Length = 0
        End Select


    End Sub

    ''' <summary>
    ''' Switching tabs rebinds ManEd to the new editor; selecting the last tab creates a new
    ''' chapter, and any other tab refreshes its database entities, notes, toolbar and word count.
    ''' </summary>
    Private Sub Tab_Kapitel_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Tab_Kapitel.SelectedIndexChanged
        Dim TabIndex As Integer
        Dim BodyImHintergrundEingefuegt As Integer = 0
        Dim uCtrl As Control
        Dim Sec As NorvoZo.Section
        Dim KapitelElement As ty_KapitelListItem = Nothing
        Dim PrjID As Long = CLng(Form_Schreibtisch.t_PRJ_ID.Text)
        Dim lbl_LoadingIcon As System.Windows.Forms.Label = Nothing
        Dim Count As Integer = 0
        ' Nothing runs while the project is closing or while Tab_Kapitel.Tag is 0, which keeps tab
        ' changes made during setup out of this handler.
        If ProjectClosing = True Or CInt(Tab_Kapitel.Tag) = 0 Then Exit Sub
        'Zugriff auf nächstes überschreiben:
        ManEd = CType(Find_Control("Texteditor"), TextControl)
        ' When the toolbar icon is master, the editor's spell checking follows which toolbar
        ' button is visible; otherwise the buttons are set from the editor.
        If (SpellCheckIconIsMaster) Then
            If (tsbtn_SpellCheckOff.Visible = True) Then
                ManEd.IsSpellCheckingEnabled = True
            Else
                ManEd.IsSpellCheckingEnabled = False
            End If
        Else
            If (ManEd.IsSpellCheckingEnabled = True) Then
                tsbtn_SpellCheckOff.Visible = True
                tsbtn_SpellCheckOn.Visible = False
            Else
                tsbtn_SpellCheckOff.Visible = False
                tsbtn_SpellCheckOn.Visible = True
            End If
        End If

        ' The last tab is the "     +     " tab, so selecting it starts a new chapter rather than
        ' opening one.
        TabIndex = (Tab_Kapitel.TabPages.Count - 1)

        If TabIndex = Tab_Kapitel.SelectedIndex Then
            'Kapitel in Entwicklung (nicht editieren)
            'Testversion?
            If ProgramCategory = 0 Then
                Dim rs As New ADODB.Recordset
                DB_OpenForReading(False, False)
                ' Rows of the project with T02_Filter 0 are counted; from 5 on, the message is
                ' shown and the view returns to the first tab.
                If ACC_ExecSelect("Select * from T02_Kapitel where (T02_ProjektRef =" + PrjID.ToString + ") and (T02_Filter = 0)", rs) >= 5 Then
                    MsgBox("In der Testversion sind nicht mehr als 5 Kapitel möglich!", MsgBoxStyle.OkOnly, "TESTVERSION")
                    Tab_Kapitel.SelectedIndex = 0
                    Exit Sub
                End If
                CloseDBCon()
            End If

            'Nummer und Titel eintragen:
            Dim Kapitelmaske As Form_Kapitel = Form_Kapitel
            ' The chapter dialog is shown only if its mask could be cleared for the project; a
            ' dialog without a chapter ID above zero returns to the first tab.
            If ClearKapitelMask(Form_Schreibtisch.t_PRJ_ID.Text) = True Then
                Kapitelmaske.ShowDialog()
                If CLng(Kapitelmaske.t_KAP_ID.Text) > 0 Then
                    ' The chapter number is read through CByte, so only numbers from 0 to 255 fit;
                    ' a larger value throws an overflow error.
                    BodyImHintergrundEingefuegt = CByte(Kapitelmaske.t_KapitelNr.Text)
                    ManEd.Focus()
                    ' Undo is switched off while the header is inserted and back on afterwards, so
                    ' the inserted header is not recorded as an undo step.
                    ManEd.AllowUndo = False 'Undo nicht behandeln
                    Sec = ManEd.Sections.GetItem()
                    If IsNothing(Sec) = False Then
                        'Header einfügen:
                        Call InsertHeader(Sec, Kapitelmaske.t_KapitelTitel.Text)
                    End If
                    'Text am Kapitelreiter eintragen
                    With Tab_Kapitel.TabPages(Tab_Kapitel.TabPages.Count - 1)
                        ' The title ends in four spaces, and ActivateChangeFlag later trims the
                        ' last of these when appending the asterisk.
                        .Text = BodyImHintergrundEingefuegt.ToString + ". " + Form_Kapitel.t_KapitelTitel.Text + "    "
                        KapitelElement.KL_ID = CLng(Form_Kapitel.t_KAP_ID.Text)
                        KapitelElement.KL_Nr = BodyImHintergrundEingefuegt
                        KapitelElement.KL_Titel = Form_Kapitel.t_KapitelTitel.Text
                        KapitelElement.KL_Version = Form_Kapitel.t_Version.Text
                        KapitelElement.KL_Length = 0
                        KapitelElement.KL_Changed = 0
                        .Tag = KapitelElement
                    End With
                    ManEd.AllowUndo = True
                    ' A new "+" tab is appended so there is again a last tab for creating the next
                    ' chapter, and an editor is created in it.
                    Tab_Kapitel.TabPages.Add("     +     ")
                    'mit neuem Kapitel arbeiten
                    Count = Tab_Kapitel.TabPages.Count - 1
                    Create_Editor(Tab_Kapitel.TabPages.Item(Count), 0, BodyImHintergrundEingefuegt, KapitelElement.KL_Titel, KapitelElement.KL_Version, KapitelElement.KL_Fertig, lbl_LoadingIcon)
                Else
                    Tab_Kapitel.SelectedIndex = 0
                    Exit Sub
                End If
            End If
            Kapitelmaske = Nothing
        Else
            ' Only existing chapters run the database-object lookup; a newly created chapter skips
            ' it.
            Find_Datenbankobjekte()
        End If

        ' MinInPos is reset to 999999 on each tab change.
        MinInPos = 999999

        ' The record is taken from the selected tab's Tag, so a new chapter uses the record
        ' written just above.
        KapitelElement = CType(Tab_Kapitel.TabPages(Tab_Kapitel.SelectedIndex).Tag, ty_KapitelListItem)


        Load_Notizen(PrjID, KapitelElement.KL_ID)

        'Toolbar aktivieren/deaktivieren
        SwitchToolbarFunction(KapitelElement.KL_Nr = 0)

        '-> Refresh auf statusbar und Hintergrundfarbe auf Button
        ManEd.Refresh()

        Dim StatusZeile As NorvoZo.StatusBar = CType(Find_Control("StatusZeile"), NorvoZo.StatusBar)
        If IsNothing(StatusZeile) = False Then
            For Each uCtrl In StatusZeile.Controls
                If uCtrl.Name = "Wortzähler" Then
                    WordCounter = CType(uCtrl, System.Windows.Forms.Label)
                    WordCounter.Text = "Wörter:  " & CountWords(ManEd) & "  |  Zeichen:  " & ManEd.TextChars.Count
                    WordCounter.BringToFront()
                End If
            Next
        End If

        'Wenn Kapitelreiter aktiv:
        If KapInfoIsShown = True Then
            KapitelElement = Tab_Kapitel.SelectedTab.Tag
            Load_KapitelData(KapitelElement.KL_ID)
            With Form_Kapitel
                ' The colour and time-frame panels of the chapter form are shown only when
                ' ProgramCategory is above 1.
                If ProgramCategory > 1 Then
                    .pan_Farben.Visible = True
                    .pan_Zeitrahmen.Visible = True
                Else
                    .pan_Farben.Visible = False
                    .pan_Zeitrahmen.Visible = False
                End If
                .t_KapitelTitel.SelectedText = ""
                .btn_Save_KapitelData.Enabled = True
                .btn_Save_KapitelData.Tag = 0  'Reset Change-Flag
            End With
        End If

    End Sub

    ''' <summary>
    ''' Print settings start at one copy, collated, default duplex, with file output, selection and
    ''' page ranges allowed in the dialog.
    ''' </summary>
    Private Sub tsbtn_Drucken_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbtn_Drucken.Click    'Drucken
        PS.Copies = 1
        PS.Duplex = System.Drawing.Printing.Duplex.Default
        PS.Collate = True
        PSD.AllowPrintToFile = True
        PSD.AllowSelection = True
        PSD.UseEXDialog = False
        PSD.AllowSomePages = True
        PSD.PrinterSettings = PS

        ' Only an OK from the dialog prints, handing its printer settings to the PrintDocument
        ' that the editor prints with.
        If PSD.ShowDialog(Me) = DialogResult.OK Then
            PrintDocument.PrinterSettings = PSD.PrinterSettings
            ManEd.Print(PrintDocument)
        End If

    End Sub

#End Region


End Class
