''' <summary>
''' Start form; its Load handler is empty and sets nothing up.
''' </summary>
Public Class Form_Start
    Private Sub Form_Start_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
