''' <summary>
''' Dialog that edits a calendar's name, a pair of radio options and start and end dates. Any edit
''' sets the save button's Tag to 1. Saving calls S1_Kalender.Save_Kalender and returns OK. Deleting
''' asks first, removes the calendar whose ID is in t_CAL_ID and also closes a visible
''' Form_Jahresübersicht. Escape or Cancel closes the form, and F1 or the question label opens help
''' page 46.
''' </summary>
Public Class Form_Kalender
    Private Sub Form_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ChangeActiveWindow(e.KeyCode)
    End Sub
    Private Sub Form_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' ChrW(27) is Escape.
        If e.KeyChar = ChrW(27) Then Close()
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Close()
    End Sub
    Private Sub Data_Changed(sender As Object, e As EventArgs) Handles t_Name.TextChanged, rb_Fiktiv.CheckedChanged, dt_Beginn.ValueChanged, dt_Ende.ValueChanged, rb_Real.CheckedChanged
        btn_Save_Kalender.Tag = 1
    End Sub

    Private Sub btn_Save_Kalender_Click(sender As Object, e As EventArgs) Handles btn_Save_Kalender.Click
        S1_Kalender.Save_Kalender()
        DialogResult = DialogResult.OK
        ' Hidden rather than closed, so the form instance and its field values remain.
        Me.Hide()
    End Sub

    Private Sub btn_Delete_Kalender_Click(sender As Object, e As EventArgs) Handles btn_Delete_Kalender.Click
        If MsgBox("Dieser Kalender und ALLE in ihm definierten Termine und Ereignisse werden gelöscht. Dieser Vorgang lässt sich nicht rückgängig machen." & vbNewLine &
                  vbNewLine &
                  "Möchtest Du das WIRKLICH tun?",
                  MsgBoxStyle.YesNo,
                  "Sicherheitsnachfrage") = MsgBoxResult.Yes Then
            ' CLng throws if t_CAL_ID holds no number.
            S1_Kalender.Delete_Kalender(CLng(t_CAL_ID.Text))
            ' Closed first: Mono enables the forms this dialog disabled only when it closes, and ignores Close on a
            ' disabled form.
            Me.Close()
            If Form_Jahresübersicht.Visible Then Form_Jahresübersicht.Close()
        End If
    End Sub

    Private Sub Form_HelpRequested(sender As Object, hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        LastHelp_ID = GlobalHelp_ID
        ' GlobalHelp_ID is saved before and restored after showing page 46, so the help call
        ' leaves it unchanged.
        LoadHelpPage(46, True, False) : Form_Hilfe.Show() : GlobalHelp_ID = LastHelp_ID
    End Sub

    Private Sub lbl_Fragen_Click(sender As Object, e As EventArgs) Handles lbl_Fragen.Click
        LastHelp_ID = GlobalHelp_ID
        LoadHelpPage(46, True, False) : Form_Hilfe.Show() : GlobalHelp_ID = LastHelp_ID
    End Sub
    Private Sub lbl_Fragen_MouseEnter(sender As Object, e As EventArgs) Handles lbl_Fragen.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub lbl_Fragen_MouseLeave(sender As Object, e As EventArgs) Handles lbl_Fragen.MouseLeave
        Me.Cursor = Cursors.Arrow
    End Sub
End Class
