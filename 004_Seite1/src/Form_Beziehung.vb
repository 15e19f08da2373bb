''' <summary>
''' Dialog for editing or deleting one relationship from a chosen source to a character, place or
''' thing. btn_Save_Beziehung.Tag serves as the change flag (1 = changed, 0 = clean). The radio
''' buttons, target combo box and description boxes set or clear it, Cancel clears it, and Closing
''' asks about saving when it is 1. Me.Tag holds the chosen target kind (0 dummy, 1 character, 2
''' place, 3 thing). Save and delete each succeed only when the shared routine returns True, and
''' then hide the form, reload all three target lists and end the dialog with OK.
''' </summary>
Public Class Form_Beziehung
    Dim LastFormHeight As Integer = 490

    Private Sub Form_Beziehung_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' The ID, reference and type fields are shown only in admin mode, but they stay on the
        ' form and are still read when deleting.
        t_Bez_ID.Visible = AdminMode
        t_ToRef.Visible = AdminMode
        t_FromRef.Visible = AdminMode
        t_FromTyp.Visible = AdminMode
    End Sub

    Private Sub Form_Projekt_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        ' prüfen ob die Beziehungsdaten verändert worden sind, und ggf. zuerst abspeichern
        If CType(btn_Save_Beziehung.Tag, Byte) = 1 Then

            ' Answering No lets the form close and drop the changes.
            If MsgBox("Du hast Daten der Beziehung(en) verändert. Sollen diese gespeichert werden ?", MsgBoxStyle.YesNo, "Sicherheitsnachfrage") = vbYes Then

                If Not S1_Beziehungen.Save_Beziehung() Then e.Cancel = True ' falls Änderungen nicht geprüft worden sind -> schließen verhindern

            End If
        End If
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        ' Clearing the flag before Close keeps the Closing handler from asking to save.
        btn_Save_Beziehung.Tag = 0
        Me.Close()
    End Sub

    Private Sub Form_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint

    End Sub

    Private Sub Form_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ChangeActiveWindow(e.KeyCode) ' so wird zwischen den forms gewechselt
    End Sub

    Private Sub Form_Projekt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        ' Escape goes through Close, so unsaved changes still trigger the save prompt.
        If e.KeyChar = Chr(Keys.Escape) Then Me.Close()
        If e.KeyChar = Chr(Keys.Return) Then
            ' Moves focus forward through tab stops, including nested controls, and wraps from the
            ' last to the first.
            DirectCast(sender, Control).SelectNextControl(Me.ActiveControl, True, True, True, True)

        End If
    End Sub

    Private Sub Form_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested

        ' The global help ID is saved before the help page loads and restored afterwards, so the
        ' caller's value survives.
        LastHelp_ID = GlobalHelp_ID
        LoadHelpPage(43, True, False)
        Form_Hilfe.Show()
        GlobalHelp_ID = LastHelp_ID
    End Sub

    ''' <summary>
    ''' CheckedChanged fires for both the button losing and the button gaining the check, so only
    ''' the checked one acts. Switching from place to thing runs this twice and ends with Tag 3.
    ''' </summary>
    Private Sub rb_Button_CheckedChanged(sender As Object, e As EventArgs) Handles rb_Ding.CheckedChanged, rb_Character.CheckedChanged, rb_Dummy.CheckedChanged, rb_Ort.CheckedChanged

        ' prüfen, welches Optionsfeld jetzt aktiv ist
        If sender.Equals(rb_Dummy) Then
            If rb_Dummy.Checked Then Me.Tag = 0
        End If
        If sender.Equals(rb_Character) Then
            If rb_Character.Checked Then
                Load_BeziehungszielListe(en_Beziehung.[Charakter])
                Me.Tag = 1
            End If
        End If

        If sender.Equals(rb_Ort) Then
            If rb_Ort.Checked Then
                Load_BeziehungszielListe(en_Beziehung.[Ort])
                Me.Tag = 2
            End If
        End If

        If sender.Equals(rb_Ding) Then
            If rb_Ding.Checked Then
                Load_BeziehungszielListe(en_Beziehung.Ding)
                Me.Tag = 3
            End If
        End If

        btn_Save_Beziehung.Tag = 1

    End Sub

    Private Sub btn_Save_Beziehung_Click(sender As Object, e As EventArgs) Handles btn_Save_Beziehung.Click

        ' If saving fails, the form stays open and the change flag keeps its value.
        If Save_Beziehung() Then

            btn_Save_Beziehung.Tag = 0
            Me.Hide() ' Formular verbergen

            Load_BeziehungszielListe(en_Beziehung.Charakter)
            Load_BeziehungszielListe(en_Beziehung.[Ort])
            Load_BeziehungszielListe(en_Beziehung.Ding)
            ' Ends the dialog (under Mono Hide alone leaves the other forms disabled); only now, as the reloads
            ' have cleared the change flag that Closing asks about.
            DialogResult = DialogResult.OK

        End If

    End Sub

    Private Sub btn_Delete_Beziehung_Click(sender As Object, e As EventArgs) Handles btn_Delete_Beziehung.Click

        ' The hidden type field must hold the enum's numeric value as text for this conversion.
        If Delete_Beziehung(t_Bez_ID.Text, t_FromRef.Text, CType(t_FromTyp.Text, en_Beziehung)) Then

            Me.Hide()

            Load_BeziehungszielListe(en_Beziehung.Charakter)
            Load_BeziehungszielListe(en_Beziehung.[Ort])
            Load_BeziehungszielListe(en_Beziehung.Ding)
            DialogResult = DialogResult.OK

        End If

    End Sub

    Private Sub cb_BeziehungZu_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb_BeziehungZu.SelectedIndexChanged, t_Beschreibung.TextChanged, t_Beschreibung2.TextChanged

        ' Index 0 counts as no target, so any description edit made then resets the flag to 0,
        ' even if a radio button had set it to 1.
        If cb_BeziehungZu.SelectedIndex > 0 Then
            btn_Save_Beziehung.Tag = 1
        Else
            btn_Save_Beziehung.Tag = 0
        End If

    End Sub
End Class
