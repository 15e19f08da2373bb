''' <summary>
''' Shows and edits one character record in a window that is opened hidden, zoomed to a stored step
''' and then shown. Any change to the bound fields sets btn_Save_Charakter.Tag to 1, and that flag
''' is checked before closing and before switching to another character through the buttons in
''' pan_Buttons, so unsaved edits are offered for saving first. The alias editor, relationship
''' lists, album and storyline all work from the IDs held as text in t_CH_ID and t_AN_ID, which are
''' shown only in admin mode. Button Tag values also serve as mode switches: btn_Create_Alias.Tag
''' chooses between opening the alias field and saving it, and Form_Beziehung's Tag after its dialog
''' chooses which relationship list to reload.
''' </summary>
Public Class Form_Charaktere
    '#Public Variables
    Public ZoomSteps As Integer = 0
    Public ZoomBorder As Single = 10

    '#Module-Level Variables
    Private Old_Name As String
    Public Character_RenameAll As Boolean = False  'Default = ABFRAGE

    ''' <summary>
    ''' ChangeActiveWindow sees every key first; zooming needs Ctrl, and the sender's name must
    ''' begin with "Form", which limits it to events raised by the form itself rather than a child
    ''' control.
    ''' </summary>
    Private Sub Form_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ChangeActiveWindow(e.KeyCode)
        If Strings.Left(CType(sender, Control).Name, 4) = "Form" AndAlso My.Computer.Keyboard.CtrlKeyDown Then
            Select Case e.KeyCode
                ' The last argument is the step direction: +1 here, -1 for PageDown and 0 at load
                ' to apply the stored step without changing it.
                Case Keys.PageUp : Form_Resize_DPI(Me, ZoomSteps, ZoomBorder, 1)
                Case Keys.PageDown : Form_Resize_DPI(Me, ZoomSteps, ZoomBorder, -1)
            End Select
        End If

    End Sub

    Private Sub Form_Charaktere_Load(sender As Object, e As EventArgs) _
        Handles Me.Load

        ' The form stays hidden while the stored zoom step is read and applied, so the resize is
        ' not seen; it is shown again only after Form_Resize_DPI has run.
        Me.Visible = False
        ' The connection is opened only to read the one zoom value and is closed straight after,
        ' before any other work.
        DB_OpenForReading(False, False)
        ZoomSteps = GetDBTableValue("T00_System", 1, "T00_ZoomStep_Charaktere")
        CloseDBCon()
        ' The ID boxes are hidden for normal users, but they still carry the IDs that the other
        ' handlers parse as Long.
        t_CH_ID.Visible = AdminMode
        t_ArrIdx.Visible = AdminMode
        t_AN_ID.Visible = AdminMode
        Me.WindowState = FormWindowState.Normal
        Form_Resize_DPI(Me, ZoomSteps, ZoomBorder, 0)
        Me.Visible = True

    End Sub

    Private Sub Form_Closing(sender As Object, e As FormClosingEventArgs) _
        Handles Me.FormClosing

        ' Tag 1 means unsaved edits. With Yes, a failed save cancels the close so nothing is lost;
        ' with No, the edits are dropped and the form closes.
        If CByte(btn_Save_Charakter.Tag) = 1 Then
            If MsgBox("Du hast Daten des Charakters verändert. Sollen diese gespeichert werden ?",
                      MsgBoxStyle.YesNo, "Sicherheitsnachfrage") = MsgBoxResult.Yes Then
                If Not Save_Charakter() Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If
        ' Runs on every close that goes ahead, so the desk grid loses its selection and the
        ' current zoom step is stored.
        Form_Schreibtisch.dgv_Charaktere.ClearSelection()
        SetDBTableValue1("T00_System", 1, "T00_ZoomStep_Charaktere", ZoomSteps, False)

    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        ' Clearing the dirty flag first makes Form_Closing skip the save prompt, so Cancel
        ' discards edits without asking.
        btn_Save_Charakter.Tag = 0
        Me.Close()
    End Sub

    Private Sub Form_LocationChanged(sender As Object, e As EventArgs) Handles Me.LocationChanged
        WinPos_Charaktere = Me.Location
    End Sub

    ''' <summary>
    ''' Escape goes through Close and so through the save prompt in Form_Closing.
    ''' </summary>
    Private Sub Form_Charaktere_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress

        'Pressing "ESC" to close the Form
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
        End If
        'Triggering the Enter-Key
        If Not t_UndSonst.Focused Then
            If e.KeyChar = CType(ChrW(Keys.Return), Char) Then
                CType(sender, Control).SelectNextControl(Me.ActiveControl, True, True, True, True)
            End If
        End If

    End Sub

    Private Sub Form_Charaktere_HelpRequested(sender As Object, hlpevent As HelpEventArgs) _
        Handles Me.HelpRequested

        ' The current help ID is kept and put back after the help form is shown, so this request
        ' leaves GlobalHelp_ID as it was.
        LastHelp_ID = GlobalHelp_ID
        ' Help page 34 applies while the alias input has focus; every other focus gets page 29.
        If t_NeuerAlias.Focused Then
            LoadHelpPage(34, True, False)
        Else
            LoadHelpPage(29, True, False)
        End If
        Form_Hilfe.Show()
        GlobalHelp_ID = LastHelp_ID

    End Sub

    Private Sub btn_Save_Charakter_Click(sender As Object, e As EventArgs) Handles btn_Save_Charakter.Click

        ' Only a successful save sets OK and hides the form; hiding rather than closing means
        ' Form_Closing does not run here.
        If Save_Charakter() Then
            DialogResult = DialogResult.OK
            Me.Hide()
        End If

    End Sub

    ''' <summary>
    ''' Two-step button: with Tag 0 it opens an empty alias field and becomes the AcceptButton so
    ''' Enter saves; with Tag 1 it saves the typed alias and resets itself.
    ''' </summary>
    Private Sub btn_Create_Alias_Click(sender As Object, e As EventArgs) Handles btn_Create_Alias.Click

        Dim AN_ID As Long = 0
        Dim ButtonTag As Byte = btn_Create_Alias.Tag

        ' An unsaved character has ID 0 and no record to link the alias to, so the editor is
        ' refused.
        If CType(t_CH_ID.Text, Long) = 0 Then
            MsgBox("Bevor Du einen Alias anlegen kannst, musst Du den Charakter zunächst einmal speichern, damit der Bezug hergestellt werden kann.", MsgBoxStyle.Exclamation, " + INFORMATION + ")
        Else
            If ButtonTag = 0 Then
                btn_Create_Alias.Text = "Neuen Alias speichern"
                btn_Create_Alias.Tag = 1
                t_NeuerAlias.Text = ""
                t_NeuerAlias.Visible = True
                t_NeuerAlias.Focus()
                Me.AcceptButton = btn_Create_Alias
            Else
                ' Only non-empty text is accepted; on an empty field the editor stays open in save
                ' mode.
                If t_NeuerAlias.Text > "" Then
                    AN_ID = CType(t_AN_ID.Text, Long)
                    ' The duplicate check receives the name with apostrophes replaced; a False
                    ' result leaves the editor open with the typed text so it can be changed.
                    If CheckForDuplicates(t_NeuerAlias.Text.Replace("'", "´"), "T08_Aliasname", AN_ID) Then
                        ' AN_ID 0 means no grid row was picked, so a new alias record is created;
                        ' otherwise the picked record is renamed and t_AN_ID reset so the next
                        ' save creates a new one.
                        If AN_ID = 0 Then
                            AN_ID = CreateAliasNameRec(t_NeuerAlias.Text, 10, CType(t_CH_ID.Text, Long))
                        Else
                            SetDBTableValue1("T08_Aliasname", AN_ID, "T08_Bezeichnung", t_NeuerAlias.Text, False)
                            t_AN_ID.Text = "0"
                        End If
                    Else
                        Exit Sub
                    End If
                Else
                    MsgBox("Das Namensfeld darf nicht leer sein!", MsgBoxStyle.Exclamation, " > FEHLENDE ODER FALSCHE EINGABE <")
                    Exit Sub
                End If
                ' After either save path the button, field and delete button return to the
                ' starting state and the alias grid is reloaded for this character.
                btn_Create_Alias.Text = "Neuer Aliasname"
                btn_Create_Alias.Tag = 0
                t_NeuerAlias.Text = ""
                t_NeuerAlias.Visible = False
                btn_Delete_Alias.Visible = False
                Load_AliasnamenListe(dgv_CharakterAliase, en_TX_Typ.Charakter, CType(t_CH_ID.Text, Long))
                Me.AcceptButton = Nothing
            End If
        End If

    End Sub

    ''' <summary>
    ''' Clicking a row puts the alias into edit mode (Tag 1), so the next click on btn_Create_Alias
    ''' renames that record through t_AN_ID; header clicks have row index -1 and are ignored.
    ''' </summary>
    Private Sub dgv_PersonAliase_CellMouseUp(sender As Object, e As DataGridViewCellMouseEventArgs) _
        Handles dgv_CharakterAliase.CellMouseUp

        Dim s_AliasName As String
        Dim r_index As Integer = e.RowIndex
        Dim l_AN_ID As Long

        If r_index >= 0 Then

            ' Column 0 holds the alias ID and column 1 the name.
            l_AN_ID = dgv_CharakterAliase.Rows(r_index).Cells(0).Value
            t_AN_ID.Text = l_AN_ID.ToString

            s_AliasName = dgv_CharakterAliase.Rows(r_index).Cells(1).Value.ToString
            btn_Create_Alias.Text = "    Geänderten Alias speichern"
            btn_Create_Alias.Tag = 1
            t_NeuerAlias.Text = s_AliasName
            t_NeuerAlias.Visible = True
            t_NeuerAlias.Focus()
            btn_Delete_Alias.Visible = True
            btn_Delete_Alias.Enabled = True
        End If

    End Sub

    Private Sub btn_Delete_Alias_Click(sender As Object, e As EventArgs) Handles btn_Delete_Alias.Click

        ' The alias is not removed: its T08_Filter is set to 1 and the grid is reloaded.
        SetDBTableValue1("T08_Aliasname", CType(t_AN_ID.Text, Long), "T08_Filter", 1, False)
        btn_Delete_Alias.Visible = False
        btn_Create_Alias.Text = "Neuer Aliasname"
        btn_Create_Alias.Tag = 0
        t_NeuerAlias.Text = ""
        t_NeuerAlias.Visible = False
        ' Resetting the ID makes the next alias save create a new record instead of renaming the
        ' one just filtered.
        t_AN_ID.Text = "0"
        Load_AliasnamenListe(dgv_CharakterAliase, en_TX_Typ.Charakter, CType(t_CH_ID.Text, Long))

    End Sub

    ''' <summary>
    ''' Relabels the shared fields for the selected species; with no radio checked the captions stay
    ''' as they are. Animal and alien share three of the six captions.
    ''' </summary>
    Private Sub SwitchLabelTexts()

        If rb_Mensch.Checked Then
            lbl_Frisur_Bart.Text = "Frisur / Bart"
            lbl_Haarfarbe.Text = "Haarfarbe"
            lbl_Beruf.Text = "Beruf"
            lbl_Stimmlage.Text = "Stimmlage"
            lbl_Interessen.Text = "Interessen"
            lbl_Kleidungsstil.Text = "Kleidungsstil"
        End If

        If rb_Tier.Checked Then
            lbl_Frisur_Bart.Text = "Sinnesorgane"
            lbl_Haarfarbe.Text = "Haut/Fell/Federn"
            lbl_Beruf.Text = "Extremitäten"
            lbl_Stimmlage.Text = "Stimme"
            lbl_Interessen.Text = "Lebensraum"
            lbl_Kleidungsstil.Text = "Wesensart"
        End If

        If rb_Alien.Checked Then
            lbl_Frisur_Bart.Text = "Sinnesorgane"
            lbl_Haarfarbe.Text = "Oberfläche"
            lbl_Beruf.Text = "Extremitäten"
            lbl_Stimmlage.Text = "Stimme"
            lbl_Interessen.Text = "Intelligenz"
            lbl_Kleidungsstil.Text = "Kleidungsstil"
        End If

    End Sub

    ''' <summary>
    ''' TextChanged and CheckedChanged also fire when code assigns these controls, so any code that
    ''' fills the form has to reset the Tag afterwards or the save prompt appears without a user
    ''' edit.
    ''' </summary>
    Private Sub AnyTextChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles _
      t_Name.TextChanged, t_Alter.TextChanged, t_Geburt.TextChanged, t_Tod.TextChanged,
      rb_Mensch.CheckedChanged, rb_Tier.CheckedChanged, rb_Alien.CheckedChanged, t_Geschlecht.TextChanged, t_Rolle.TextChanged,
      t_Haarfarbe.TextChanged, t_Augenfarbe.TextChanged, t_Frisur_Bart.TextChanged, t_Beruf.TextChanged, t_Kleidungsstil.TextChanged,
      t_Stimmlage.TextChanged, t_Statur.TextChanged, t_Interessen.TextChanged, t_Fähigkeiten.TextChanged, t_UndSonst.TextChanged,
      t_Custom1Titel.TextChanged, t_Custom2Titel.TextChanged, t_Custom3Titel.TextChanged, t_Custom4Titel.TextChanged,
      t_Custom1.TextChanged, t_Custom2.TextChanged, t_Custom3.TextChanged, t_Custom4.TextChanged, t_Hautfarbe.TextChanged

        btn_Save_Charakter.Tag = 1

        ' Species changes also switch the field captions to match.
        If (sender.Equals(rb_Mensch) Or sender.Equals(rb_Alien) Or sender.Equals(rb_Tier)) Then SwitchLabelTexts()

    End Sub

    Private Sub RadioButton_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) _
        Handles _
      rb_Mensch.KeyUp, rb_Tier.KeyUp, rb_Alien.KeyUp

        ' Enter toggles the focused radio button, then the captions are refreshed for whichever
        ' button ends up checked.
        If e.KeyCode = Keys.Enter Then
            If sender.Equals(rb_Mensch) Then rb_Mensch.Checked = Not rb_Mensch.Checked
            If sender.Equals(rb_Alien) Then rb_Alien.Checked = Not rb_Alien.Checked
            If sender.Equals(rb_Tier) Then rb_Tier.Checked = Not rb_Tier.Checked
            SwitchLabelTexts()
        End If

    End Sub

    ''' <summary>
    ''' The clicked button's Tag is the character index passed to Show_Charakter. With unsaved edits
    ''' the user is asked first; with No the edits are dropped and the switch goes ahead.
    ''' </summary>
    Public Sub Charakter_Click(sender As Object, e As EventArgs)

        Dim ChangeButton As Button = sender
        Dim ActButton As Button
        Dim ButtonTag As Integer = ChangeButton.Tag

        'Bei Feldveränderung zunächst abfragen, ob die Eingaben gespeichert werden sollen
        If CByte(btn_Save_Charakter.Tag) = 1 Then
            If MsgBox("Du hast Daten dieses Charakters verändert. Möchtest Du diese Änderungen speichern?",
                      MsgBoxStyle.YesNo, "Sicherheitsnachfrage") = MsgBoxResult.Yes Then
                If Save_Charakter() Then
                    ' After a successful save the in-memory entry at ActCharakterIndex is
                    ' overwritten from the fields, so it matches the stored record, and the desk
                    ' list is reloaded.
                    With Dyn_Charaktere(ActCharakterIndex)
                        .Name = t_Name.Text
                        .Alter = t_Alter.Text
                        .GebDatum = t_Geburt.Text
                        .TodDatum = t_Tod.Text

                        ' Species is stored as 0 for human, 1 for animal and 2 for alien.
                        If rb_Mensch.Checked Then .Spezies = 0
                        If rb_Tier.Checked Then .Spezies = 1
                        If rb_Alien.Checked Then .Spezies = 2

                        .Geschlecht = t_Geschlecht.Text
                        .Rolle = t_Rolle.Text
                        .Haarfarbe = t_Haarfarbe.Text
                        .Hautfarbe = t_Hautfarbe.Text
                        .Frisur_Bart = t_Frisur_Bart.Text
                        .Augenfarbe = t_Augenfarbe.Text
                        .Stimmlage = t_Stimmlage.Text
                        .Kleidungsstil = t_Kleidungsstil.Text
                        .Beruf = t_Beruf.Text
                        .Interessen = t_Interessen.Text
                        .Statur = t_Statur.Text
                        .Fähigkeiten = t_Fähigkeiten.Text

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

                    Load_CharaktereListe(Form_Schreibtisch.t_PRJ_ID.Text, Form_Schreibtisch.dgv_Charaktere)
                Else
                    ' The save failed: the character stays shown with its edits.
                    Exit Sub
                End If

            End If

        End If

        ' Every control in pan_Buttons is cast to Button; the clicked one is highlighted in the
        ' character colour and all others are greyed.
        For Each ActButton In CType(pan_Buttons.Controls, IEnumerable)
            If ChangeButton.Equals(ActButton) Then
                ActButton.BackColor = Col_Charaktere
                ActButton.ForeColor = Color.Black
            Else
                ActButton.BackColor = Col_Undefined
                ActButton.ForeColor = Color.Gray
            End If
        Next
        Show_Charakter(ButtonTag)

    End Sub

    Private Sub btn_Create_Beziehung_Click(sender As Object, e As EventArgs) Handles btn_Create_Beziehung.Click

        ' A relationship ID of 0 clears the mask for a new relationship starting from this
        ' character.
        Clear_BeziehungMask(t_Name.Text, 0, CType(t_CH_ID.Text, Long), 0)
        With Form_Beziehung
            ' The dialog opens 360 px below and 210 px right of this form's top-left corner.
            .Top = Me.Top + 360
            .Left = Me.Left + 210
            .Tag = 0
            .ShowDialog()
            ' Form_Beziehung sets its Tag to 1, 2 or 3 to say which list to reload here; Tag 0 or
            ' any other value leaves the lists unchanged.
            Select Case CInt(.Tag)
                Case 1 : Call btn_Charaktere.PerformClick()
                Case 2 : Call btn_Orte.PerformClick()
                Case 3 : Call btn_Dinge.PerformClick()
            End Select
        End With

    End Sub

    ''' <summary>
    ''' Each button loads the relationships from this character to one target type into the shared
    ''' grid. The chosen button gets border 1, which dgv_CellDoubleClick uses to find the list on
    ''' show.
    ''' </summary>
    Private Sub Beziehungen_Click(sender As Object, e As EventArgs) Handles btn_Charaktere.Click, btn_Orte.Click, btn_Dinge.Click

        Dim Count As Integer = 0
        Dim MaxWidth As Integer = 0
        Dim Markierung As Integer = 0

        If sender.Equals(btn_Charaktere) Then
            ' Count, MaxWidth and Markierung are passed but not read afterwards in this handler.
            Call Load_Beziehungen(en_Beziehung.Charakter, CType(t_CH_ID.Text, Long), en_Beziehung.Charakter, dgv_Beziehungen, Count, MaxWidth, Markierung)
            btn_Charaktere.BackColor = Col_Charaktere
            btn_Charaktere.FlatAppearance.BorderSize = 1
            btn_Orte.BackColor = Col_Orte
            btn_Orte.FlatAppearance.BorderSize = 0
            btn_Dinge.BackColor = Col_Dinge
            btn_Dinge.FlatAppearance.BorderSize = 0
        End If

        If sender.Equals(btn_Orte) Then
            Call Load_Beziehungen(en_Beziehung.Charakter, CType(t_CH_ID.Text, Long), en_Beziehung.Ort, dgv_Beziehungen, Count, MaxWidth, Markierung)
            btn_Charaktere.BackColor = Col_Charaktere
            btn_Charaktere.FlatAppearance.BorderSize = 0
            btn_Orte.BackColor = Col_Orte
            btn_Orte.FlatAppearance.BorderSize = 1
            btn_Dinge.BackColor = Col_Dinge
            btn_Dinge.FlatAppearance.BorderSize = 0
        End If

        If sender.Equals(btn_Dinge) Then
            Call Load_Beziehungen(en_Beziehung.Charakter, CType(t_CH_ID.Text, Long), en_Beziehung.Ding, dgv_Beziehungen, Count, MaxWidth, Markierung)
            btn_Charaktere.BackColor = Col_Charaktere
            btn_Charaktere.FlatAppearance.BorderSize = 0
            btn_Orte.BackColor = Col_Orte
            btn_Orte.FlatAppearance.BorderSize = 0
            btn_Dinge.BackColor = Col_Dinge
            btn_Dinge.FlatAppearance.BorderSize = 1
        End If

    End Sub

    Private Sub dgv_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Beziehungen.CellDoubleClick

        Dim r_index As Integer = e.RowIndex
        Dim c_index As Integer = e.ColumnIndex
        Dim l_BZ_ID As Long

        If r_index >= 0 Then
            ' Column 0 of the relationship grid holds the relationship ID used to fill the mask.
            l_BZ_ID = dgv_Beziehungen.Rows(r_index).Cells(0).Value
            Call Clear_BeziehungMask(t_Name.Text, 0, CType(t_CH_ID.Text, Long), l_BZ_ID)
            Call Load_Beziehung(t_Name.Text, l_BZ_ID)
            Form_Beziehung.ShowDialog()
            ' After an edit, the list shown (its button has the border of 1) is reloaded.
            If btn_Charaktere.FlatAppearance.BorderSize = 1 Then Call btn_Charaktere.PerformClick()
            If btn_Orte.FlatAppearance.BorderSize = 1 Then Call btn_Orte.PerformClick()
            If btn_Dinge.FlatAppearance.BorderSize = 1 Then Call btn_Dinge.PerformClick()
        End If

    End Sub

    Private Sub btn_Delete_Character_Click(sender As Object, e As EventArgs) _
        Handles btn_Delete_Character.Click

        Dim ReturnValue As String

        ' After deletion the desk list and database objects are refreshed, and the dirty flag is
        ' cleared so closing does not ask to save the deleted character.
        If MsgBox("Möchtest Du diesen Charakter wirklich löschen?",
                      MsgBoxStyle.YesNo, "Sicherheitsnachfrage") = MsgBoxResult.Yes Then
            ReturnValue = Delete_Charakter(CType(Form_Schreibtisch.t_PRJ_ID.Text, Long), CType(t_CH_ID.Text, Long))
            Load_CharaktereListe(Form_Schreibtisch.t_PRJ_ID.Text, Form_Schreibtisch.dgv_Charaktere)
            Find_Datenbankobjekte()
            btn_Save_Charakter.Tag = 0
            Me.Close()
            If AdminMode Then
                ' The result of Delete_Charakter is shown only to admins, after the form has
                ' closed.
                MsgBox(ReturnValue)
            End If
        End If

    End Sub

    Private Sub btn_Album_Charaktere_Click(sender As Object, e As EventArgs) _
        Handles btn_Album_Charaktere.Click

        ' The album title is built from the current name field, which can differ from the stored
        ' name while edits are unsaved.
        Show_Album("Charakter: " + t_Name.Text,
                   en_TX_Typ.Charakter, CType(t_CH_ID.Text, Long))

    End Sub

    Private Sub btn_ShiftPanel_Click(sender As Object, e As EventArgs) _
      Handles btn_Right.Click, btn_Left.Click

        Dim i As Integer = 0

        ' Each click moves every character button 120 px right or left, scrolling the row inside
        ' the panel.
        For Each itm As Control In pan_Buttons.Controls()
            If sender.Equals(btn_Right) Then itm.Left += 120
            If sender.Equals(btn_Left) Then itm.Left -= 120
            i += 1
        Next

    End Sub

    Private Sub btn_Create_Ereignis_Click(sender As Object, e As EventArgs) Handles btn_Kalender.Click

        ' Delegates to CreateOrUpdate_GebTodDatum.
        CreateOrUpdate_GebTodDatum()

    End Sub

    Private Sub Tipps_Click(sender As Object, e As EventArgs) Handles lbl_Hilfe.Click
        Dim ClickedLabel As Label = CType(sender, Label)
        Dim LabelName As String
        LastHelp_ID = GlobalHelp_ID

        LabelName = ClickedLabel.Name

        ' Only lbl_Hilfe is wired here and it opens page 29; the help ID is kept and restored as
        ' in the F1 handler.
        Select Case LabelName
            Case "lbl_Hilfe" : Call LoadHelpPage(29, True, False)
        End Select

        Form_Hilfe.Show()
        GlobalHelp_ID = LastHelp_ID

    End Sub

    Private Sub Tipps_MouseEnter(sender As Object, e As EventArgs) _
        Handles lbl_Hilfe.MouseEnter

        ' The hand cursor marks the help label as clickable and is reset to the arrow on leaving.
        Me.Cursor = Cursors.Hand

    End Sub

    Private Sub Tipps_MouseLeave(sender As Object, e As EventArgs) _
        Handles lbl_Hilfe.MouseLeave

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub btn_Handlungsstrang_Click(sender As Object, e As EventArgs) _
        Handles btn_Handlungsstrang.Click
        ' The calendar ID comes from the desk form's text box; with no calendar (ID 0 or less)
        ' StartDate stays at its default DateTime value.
        Dim CAL_ID As Long = Form_Schreibtisch.t_CAL_ID.Text
        Dim StartDate As DateTime
        Dim Pos As Point
        ' The storyline opens 20 px inside this form's right edge and 100 px below its top.
        Pos.X = Me.Left + Me.Width - 20
        Pos.Y = Me.Top + 100

        If CAL_ID > 0 Then StartDate = GetDBTableValue("T04_Kalender", CAL_ID, "T04_Beginn")

        Load_Handlungsstrang(Me.t_CH_ID.Text, StartDate, Pos, 0)

    End Sub
End Class
