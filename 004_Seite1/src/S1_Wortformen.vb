Module S1_Wortformen

    ' Endungen der Formen 1 bis 7: das Wort selbst und seine Beugungsformen (Flexionen)
    Private ReadOnly FlexionsEndungen() As String = {"", "", "e", "en", "er", "es", "n", "s"}

    ''' <summary>
    ''' Liefert die Form Nr. fr (1 bis 7) eines Wortes: 1 ist das Wort selbst, 2 bis 7 hängen die
    ''' Endungen -e, -en, -er, -es, -n und -s an (Haus, Hause, Hausen, Hauser, Hauses, Hausn, Hauss).
    ''' </summary>
    Public Function CreateFlexion(ByVal fr As Integer, ByVal Wort As String) As String
        If fr < 1 Or fr > 7 Then Return Wort
        Return Wort & FlexionsEndungen(fr)
    End Function

End Module
