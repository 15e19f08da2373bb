' Handles the events of the manuscript window: opening and closing it, help requests, grid message
' filters, the movable note panels in pan_Notizen, and the menus that create entries from the
' editor selection. Each note is a Panel with a TextBox at Controls(0), and the TextBox Tag holds
' a Ty_Notiz. The panel mouse handlers share Zoom_Notiz, Drag_Notiz, LastPos and the form cursor.
' The cursor shape set during MouseMove decides what MouseDown starts, and MouseUp clamps the
' panel and stores its size and position in T09_Notiz. The context menu items act on AktTB, the
' text box that was clicked last.
Imports Seite_1.BRINENEX_Tools.Forms
Imports System.ComponentModel

Partial Public Class Form_Manuskript
    Inherits System.Windows.Forms.Form

#Region "Events"

    Private Sub Form_Manuskript_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Changes the caption of the desk form's button while this window is open; closing sets it
        ' back to " Kapitelauswahl".
        Form_Schreibtisch.btx_Manuskript.Text = " Manuskript"

        bty_Zeitstrahl.Visible = True

        ' FormActive stays True while the window is open and is cleared again in the Closing
        ' handler.
        FormActive = True
    End Sub

    Private Sub Form_Manuskript_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing

        ' An enabled save button stands for unsaved text. If the user answers Yes and
        ' Save_Manuskript returns False, the close is cancelled and nothing below runs. Answering
        ' No closes without saving.
        If tsbtn_Save.Enabled = True Then
            If MsgBox("Du hast den Text des Manuskripts verändert. Sollen diese Änderungen gespeichert werden ?", MsgBoxStyle.YesNo, "Sicherheitsnachfrage") = MsgBoxResult.Yes Then
                If Save_Manuskript() = False Then
                    e.Cancel = True
                    Return
                End If
            End If
        End If

        ' Runs whether or not the text was saved, so the last loaded chapter is recorded on every
        ' completed close.
        Save_LastLoadedKapitel()

        Form_Schreibtisch.btx_Manuskript.Text = " Kapitelauswahl"

        Me.Dispose()
        FormActive = False

        ' The chapter form is closed together with this window if it exists.
        If IsNothing(Form_Kapitel) = False Then
            Form_Kapitel.Close()
        End If

    End Sub

    Private Sub Form_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress

    End Sub

    Private Sub Form_HelpRequested(sender As System.Object, hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested

        ' The current help id is stored first and put back after the help page is shown, so the
        ' global id is restored once this request is done. Page 33 is requested for the form
        ' itself.
        LastHelp_ID = GlobalHelp_ID

        LoadHelpPage(33, True, False)

        Form_Hilfe.Show()

        GlobalHelp_ID = LastHelp_ID

    End Sub

    ''' <summary>
    ''' Uses the same save-and-restore pattern as the form's help handler, but requests page 36 for
    ''' the notes panel.
    ''' </summary>
    Private Sub pan_Notizen_HelpRequested(sender As System.Object, hlpevent As System.Windows.Forms.HelpEventArgs) Handles pan_Notizen.HelpRequested

        LastHelp_ID = GlobalHelp_ID

        LoadHelpPage(36, True, False)

        Form_Hilfe.Show()

        GlobalHelp_ID = LastHelp_ID

    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it only runs where it is attached with AddHandler. It requests
    ''' page 13 with the same save-and-restore of the help id.
    ''' </summary>
    Public Sub Texteditor_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs)

        LastHelp_ID = GlobalHelp_ID

        LoadHelpPage(13, True, False)

        Form_Hilfe.Show()

        GlobalHelp_ID = LastHelp_ID

    End Sub

    Private Sub Form_Manuskript_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        Form_Manuskript_Resize()
    End Sub

    Private Sub Form_Manuskript_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Each activation creates three new filters for the character, place and object grids.
        ' Deactivate removes exactly these instances, so the filters only act while this window is
        ' active.
        DGV_Charaktere_Filter = New ScrollPanelMessageFilter(dgv_Charaktere)
        Application.AddMessageFilter(DGV_Charaktere_Filter)
        DGV_Orte_Filter = New ScrollPanelMessageFilter(dgv_Orte)
        Application.AddMessageFilter(DGV_Orte_Filter)
        DGV_Objekte_Filter = New ScrollPanelMessageFilter(dgv_Objekte)
        Application.AddMessageFilter(DGV_Objekte_Filter)
    End Sub

    Private Sub Form_Manuskript_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        Application.RemoveMessageFilter(DGV_Charaktere_Filter)
        Application.RemoveMessageFilter(DGV_Orte_Filter)
        Application.RemoveMessageFilter(DGV_Objekte_Filter)
    End Sub

    ''' <summary>
    ''' Which action starts depends on the cursor that MouseMove set. SizeNWSE starts a resize and
    ''' SizeAll starts a drag. The grab offset plus border width and title height is kept in
    ''' Notiz_DX/DY so the drag can place the panel from screen coordinates. A right click makes the
    ''' panel's first child the current text box.
    ''' </summary>
    Public Sub Handle_NotizPanel_MouseDown(sender As Object, e As MouseEventArgs)

        Dim AktPanel As Panel

        AktPanel = CType(sender, Panel)

        If e.Button = MouseButtons.Left Then

            If Me.Cursor = Cursors.SizeNWSE Then
                Zoom_Notiz = True
                LastPos.X = MousePosition.X
                LastPos.Y = MousePosition.Y
            End If

            If Me.Cursor = Cursors.SizeAll Then
                Drag_Notiz = True
                Notiz_DX = e.X + FormBorderWidth
                Notiz_DY = e.Y + FormTitleHeight
                LastPos.X = MousePosition.X
                LastPos.Y = MousePosition.Y
                Me.Cursor = Cursors.Hand
            End If

        End If

        If e.Button = MouseButtons.Right Then
            AktTB = CType(AktPanel.Controls(0), TextBox)
        End If

    End Sub

    ''' <summary>
    ''' Works with the screen position MousePosition rather than e.X/e.Y, because the drag and
    ''' resize deltas are measured against the window and frame offsets.
    ''' </summary>
    Public Sub Handle_NotizPanel_MouseMove(sender As Object, e As MouseEventArgs)

        Dim AktPanel As Panel
        Dim NewX As Integer
        Dim NewY As Integer

        Dim PanelL As Integer
        Dim PanelR As Integer
        Dim PanelT As Integer
        Dim PanelB As Integer

        AktPanel = CType(sender, Panel)
        NewX = MousePosition.X
        NewY = MousePosition.Y

        If Zoom_Notiz = True Then
            If LastPos.X <> NewX Then
                ' The width changes by the horizontal mouse delta and is clamped to 120..250. For
                ' example, width 200 with a +80 move gives 280, which is clamped to 250. LastPos
                ' only moves on an axis that actually changed.
                AktPanel.Width = Math.Max(120, Math.Min(250, AktPanel.Width + (NewX - LastPos.X)))
                LastPos.X = NewX
            End If
            If LastPos.Y <> NewY Then
                ' The height is clamped to 100..250 in the same way, using the vertical delta.
                AktPanel.Height = Math.Max(100, Math.Min(250, AktPanel.Height + (NewY - LastPos.Y)))
                LastPos.Y = NewY
            End If
        Else
            If Drag_Notiz = True Then
                ' Screen X minus the form left, the frame left and the grab offset gives the
                ' position inside pan_Notizen. For example, mouse at 700, form at 100, frame at 50
                ' and DX 30 give Left 520. The Return skips the hover cursor logic while dragging.
                AktPanel.Left = NewX - Me.Left - pan_Notizen.Left - Notiz_DX
                AktPanel.Top = NewY - Me.Top - pan_Notizen.Top - Notiz_DY
                Return
            End If

            ' Builds the panel's screen rectangle for hover detection. PanelB is only 40 pixels
            ' below the top, so just that top strip acts as the drag grip.
            PanelL = Me.Left + pan_Notizen.Left + AktPanel.Left
            PanelR = PanelL + AktPanel.Width
            PanelT = Me.Top + pan_Notizen.Top + AktPanel.Top + FormTitleHeight
            PanelB = PanelT + 40

            ' A 5-pixel zone at the bottom-right corner gives the resize cursor and is checked
            ' before the grip strip. Outside both zones the cursor is left unchanged until
            ' MouseLeave resets it.
            If NewX > PanelR - 5 And NewY > PanelT + AktPanel.Height - 5 Then
                Me.Cursor = Cursors.SizeNWSE
            Else
                If NewX > PanelL And NewX < PanelR And NewY > PanelT And NewY < PanelB Then
                    Me.Cursor = Cursors.SizeAll
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Ends both resize and drag, then pulls a panel that left the frame back inside. A negative
    ''' Left becomes 10 and a negative Top becomes 200. A panel past the right edge is placed 10
    ''' pixels from it, so with frame width 800 and panel width 150, Left becomes 640.
    ''' </summary>
    Public Sub Handle_NotizPanel_MouseUp(sender As Object, e As MouseEventArgs)

        Dim AktPanel As Panel = CType(sender, Panel)
        Dim AktFrame As Panel = pan_Notizen

        Zoom_Notiz = False
        Drag_Notiz = False

        LastPos.X = 0
        LastPos.Y = 0

        If AktPanel.Left < 0 Then AktPanel.Left = 10
        If AktPanel.Top < 0 Then AktPanel.Top = 200
        If AktPanel.Left > AktFrame.Width Then AktPanel.Left = AktFrame.Width - 10 - AktPanel.Width
        If AktPanel.Top > AktFrame.Height - 40 Then AktPanel.Top = AktFrame.Height - FormTitleHeight - AktPanel.Height

        ' Size and position are stored under the panel's Tag id on every mouse-up, including plain
        ' clicks, with one connection opened and closed around both writes.
        DB_OpenForWriting(False)
        SetDBTableValues("T09_Notiz", CLng(AktPanel.Tag), "T09_SizeX", AktPanel.Width, "T09_SizeY", AktPanel.Height)
        SetDBTableValues("T09_Notiz", CLng(AktPanel.Tag), "T09_PosX", AktPanel.Left, "T09_PosY", AktPanel.Top)
        CloseDBCon()

        AktPanel.BringToFront()

    End Sub

    Public Sub Handle_NotizPanel_MouseLeave(sender As Object, e As EventArgs)
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' AktTB is set for any button. Only a right click records the note id used by the delete item
    ''' and opens the note context menu at the cursor.
    ''' </summary>
    Public Sub Handle_Notiz_MouseDown(sender As Object, e As MouseEventArgs)

        AktTB = CType(sender, TextBox)

        Dim tmpNotiz As Ty_Notiz = AktTB.Tag

        If e.Button = MouseButtons.Right Then
            AKtNotiz_ID = tmpNotiz.Notiz_ID
            cm_Notiztext.Show(Cursor.Position)
        End If

    End Sub

    Public Sub Handle_Notiz_MouseLeave(sender As Object, e As EventArgs)
        Me.Cursor = Cursors.Arrow
    End Sub

    Public Sub Handle_Notiz_TextChanged(sender As Object, e As EventArgs)

        Dim tmpNotiz As Ty_Notiz

        ' While notes are being loaded, filling the text boxes must not write back, so the handler
        ' leaves early.
        If LoadingNotizen = True Then Return

        ' AktTB is pointed at the sender before saving, because the other note handlers also work
        ' through that shared field. The note's own priority, status, chapter and project
        ' references are passed unchanged.
        AktTB = CType(sender, TextBox)
        tmpNotiz = AktTB.Tag

        Save_Notiz(tmpNotiz.Notiz_Prio, CByte(tmpNotiz.Notiz_Status), tmpNotiz.Notiz_KapitelRef, tmpNotiz.Notiz_ProjektRef)

    End Sub

    Public Sub tsm_PrioSehrHoch_Click(sender As System.Object, e As System.EventArgs) Handles tsm_Prio_Sehrhoch.Click

        Dim AktNotiz As Ty_Notiz
        Dim Akt_State As en_WorkStatus

        ' The note is read from Tag, its priority set to 3 and assigned back to Tag, which keeps
        ' the stored copy current even if Ty_Notiz is a value type. Then the color is updated and
        ' the note saved.
        AktNotiz = AktTB.Tag
        AktNotiz.Notiz_Prio = 3
        AktTB.Tag = AktNotiz
        Akt_State = AktNotiz.Notiz_Status

        Set_NotizPrioColor(AktTB, 3)

        Save_Notiz(3, CByte(Akt_State), AktNotiz.Notiz_KapitelRef, AktNotiz.Notiz_ProjektRef)

    End Sub

    Public Sub tsm_PrioHoch_Click(sender As System.Object, e As System.EventArgs) Handles tsm_Prio_Hoch.Click

        Dim AktNotiz As Ty_Notiz
        Dim Akt_State As en_WorkStatus

        ' Same steps as the very-high item, with priority code 2.
        AktNotiz = AktTB.Tag
        AktNotiz.Notiz_Prio = 2
        AktTB.Tag = AktNotiz
        Akt_State = AktNotiz.Notiz_Status

        Set_NotizPrioColor(AktTB, 2)

        Save_Notiz(2, CByte(Akt_State), AktNotiz.Notiz_KapitelRef, AktNotiz.Notiz_ProjektRef)

    End Sub

    Public Sub tsm_PrioMittel_Click(sender As System.Object, e As System.EventArgs) Handles tsm_Prio_Mittel.Click

        Dim AktNotiz As Ty_Notiz
        Dim Akt_State As en_WorkStatus

        ' Same steps as the very-high item, with priority code 1.
        AktNotiz = AktTB.Tag
        AktNotiz.Notiz_Prio = 1
        AktTB.Tag = AktNotiz
        Akt_State = AktNotiz.Notiz_Status

        Set_NotizPrioColor(AktTB, 1)

        Save_Notiz(1, CByte(Akt_State), AktNotiz.Notiz_KapitelRef, AktNotiz.Notiz_ProjektRef)

    End Sub

    Public Sub tsm_PrioNiedrig_Click(sender As System.Object, e As System.EventArgs) Handles tsm_Prio_Niedrig.Click

        Dim AktNotiz As Ty_Notiz
        Dim Akt_State As en_WorkStatus

        ' Same steps as the other priority items, with priority code 0. The status is read before
        ' the change, which gives the same result because only the priority is modified.
        AktNotiz = AktTB.Tag
        Akt_State = AktNotiz.Notiz_Status

        AktNotiz.Notiz_Prio = 0
        AktTB.Tag = AktNotiz
        Set_NotizPrioColor(AktTB, 0)

        Save_Notiz(0, CByte(Akt_State), AktNotiz.Notiz_KapitelRef, AktNotiz.Notiz_ProjektRef)

    End Sub

    ''' <summary>
    ''' Keeps priority and status and saves with chapter reference -1. The Ty_Notiz in Tag keeps its
    ''' old chapter reference.
    ''' </summary>
    Private Sub tsm_AlleKapitel_Click(sender As Object, e As EventArgs) Handles tsm_AlleKapitel.Click

        Dim AktNotiz As Ty_Notiz
        Dim Akt_Prio As Byte
        Dim Akt_State As en_WorkStatus

        AktNotiz = AktTB.Tag
        Akt_State = AktNotiz.Notiz_Status
        Akt_Prio = AktNotiz.Notiz_Prio
        Set_NotizPrioColor(AktTB, Akt_Prio)
        Save_Notiz(Akt_Prio, CByte(Akt_State), -1, AktNotiz.Notiz_ProjektRef)

    End Sub

    ''' <summary>
    ''' The database row is not removed: its T09_Filter is set to 1 for the id recorded on the last
    ''' right click. Only after that are the text box and its panel hidden and disposed.
    ''' </summary>
    Public Sub tsm_Notiz_Löschen_Click(sender As System.Object, e As System.EventArgs) Handles tsm_Löschen.Click

        Dim NotizenPanel As Panel

        NotizenPanel = CType(AktTB.Parent, Panel)

        If MsgBox("Soll diese Notiz wirklich gelöscht werden?", MsgBoxStyle.YesNo, "Sicherheitsnachfrage") = MsgBoxResult.Yes Then
            SetDBTableValue1("T09_Notiz", AKtNotiz_ID, "T09_Filter", 1, False)

            NotizenPanel.Hide()
            AktTB.Dispose()
            NotizenPanel.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Takes the text from the text box rather than from the Tag and always sets the chapter
    ''' reference of the copy to -1. It then enables the paste item.
    ''' </summary>
    Private Sub tsm_Kopieren_Click(sender As Object, e As EventArgs) Handles tsm_Kopieren.Click

        Dim AktNotiz As Ty_Notiz = AktTB.Tag

        Copied_Notiz.Notiz_ID = AktNotiz.Notiz_ID
        Copied_Notiz.Notiz_Text = AktTB.Text
        Copied_Notiz.Notiz_Changed = AktNotiz.Notiz_Changed
        Copied_Notiz.Notiz_Prio = AktNotiz.Notiz_Prio
        Copied_Notiz.Notiz_KapitelRef = -1
        Copied_Notiz.Notiz_ProjektRef = AktNotiz.Notiz_ProjektRef
        Copied_Notiz.Notiz_Status = AktNotiz.Notiz_Status

        tsm_NotizEinfügen.Enabled = True

    End Sub

#Region "Handles - Ereignisse des Menüs"

    ''' <summary>
    ''' The new character's name comes from the editor's current selection, not from the dropped
    ''' data. The mask and relationship rows are cleared before the modal dialog opens.
    ''' </summary>
    Private Sub lbl_AddPerson_DragDrop(sender As Object, e As DragEventArgs) Handles lbl_AddPerson.DragDrop

        If IsNothing(ManEd) Then Return

        ' Person, nach Drag und Drop aus dem Texteditor anlegen
        With Form_Charaktere

            Clear_CharaktereMask("")
            .dgv_Beziehungen.Rows.Clear()
            Dim tmpName As String = ManEd.Selection.Text
            .t_Name.Text = tmpName
            .ShowDialog()

        End With

    End Sub

    ''' <summary>
    ''' One handler serves six menu items and tells them apart by comparing sender. The selection is
    ''' only trimmed on the right, so "Anna   " becomes "Anna". An empty selection, or one longer
    ''' than 100 characters, stops before any form opens.
    ''' </summary>
    Private Sub CreateNewEntity(sender As Object, e As EventArgs) Handles cmItem_NeuesEreignis.Click, cmItem_NeuePerson.Click, cmItem_NeuerOrt.Click, cmItem_NeuesObjekt.Click, cmItem_SearchAndOpen.Click, cmItem_NeueTextnotiz.Click

        If Not IsNothing(ManEd) Then

            Dim tmpName As String = RTrim(ManEd.Selection.Text)

            ' Schon beim abfragen sicherstellen, dass ein gültiger Name
            ' im Mauszeiger ist
            If tmpName = "" Then
                MsgBox("Keine Auswahl im Text")
                Return
            End If

            If Len(tmpName) > 100 Then
                MsgBox("Die Auswahl im Text ist als Name zu lang (max. 100 Zeichen)")
                Return
            End If

            ' Prüfen was im Kontextmenü angeklickt wurde!
            If sender.Equals(cmItem_SearchAndOpen) Then
                SuchenUndAnzeigen(tmpName)
            End If

            If sender.Equals(cmItem_NeuePerson) Then
                With Form_Charaktere
                    Clear_CharaktereMask(tmpName)
                    .dgv_Beziehungen.Rows.Clear()

                    ' Maske bei Bedarf öffnen
                    If .Visible = False Then
                        .ShowDialog()
                    End If
                End With

            End If

            If sender.Equals(cmItem_NeuerOrt) Then
                With Form_Orte
                    Clear_OrteMask(tmpName)
                    .dgv_Beziehungen.Rows.Clear()

                    ' Maske bei Bedarf öffnen
                    If .Visible = False Then
                        .ShowDialog()
                    End If

                End With
            End If

            If sender.Equals(cmItem_NeuesObjekt) Then
                With Form_Objekte
                    Clear_ObjekteMask(tmpName)
                    .dgv_Beziehungen.Rows.Clear()

                    ' Maske bei Bedarf öffnen
                    If .Visible = False Then
                        .ShowDialog()
                    End If

                End With
            End If

            If sender.Equals(cmItem_NeuesEreignis) Then
                With Form_Ereignis
                    ' EreignisLoading is set while the mask is cleared and reset afterwards. The
                    ' form is placed 340/60 pixels from this window, and help id 48 applies while
                    ' it is in use.
                    EreignisLoading = True
                    ' Listen der Treffer zurücksetzen
                    Clear_EreignisMask(tmpName)

                    .Left = Me.Left + 340
                    .Top = Me.Top + 60
                    .Text = "Neues Ereignis anlegen"

                    LastHelp_ID = GlobalHelp_ID
                    GlobalHelp_ID = 48
                    EreignisLoading = False

                    .btn_Delete_Ereignis.Enabled = False
                    .btn_Save_Ereignis.Tag = 0


                    ' Maske bei Bedarf öffnen
                    If Not .Visible Then

                        ' Sollten wir hier noch irgendwelche Elemente initialisieren
                        ' müssen, dann muss das nach ShowDialog() geschehen - siehe Ereignismodul
                        Load_AuswahllistenBeteiligte()

                        ' The form is shown non-modally for a moment so that its grid selections
                        ' can be cleared and two buttons hidden. Then it is hidden and reopened
                        ' with ShowDialog, which blocks until it closes.
                        .Show()
                        .dgv_Charaktere.ClearSelection()
                        .dgv_Orte.ClearSelection()
                        .dgv_Kapitelliste.ClearSelection()
                        .btn_Select.Visible = False
                        .btn_Delete_Ereignis.Visible = False
                        .Hide()
                        .ShowDialog()
                    End If

                End With
            End If

            If sender.Equals(cmItem_NeueTextnotiz) Then
                ' The start position field of the note form is set to "0" before the form opens
                ' modally.
                Form_Notiz.t_StartPos.Text = "0"
                Form_Notiz.ShowDialog()
            End If

            If sender.Equals(cmItem_SearchAndReplace) Then
                With Form_SuchenImText
                    ' Opens the search window non-modally, placed 550 pixels left of this form's
                    ' right edge.
                    .Left = Me.Left + Me.Width - 550
                    .Top = Me.Top + 50
                    .Show()
                End With
            End If

        End If

        ' Werte in der Datenbank erfassen
        Find_Datenbankobjekte()

    End Sub

    ''' <summary>
    ''' Opens an empty mask for the clicked label without using the editor selection. A mask that is
    ''' already visible is only cleared and not opened again.
    ''' </summary>
    Private Sub CreateEmptyEntity(sender As Object, e As EventArgs) Handles lbl_AddObjekt.Click, lbl_AddOrt.Click,
        lbl_AddPerson.Click

        If sender.Equals(lbl_AddPerson) Then

            With Form_Charaktere
                Clear_CharaktereMask("")

                If Not .Visible Then
                    .ShowDialog()
                End If

            End With
        End If

        If sender.Equals(lbl_AddOrt) Then

            With Form_Orte
                Clear_OrteMask("")

                If Not .Visible Then
                    .ShowDialog()
                End If

            End With
        End If

        If sender.Equals(lbl_AddObjekt) Then

            With Form_Objekte
                Clear_ObjekteMask("")

                If Not .Visible Then
                    .ShowDialog()
                End If

            End With
        End If

        ' Runs after the modal dialog has closed, so entries created there are picked up.
        Find_Datenbankobjekte()

    End Sub

#End Region

    Private Sub Form_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' Alt plus a key passes the key code to ChangeActiveWindow for switching windows.
        If My.Computer.Keyboard.AltKeyDown = True Then
            ChangeActiveWindow(e.KeyCode)
        End If

    End Sub

    ''' <summary>
    ''' Has no Handles clause and is attached to the text editor elsewhere. With Ctrl held it
    ''' branches on the key code.
    ''' </summary>
    Public Sub Texteditor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If My.Computer.Keyboard.CtrlKeyDown Then

            ' Sonderlocke bei Strg+Up
            Select Case e.KeyCode

                Case Keys.Up
                Case Else

            End Select
        End If

    End Sub

#End Region


End Class
