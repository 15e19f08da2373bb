''' <summary>
''' Edits one object record (called "Ding" in the UI) and its aliases and relations. Unsaved edits
''' are tracked through btn_Save_Objekt.Tag: any watched text change sets it to 1, while Cancel and
''' Delete set it back to 0. Closing the form or switching to another object button asks whether to
''' save while the flag is 1. The alias button is a two-state toggle driven by its Tag, and t_AN_ID
''' holds the alias being edited, with 0 meaning a new one. The relation grid is filled by three
''' filter buttons, and the one with border size 1 marks which list is on screen so that later
''' refreshes can reuse it.
''' </summary>
Public Class Form_Objekte

    ''' <summary>
    ''' The zoom level is read from T00_System on Load, moved by Ctrl+PageUp/PageDown, and written
    ''' back in the Closing handler. ZoomBorder is passed along with it, unchanged, to every
    ''' Form_Resize_DPI call.
    ''' </summary>
    Public ZoomSteps As Integer = 0
    Public ZoomBorder As Single = 10

    Private Sub Form_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' Every key goes to ChangeActiveWindow first, whether or not the zoom branch below runs.
        Call S1_SystemFunctions.ChangeActiveWindow(e.KeyCode)
        '----------------------------------------------------------- Kontrollstruktur für die Fensterbedienung durch die [Bild auf] und die [Bild ab] Taste
        If Microsoft.VisualBasic.Left(DirectCast(sender, Control).Name, 4) = "Form" Then

            ' Zoom keys act only while Ctrl is held, so a plain PageUp/PageDown is left to
            ' ChangeActiveWindow.
            If My.Computer.Keyboard.CtrlKeyDown Then
                Select Case e.KeyCode
                    Case Keys.PageUp ' --------------------------------------- Begrenzung Einzoomen
                        Call S1_SystemFunctions.Form_Resize_DPI(Me, ZoomSteps, ZoomBorder, 1)
                    Case Keys.PageDown
                        Call S1_SystemFunctions.Form_Resize_DPI(Me, ZoomSteps, ZoomBorder, -1)
                End Select
            End If

        End If
    End Sub

    Private Sub Form_Objekte_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' The three ID boxes are hidden outside admin mode but still hold the IDs that other
        ' handlers read with CLng, so they must keep numeric text.
        t_OB_ID.Visible = AdminMode
        t_ArrIdx.Visible = AdminMode
        t_AN_ID.Visible = AdminMode

        ' A read connection has to be open before GetDBTableValue and is closed straight after, so
        ' the order of these three calls matters.
        Call DB_OpenForReading(False, False)

        ZoomSteps = GetDBTableValue("T00_System", 1, "T00_ZoomStep_Objekte")
        Call CloseDBCon()

        ' The window is set to Normal before the stored zoom is applied. This call passes 0 as the
        ' last argument, where the keys pass +1 or -1.
        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
        Call Form_Resize_DPI(Me, ZoomSteps, ZoomBorder, 0)

        Me.Visible = True

    End Sub

    ''' <summary>
    ''' If the user answers Yes and the save fails, the close is cancelled and the zoom write below
    ''' is skipped. Answering No closes and drops the edits.
    ''' </summary>
    Private Sub Form_Projekt_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        '------------------------------------------------------ Buttons verlassen ------------------------------------------------

        ' Beim verlassen gegebenenfalls Dialog schließen
        If CByte(btn_Save_Objekt.Tag) = 1 Then
            If MsgBox("Du hast Daten des Objekts verändert. Soll diese gespeichert werden ?", MsgBoxStyle.YesNo, "Sicherheitsnachfrage") = MsgBoxResult.Yes Then
                If Save_Objekt() = False Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If

        Form_Schreibtisch.dgv_Objekte.ClearSelection()

        ' The zoom level is stored on every close that is not cancelled, including closes from
        ' Escape, Cancel and Delete.
        Call SetDBTableValue1("T00_System", 1, "T00_ZoomStep_Objekte", ZoomSteps, False)

    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        ' Clearing the dirty flag keeps the Closing handler from prompting, so Cancel discards the
        ' edits.
        btn_Save_Objekt.Tag = 0
        Me.Close()
    End Sub

    Private Sub Form_Objekte_LocationChanged(sender As Object, e As EventArgs) Handles MyBase.LocationChanged
        ' --------------------------------------------------- Setzen der neuen Fensterposition in die Variable
        WinPos_Objekte = Me.Location
    End Sub

    Private Sub Form_Objekte_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus
        GlobalHelp_ID = 30
    End Sub

    Private Sub Form_Objekte_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Escape goes through Close, so the Closing handler's save prompt still applies. Enter
        ' moves focus forward through tab stops, nested controls included, wrapping at the end.
        If e.KeyChar = ChrW(27) Then
            Me.Close()
        End If
        If e.KeyChar = ChrW(13) Then
            DirectCast(sender, Control).SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub

    Private Sub Form_Objekte_HelpRequested(sender As Object, hlpevent As HelpEventArgs) Handles Me.HelpRequested
        ' The current help ID is kept in LastHelp_ID and put back after the help form is shown, so
        ' the form's help ID is the same after the call as before it.
        LastHelp_ID = GlobalHelp_ID
        ' Page 34 is loaded while the new-alias box has focus; page 30 is loaded otherwise.
        If t_NeuerAlias.Focused Then
            Call LoadHelpPage(34, True, False)
        Else
            Call LoadHelpPage(30, True, False)
        End If
        Form_Hilfe.Show()
        GlobalHelp_ID = LastHelp_ID
    End Sub

    Private Sub btn_Save_Objekt_Click(sender As Object, e As EventArgs) Handles btn_Save_Objekt.Click

        ' On success the form is hidden rather than closed, so the Closing handler's prompt and
        ' zoom write do not run here. The main list is then reloaded to show the saved values.
        If Save_Objekt() = True Then
            DialogResult = DialogResult.OK
            Me.Hide()
            Call Load_ObjekteListe(Form_Schreibtisch.t_PRJ_ID.Text, Form_Schreibtisch.dgv_Objekte)
        End If
    End Sub
    ''' <summary>
    ''' Tag 0 opens the alias input box. Any other Tag saves the typed text, then returns the button
    ''' to Tag 0.
    ''' </summary>
    Private Sub btn_Create_Alias_Click(sender As Object, e As EventArgs) Handles btn_Create_Alias.Click
        Dim Neue_AN_ID As Long = 0
        Dim Modus As Byte = CByte(btn_Create_Alias.Tag)

        ' An object ID of 0 marks an unsaved object, and an alias needs the object's ID as its
        ' reference.
        If CLng(t_OB_ID.Text) = 0 Then
            MsgBox("Bevor Du einen Alias anlegen kannst, musst Du das Ding zunächst einmal speichern, damit der Bezug hergestellt werden kann.", MsgBoxStyle.Exclamation, " + INFORMATION + ")
            Exit Sub
        End If

        Select Case Modus

            Case 0   ' ========================================================================= Anlegen eines neuen Aliasnamens zum aktuellen Objekt

                btn_Create_Alias.Text = "Neuen Alias speichern"
                btn_Create_Alias.Tag = 1

                t_NeuerAlias.Text = ""
                t_NeuerAlias.Visible = True
                t_NeuerAlias.Focus()

                ' While in input mode, Enter triggers this button through AcceptButton.
                ' AcceptButton is cleared again after a successful save.
                AcceptButton = btn_Create_Alias

            Case Else   ' ================================================================================ Neuen Alias speichern

                ' This string comparison is true for any non-empty text.
                If t_NeuerAlias.Text > "" Then

                    ' A nonzero t_AN_ID means an alias picked in the grid is being renamed, and 0
                    ' means a new one. When CheckForDuplicates returns False, the method exits
                    ' with the button still in save mode and the text kept.
                    Neue_AN_ID = CLng(t_AN_ID.Text)
                    If CheckForDuplicates(t_NeuerAlias.Text, "T08_Aliasname", Neue_AN_ID) Then
                        If Neue_AN_ID = 0 Then
                            Neue_AN_ID = CreateAliasNameRec(t_NeuerAlias.Text, 30, CLng(t_OB_ID.Text))
                        Else
                            Call SetDBTableValue1("T08_Aliasname", Neue_AN_ID, "T08_Bezeichnung", t_NeuerAlias.Text, False)
                            ' Resetting the ID to 0 makes the next save create a new alias instead
                            ' of overwriting this one.
                            t_AN_ID.Text = "0"
                        End If
                    Else
                        Exit Sub
                    End If
                Else
                    MsgBox("Das Feld Bezeichnung darf nicht leer sein!", MsgBoxStyle.Exclamation, " > FEHLENDE ODER FALSCHE EINGABE <")
                    Exit Sub
                End If

                btn_Create_Alias.Text = "Neuer Aliasname"
                btn_Create_Alias.Tag = 0
                t_NeuerAlias.Text = ""
                t_NeuerAlias.Visible = False
                btn_Delete_Alias.Visible = False

                Call Load_AliasnamenListe(dgv_ObjektAliase, en_TX_Typ.Ding, CLng(t_OB_ID.Text))

                AcceptButton = Nothing

        End Select

    End Sub
    ''' <summary>
    ''' Clicking a row loads that alias for editing: column 0 gives its ID and column 1 its name.
    ''' Header clicks report row -1 and are ignored.
    ''' </summary>
    Private Sub dgv_ObjektAliase_CellMouseUp(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgv_ObjektAliase.CellMouseUp

        Dim SelRow As Integer = e.RowIndex

        If SelRow >= 0 Then

            Dim AN_ID As Long

            AN_ID = dgv_ObjektAliase.Rows(SelRow).Cells(0).Value
            t_AN_ID.Text = AN_ID.ToString

            Dim Aliasname As String = dgv_ObjektAliase.Rows(SelRow).Cells(1).Value.ToString

            ' Setting Tag to 1 makes the next click of the alias button take the save branch,
            ' which renames the alias because t_AN_ID is now nonzero.
            btn_Create_Alias.Text = "    Geänderten Alias speichern"
            btn_Create_Alias.Tag = 1

            t_NeuerAlias.Text = Aliasname
            t_NeuerAlias.Visible = True
            t_NeuerAlias.Focus()

            btn_Delete_Alias.Visible = True
            btn_Delete_Alias.Enabled = True

        End If

    End Sub
    Private Sub btn_Delete_Alias_Click(sender As Object, e As EventArgs) Handles btn_Delete_Alias.Click

        ' Deletion only sets T08_Filter to 1 on the alias record. The row stays in the table, and
        ' the grid is then reloaded.
        Call SetDBTableValue1("T08_Aliasname", CLng(t_AN_ID.Text), "T08_Filter", 1, False)
        btn_Delete_Alias.Visible = False
        btn_Create_Alias.Text = "Neuer Aliasname"
        btn_Create_Alias.Tag = 0
        t_NeuerAlias.Text = ""
        t_NeuerAlias.Visible = False
        ' Resetting the ID stops a later save from renaming the alias just flagged.
        t_AN_ID.Text = "0"

        Call Load_AliasnamenListe(dgv_ObjektAliase, en_TX_Typ.Ding, CLng(t_OB_ID.Text))

    End Sub
    Private Sub AnyTextChanged(sender As Object, e As EventArgs) Handles t_Bezeichnung.TextChanged, t_Bezeichnung.TextChanged, t_Grösse.TextChanged, t_Gewicht.TextChanged, t_Gewicht.TextChanged, t_Farbe.TextChanged, t_Farbe.TextChanged, t_Oberfläche.TextChanged, t_Aggregatzustand.TextChanged, t_Material.TextChanged, t_UndSonst.TextChanged, t_Custom1Titel.TextChanged, t_Custom1Titel.TextChanged, t_Custom2Titel.TextChanged, t_Custom2Titel.TextChanged, t_Custom3Titel.TextChanged, t_Custom3Titel.TextChanged, t_Custom4Titel.TextChanged, t_Custom4Titel.TextChanged, t_Custom1.TextChanged, t_Custom1.TextChanged, t_Custom2.TextChanged, t_Custom2.TextChanged, t_Custom3.TextChanged, t_Custom3.TextChanged, t_Custom4.TextChanged, t_Custom4.TextChanged, t_AlteBezeichnung.TextChanged
        ' Any edit in a watched field marks the object as having unsaved changes.
        btn_Save_Objekt.Tag = 1
    End Sub

    ''' <summary>
    ''' There is no Handles clause here. The sender must be a Button whose Tag holds the index
    ''' passed to Show_Objekt. Answering No to the prompt switches objects without saving.
    ''' </summary>
    Sub Objekt_Click(sender As Object, e As EventArgs)

        Dim Btn As Button = DirectCast(sender, Button)
        Dim NeueAuswahl As Integer = Btn.Tag

        If CByte(btn_Save_Objekt.Tag) = 1 Then
            If MsgBox("Du hast Daten dieses Objektes verändert. Möchtest Du diese Änderungen speichern?", MsgBoxStyle.YesNo, "Sicherheitsnachfrage") = MsgBoxResult.Yes Then
                If Save_Objekt() = True Then
                    ' After a successful save the cached entry for the current index is updated
                    ' from the text boxes and HasChanged is cleared, so the in-memory copy matches
                    ' what was stored.
                    With Dyn_Objekte(ActObjektIndex)
                        .Bezeichnung = t_Bezeichnung.Text
                        .Groesse = t_Grösse.Text
                        .Gewicht = t_Gewicht.Text
                        .Farbe = t_Farbe.Text
                        .Oberfläche = t_Oberfläche.Text
                        .Material = t_Material.Text
                        .Aggregatzustand = t_Aggregatzustand.Text
                        .UndSonst = t_UndSonst.Text
                        .Custom1_Titel = t_Custom1Titel.Text
                        .Custom1_Value = t_Custom1.Text
                        .Custom2_Titel = t_Custom2Titel.Text
                        .Custom2_Value = t_Custom2.Text
                        .Custom3_Titel = t_Custom3Titel.Text
                        .Custom3_Value = t_Custom3.Text
                        .Custom4_Titel = t_Custom4Titel.Text
                        .Custom4_Value = t_Custom4.Text
                        .UndSonst = t_UndSonst.Text
                        .HasChanged = False
                    End With
                    Call Load_ObjekteListe(Form_Schreibtisch.t_PRJ_ID.Text, Form_Schreibtisch.dgv_Objekte)
                Else
                    ' The save failed: the object stays shown with its edits.
                    Exit Sub
                End If
            End If
        End If

        Dim WPB As Button
        ' WPB is typed Button, so every control in pan_Buttons must be a Button or the loop
        ' throws. The clicked button gets the object colour and every other button turns grey.
        For Each WPB In pan_Buttons.Controls
            If Btn.Equals(WPB) Then
                WPB.BackColor = Col_Dinge
                WPB.ForeColor = Color.Black
            Else
                WPB.BackColor = Col_Undefined
                WPB.ForeColor = Color.Gray
            End If
        Next

        Call Show_Objekt(NeueAuswahl)

    End Sub

    ''' <summary>
    ''' The relation type shown is chosen by which button was clicked. This object is always the
    ''' source, as en_Beziehung.Ding. The clicked button gets border size 1 and the others 0, and
    ''' that border marks the active list.
    ''' </summary>
    Private Sub Beziehungen_Click(sender As Object, e As EventArgs) Handles btn_Charaktere.Click, btn_Orte.Click, btn_Dinge.Click

        Dim SBZ As Integer = 0
        Dim DBZ As Integer = 0
        Dim BZF As Integer = 0

        If sender.Equals(btn_Charaktere) Then
            Call Load_Beziehungen(en_Beziehung.Ding, CLng(t_OB_ID.Text), en_Beziehung.Charakter, dgv_Beziehungen, SBZ, DBZ, BZF)
            btn_Charaktere.BackColor = Col_Charaktere
            btn_Charaktere.FlatAppearance.BorderSize = 1
            btn_Orte.BackColor = Col_Orte
            btn_Orte.FlatAppearance.BorderSize = 0
            btn_Dinge.BackColor = Col_Dinge
            btn_Dinge.FlatAppearance.BorderSize = 0
        End If

        If sender.Equals(btn_Orte) Then
            Call Load_Beziehungen(en_Beziehung.Ding, CLng(t_OB_ID.Text), en_Beziehung.Ort, dgv_Beziehungen, SBZ, DBZ, BZF)
            btn_Charaktere.BackColor = Col_Charaktere
            btn_Charaktere.FlatAppearance.BorderSize = 0
            btn_Orte.BackColor = Col_Orte
            btn_Orte.FlatAppearance.BorderSize = 1
            btn_Dinge.BackColor = Col_Dinge
            btn_Dinge.FlatAppearance.BorderSize = 0
        End If

        If sender.Equals(btn_Dinge) Then
            Call Load_Beziehungen(en_Beziehung.Ding, CLng(t_OB_ID.Text), en_Beziehung.Ding, dgv_Beziehungen, SBZ, DBZ, BZF)
            btn_Charaktere.BackColor = Col_Charaktere
            btn_Charaktere.FlatAppearance.BorderSize = 0
            btn_Orte.BackColor = Col_Orte
            btn_Orte.FlatAppearance.BorderSize = 0
            btn_Dinge.BackColor = Col_Dinge
            btn_Dinge.FlatAppearance.BorderSize = 1
        End If

    End Sub

    Private Sub dgv_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Beziehungen.CellDoubleClick

        Dim SelRow As Integer = e.RowIndex
        Dim SelCol As Integer = e.ColumnIndex
        Dim BZ_ID As Long

        If SelRow >= 0 Then
            ' Column 0 of the relation grid holds the relation's ID.
            BZ_ID = dgv_Beziehungen.Rows(SelRow).Cells(0).Value

            ' Mode 2 with the object ID and the relation ID clears the relation mask, which is
            ' then filled with that relation before the modal dialog opens.
            Call Clear_BeziehungMask(t_Bezeichnung.Text, 2, CLng(t_OB_ID.Text), BZ_ID)
            Call Load_Beziehung(t_Bezeichnung.Text, BZ_ID)

            Form_Beziehung.ShowDialog()

            ' The grid is refreshed for the button whose border of 1 marks the list shown.
            If btn_Charaktere.FlatAppearance.BorderSize = 1 Then
                btn_Charaktere.PerformClick()
            End If

            If btn_Orte.FlatAppearance.BorderSize = 1 Then
                btn_Orte.PerformClick()
            End If

            If btn_Dinge.FlatAppearance.BorderSize = 1 Then
                btn_Dinge.PerformClick()
            End If

        End If

    End Sub
    Private Sub btn_Create_Beziehung_Click(sender As Object, e As EventArgs) Handles btn_Create_Beziehung.Click

        ' A relation ID of 0 clears the mask for a new relation.
        Call Clear_BeziehungMask(t_Bezeichnung.Text, 2, CLng(t_OB_ID.Text), 0)   ' Formular loeschen

        With Form_Beziehung

            ' The dialog is placed 360 px below and 210 px right of this form's top-left corner.
            .Top = Me.Top + 360
            .Left = Me.Left + 210
            ' The dialog's Tag is reset so that a stale value cannot trigger a refresh. After the
            ' dialog closes, Tag 1, 2 or 3 selects which list is reloaded, and any other value
            ' reloads none. For example, Tag 2 clicks btn_Orte, which loads the relations to
            ' places.
            .Tag = 0

            .ShowDialog()

            Select Case CInt(.Tag)
                Case 1
                    btn_Charaktere.PerformClick()
                Case 2
                    btn_Orte.PerformClick()
                Case 3
                    btn_Dinge.PerformClick()
            End Select

        End With

    End Sub
    Private Sub btn_Delete_Objekt_Click(sender As Object, e As EventArgs) Handles btn_Delete_Objekt.Click

        Dim Msg As String

        If MsgBox("Möchtest Du dieses Ding wirklich löschen?", MsgBoxStyle.YesNo, "Sicherheitsnachfrage") = MsgBoxResult.Yes Then

            ' Delete_Objekt returns a message, which is shown only in admin mode and only after
            ' the form has closed.
            Msg = Delete_Objekt(CLng(Form_Schreibtisch.t_PRJ_ID.Text), CLng(t_OB_ID.Text))
            Call Load_ObjekteListe(Form_Schreibtisch.t_PRJ_ID.Text, Form_Schreibtisch.dgv_Objekte)
            Call Find_Datenbankobjekte()
            ' Clearing the dirty flag stops the Closing handler from offering to save the object
            ' just deleted.
            btn_Save_Objekt.Tag = 0
            Me.Close()
            If AdminMode = True Then
                MsgBox(Msg)
            End If

        End If

    End Sub
    Private Sub btn_Album_Objekte_Click(sender As Object, e As EventArgs) Handles btn_Album_Objekte.Click
        ' The album title is "Ding " followed by the object's name.
        Call Show_Album("Ding " & t_Bezeichnung.Text, en_TX_Typ.Ding, CLng(t_OB_ID.Text))
    End Sub
    Private Sub btn_ShiftPanel_Click(sender As Object, e As EventArgs) Handles btn_Right.Click, btn_Left.Click
        Dim ctrl_Index As Integer = 0
        Dim ctrl As Control
        For Each ctrl In pan_Buttons.Controls
            ' Every button in the panel moves by 120 px. For example, btn_Right moves a button at
            ' Left 0 to Left 120, and btn_Left moves it back.
            If sender.Equals(btn_Right) Then ctrl.Left += 120
            If sender.Equals(btn_Left) Then ctrl.Left -= 120
            ctrl_Index += 1
        Next
    End Sub

    Private Sub Tipps_Click(sender As Object, e As EventArgs) Handles lbl_Hilfe.Click
        Dim HB As Label = DirectCast(sender, Label)
        LastHelp_ID = GlobalHelp_ID
        Dim NameB As String = HB.Name
        Select Case NameB
            Case "lbl_Hilfe"
                ' Only the lbl_Hilfe label is wired to this handler, and it loads help page 30.
                ' The help ID is saved and restored around the call, as in the HelpRequested
                ' handler.
                Call LoadHelpPage(30, True, False)
        End Select
        Form_Hilfe.Show()
        GlobalHelp_ID = LastHelp_ID
    End Sub
    Private Sub Tipps_MouseEnter(sender As Object, e As EventArgs) Handles lbl_Hilfe.MouseEnter
        ' The hand cursor is set on the whole form while the mouse is over the help label, and the
        ' arrow is restored when it leaves.
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub Tipps_MouseLeave(sender As Object, e As EventArgs) Handles lbl_Hilfe.MouseLeave
        Me.Cursor = Cursors.Arrow
    End Sub
End Class
