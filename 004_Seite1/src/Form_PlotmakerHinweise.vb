''' <summary>
''' Windows Forms window whose OK button closes it; its Load handler does nothing.
''' </summary>
Public Class Form_PlotmakerHinweise

    Private Sub btn_OK_Click(sender As Object, e As EventArgs) Handles btn_OK.Click
        Me.Close()
    End Sub

    Private Sub Form_PlotmakerHinweise_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
