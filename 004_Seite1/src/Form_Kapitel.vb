''' <summary>
''' Edits one chapter's title, summary, version, date range and colour, and controls how the dialog
''' ends. Whether anything has changed is kept in btn_Save_KapitelData.Tag, where 1 means changed
''' and 0 unchanged. Edit events and swatch clicks set it, Cancel clears it, and Closing reads it to
''' offer saving through Save_KapitelData, cancelling the close if saving fails. OpenText and
''' DialogResult record whether the load-text button ended the dialog. Shown sets
''' Form_Manuskript.KapInfoIsShown and Closing clears it.
''' </summary>
Public Class Form_Kapitel
    ''' <summary>
    ''' Reset to False on every Load and Activated, and set True only by btn_LoadText.
    ''' </summary>
    Public OpenText As Boolean = False


    ''' <summary>
    ''' Visibility follows the global AdminMode and ProgramCategory: a category of 1 or less hides
    ''' the colour and time-frame panels, and 2 or more shows them.
    ''' </summary>
    Private Sub Form_Kapitel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        t_KAP_ID.Visible = AdminMode
        t_PRJ_Ref.Visible = AdminMode
        t_KapitelTitel.Focus()
        t_KapitelTitel.SelectionStart = 0
        t_KapitelTitel.SelectionLength = 0
        pan_Farben.Visible = ProgramCategory > 1
        pan_Zeitrahmen.Visible = ProgramCategory > 1
        OpenText = False
    End Sub

    ''' <summary>
    ''' Repeats the Load setup on each activation. Changes to AdminMode or ProgramCategory made
    ''' while the form was in the background take effect, and OpenText starts False again.
    ''' </summary>
    Private Sub Form_Kapitel_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        t_KAP_ID.Visible = AdminMode
        t_PRJ_Ref.Visible = AdminMode
        t_KapitelTitel.Focus()
        t_KapitelTitel.SelectionStart = 0
        t_KapitelTitel.SelectionLength = 0
        pan_Farben.Visible = ProgramCategory > 1
        pan_Zeitrahmen.Visible = ProgramCategory > 1
        OpenText = False
    End Sub

    Private Sub Form_Kapitel_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        ' If saving fails, the close is cancelled and KapInfoIsShown stays True because the form
        ' remains open. Answering No drops the edits and lets the close go ahead without setting
        ' DialogResult.
        If CByte(btn_Save_KapitelData.Tag) = 1 Then ' File Changed ?
            If MsgBox("Du hast Daten der Kapitel-Info verändert. Sollen diese gespeichert werden ?",
                      MsgBoxStyle.YesNo, "Sicherheitsnachfrage") = MsgBoxResult.Yes Then
                If Not Save_KapitelData() Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            Form_Manuskript.KapInfoIsShown = False
        Else
            ' Reached with no pending edits, including after btn_Cancel has cleared the flag.
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Form_Manuskript.KapInfoIsShown = False
        End If

    End Sub

    Private Sub Form_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ChangeActiveWindow(e.KeyCode)



    End Sub

    Private Sub Form_Kapitel_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress

        ' Close raises Closing, and its save prompt, before returning, so DialogResult is set to
        ' Cancel only afterwards.
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        End If

        If e.KeyChar = ChrW(Keys.Enter) Then
            ' if Enter given, then jump to next Field
            CType(sender, Control).SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If

    End Sub

    Private Sub Form_Kapitel_HelpRequested(sender As Object, hlpevent As HelpEventArgs) Handles Me.HelpRequested

        ' Stores the current GlobalHelp_ID in LastHelp_ID and restores it after showing the help
        ' window, so opening help here leaves the global help id unchanged.
        LastHelp_ID = GlobalHelp_ID
        LoadHelpPage(17, True, False)
        Form_Hilfe.Show()
        GlobalHelp_ID = LastHelp_ID
    End Sub

    Private Sub nud_Kapitel_ValueChanged(sender As Object, e As EventArgs)

        Call GetMaxKapitelNr(t_PRJ_Ref.Text)

    End Sub

    Private Sub pan_ColorSelect_MouseUp(sender As Object, e As MouseEventArgs) Handles pan_KapCol_10.MouseUp,
                                                                                       pan_KapCol_9.MouseUp,
                                                                                       pan_KapCol_8.MouseUp,
                                                                                       pan_KapCol_7.MouseUp,
                                                                                       pan_KapCol_6.MouseUp,
                                                                                       pan_KapCol_5.MouseUp,
                                                                                       pan_KapCol_4.MouseUp,
                                                                                       pan_KapCol_3.MouseUp,
                                                                                       pan_KapCol_2.MouseUp,
                                                                                       pan_KapCol_1.MouseUp
        ' First gives all ten swatches a flat single border, then makes the clicked one sunken, so
        ' exactly one looks selected. Clicking pan_KapCol_4 leaves swatches 1 to 3 and 5 to 10
        ' FixedSingle and makes 4 Fixed3D.
        For j As Int16 = 1 To 10

            Select Case j
                Case 1
                    pan_KapCol_1.BorderStyle = BorderStyle.FixedSingle
                Case 2
                    pan_KapCol_2.BorderStyle = BorderStyle.FixedSingle
                Case 3
                    pan_KapCol_3.BorderStyle = BorderStyle.FixedSingle
                Case 4
                    pan_KapCol_4.BorderStyle = BorderStyle.FixedSingle
                Case 5
                    pan_KapCol_5.BorderStyle = BorderStyle.FixedSingle
                Case 6
                    pan_KapCol_6.BorderStyle = BorderStyle.FixedSingle
                Case 7
                    pan_KapCol_7.BorderStyle = BorderStyle.FixedSingle
                Case 8
                    pan_KapCol_8.BorderStyle = BorderStyle.FixedSingle
                Case 9
                    pan_KapCol_9.BorderStyle = BorderStyle.FixedSingle
                Case 10
                    pan_KapCol_10.BorderStyle = BorderStyle.FixedSingle
            End Select

        Next

        If sender.Equals(pan_KapCol_1) Then pan_KapCol_1.BorderStyle = BorderStyle.Fixed3D
        If sender.Equals(pan_KapCol_2) Then pan_KapCol_2.BorderStyle = BorderStyle.Fixed3D
        If sender.Equals(pan_KapCol_3) Then pan_KapCol_3.BorderStyle = BorderStyle.Fixed3D
        If sender.Equals(pan_KapCol_4) Then pan_KapCol_4.BorderStyle = BorderStyle.Fixed3D
        If sender.Equals(pan_KapCol_5) Then pan_KapCol_5.BorderStyle = BorderStyle.Fixed3D
        If sender.Equals(pan_KapCol_6) Then pan_KapCol_6.BorderStyle = BorderStyle.Fixed3D
        If sender.Equals(pan_KapCol_7) Then pan_KapCol_7.BorderStyle = BorderStyle.Fixed3D
        If sender.Equals(pan_KapCol_8) Then pan_KapCol_8.BorderStyle = BorderStyle.Fixed3D
        If sender.Equals(pan_KapCol_9) Then pan_KapCol_9.BorderStyle = BorderStyle.Fixed3D
        If sender.Equals(pan_KapCol_10) Then pan_KapCol_10.BorderStyle = BorderStyle.Fixed3D

        ' A colour pick counts as an edit, so closing afterwards offers to save.
        btn_Save_KapitelData.Tag = 1 ' File Changed !

    End Sub

    Private Sub btn_Save_KapitelData_Click(sender As Object, e As EventArgs) Handles btn_Save_KapitelData.Click
        ' On failure the form stays open and keeps both the edits and the changed flag.
        If Save_KapitelData() Then Me.Hide()

    End Sub

    Private Sub AnyTextChanged(sender As Object, e As EventArgs) Handles t_Version.TextChanged,
                                                                         dt_KapVon.ValueChanged,
                                                                         dt_KapBis.ValueChanged,
                                                                         t_KapitelTitel.TextChanged,
                                                                         t_Kurzfassung.TextChanged

        ' Values assigned from code raise these events too, so filling the fields marks the data
        ' as changed unless Tag is reset afterwards.
        btn_Save_KapitelData.Tag = 1 ' File Changed !

    End Sub

    Private Sub btn_LoadText_Click(sender As Object, e As EventArgs) Handles btn_LoadText.Click

        ' The result ends the dialog; Closing asks about unsaved edits first.
        OpenText = True

        ' Hides rather than closes, so the form object and its field values stay available to the
        ' code that showed it.
        DialogResult = DialogResult.OK
        Me.Hide()


    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click

        ' Clearing the flag first makes Closing skip the save prompt and set DialogResult to
        ' Cancel.
        btn_Save_KapitelData.Tag = 0

        Me.Close()

    End Sub

    Private Sub pic_Pin_UnPin_Click(sender As Object, e As EventArgs) Handles pic_PinOff.Click, pic_PinOn.Click

        ' Both icons are placed at the same position so they overlap, and only the visible one can
        ' be clicked.
        pic_PinOn.Top = 10
        pic_PinOn.Left = 382
        pic_PinOff.Top = 10
        pic_PinOff.Left = 382

        ' Clicking the pinned icon turns TopMost off, and clicking the unpinned icon keeps the
        ' form above other windows.
        If sender.Equals(pic_PinOn) Then
            Me.TopMost = False
            pic_PinOn.Visible = False
            pic_PinOff.Visible = True
        End If

        If sender.Equals(pic_PinOff) Then
            pic_PinOn.Visible = True
            pic_PinOff.Visible = False
            Me.TopMost = True
        End If

    End Sub

    Private Sub Form_Kapitel_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' Paired with the resets to False in Closing.
        Form_Manuskript.KapInfoIsShown = True

    End Sub
End Class
