''' <summary>
''' Log window of the database update (Update_Datenbank in S1_DBMaintenance): AddLine writes each
''' command of the Update_DBVn steps into lb_CmdList. It stays open after the update until closed here.
''' </summary>
Public Class Form_UpdateDB

    Private Sub btn_OK_Click(sender As Object, e As EventArgs) Handles btn_OK.Click
        Me.Close()
    End Sub
End Class
