' Edits one place record of a project in a window: its kind, descriptive fields, aliases and
' relations to characters, places and things. Any edit to a text field sets btn_Save_Ort.Tag to 1
' as an unsaved-changes flag. Closing the form, picking another place or deleting it all read or
' clear that flag. Buttons double as state holders through their Tag: btn_Create_Alias.Tag
' switches the alias button between entering and saving, and a border size of 1 on one of the
' three category buttons marks which relation list is shown. The zoom level is read from the
' system table on load and written back on close.
Imports System.ComponentModel

Public Class Form_Orte

    ''' <summary>
    ''' Zoom level of this window, read from the system table on load, changed by
    ''' Ctrl+PageUp/PageDown and written back when the form closes.
    ''' </summary>
    Public ZoomSteps As Integer = 0
    ''' <summary>
    ''' Passed unchanged to every Form_Resize_DPI call together with the zoom level.
    ''' </summary>
    Public ZoomBorder As Single = 10.0

#Region "Fensterfunktionen"
    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' The global window switch runs on every key first; zoom is only checked afterwards.
        ChangeActiveWindow(e.KeyCode)

        ' Zoom reacts only when the key event comes from a control whose name starts with "Form"
        ' and Ctrl is held; PageUp passes a step of +1, PageDown a step of -1.
        If Strings.Left(CType(sender, Control).Name, 4) = "Form" Then     ' ZOOM-Funktion
            If My.Computer.Keyboard.CtrlKeyDown = True Then

                Select Case e.KeyCode
                    Case Keys.PageUp      ' vergrößern
                        Call Form_Resize_DPI(Me, ZoomSteps, ZoomBorder, 1)
                    Case Keys.PageDown    ' verkleinern
                        Call Form_Resize_DPI(Me, ZoomSteps, ZoomBorder, -1)
                End Select
            End If
        End If
    End Sub
    Private Sub Form_Orte_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The ID fields are for inspection only and are shown just in admin mode.
        t_LOC_ID.Visible = AdminMode
        t_ArrIdx.Visible = AdminMode
        t_AN_ID.Visible = AdminMode

        ' The connection is opened only long enough to read the stored zoom step from row 1 of the
        ' system table.
        DB_OpenForReading(False, False)
        ZoomSteps = GetDBTableValue("T00_System", 1, "T00_ZoomStep_Orte")
        CloseDBCon()

        ' The window state is reset to Normal before the saved zoom (step 0, so no change to the
        ' level) is applied.
        WindowState = FormWindowState.Normal
        Call Form_Resize_DPI(Me, ZoomSteps, ZoomBorder, 0)

        Visible = True
    End Sub
    Private Sub Form_Orte_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing

        ' With unsaved edits the user is asked first; if they choose to save and the save fails,
        ' the close is cancelled so the edits stay. Choosing No closes without saving.
        If CByte(btn_Save_Ort.Tag) = 1 Then
            If MsgBox("Du hast Daten eines Ortes verändert. Sollen diese gespeichert werden ?", vbYesNo, "Sicherheitsnachfrage") = vbYes Then
                If Save_Ort() = False Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If
        ' On any close that goes ahead, the selection in the main list is cleared and the current
        ' zoom level is stored.
        Form_Schreibtisch.dgv_Orte.ClearSelection()

        SetDBTableValue1("T00_System", 1, "T00_ZoomStep_Orte", CInt(ZoomSteps), False)
    End Sub
    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        ' Clearing the unsaved-changes flag keeps the Closing handler from asking to save.
        btn_Save_Ort.Tag = 0
        Me.Close()
    End Sub
    Private Sub Form_Orte_LocationChanged(sender As Object, e As EventArgs) Handles MyBase.LocationChanged
        ' Records every move of the window in WinPos_Orte.
        WinPos_Orte = Me.Location
    End Sub
    Private Sub Form_Orte_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        ' Escape closes through the normal Closing path, so unsaved edits still raise the save
        ' question.
        If e.KeyChar = Chr(Keys.Escape) Then
            Me.Close()
        End If

        If e.KeyChar = Chr(Keys.Return) Then
            ' Return moves focus to the next tab stop, wrapping round to the first control after
            ' the last.
            CType(sender, Control).SelectNextControl(ActiveControl, True, True, True, True)
        End If
    End Sub
    Private Sub Form_Objekte_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles MyBase.HelpRequested

        ' LoadHelpPage may change GlobalHelp_ID, so it is saved first and restored after the help
        ' window is shown.
        LastHelp_ID = GlobalHelp_ID

        ' The alias text box has its own help page; every other focus gets the general page for
        ' this form.
        If t_NeuerAlias.Focused Then
            LoadHelpPage(34, True, False)
        Else
            LoadHelpPage(31, True, False)
        End If
        Form_Hilfe.Show()
        GlobalHelp_ID = LastHelp_ID
    End Sub
#End Region

#Region "CRUD Aliasnamen, Charaktere, Orte, Dinge"
    Private Sub btn_Save_Ort_Click(sender As Object, e As EventArgs) Handles btn_Save_Ort.Click
        ' The form is hidden and the main list reloaded only when the save succeeds; otherwise the
        ' form stays open with its edits.
        If Save_Ort() Then
            DialogResult = DialogResult.OK
            Me.Hide()
            Load_OrteListe(Form_Schreibtisch.t_PRJ_ID.Text, Form_Schreibtisch.dgv_Orte)
        End If
    End Sub
    Private Sub btn_Create_Alias_Click(sender As Object, e As EventArgs) Handles btn_Create_Alias.Click
        Dim AN_ID As Long = 0
        ' Tag 0 means the next click opens the alias box for input; Tag 1 means the next click
        ' saves what was typed.
        Dim val_Save As Byte = btn_Create_Alias.Tag

        ' An alias is linked by the place ID, so a place not yet saved (ID 0) cannot get one.
        If CLng(t_LOC_ID.Text) = 0 Then
            MsgBox("Bevor Du einen Alias anlegen kannst, musst Du den Ort zunächst einmal speichern, damit der Bezug hergestellt werden kann.", MsgBoxStyle.Exclamation, " + INFORMATION + ")
            Exit Sub
        End If

        If val_Save = 0 Then
            btn_Create_Alias.Text = "Neuen Alias speichern"
            btn_Create_Alias.Tag = 1
            t_NeuerAlias.Text = ""
            t_NeuerAlias.Visible = True
            t_NeuerAlias.Focus()

            ' While the alias box is open, Enter triggers this button and so saves the alias.
            AcceptButton = btn_Create_Alias

        Else
            ' The save step needs a non-empty alias and stops early, leaving the box open, on
            ' empty text or when the duplicate check returns False.
            If t_NeuerAlias.Text > "" Then
                ' Prüfen, ob die Bezeichnung eines anderen Objektes schon verwendet wurde.
                AN_ID = CLng(t_AN_ID.Text)
                If CheckForDuplicates(t_NeuerAlias.Text, "T08_Aliasname", AN_ID) Then
                    ' t_AN_ID is 0 for a new alias, so a record is created for this place; a
                    ' nonzero ID was set by picking a row in the alias grid, so that record is
                    ' renamed and the ID reset to 0.
                    If AN_ID = 0 Then
                        AN_ID = CreateAliasNameRec(t_NeuerAlias.Text, 20, CLng(t_LOC_ID.Text))
                    Else
                        SetDBTableValue1("T08_Aliasname", AN_ID, "T08_Bezeichnung", t_NeuerAlias.Text, False)
                        t_AN_ID.Text = "0"
                    End If
                Else
                    Exit Sub
                End If
            Else
                MsgBox("Das Feld Bezeichnung darf nicht leer sein!", MsgBoxStyle.Exclamation, " > FEHLENDE ODER FALSCHE EINGABE <")
                Exit Sub
            End If

            ' After a successful save the button returns to entry mode, the box and delete button
            ' are hidden and the grid is reloaded.
            btn_Create_Alias.Text = "Neuer Aliasname"
            btn_Create_Alias.Tag = 0
            t_NeuerAlias.Text = ""
            t_NeuerAlias.Visible = False
            btn_Delete_Alias.Visible = False

            Load_AliasnamenListe(dgv_OrtAliase, en_TX_Typ.Ort, CLng(t_LOC_ID.Text))

            ' Enter no longer saves an alias once the box is closed.
            AcceptButton = Nothing
        End If

    End Sub
    Private Sub dgv_OrtAliase_CellMouseUp(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgv_OrtAliase.CellMouseUp
        Dim AN_ID As Long
        Dim DataRow As Integer = e.RowIndex

        ' Negative row indexes (the header row) are ignored; column 0 holds the alias ID and
        ' column 1 its name.
        If DataRow >= 0 Then
            AN_ID = CLng(dgv_OrtAliase.Rows(DataRow).Cells(0).Value)
            t_AN_ID.Text = AN_ID.ToString

            Dim Aliasname As String = dgv_OrtAliase.Rows(DataRow).Cells(1).Value.ToString

            btn_Create_Alias.Text = "    Geänderten Alias speichern"
            ' Tag 1 puts the alias button into save mode, so the next click renames this alias
            ' instead of creating one.
            btn_Create_Alias.Tag = 1

            t_NeuerAlias.Text = Aliasname
            t_NeuerAlias.Visible = True
            t_NeuerAlias.Focus()

            btn_Delete_Alias.Visible = True
            btn_Delete_Alias.Enabled = True
        End If
    End Sub
    Private Sub btn_Delete_Alias_Click(sender As Object, e As EventArgs) Handles btn_Delete_Alias.Click
        ' The alias row is kept in the table; only its filter field is set to 1, and the grid is
        ' then reloaded.
        SetDBTableValue1("T08_Aliasname", CLng(t_AN_ID.Text), "T08_Filter", 1, False)
        btn_Delete_Alias.Visible = False

        btn_Create_Alias.Text = "Neuer Aliasname"
        btn_Create_Alias.Tag = 0
        t_NeuerAlias.Text = ""
        t_NeuerAlias.Visible = False
        ' Resetting the alias ID to 0 makes the next alias save create a new record.
        t_AN_ID.Text = "0"

        Load_AliasnamenListe(dgv_OrtAliase, en_TX_Typ.Ort, CLng(t_LOC_ID.Text))
    End Sub

    Private Sub Any_TextChanged(sender As Object, e As EventArgs) Handles t_Custom1.TextChanged, t_Custom2.TextChanged, t_Custom3.TextChanged, t_Custom4.TextChanged, t_Türen.TextChanged, _
        t_ProfilEinwohnerMaterial.TextChanged, t_Möblierung.TextChanged, t_Material.TextChanged, t_Licht.TextChanged, t_Fenster.TextChanged, t_UndSonst.TextChanged, t_Lage.TextChanged, _
        t_Raumlänge.TextChanged, t_Raunbreite.TextChanged, t_Raumhöhe.TextChanged, t_Raumform.TextChanged, t_Custom4Titel.TextChanged, t_Custom3Titel.TextChanged, t_Custom2Titel.TextChanged, _
        t_Custom1Titel.TextChanged, t_CharacterArchitekturStil.TextChanged, t_AusdehnungAbmessung.TextChanged, t_Bezeichnung.TextChanged, t_ArtSiedlung.TextChanged

        ' Any change in these fields marks the place as having unsaved edits; this also fires when
        ' code clears the fields.
        btn_Save_Ort.Tag = 1
    End Sub
    Private Sub Art_CheckedChanged(sender As Object, e As EventArgs) Handles rb_Bauwerk.CheckedChanged, rb_Landschaft.CheckedChanged, rb_Raum.CheckedChanged, _
                                       rb_Siedlung.CheckedChanged, rb_Weg.CheckedChanged, rb_Gewässer.CheckedChanged

        ' Ort_Loading is true while a place is being shown, so a kind set by loading keeps the
        ' loaded values; a kind picked by the user clears every descriptive field, which through
        ' Any_TextChanged marks the place as changed if a field had text.
        If Not Ort_Loading Then
            t_Lage.Text = ""
            t_ArtSiedlung.Text = ""
            t_AusdehnungAbmessung.Text = ""
            t_CharacterArchitekturStil.Text = ""
            t_ProfilEinwohnerMaterial.Text = ""

            t_Custom1.Text = ""
            t_Custom2.Text = ""
            t_Custom3.Text = ""
            t_Custom4.Text = ""

            t_Custom1Titel.Text = ""
            t_Custom2Titel.Text = ""
            t_Custom3Titel.Text = ""
            t_Custom4Titel.Text = ""

            t_Raumlänge.Text = ""
            t_Raunbreite.Text = ""
            t_Raumhöhe.Text = ""
            t_Raumform.Text = ""
            t_Material.Text = ""
            t_Möblierung.Text = ""
            t_Fenster.Text = ""
            t_Türen.Text = ""
            t_Licht.Text = ""
            t_UndSonst.Text = ""

            t_NeuerAlias.Text = ""
            t_NeuerAlias.Visible = False
        End If

        ' CheckedChanged fires for both the button losing and the button gaining the check, so
        ' each block tests that its button is the sender and now checked; only the new kind sets
        ' the labels.
        If sender.Equals(rb_Landschaft) Then
            If rb_Landschaft.Checked = True Then
                ' Landschaft, Siedlung, Bauwerk and Weg use the general panel with its labels
                ' renamed; Raum and Gewässer use the room panel.
                pan_Orte.Visible = True
                pan_Raum.Visible = False

                lbl_Lage.Text = "Lage"
                lbl_Ausdehnung.Text = "Ausdehnung"
                lbl_Charakter.Text = "Charakter"
                lbl_Profil.Text = "Profil"
                lbl_ArtSiedlung.Text = "Klima"
                lbl_Bedeutung.Visible = False
                t_Custom1Titel.Visible = True
            End If
        End If

        If sender.Equals(rb_Siedlung) Then
            If rb_Siedlung.Checked = True Then
                pan_Orte.Visible = True
                pan_Raum.Visible = False

                lbl_Lage.Text = "Lage"
                lbl_Ausdehnung.Text = "Ausdehnung"
                lbl_Charakter.Text = "Architektur"
                lbl_Profil.Text = "Einwohnerzahl"
                lbl_ArtSiedlung.Text = "Art der Siedlung"
                ' Only Siedlung shows the extra label and hides the first custom title box.
                lbl_Bedeutung.Visible = True
                t_Custom1Titel.Visible = False
            End If
        End If

        If sender.Equals(rb_Bauwerk) Then
            If rb_Bauwerk.Checked = True Then
                If CType(sender, RadioButton).Checked = True Then
                    pan_Orte.Visible = True
                    pan_Raum.Visible = False

                    lbl_Lage.Text = "Lage"
                    lbl_Ausdehnung.Text = "Abmessungen"
                    lbl_Charakter.Text = "Bauart/Stil"
                    lbl_Profil.Text = "Material"
                    lbl_ArtSiedlung.Text = "Funktion"
                    lbl_Bedeutung.Visible = False
                    t_Custom1Titel.Visible = True
                End If
            End If
        End If

        If sender.Equals(rb_Weg) Then
            If rb_Weg.Checked = True Then
                If CType(sender, RadioButton).Checked = True Then
                    pan_Orte.Visible = True
                    pan_Raum.Visible = False
                    pan_Raum.Top = 135

                    lbl_Lage.Text = "Länge"
                    lbl_Ausdehnung.Text = "Breite"
                    lbl_Charakter.Text = "Belag"
                    lbl_Profil.Text = "Richtung"
                    lbl_ArtSiedlung.Text = "Funktion"
                    lbl_Bedeutung.Visible = False
                    t_Custom1Titel.Visible = True
                End If
            End If
        End If

        ' Raum and Gewässer share the room panel's fields; Gewässer reuses them with other
        ' captions, for example Höhe becomes Tiefe and Material becomes Element.
        If sender.Equals(rb_Raum) Then
            If rb_Raum.Checked = True Then
                pan_Orte.Visible = False
                pan_Raum.Visible = True
                pan_Raum.Top = 135

                lbl_T20_Neuraum_Länge.Text = "Länge"
                lbl_T20_Neuraum_Breite.Text = "Breite"
                lbl_T20_Neuraum_Höhe.Text = "Höhe"
                lbl_T20_Neuraum_Form.Text = "Grundriss/Form"
                lbl_T20_Neuraum_Material.Text = "Material"
                lbl_T20_Neuraum_Möblierung.Text = "Möblierung"
                lbl_T20_Neuraum_Fenster.Text = "Fenster"
                lbl_T20_Neuraum_Türen.Text = "Türen"
                lbl_T20_Neuraum_Licht.Text = "Licht"
                lbl_T20_Neuraum_Material.Visible = True
                lbl_T20_Neuraum_Möblierung.Visible = True
                lbl_T20_Neuraum_Fenster.Visible = True
                lbl_T20_Neuraum_Türen.Visible = True
                lbl_T20_Neuraum_Licht.Visible = True
            End If
        End If

        If sender.Equals(rb_Gewässer) Then
            If rb_Gewässer.Checked = True Then
                If CType(sender, RadioButton).Checked = True Then
                    pan_Orte.Visible = False
                    pan_Raum.Visible = True
                    pan_Raum.Top = 135

                    lbl_T20_Neuraum_Länge.Text = "Länge"
                    lbl_T20_Neuraum_Breite.Text = "Breite"
                    lbl_T20_Neuraum_Höhe.Text = "Tiefe"
                    lbl_T20_Neuraum_Form.Text = "Form"
                    lbl_T20_Neuraum_Material.Text = "Element"
                    lbl_T20_Neuraum_Möblierung.Text = "Farbe"
                    lbl_T20_Neuraum_Fenster.Text = "Zyklen"
                    lbl_T20_Neuraum_Türen.Text = "Quelle"
                    lbl_T20_Neuraum_Licht.Text = "Mündung"
                    lbl_T20_Neuraum_Material.Visible = True
                    lbl_T20_Neuraum_Möblierung.Visible = True
                    lbl_T20_Neuraum_Fenster.Visible = True
                    lbl_T20_Neuraum_Türen.Visible = True
                    lbl_T20_Neuraum_Licht.Visible = True
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Handles no event itself; the sender must be a Button in the place strip whose Tag holds the
    ''' index of the place to show.
    ''' </summary>
    Public Sub Ort_Click(sender As Object, e As EventArgs)
        Dim ClickedObj As Button = CType(sender, Button)
        Dim ctrl As Button
        Dim LOC_ArrayIdx As Integer = CInt(ClickedObj.Tag)

        ' With unsaved edits and a Yes answer, the current place is saved and its cached entry in
        ' Dyn_Orte(ActOrtIndex) is refreshed from the form before switching.
        If CByte(btn_Save_Ort.Tag) = 1 Then
            If MsgBox("Du hast Daten dieses Ortes verändert. Möchtest Du diese Änderungen speichern?", vbYesNo, "Sicherheitsnachfrage") = vbYes Then

                If Save_Ort() Then
                    With Dyn_Orte(ActOrtIndex)
                        .Bezeichnung = t_Bezeichnung.Text
                        ' Each kind radio button maps to the number stored in .Art as written
                        ' here: Landschaft 0, Siedlung 1, Bauwerk 3, Raum 4, Gewässer 5, Weg 6.
                        If rb_Landschaft.Checked Then .Art = 0
                        If rb_Siedlung.Checked Then .Art = 1
                        If rb_Bauwerk.Checked Then .Art = 3
                        If rb_Raum.Checked Then .Art = 4
                        If rb_Gewässer.Checked Then .Art = 5
                        If rb_Weg.Checked Then .Art = 6
                        .Lage = t_Lage.Text
                        ' The text box t_ArtSiedlung is stored in the cache field .Land.
                        .Land = t_ArtSiedlung.Text
                        .AusdehnungAbmessung = t_AusdehnungAbmessung.Text
                        .CharakterArchitekturStil = t_CharacterArchitekturStil.Text
                        .ProfilEinwohnerMaterial = t_ProfilEinwohnerMaterial.Text

                        .Raumlänge = t_Raumlänge.Text
                        .Raunbreite = t_Raunbreite.Text
                        .Raumhöhe = t_Raumhöhe.Text
                        .Raumform = t_Raumform.Text
                        .Material = t_Material.Text
                        .Möblierung = t_Möblierung.Text
                        .Fenster = t_Fenster.Text
                        .Türen = t_Türen.Text
                        .Licht = t_Licht.Text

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

                        ' The cached entry matches the saved record again, so its change flag is
                        ' cleared.
                        .HasChanged = False
                    End With
                    Load_OrteListe(Form_Schreibtisch.t_PRJ_ID.Text, Form_Schreibtisch.dgv_Orte)
                Else
                    ' The save failed: the place stays shown with its edits.
                    Exit Sub
                End If
            End If
        End If

        ' The clicked button is coloured as the active place and all others in the strip are
        ' greyed out before the new place is loaded.
        For Each ctrl In pan_Buttons.Controls
            If ClickedObj.Equals(ctrl) Then
                ctrl.BackColor = Col_Orte
                ctrl.ForeColor = Color.Black
            Else
                ctrl.BackColor = Col_Undefined
                ctrl.ForeColor = Color.Gray
            End If
        Next

        Call Show_Ort(LOC_ArrayIdx)
    End Sub

    Private Sub Beziehungen_Click(sender As Object, e As EventArgs) Handles btn_Dinge.Click, btn_Orte.Click, btn_Charaktere.Click
        Dim R As Integer = 0
        Dim C As Integer = 0
        Dim I As Integer = 0

        ' Each category button loads the relations of this place to its category into the same
        ' grid; a border of 1 on the clicked button marks which list is shown, and the others get
        ' 0.
        If sender.Equals(btn_Charaktere) Then
            Load_Beziehungen(en_Beziehung.Ort, CLng(t_LOC_ID.Text), en_Beziehung.Charakter, dgv_Beziehungen, R, C, I)

            btn_Charaktere.BackColor = Col_Charaktere
            btn_Charaktere.FlatAppearance.BorderSize = 1
            btn_Orte.BackColor = Col_Orte
            btn_Orte.FlatAppearance.BorderSize = 0
            btn_Dinge.BackColor = Col_Dinge
            btn_Dinge.FlatAppearance.BorderSize = 0
        End If

        If sender.Equals(btn_Orte) Then
            Load_Beziehungen(en_Beziehung.Ort, CLng(t_LOC_ID.Text), en_Beziehung.Ort, dgv_Beziehungen, R, C, I)

            btn_Charaktere.BackColor = Col_Charaktere
            btn_Charaktere.FlatAppearance.BorderSize = 0
            btn_Orte.BackColor = Col_Orte
            btn_Orte.FlatAppearance.BorderSize = 1
            btn_Dinge.BackColor = Col_Dinge
            btn_Dinge.FlatAppearance.BorderSize = 0
        End If

        If sender.Equals(btn_Dinge) Then
            Load_Beziehungen(en_Beziehung.Ort, CLng(t_LOC_ID.Text), en_Beziehung.Ding, dgv_Beziehungen, R, C, I)

            btn_Charaktere.BackColor = Col_Charaktere
            btn_Charaktere.FlatAppearance.BorderSize = 0
            btn_Orte.BackColor = Col_Orte
            btn_Orte.FlatAppearance.BorderSize = 0
            btn_Dinge.BackColor = Col_Dinge
            btn_Dinge.FlatAppearance.BorderSize = 1
        End If
    End Sub
    Private Sub dgv_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Beziehungen.CellDoubleClick
        Dim R_ID As Long
        Dim DataRow As Integer = e.RowIndex
        Dim DataCol As Integer = e.ColumnIndex

        If DataRow >= 0 Then
            ' Column 0 holds the relation ID, which is loaded into the relation dialog together
            ' with this place's name and ID.
            R_ID = CLng(dgv_Beziehungen.Rows(DataRow).Cells(0).Value) ' T07_ID

            Clear_BeziehungMask(t_Bezeichnung.Text, 1, CLng(t_LOC_ID.Text), R_ID)
            Load_Beziehung(CStr(t_Bezeichnung.Text), CLng(R_ID))

            Form_Beziehung.ShowDialog()

            ' After the dialog the list is reloaded by clicking again the category button whose
            ' border of 1 marks the list shown.
            If btn_Charaktere.FlatAppearance.BorderSize = 1 Then btn_Charaktere.PerformClick()
            If btn_Orte.FlatAppearance.BorderSize = 1 Then btn_Orte.PerformClick()
            If btn_Dinge.FlatAppearance.BorderSize = 1 Then btn_Dinge.PerformClick()
        End If
    End Sub
    Private Sub btn_Create_Beziehung_Click(sender As Object, e As EventArgs) Handles btn_Create_Beziehung.Click
        ' Relation ID 0 prepares the dialog for a new relation of this place.
        Clear_BeziehungMask(t_Bezeichnung.Text, 1, CLng(t_LOC_ID.Text), 0)
        With Form_Beziehung
            ' The dialog is placed at a fixed offset from this window.
            .Top = Me.Top + 360
            .Left = Me.Left + 210
            ' Tag is reset to 0 before the dialog so that, if it does not set a category, no list
            ' is reloaded; 1, 2 and 3 reload the character, place or thing list.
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

    Private Sub btn_Delete_Ort_Click(sender As Object, e As EventArgs) Handles btn_Delete_Ort.Click
        Dim Msg As String

        If MsgBox("Möchtest Du diesen Ort wirklich löschen?", vbYesNo, "Sicherheitsnachfrage") = vbYes Then
            ' Delete_Ort returns a message, which is shown to admins only after the form has
            ' closed.
            Msg = Delete_Ort(CLng(Form_Schreibtisch.t_PRJ_ID.Text), CLng(t_LOC_ID.Text))

            Load_OrteListe(Form_Schreibtisch.t_PRJ_ID.Text, Form_Schreibtisch.dgv_Orte)
            Find_Datenbankobjekte()
            ' The flag is cleared so closing does not offer to save the place just deleted.
            btn_Save_Ort.Tag = 0
            Call Me.Close()

            If AdminMode Then Call MsgBox(Msg)
        End If
    End Sub
#End Region

#Region "Album"
    Private Sub btn_Album_Orte_Click(sender As Object, e As EventArgs) Handles btn_Album_Orte.Click
        ' The album caption is "Ort " followed by the place name, and the album is keyed by the
        ' place type and ID.
        Show_Album("Ort " & t_Bezeichnung.Text, en_TX_Typ.Ort, CLng(t_LOC_ID.Text))
    End Sub
#End Region

#Region "Hilfsfunktionen"
    Private Sub btn_ShiftPanel_Click(sender As Object, e As EventArgs) Handles btn_Right.Click, btn_Left.Click
        Dim I As Integer = 0
        ' Scrolls the strip of place buttons by moving every button 120 pixels right or left.
        For Each ctrl As Control In Me.pan_Buttons.Controls
            If sender.Equals(btn_Right) Then ctrl.Left += 120
            If sender.Equals(btn_Left) Then ctrl.Left -= 120
            I += 1
        Next

    End Sub

    Private Sub Tipps_Click(sender As Object, e As EventArgs) Handles lbl_Hilfe.Click
        Dim Txt As Label = CType(sender, Label)

        ' Same save-and-restore of GlobalHelp_ID as in the F1 handler, so showing help leaves the
        ' global help ID unchanged.
        LastHelp_ID = GlobalHelp_ID

        Select Case Txt.Name

            ' Only lbl_Hilfe is wired to this handler, so the general help page for this form is
            ' the only case.
            Case "lbl_Hilfe"
                LoadHelpPage(31, True, False)

        End Select

        Form_Hilfe.Show()
        GlobalHelp_ID = LastHelp_ID
    End Sub
    Private Sub Tipps_MouseEnter(sender As Object, e As EventArgs) Handles lbl_Hilfe.MouseEnter
        ' The hand cursor marks the help label as clickable while the mouse is over it.
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub Tipps_MouseLeave(sender As Object, e As EventArgs) Handles lbl_Hilfe.MouseLeave
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

End Class
