''' <summary>
''' Holds one procedure that takes a project identifier as a string.
''' </summary>
Module S1_Entwurf


    Public Sub Load_Entwurf(PRJ_ID As String)


    End Sub

End Module
