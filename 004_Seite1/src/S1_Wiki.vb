''' <summary>
''' Provides Load_Wiki, which takes a project ID string and a DataGridView.
''' </summary>
Module S1_Wiki

    Public Sub Load_Wiki(PRJ_ID As String, DGV As DataGridView)

    End Sub

End Module
