Public Class Form_Ereignis
    ' +-------------------------------------------------------------------------------------+
    ' ! Maske zum Anlegen, Bearbeiten und Löschen eines Ereignisses (Daten: S1_Ereignis)     !
    ' +-------------------------------------------------------------------------------------+

    Private Sub Form_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ChangeActiveWindow(e.KeyCode)
    End Sub

    Private Sub Form_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(27) Then Close()
    End Sub

    Private Sub Form_Ereignis_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        ' Mono's ShowDialog disables every open form, this one too once the callers have shown and hidden it, and
        ' enables them again only when the dialog is closed; the callers end it with Hide (Save_Ereignis).
        If Visible Then
            Enabled = True
            lbl_LoopHinweise.Visible = Lernmodus
        Else
            For Each OpenForm As Form In Application.OpenForms
                OpenForm.Enabled = True
            Next
            WinPos_Ereignis = Me.Location
        End If
    End Sub

    Private Sub Form_Ereignis_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Ungespeicherte Änderungen nachfragen
        If CInt(btn_Save_Ereignis.Tag) = 1 Then
            If MsgBox("Du hast das Ereignis verändert. Sollen die Änderungen gespeichert werden?",
                      MsgBoxStyle.YesNo, "Sicherheitsnachfrage") = MsgBoxResult.Yes Then
                Save_Ereignis(CLng(t_ER_ID.Text))
            End If
            btn_Save_Ereignis.Tag = 0
        End If
        WinPos_Ereignis = Me.Location
    End Sub

    Private Sub Form_HelpRequested(sender As Object, hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        LastHelp_ID = GlobalHelp_ID
        LoadHelpPage(48, True, False) : Form_Hilfe.Show() : GlobalHelp_ID = LastHelp_ID
    End Sub

    Private Sub Data_Changed(sender As Object, e As EventArgs) Handles t_Ereignis.TextChanged,
                                                                      dt_StartDatum.ValueChanged, dt_EndDatum.ValueChanged,
                                                                      cb_ZeitVon.SelectedIndexChanged, cb_MinuteVon.SelectedIndexChanged,
                                                                      cb_ZeitBis.SelectedIndexChanged, cb_MinuteBis.SelectedIndexChanged,
                                                                      rb_täglich.CheckedChanged, rb_wöchentlich.CheckedChanged,
                                                                      rb_monatlich.CheckedChanged, rb_jährlich.CheckedChanged,
                                                                      rb_X_Tage.CheckedChanged, nud_X_Tage.ValueChanged,
                                                                      rb_NoEnd.CheckedChanged, rb_EndeNach.CheckedChanged,
                                                                      nud_LoopCt.ValueChanged
        If EreignisLoading Then Exit Sub
        btn_Save_Ereignis.Tag = 1
    End Sub

    Private Sub dt_StartDatum_ValueChanged(sender As Object, e As EventArgs) Handles dt_StartDatum.ValueChanged
        ' Ein Ereignis innerhalb eines Tages endet am selben Tag
        If Not rb_mehrtägig.Checked OrElse dt_EndDatum.Value < dt_StartDatum.Value Then
            dt_EndDatum.Value = dt_StartDatum.Value
        End If
    End Sub

    Private Sub Dauer_CheckedChanged(sender As Object, e As EventArgs) Handles rb_Tagesabschnitt.CheckedChanged,
                                                                              rb_ganztägig.CheckedChanged,
                                                                              rb_mehrtägig.CheckedChanged
        pan_Uhrzeit.Visible = rb_Tagesabschnitt.Checked
        pan_Enddatum.Visible = rb_mehrtägig.Checked
        ' Ganz- und mehrtägige Ereignisse werden nicht täglich wiederholt
        rb_täglich.Enabled = rb_Tagesabschnitt.Checked
        If rb_täglich.Checked And Not rb_täglich.Enabled Then rb_wöchentlich.Checked = True
        If Not rb_mehrtägig.Checked Then dt_EndDatum.Value = dt_StartDatum.Value
        If Not EreignisLoading Then btn_Save_Ereignis.Tag = 1
    End Sub

    Private Sub ch_Loop_CheckedChanged(sender As Object, e As EventArgs) Handles ch_Loop.CheckedChanged
        pan_RadioLoop.Visible = ch_Loop.Checked
        pan_RadioEndLoop.Visible = ch_Loop.Checked
        If EreignisLoading Then Exit Sub
        ' Beim Einschalten ein Intervall vorgeben
        If ch_Loop.Checked And rb_Dummy1.Checked Then
            If rb_täglich.Enabled Then rb_täglich.Checked = True Else rb_wöchentlich.Checked = True
        End If
        btn_Save_Ereignis.Tag = 1
    End Sub

    Private Sub btn_Select_Click(sender As Object, e As EventArgs) Handles btn_Select.Click
        If CInt(btn_Select.Tag) = 0 Then
            ' Auswahllisten öffnen, bisherige Beteiligte vorausgewählt
            Load_AuswahllistenBeteiligte()
        Else
            ' Auswahl übernehmen
            dgv_Beteiligte.Rows.Clear()
            For Each row As DataGridViewRow In dgv_Charaktere.SelectedRows
                dgv_Beteiligte.Rows.Add(row.Cells(0).Value, row.Cells(1).Value)
            Next
            dgv_Kapitel.Rows.Clear()
            For Each row As DataGridViewRow In dgv_Kapitelliste.SelectedRows
                dgv_Kapitel.Rows.Add(row.Cells(0).Value, row.Cells(1).Value, row.Cells(2).Value)
            Next
            If dgv_Orte.SelectedRows.Count = 1 Then
                t_Ort_ID.Text = dgv_Orte.SelectedRows(0).Cells(0).Value.ToString
                t_EreignisOrt.Text = dgv_Orte.SelectedRows(0).Cells(1).Value.ToString
            End If
            dgv_Beteiligte.Sort(dgv_Beteiligte.Columns(1), System.ComponentModel.ListSortDirection.Ascending)
            dgv_Kapitel.Sort(dgv_Kapitel.Columns(1), System.ComponentModel.ListSortDirection.Ascending)
            pan_Anzeige.Visible = True
            pan_Auswahl.Visible = False
            btn_Select.Text = "Auswahl ändern"
            btn_Select.Tag = 0
            btn_Save_Ereignis.Tag = 1
        End If
    End Sub

    Private Sub btn_Save_Ereignis_Click(sender As Object, e As EventArgs) Handles btn_Save_Ereignis.Click
        Save_Ereignis(CLng(t_ER_ID.Text))
    End Sub

    Private Sub btn_Delete_Ereignis_Click(sender As Object, e As EventArgs) Handles btn_Delete_Ereignis.Click
        Delete_Ereignis(CLng(t_ER_ID.Text), CLng(t_ERLoop_ID.Text))
    End Sub

End Class
