''' <summary>
''' Form whose four checkboxes share an empty change handler, while its save button only hides the
''' form.
''' </summary>
Public Class Form_Wortwiederholung

    Private Sub ch_Präpositionen_CheckedChanged(sender As Object, e As EventArgs) Handles ch_Präpositionen.CheckedChanged, ch_Konjunktionen.CheckedChanged, ch_Artikel.CheckedChanged, ch_Flektionen.CheckedChanged
    End Sub

    Private Sub btn_Save_Einstellungen_Click(sender As Object, e As EventArgs) Handles btn_Save_Einstellungen.Click
        ' Hiding rather than closing keeps the form instance and its checkbox states for reuse.
        Me.Hide()
    End Sub

End Class
