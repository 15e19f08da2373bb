''' <summary>
''' Form that closes on Escape and moves focus to the next control on Enter; clicking the zoom
''' picture does nothing.
''' </summary>
Public Class Form_AlbumZoom

    Private Sub Form_Charaktere_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Me.KeyPress

        If e.KeyChar = Chr(Keys.Escape) Then
            Me.Close()
        End If

        If e.KeyChar = Chr(Keys.Enter) Then

            ' Sender is this form, so focus moves forward through tab-stop controls, including
            ' nested ones, and wraps to the first after the last.
            CType(sender, Control).SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub

    Private Sub pic_Zoom_Click(sender As Object, e As EventArgs) Handles pic_Zoom.Click

    End Sub
End Class
