Public Class Form_Texteingabe
    ' Eingabe eines Bildtitels (Album); ein leerer Titel bricht das Einfügen ab

    Public BildTitel As String = ""

    Private Sub Form_Texteingabe_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        BildTitel = ""
        t_Eingabe.Focus()
    End Sub

    Private Sub btn_OK_Click(sender As Object, e As EventArgs) Handles btn_OK.Click
        BildTitel = Trim(t_Eingabe.Text)
        DialogResult = DialogResult.OK
        Me.Hide()
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        BildTitel = ""
        Me.Hide()
    End Sub

End Class
