''' <summary>
''' Search dialog that marks every hit of the entered text in magenta, or replaces hits through
''' FindAndReplace. A stored start position carries over between replace clicks. It is reset to 0
''' whenever either text box changes, so an edited term is searched from position 0 again.
''' </summary>
Public Class Form_SuchenImText


    Private Sub Form_HelpRequested(sender As Object, hlpevent As HelpEventArgs) Handles MyBase.HelpRequested
        ' The global help ID is saved before loading page 5 and restored afterwards, so showing
        ' this dialog's help leaves it unchanged.
        LastHelp_ID = GlobalHelp_ID
        LoadHelpPage(5, True, False)
        Form_Hilfe.Show()
        GlobalHelp_ID = LastHelp_ID
    End Sub

    Private Sub btn_Suchen_Click(sender As Object, e As EventArgs) Handles btn_Suchen.Click
        Dim myoptions As NorvoZo.FindOptions = CType(16, NorvoZo.FindOptions)
        ' Whole-word matching ORs a second flag value into the base options.
        If ch_WholeWords.Checked Then myoptions = myoptions Or CType(64, NorvoZo.FindOptions)
        FindAndMark(t_Suchtext.Text, Color.Magenta, myoptions, False, False)

    End Sub

    Private Sub ch_Replace_CheckedChanged(sender As Object, e As EventArgs) Handles ch_Replace.CheckedChanged
        t_ErsetzenDurch.Enabled = ch_Replace.Checked
        ch_ReplaceAll.Enabled = ch_Replace.Checked
    End Sub

    Private StartPos As Integer = 0
    Private Sub btn_Ersetzen_Click(sender As Object, e As EventArgs) Handles btn_Ersetzen.Click
        ' The returned position is fed into the next click, so repeated clicks continue after the
        ' previous replacement.
        StartPos = FindAndReplace(t_Suchtext.Text, t_ErsetzenDurch.Text, ch_ReplaceAll.Checked, StartPos)

    End Sub

    Private Sub t_Suchtext_TextChanged(sender As Object, e As EventArgs) Handles t_Suchtext.TextChanged, t_ErsetzenDurch.TextChanged
        StartPos = 0
    End Sub
End Class
