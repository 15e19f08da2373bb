''' <summary>
''' Lists the current project's chapters in dgv_Kapitelliste and lets the user create, delete,
''' reorder, open, mark and total them, and rename the project. A click in the Fertig (7) or Export
''' (8) column flips a 0/1 value in the grid and writes the same value to T02_Kapitel at once, each
''' write wrapped in DB_OpenForWriting and CloseDBCon. A double-click opens Form_Kapitel modally,
''' and its OpenText then decides between opening the chapter and reloading the list. The form is
''' hidden rather than closed, with DialogResult set first, and on Cancel the Closing handler
''' restores the desk form's chapter-selection button.
''' </summary>
Public Class Form_Kapitelmanager

    ''' <summary>
    ''' Evaluated at each load: the PRJ_ID box shows only in AdminMode, the time columns only when
    ''' ProgramCategory exceeds 1, Export is hidden while the export or manuscript form is showing,
    ''' and Open only while the export form is.
    ''' </summary>
    Private Sub Form_Kapitel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        t_PRJ_ID.Visible = AdminMode
        dgv_Kapitelliste.Columns.Item("ZeitVon").Visible = ProgramCategory > 1
        dgv_Kapitelliste.Columns.Item("ZeitBis").Visible = ProgramCategory > 1
        btn_Export.Visible = Not Form_Export.Visible And Not Form_Manuskript.Visible
        btn_Open_Kapitel.Visible = Not Form_Export.Visible
    End Sub

    ''' <summary>
    ''' Any close also calls Hide, and only a Cancel result re-shows the desk's manuscript picture
    ''' and labels its button as chapter selection.
    ''' </summary>
    Private Sub Form_Kapitelauswahl_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If DialogResult = DialogResult.Cancel Then
            Form_Schreibtisch.pic_Manuskript.Visible = True
            Form_Schreibtisch.btx_Manuskript.Text = " Kapitelauswahl"
            Form_Schreibtisch.btx_Manuskript.Visible = True
        End If
        Me.Hide()
    End Sub

    Private Sub Form_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            ' Not Cancel, which Closing answers by setting the desk button to the chapter selection.
            DialogResult = DialogResult.Abort
            Me.Hide()
        End If
    End Sub

    Private Sub Form_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Key codes from this form's KeyDown are handed to ChangeActiveWindow.
        ChangeActiveWindow(e.KeyCode)
    End Sub

    Private Sub Form_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        ' GlobalHelp_ID is saved before help page 21 loads and restored after Form_Hilfe shows, so
        ' the request leaves it as it was.
        LastHelp_ID = GlobalHelp_ID
        LoadHelpPage(21, True, False)
        Form_Hilfe.Show()
        GlobalHelp_ID = LastHelp_ID
    End Sub

    ''' <summary>
    ''' Mono draws a check box cell ticked only for True or CheckState.Checked: the 0/1 written into
    ''' a check box column is held as its CheckState, which reads back as 0/1.
    ''' </summary>
    Private Sub dgv_Kapitelliste_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Kapitelliste.CellValueChanged
        Dim Zelle As DataGridViewCell = dgv_Kapitelliste.Rows(e.RowIndex).Cells(e.ColumnIndex)
        ' Writing the converted value raises CellValueChanged again, and that second pass stops at
        ' the CheckState test.
        If TypeOf Zelle Is DataGridViewCheckBoxCell AndAlso Not TypeOf Zelle.Value Is CheckState Then Zelle.Value = CType(CInt(Zelle.Value), CheckState)
    End Sub

    ' Mono raises ColumnHeaderMouseClick for a header click, not CellMouseUp with row -1.
    Private Sub dgv_Kapitelliste_CellMouseUp(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgv_Kapitelliste.CellMouseUp, dgv_Kapitelliste.ColumnHeaderMouseClick
        Dim CurrentRow As Integer = e.RowIndex
        Dim CurrentCol As Integer = e.ColumnIndex
        Dim ChkFertig As Byte = 0
        Dim ChkExport As Byte = 0
        Dim KL_ID As Long

        ' On an empty grid nothing is written and CheckSelectionAllowed is not called.
        If dgv_Kapitelliste.RowCount > 0 Then
            If CurrentRow = -1 Then     ' Es wurde der Header angeklickt, also Spalte selektieren
                Select Case CurrentCol
                    ' A Nr. header click marks and selects every row, so a following move or
                    ' delete acts on the whole list.
                    Case Is = 1     ' Wenn Nr.-Spalte angeklickt wurde
                        For CurrentRow = 0 To dgv_Kapitelliste.RowCount - 1
                            dgv_Kapitelliste.Rows(CurrentRow).Cells(11).Value = 1  ' Wert sichern
                            dgv_Kapitelliste.Rows(CurrentRow).Selected = True           ' Alle Kapitel-Zeilen selektieren
                        Next
                    Case Is = 8     ' Wenn Export-Spalte angeklickt wurde
                        ' An Export header click marks every chapter for export in the grid and in
                        ' T02_Kapitel inside one open/close pair, and it only sets 1, never
                        ' clears.
                        DB_OpenForWriting(False)
                        For CurrentRow = 0 To dgv_Kapitelliste.RowCount - 1
                            KL_ID = dgv_Kapitelliste.Rows(CurrentRow).Cells(0).Value    ' DB Kapitel-KL_ID
                            dgv_Kapitelliste.Rows(CurrentRow).Cells(8).Value = 1        ' Wert sichern
                            SetDBTableValue1("T02_Kapitel", KL_ID, "T02_Export", 1, False)     ' Wert sichern
                        Next
                        CloseDBCon()
                End Select
            Else    ' Es wurde eine Spalte / Zeile angeklickt
                Select Case CurrentCol
                    Case Is = 7     ' Die Spalte Fertig wurde angeklickt
                        ' Toggle on the stored value read as a Byte: 0 becomes 1 and any other
                        ' value becomes 0, so a cell holding 1 is written back as 0 in both grid
                        ' and database.
                        ChkFertig = dgv_Kapitelliste.Rows(CurrentRow).Cells(CurrentCol).Value
                        If ChkFertig = 0 Then
                            ChkFertig = 1
                        Else
                            ChkFertig = 0
                        End If
                        dgv_Kapitelliste.Rows(CurrentRow).Cells(CurrentCol).Value = ChkFertig   ' Wert sichern
                        DB_OpenForWriting(False)
                        KL_ID = dgv_Kapitelliste.Rows(CurrentRow).Cells(0).Value                ' DB Kapitel-KL_ID
                        SetDBTableValue1("T02_Kapitel", KL_ID, "T02_Fertig", ChkFertig, False)         ' Wert sichern
                        CloseDBCon()
                    Case Is = 8     ' Die Spalte Export wurde angeklickt
                        ' Same toggle for the export flag, saved to T02_Export.
                        ChkExport = dgv_Kapitelliste.Rows(CurrentRow).Cells(CurrentCol).Value
                        If ChkExport = 0 Then
                            ChkExport = 1
                        Else
                            ChkExport = 0
                        End If
                        dgv_Kapitelliste.Rows(CurrentRow).Cells(CurrentCol).Value = ChkExport   ' Wert sichern
                        DB_OpenForWriting(False)
                        KL_ID = dgv_Kapitelliste.Rows(CurrentRow).Cells(0).Value                ' DB Kapitel-KL_ID
                        SetDBTableValue1("T02_Kapitel", KL_ID, "T02_Export", ChkExport, False)         ' Wert sichern
                        CloseDBCon()
                End Select
            End If
            ' Called after any click on a non-empty grid, including columns that have no case
            ' above.
            CheckSelectionAllowed()

        End If
    End Sub

    Private Sub dgv_Kapitelliste_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Kapitelliste.CellDoubleClick
        Dim GridRow As Integer = e.RowIndex

        ' Header double-clicks (row -1) do nothing.
        If GridRow < 0 Then Exit Sub

        ' Cell 0 holds the chapter's KL_ID, which Load_KapitelData receives before Form_Kapitel is
        ' shown.
        Load_KapitelData(dgv_Kapitelliste.Rows(GridRow).Cells(0).Value)
        With Form_Kapitel
            ' Colour and time panels appear only above category 1, matching the time columns
            ' hidden in Load.
            If ProgramCategory > 1 Then
                .pan_Farben.Visible = True
                .pan_Zeitrahmen.Visible = True
            Else
                .pan_Farben.Visible = False
                .pan_Zeitrahmen.Visible = False
            End If
            ' The dialog is reset before each showing: save button Tag 0, both pin pictures hidden
            ' and not topmost.
            .btn_Save_KapitelData.Tag = 0
            .pic_PinOn.Visible = False
            .pic_PinOff.Visible = False
            .TopMost = False
            .ShowDialog()
            ' When the dialog reports OpenText, only the double-clicked row is left selected
            ' before this form hides with OK and Load_Selected_Kapitel runs.
            If .OpenText = True Then
                With dgv_Kapitelliste
                    .ClearSelection()   ' Deselektiert alle Einträge
                    .Rows(GridRow).Selected = True  ' Ursprungseintrag selektieren
                    DialogResult = DialogResult.OK
                    Me.Hide()
                    Load_Selected_Kapitel()
                End With
            Else
                ' Otherwise SelKaps slots 0 to 100 are zeroed, then refilled from index 0 with the
                ' KL_IDs of the selected rows in SelectedRows order before the list reloads.
                Dim i As Integer = 0, j As Integer = 0
                ' Alte Tabelle löschen, da alle alten Kapitel nichts mehr mit dem aktuellen Kapitel zu tun haben
                For j = 0 To 100
                    SelKaps(j) = 0
                Next
                ' Neues Bearbeitungsarray erzeugen
                Dim row As DataGridViewRow
                For Each row In dgv_Kapitelliste.SelectedRows
                    SelKaps(i) = row.Cells(0).Value ' KL_ID in Array übertragen
                    i += 1
                Next
                Load_Kapitelliste(t_PRJ_ID.Text, dgv_Kapitelliste, 2)
            End If
        End With
    End Sub

    Private Sub btn_New_Kapitel_Click(sender As Object, e As EventArgs) Handles btn_New_Kapitel.Click

        ' In category 0 a project holds at most five chapters: with five rows listed no chapter is
        ' created.
        If ProgramCategory = 0 Then      ' Demo Version
            If dgv_Kapitelliste.Rows.Count >= 5 Then
                MsgBox("In der Testversion sind nicht mehr als 5 Kapitel möglich!", MsgBoxStyle.OkOnly,
                   "TESTVERSION-Limitierung")
                Exit Sub
            End If
        End If

        ' The list is reloaded right after creation so the new chapter appears.
        Create_Kapitel(t_PRJ_ID.Text, False)
        Load_Kapitelliste(t_PRJ_ID.Text, dgv_Kapitelliste, 0)
    End Sub

    Private Sub btn_Open_Kapitel_Click(sender As Object, e As EventArgs) Handles btn_Open_Kapitel.Click
        ' DialogResult OK is set before hiding, and the wait cursor covers the chapter load.
        DialogResult = DialogResult.OK
        AcceptButton = Nothing
        Me.Hide()
        Me.Cursor = Cursors.WaitCursor
        Load_Selected_Kapitel()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub pan_UpKapitel_Click(sender As Object, e As EventArgs) Handles pan_UpKapitel.Click
        ' LastKap starts at -1 so the first selected row visited is always kept.
        Dim CurKap As Integer = 0, LastKap As Integer = -1
        Dim GridRow As DataGridViewRow
        With dgv_Kapitelliste
            If .SelectedRows.Count = 0 Then Exit Sub
            ' A row whose number (cell 1) equals that of the row just visited is deselected, so in
            ' a run of selected rows sharing a number only the first stays; selected numbers 3, 3,
            ' 4 leave 3 and 4.
            For Each GridRow In dgv_Kapitelliste.SelectedRows
                CurKap = GridRow.Cells(1).Value
                If CurKap = LastKap Then
                    GridRow.Selected = False
                Else
                    LastKap = CurKap
                End If
            Next

            ' If no row remains selected MoveKapitel is not called; the up panel passes 1, the
            ' down panel 2.
            If .SelectedRows.Count < 1 Then Exit Sub
            MoveKapitel(1)
        End With
    End Sub

    Private Sub pan_DownKapitel_Click(sender As Object, e As EventArgs) Handles pan_DownKapitel.Click
        ' Same de-duplication as the up handler, then MoveKapitel receives 2.
        Dim CurKap As Integer = 0, LastKap As Integer = -1
        Dim GridRow As DataGridViewRow
        With dgv_Kapitelliste
            If .SelectedRows.Count = 0 Then Exit Sub
            For Each GridRow In dgv_Kapitelliste.SelectedRows
                CurKap = GridRow.Cells(1).Value
                If CurKap = LastKap Then
                    GridRow.Selected = False
                Else
                    LastKap = CurKap
                End If
            Next

            If .SelectedRows.Count < 1 Then Exit Sub
            MoveKapitel(2)
        End With
    End Sub

    Private Sub btn_Delete_Kapitel_Click(sender As Object, e As EventArgs) Handles btn_Delete_Kapitel.Click
        Dim KL_ID As Long = 0
        Dim Titel As String = ""

        With dgv_Kapitelliste
            If .SelectedRows.Count = 0 Then Exit Sub        ' Wenn kein Kapitel ausgewählt –> Abbruch
            ' While the manuscript form is visible, each tab's Tag is read as ty_KapitelListItem
            ' and its KL_ID compared with every selected row to find chapters still open.
            If Form_Manuskript.Visible = True Then      ' Blockade, wenn Kapitel noch offen sind!

                Dim ActKapData As ty_KapitelListItem
                Dim GridRow As DataGridViewRow

                For Each tmpPage As TabPage In Form_Manuskript.Tab_Kapitel.TabPages
                    ActKapData = tmpPage.Tag
                    ' Tabs without a Tag are skipped.
                    If IsNothing(ActKapData) = False Then
                        For Each GridRow In .SelectedRows
                            KL_ID = GridRow.Cells(0).Value          ' KL_ID Auslesen
                            If ActKapData.KL_ID = KL_ID Then        ' Wenn Kapitel noch geöffnet
                                Titel = Titel & "  o  " & ActKapData.KL_Titel
                                ' The version is appended in brackets only when non-empty, one
                                ' line per open chapter.
                                If ActKapData.KL_Version > "" Then Titel = Titel & " (" & ActKapData.KL_Version & ")"
                                Titel = Titel & vbNewLine
                            End If
                        Next
                    End If
                Next
                ' A single message lists all open chapters and nothing is deleted.
                If Titel > "" Then
                    MsgBox("Folgende der zum Löschen ausgewählten Kapitel sind noch im Manuskript-Direktor geöffnet:" _
                           & vbNewLine & vbNewLine _
                           & Titel _
                           & vbNewLine _
                           & "Diese Kapitel dort bitte vor dem Löschen erst schließen!",
                           MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ACHTUNG: Kapitel sind noch in Bearbeitung!")
                    Exit Sub
                End If
            End If

            ' Wenn Kapitel nicht im Manuskript geöffnet sind und der Löschdialog bestätigt wird: Löschung
            If MsgBox("Möchtest Du die ausgewählten Kapitel wirklich löschen?", MsgBoxStyle.YesNo,
                   "Sicherheitsnachfrage") = MsgBoxResult.Yes Then
                Dim GridRow As DataGridViewRow
                ' Each selected chapter is deleted by KL_ID, then the project is renumbered once
                ' before the list reloads.
                For Each GridRow In .SelectedRows
                    KL_ID = GridRow.Cells(0).Value
                    Delete_Kapitel(KL_ID, False)
                Next
                ReNumber_Kapitel(t_PRJ_ID.Text)
                Load_Kapitelliste(Form_Schreibtisch.t_PRJ_ID.Text, dgv_Kapitelliste, 0)
            End If
        End With
    End Sub

    Private Sub btn_Export_Click(sender As Object, e As EventArgs) Handles btn_Export.Click
        ' Check_Kapitel must return True before the form hides and the export dialog opens.
        If Check_Kapitel() Then     ' Sofern Daten vorhanden, geht's weiter
            ' Form_Export gets height 1160 only when the working area is taller than 1160 pixels,
            ' otherwise 725; a 1080-pixel working area gets 725.
            If My.Computer.Screen.WorkingArea.Height > 1160 Then
                Form_Export.Height = 1160
            Else
                Form_Export.Height = 725
            End If
            DialogResult = DialogResult.OK
            Me.Hide()
            OpenExportDialog()
        End If
    End Sub

    Private Sub btn_OK_Click(sender As Object, e As EventArgs) Handles btn_OK.Click
        Dim Msg As String = ""

        ' The title is checked and saved only when it differs from AKtPrjData; CheckTextValue
        ' fills Msg on failure, with 250 passed as the limit, and a non-empty Msg leaves the form
        ' open with nothing saved.
        If t_Projekttitel.Text <> AKtPrjData.T01_Bezeichnung Then
            CheckTextValue(t_Projekttitel.Text, Msg, "Projekt-Titel", 250)
            If Msg > "" Then
                MsgBox(Msg, MsgBoxStyle.Exclamation, "Eingabefehler")
                Exit Sub
            Else
                ' On success the new title goes to T01_Projekt, the cached project data and the
                ' desk label.
                SetDBTableValue1("T01_Projekt", t_PRJ_ID.Text, "T01_Bezeichnung", t_Projekttitel.Text, False)
                AKtPrjData.T01_Bezeichnung = t_Projekttitel.Text
                Form_Schreibtisch.lbl_Projekttitel.Text = t_Projekttitel.Text
            End If
        End If
        DialogResult = DialogResult.OK
        ' The desk button reads Manuskript while Form_Manuskript is visible, otherwise
        ' Kapitelauswahl.
        If Form_Manuskript.Visible Then
            Me.Hide()
            Form_Schreibtisch.pic_Manuskript.Visible = True
            Form_Schreibtisch.btx_Manuskript.Text = " Manuskript"
            Form_Schreibtisch.btx_Manuskript.Visible = True
        Else
            Me.Hide()
            Form_Schreibtisch.pic_Manuskript.Visible = True
            Form_Schreibtisch.btx_Manuskript.Text = " Kapitelauswahl"
            Form_Schreibtisch.btx_Manuskript.Visible = True
        End If
    End Sub

    Private Sub Tipps_Click(sender As Object, e As EventArgs) Handles lbl_Hilfe.Click
        ' Only lbl_Hilfe is wired here; it loads page 21 like F1 and restores GlobalHelp_ID the
        ' same way.
        Dim SentItem As Label = CType(sender, Label)
        LastHelp_ID = GlobalHelp_ID
        Select Case SentItem.Name
            Case "lbl_Hilfe" : LoadHelpPage(21, True, False)
        End Select
        Form_Hilfe.Show()
        GlobalHelp_ID = LastHelp_ID
    End Sub

    Private Sub Tipps_MouseEnter(sender As Object, e As EventArgs) Handles lbl_Hilfe.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub Tipps_MouseLeave(sender As Object, e As EventArgs) Handles lbl_Hilfe.MouseLeave
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Switching fires both radio handlers, so totals are recomputed twice with the same result.
    ''' With rb_Alle every row counts, otherwise only rows whose Fertig cell (7) is 1; pages, words
    ''' and characters come from cells 4, 5 and 6, so rows of 10 and 12 pages with only the first
    ''' finished give 22 and 10.
    ''' </summary>
    Private Sub rb_CheckedChanged(sender As Object, e As EventArgs) Handles rb_Alle.CheckedChanged, rb_NurFertige.CheckedChanged
        Dim Ct_Kapitel As Integer = 0
        Dim Ct_Seiten As Integer = 0
        Dim Ct_Wörter As Long = 0
        Dim CT_Zeichen As Long = 0
        For Each GridRow As DataGridViewRow In dgv_Kapitelliste.Rows
            If rb_Alle.Checked Then
                Ct_Kapitel += 1
                Ct_Seiten += CInt(GridRow.Cells.Item(4).Value)
                Ct_Wörter += CLng(GridRow.Cells.Item(5).Value)
                CT_Zeichen += CLng(GridRow.Cells.Item(6).Value)
            Else
                If CByte(GridRow.Cells.Item(7).Value) = 1 Then
                    Ct_Kapitel += 1
                    Ct_Seiten += CInt(GridRow.Cells.Item(4).Value)
                    Ct_Wörter += CLng(GridRow.Cells.Item(5).Value)
                    CT_Zeichen += CLng(GridRow.Cells.Item(6).Value)
                End If
            End If
        Next
        ' Werte in die Form übertragen
        lbl_Ct_Kapitel.Text = Ct_Kapitel.ToString
        lbl_Ct_Seiten.Text = Ct_Seiten.ToString
        lbl_Ct_Wörter.Text = Ct_Wörter.ToString
        lbl_Ct_Zeichen.Text = CT_Zeichen.ToString
    End Sub
End Class
