''' <summary>
''' Provides one public entry point, Load_Sammelbox, taking a project ID.
''' </summary>
Module S1_Sammelbox
    Public Sub Load_Sammelbox(ByVal PRJ_ID As String)

    End Sub
End Module
