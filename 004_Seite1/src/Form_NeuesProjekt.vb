''' <summary>
''' Copies the entered project title into the chapter manager's title box, saves the project, brings
''' a visible manuscript form to the front only if saving succeeds, then hides with OK.
''' </summary>
Public Class Form_NeuesProjekt
    Private Sub btn_SaveNewProjekt_Click(sender As Object, e As EventArgs) Handles btn_SaveNewProjekt.Click
        Form_Kapitelmanager.t_Projekttitel.Text = t_Projekttitel.Text
        If S1_Projekt.Save_Projekt() AndAlso Form_Manuskript.Visible = True Then
            Form_Manuskript.BringToFront()
        End If
        DialogResult = DialogResult.OK
        Me.Hide()
    End Sub
End Class
