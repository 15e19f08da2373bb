Module S1_Wortprüfungen

    ''' <summary>
    ''' One word found in the text. StartPos is a Selection offset, not a raw index into Text (see
    ''' ParaCounter).
    ''' </summary>
    Public Structure WortlistenElement                                                                                              'Einzelner Eintrag aus der Hit-Liste
        Dim Wort As String                                                                                                          'Wort
        Dim StartPos As Integer                                                                                                     'Startposition
    End Structure

    ''' <summary>
    ''' Only indices 0 to IgnoreIdx - 1 hold loaded words; slots beyond that may be empty.
    ''' </summary>
    Private IgnoreArr() As String                                                                                                   'Liste mit Wörtern, die nicht beachtet werden sollen
    Private FüllwörterArr() As String                                                                                               'Liste mit Füllwörtern
    ''' <summary>
    ''' Counts loaded exclusion words. AusschlusslistenEinlesen resets it and ListeEinlesen advances
    ''' it.
    ''' </summary>
    Private IgnoreIdx As Integer = 0                                                                                                'Index IgnoreArr
    ''' <summary>
    ''' Counts loaded filler words. MarkFüllwörter reads only indices below it.
    ''' </summary>
    Private FüllwörterIdx As Integer = 0                                                                                            'Index Füllwörterarray
    ''' <summary>
    ''' Only a default: MarkWortwiederholungen overwrites it from tb_WordRange before every
    ''' comparison pass.
    ''' </summary>
    Public WordRange As Integer = 30                                                                                                'Anzahl bis zu wievielen Wörtern geprüft wird

    ''' <summary>
    ''' Loads one filler word per non-blank line into FüllwörterArr, starting at FüllwörterIdx. A
    ''' missing file shows a message and leaves the list as it was.
    ''' </summary>
    Private Sub FüllwörterlisteEinlesen()

        Dim FName As String = WortlistenPath & "Füllwörter.txt"                                                                     'Dateiname + Pfad zur Füllwörter-Liste

        If Not New System.IO.FileInfo(FName).Exists Then                                                                            'Datei existiert nicht
            MsgBox("Die Füllwörter-Liste ist nicht vorhanden, bitte den Support benachrichtigen!", vbOKOnly, " + INFORMATION + ")     'Fehlermeldung
            Exit Sub                                                                                                                'Exit
        End If

        Dim Lesen As New System.IO.StreamReader(FName)                                                                              'Datei öffnen

        While Lesen.EndOfStream = False                                                                                             'Alle Elemente
            Try
                Dim element As String = Lesen.ReadLine()                                                                            'Element einlesen

                ' Lines are kept untrimmed and scanned words never contain a space, so entries
                ' must be single words without surrounding spaces.
                If Trim(element) > "" Then                                                                                          'Leere Zeilen ignorieren
                    ' ReDim Preserve copies the array on every line, so load time grows with the
                    ' square of the list length.
                    ReDim Preserve FüllwörterArr(FüllwörterIdx)                                                                     'Wortliste vergrößern
                    FüllwörterArr(FüllwörterIdx) = element                                                                          'Element in Füllwörterliste übertragen
                    FüllwörterIdx += 1                                                                                              'Index vergrößern
                End If
            Catch
                ' A failing line shows a message but does not end the loop, which runs until
                ' EndOfStream.
                MsgBox("Füllwörter-Liste konnte nicht gelesen werden, bitte den Support benachrichtigen!", vbOKOnly, " + INFORMATION + ")    'Fehlermeldung
            End Try
        End While
        Lesen.Close()                                                                                                               'Datei schließen

    End Sub

    ''' <summary>
    ''' Appends the chosen list to IgnoreArr after IgnoreIdx and never clears earlier entries, so
    ''' several lists add up to one exclusion set.
    ''' </summary>
    Private Sub ListeEinlesen(Typ As Byte)                                                                                          'Typ 0=Pronomen,  Typ 1=Präpositionen,  Typ 2=Konjunktionen,  Typ 3=Artikel
        Dim WortlistenFile As String = ""                                                                                           'Dateiname für die zu lesenden Wortlisten (Präpositionen, Konjunktionen, Artikel usw.)
        Select Case Typ
            Case 0
                WortlistenFile = WortlistenPath & "Pronomen.txt"
            Case 1
                WortlistenFile = WortlistenPath & "Präpositionen.txt"
            Case 2
                WortlistenFile = WortlistenPath & "Konjunktionen.txt"
            Case 3
                WortlistenFile = WortlistenPath & "Artikel.txt"
            ' Any other Typ shows a message and adds nothing.
            Case Else
                MsgBox("Ungültiger Wert für Wortliste: " & Typ.ToString, vbOKCancel, " + INFORMATION + ")
                Exit Sub                                                                                                            'Abbruch, wenn Wortlistentyp ungültig
        End Select

        ' A missing file adds nothing and leaves lists loaded earlier in place.
        If Not New System.IO.FileInfo(WortlistenFile).Exists Then
            MsgBox("Die Ausschluss-Wortliste" & vbNewLine & vbNewLine & WortlistenFile & vbNewLine & vbNewLine & "ist nicht vorhanden, bitte den Support benachrichtigen!", vbOKOnly, " + INFORMATION + ")     'Fehlermeldung
            Exit Sub                                                                                                                'Exit
        End If

        Dim Lesen As New System.IO.StreamReader(WortlistenFile)                                                                     'Datei öffnen
        While Lesen.EndOfStream = False                                                                                             'Alle Elemente
            Try
                Dim element As String = Lesen.ReadLine()                                                                            'Element einlesen

                ' Same rule as the filler list: lines are stored untrimmed, so each entry must be
                ' a single word without surrounding spaces.
                If Trim(element) > "" Then                                                                                          'Leere Zeilen ignorieren
                    ReDim Preserve IgnoreArr(IgnoreIdx)                                                                             'Wortliste vergrößern
                    IgnoreArr(IgnoreIdx) = element                                                                                  'Element in Ignorieren übertragen
                    IgnoreIdx += 1                                                                                                  'Index vergrößern
                End If
            Catch
                MsgBox("Ausschluss-Wortliste konnte nicht gelesen werden, bitte den Support benachrichtigen!", vbOKOnly, " + INFORMATION + ")    'Fehlermeldung
            End Try
        End While
        Lesen.Close()                                                                                                               'Datei schließen

    End Sub

    ''' <summary>
    ''' Rebuilds the exclusion set from the checked boxes. It must run before
    ''' MarkWortwiederholungen, which reads IgnoreArr but never loads it.
    ''' </summary>
    Sub AusschlusslistenEinlesen()
        ' Resetting the count discards words from earlier loads, so an unchecked box takes effect
        ' on the next load.
        IgnoreIdx = 0                                                                                                               'Zeilen-Index Ignorier-Liste

        ' Starts with two empty slots; ListeEinlesen overwrites and grows the array from index 0.
        ReDim IgnoreArr(1)                                                                                                          'Array für Liste

        With Form_Wortwiederholung
            If .ch_Pronomen.Checked Then ListeEinlesen(0)
            If .ch_Präpositionen.Checked Then ListeEinlesen(1)
            If .ch_Konjunktionen.Checked Then ListeEinlesen(2)
            If .ch_Artikel.Checked Then ListeEinlesen(3)
        End With
    End Sub

    ''' <summary>
    ''' Marks words that occur again within the next WordRange non-excluded words. All existing
    ''' background colours are cleared first, including filler marks.
    ''' </summary>
    Sub MarkWortwiederholungen(ByRef TE As NorvoZo.TextControl)

        Dim pos As Integer = 0                                                                                                      'Index des Textes
        Dim wordStart As Integer = -1                                                                                               'Startposition des letzten Wortes
        Dim wordLen As Integer = 0                                                                                                  'Länge des zuletzt gefundenen Wortes
        Dim zeichen As Char                                                                                                         'Aktuelles Zeichen

        Dim Wort1 As String = ""                                                                                                    'Erstes zu prüfendes Wort
        Dim HitList() As WortlistenElement                                                                                          'Array mit allen gefundenen Wörtern
        Dim listenIdx As Integer = 0                                                                                                'Index für die HitList-Array
        Dim Wortwiederholung As Boolean = False                                                                                     'Flag für eine doppelt vorhandene Eingabe
        Dim WortwiederholungenAnzahl As Integer = 0                                                                                 'Anzahl der Wortwiederholungen
        Dim hitRunner As Integer = 0                                                                                                'Laufvarible für Durchgänge durch die HitList-Array
        Dim hit2runner As Integer = 0                                                                                               'Zweite Laufvariable

        ' Counts the CR characters passed. Subtracting it from a Text index gives the Selection
        ' offset, where a CR LF pair counts as one position. Example: in "ab" CR LF "cd ", "cd"
        ' sits at index 4 but gets StartPos 3.
        Dim ParaCounter As Integer = 0                                                                                              'Wert für Startposition, da jeder Absatzwechsel 1 zusätzliches Zeichen ausmacht

        Dim StartTime As Date = Date.Now                                                                                            'Startzeit zur Suche nach Wortwiederholungen

        If IsNothing(TE) Then Exit Sub                                                                                              'Exit, wenn kein Textelement angegeben

        With TE
            ' Clearing first keeps marks from an earlier check from mixing with this run's
            ' results.
            .Selection.Start = 0                                                                                                    'Markierungen komplett löschen
            .Selection.Length = Len(.Text)
            .Selection.TextBackColor = Color.Transparent

            ' Slot 0 stays unused. Hits are stored from index 1, so listenIdx equals the number of
            ' stored hits.
            ReDim HitList(0)                                                                                                        'Vergrößern der Hitliste

            ' Characters from index Len - 2 onward are never examined. A word is stored only when
            ' a delimiter follows it inside the scanned range.
            Do While pos < Len(.Text) - 2                                                                                           'Alle Zeichen ausser dem letzten
                zeichen = .Text(pos)                                                                                                'Einlesen eines Zeichens
                ' Only these six characters and a paragraph break end a word. Quotes, colons, dashes
                ' and tabs become part of the word.
                If zeichen = " " Or zeichen = "." Or zeichen = "," Or zeichen = ";" Or zeichen = "!" Or zeichen = "?" Or (zeichen = vbCr And wordStart >= 0) Then          'Endezeichen eines Wortes erkannt (Leerzeichen oder Satzzeichen)
                    If wordStart >= 0 Then                                                                                          'Es gibt ein Wort, das in der letzten Runde im Zeichenspeicher eingelesen wurde
                        If wordStart = 0 Then                                                                                       'Nur, wenn es sich bei dem Wort um das erste Wort handelt
                            ' Gives the same result as Mid(.Text, 1, wordLen). Mid is 1-based,
                            ' hence wordStart + 1 below.
                            Wort1 = Left(.Text, wordLen)                                                                            'Wort1 - Suchbegriff - vom Anfang des Textes bis zum Ende der aktuellen Position extrahieren
                        Else                                                                                                        'Das Wort ist irgendein Wort irgendwo im Text (weder das erste noch das letzte)
                            Wort1 = Mid(.Text, wordStart + 1, wordLen)                                                              'Extrahieren eines Wortes aus dem Gesamttext (ab dem letzten Zeichen & Zeichenanzahl)
                        End If

                        ' The flag is reused here to mean "word is excluded". It is reset before
                        ' each hit in the comparison pass.
                        Wortwiederholung = False                                                                                    'Flag für Wort auf der Ignoreliste zurücksetzen
                        For hit2runner = 0 To IgnoreIdx - 1
                            If IgnoreArr(hit2runner) = Wort1 Then                                                                   'Vergleiche Wort mit Wortlistewörtern
                                Wortwiederholung = True                                                                             'Neues Wort ist auf der Ignoreliste
                                Exit For
                            End If
                        Next

                        ' Excluded words never enter HitList, so they do not use up positions in
                        ' the WordRange window.
                        If Not Wortwiederholung Then                                                                                            'Neues Wort ist nicht auf der Ignoreliste
                            listenIdx += 1                                                                                                      'Index um 1 erhöhen
                            ReDim Preserve HitList(listenIdx)                                                                                   'Array in seiner Größe anpassen
                            HitList(listenIdx).Wort = Wort1                                                                                     'Wort übertragen

                            HitList(listenIdx).StartPos = wordStart - ParaCounter                                                               'Position des Startwortes übertragen....
                        End If
                        wordStart = -1                                                                                                          'wordStart zurücksetzen
                        wordLen = 0                                                                                                             'wordLen zurücksetzen
                        If zeichen = vbCr Then pos -= 1                                                                                         'Absatzwechsel erneut einlesen
                    End If
                ElseIf zeichen = vbCr Then                                                                                          'Enter
                    ' Expects exactly one LF after every CR and skips it together with the CR.
                    pos += 1                                                                                                            'Index um eins erhöhen, um vbLf abzuholen
                    ParaCounter += 1
                Else
                    If wordStart = -1 Then wordStart = pos                                                                              'neue Startposition merken
                    wordLen += 1                                                                                                        'Wortlänge um eins erhöhen
                End If
                pos += 1                                                                                                                'Index erhöhen
            Loop                                                                                                                        'Alle Zeichen des Textes

            ' Read once, so the checkbox state is fixed for the whole pass.
            Dim checkFlexion As Boolean = Form_Wortwiederholung.ch_Flektionen.Checked                                                   'Flag: Flektionen berücksichtigen

            ' Sets the window size: hit N is compared with hits N+1 to N+WordRange, capped at
            ' listenIdx. Example: with WordRange 30, hit 5 is checked against hits 6 to 35. A
            ' value of 0 or less leaves the inner loop empty.
            WordRange = Form_Wortwiederholung.tb_WordRange.Value

            ' The cost grows with listenIdx times WordRange, and seven times that when inflected
            ' forms are checked.
            For hitRunner = 1 To listenIdx                                                                                              'Alle Elemente der Hitliste durchsuchen
                Wort1 = HitList(hitRunner).Wort                                                                                         'erstes Wort ist Suchbegriff
                ' Records whether hit N is already coloured, so it is marked once however many
                ' later matches it has.
                Wortwiederholung = False                                                                                                'Flag: Es gibt mind. 2x ein Wort in dieser Liste

                For hit2runner = hitRunner + 1 To Math.Min(hitRunner + WordRange, listenIdx)                                            'Ab dem Element hitRunner alle nachfolgenden Wörter checken

                    If checkFlexion Then                                                                                            'Wenn Flexionen (Beugungen) berücksichtigt werden sollen
                        ' Checks only the ASCII capitals A to Z. Words starting with an umlaut or
                        ' a lowercase letter get the exact comparison below instead.
                        If Wort1(0) >= "A" And Wort1(0) <= "Z" Then                                                                 'Nur großgeschriebene Worte werden geprüft
                            ' Each of the seven CreateFlexion variants is compared. When more than
                            ' one matches the same later word, that word is coloured again with
                            ' the same colour.
                            For fr = 1 To 7
                                Dim FlexionVonWort1 As String = CreateFlexion(fr, Wort1)                                            'Berechne eine Flexion des aktuellen Wortes (erstes Wort)

                                If FlexionVonWort1 = HitList(hit2runner).Wort Then                                                  'Vergleichen der Worte mit verschiedenen Endungen.
                                    If Not Wortwiederholung Then                                                                    'Nur, wenn es noch nicht dort ist
                                        .Selection.Start = HitList(hitRunner).StartPos                                              'Cursor auf erstes Wort setzen
                                        .Selection.Length = Len(Wort1)
                                        ' Fuchsia marks the first word of an inflected match and
                                        ' Violet the later form. Exact repeats use Gainsboro.
                                        .Selection.TextBackColor = Color.Fuchsia                                                    'gesamte Phrase im Live.Text markieren
                                        Wortwiederholung = True                                                                     'dann ist es nicht die erste Wortwiederholung
                                    End If
                                    .Selection.Start = HitList(hit2runner).StartPos                                                 'Cursor auf zweites Wort setzen
                                    ' Uses the variant's length, which equals the later word's
                                    ' length because the two strings matched.
                                    .Selection.Length = Len(FlexionVonWort1)
                                    .Selection.TextBackColor = Color.Violet                                                         'ggf. Flektion markieren
                                End If
                            Next
                        Else
                            If HitList(hit2runner).Wort = Wort1 Then                                                                'ein Wort (Parameter 1) wird gesucht.
                                If Not Wortwiederholung Then                                                                        'Nur, wenn es noch nicht dort ist
                                    .Selection.Start = HitList(hitRunner).StartPos                                                  'Cursor auf erstes Wort setzen
                                    .Selection.Length = Len(Wort1)
                                    .Selection.TextBackColor = Color.Gainsboro                                                      'gesamte Phrase im Live.Text markieren

                                    Wortwiederholung = True                                                                         'dann ist es nicht die erste Wortwiederholung
                                End If
                                .Selection.Start = HitList(hit2runner).StartPos                                                     'Cursor auf zweites Wort setzen
                                .Selection.Length = Len(Wort1)
                                .Selection.TextBackColor = Color.Gainsboro                                                          'gefundenes Wort markieren
                            End If
                        End If
                    Else                                                                                                            'keine Flektionen berücksichtigen
                        If HitList(hit2runner).Wort = Wort1 Then                                                                    'ein Wort (Parameter 1) wird gesucht.
                            If Not Wortwiederholung Then                                                                            'Nur, wenn es noch nicht dort ist
                                .Selection.Start = HitList(hitRunner).StartPos                                                      'Cursor auf erstes Wort setzen
                                .Selection.Length = Len(Wort1)
                                .Selection.TextBackColor = Color.Gainsboro                                                          'gesamte Phrase im Live.Text markieren

                                Wortwiederholung = True                                                                             'dann ist es nicht die erste Wortwiederholung
                            End If
                            .Selection.Start = HitList(hit2runner).StartPos                                                         'Cursor auf zweites Wort setzen
                            .Selection.Length = Len(Wort1)
                            .Selection.TextBackColor = Color.Gainsboro                                                              'gefundenes Wort markieren
                        End If
                    End If
                Next
            Next

        End With

        Dim EndTime As Date = Date.Now                                                                                              'Endzeit zur Suche nach Wortwiederholungen
        Dim DiffTime As TimeSpan = New TimeSpan(EndTime.Ticks - StartTime.Ticks)                                                    'Benötigte Zeit
        Dim DiffInt As Int64 = Convert.ToInt64(DiffTime.TotalMilliseconds)                                                          'Millisekunden aus Zeit extrahieren

    End Sub

    ''' <summary>
    ''' Reloads the filler list on every call, then marks each listed word in orange and reports the
    ''' count in a message box. All existing highlights are cleared first, including repetition
    ''' marks.
    ''' </summary>
    Sub MarkFüllwörter(ByRef TE As NorvoZo.TextControl)

        Dim pos As Integer = 0                                                                                                              'Index des Textes
        Dim wordStart As Integer = -1                                                                                                       'Startposition des letzten Wortes
        Dim wordLen As Integer = 0                                                                                                          'Länge des zuletzt gefundenen Wortes
        Dim zeichen As Char                                                                                                                 'Aktuelles Zeichen

        Dim Wort1 As String = ""                                                                                                            'Erstes zu prüfendes Wort
        Dim HitList() As WortlistenElement                                                                                                  'Array mit allen gefundenen Füllwörtern
        Dim listenIdx As Integer = 0                                                                                                        'Index für die HitList-Array
        Dim hitRunner As Integer = 0                                                                                                        'Laufvarible für Durchgänge durch die HitList-Array
        Dim hit2runner As Integer = 0                                                                                                       'Zweite Laufvariable

        Dim ParaCounter As Integer = 0                                                                                                      'Wert für Startposition, da jeder Absatzwechsel 1 zusätzliches Zeichen ausmacht

        Dim StartTime As Date = Date.Now                                                                                                    'Startzeit zur Suche nach Füllwörtern
        Dim HitCount As Integer = 0                                                                                                         'Anzahl der gefundenen Füllwörter

        If IsNothing(TE) Then Exit Sub                                                                                                      'Exit, wenn kein Textelement angegeben

        ' Loaded before the scan because FüllwörterArr is only filled by this call.
        FüllwörterlisteEinlesen()

        With TE
            .Selection.Start = 0                                                                                                            'Markierungen komplett löschen
            .Selection.Length = Len(.Text)
            .Selection.TextBackColor = Color.Transparent

            ReDim HitList(0)                                                                                                                'Vergrößern der Hitliste

            Do While pos < Len(.Text) - 2                                                                                                   'Alle Zeichen ausser dem letzten
                zeichen = .Text(pos)                                                                                                        'Einlesen eines Zeichens
                If zeichen = " " Or zeichen = "." Or zeichen = "," Or zeichen = ";" Or zeichen = "!" Or zeichen = "?" Or (zeichen = vbCr And wordStart >= 0) Then                  'Endezeichen eines Wortes erkannt (Leerzeichen oder Satzzeichen)
                    If wordStart >= 0 Then                                                                                                  'Es gibt ein Wort, das in der letzten Runde im Zeichenspeicher eingelesen wurde
                        If wordStart = 0 Then                                                                                               'Nur, wenn es sich bei dem Wort um das erste Wort handelt
                            Wort1 = Left(.Text, wordLen)                                                                                    'Wort1 - Suchbegriff - vom Anfang des Textes bis zum Ende der aktuellen Position extrahieren
                        Else                                                                                                                'Das Wort ist irgendein Wort irgendwo im Text (weder das erste noch das letzte)
                            Wort1 = Mid(.Text, wordStart + 1, wordLen)                                                                      'Extrahieren eines Wortes aus dem Gesamttext (ab dem letzten Zeichen & Zeichenanzahl)
                        End If

                        ' Exit For stops at the first matching entry, so a word listed twice in
                        ' the file still counts once per occurrence in the text.
                        For hit2runner = 0 To FüllwörterIdx - 1
                            If FüllwörterArr(hit2runner) = Wort1 Then                                                                       'Vergleiche Wort mit Füllwörterliste
                                listenIdx += 1                                                                                              'Index um 1 erhöhen
                                ReDim Preserve HitList(listenIdx)                                                                           'Array in seiner Größe anpassen
                                HitList(listenIdx).Wort = Wort1                                                                             'Wort übertragen

                                HitList(listenIdx).StartPos = wordStart - ParaCounter                                                       'Position des Startwortes übertragen....


                                ' Always equals listenIdx, since every stored hit increments both.
                                HitCount += 1
                                Exit For
                            End If
                        Next


                        wordStart = -1                                                                                                          'wordStart zurücksetzen
                        wordLen = 0                                                                                                             'wordLen zurücksetzen
                        If zeichen = vbCr Then pos -= 1                                                                                         'Absatzwechsel erneut einlesen
                    End If
                ElseIf zeichen = vbCr Then                                                                                          'Enter
                    pos += 1                                                                                                            'Index um eins erhöhen, um vbLf abzuholen
                    ParaCounter += 1
                Else
                    If wordStart = -1 Then wordStart = pos                                                                              'neue Startposition merken
                    wordLen += 1                                                                                                        'Wortlänge um eins erhöhen
                End If
                pos += 1                                                                                                                'Index erhöhen
            Loop                                                                                                                        'Alle Zeichen des Textes

            ' With no hits nothing is marked, so the text stays cleared of highlights.
            If HitCount = 0 Then
                MsgBox("Keine Füllwörter gefunden", MsgBoxStyle.Information, "Füllwörter-Prüfung")
            Else
                ' Starts at 1 because slot 0 of HitList is never filled.
                For hitRunner = 1 To listenIdx
                    .Selection.Start = HitList(hitRunner).StartPos                                                                          'Cursor auf Wort setzen
                    .Selection.Length = Len(HitList(hitRunner).Wort)
                    .Selection.TextBackColor = Color.Orange                                                                             'Füllwort im Live.Text markieren
                Next
                MsgBox(HitCount.ToString & " Füllwörter gefunden", MsgBoxStyle.Information, "Füllwörter-Prüfung")
            End If
        End With

        Dim EndTime As Date = Date.Now                                                                                                      'Endzeit zur Suche nach Füllwörtern
        Dim DiffTime As TimeSpan = New TimeSpan(EndTime.Ticks - StartTime.Ticks)                                                            'Benötigte Zeit
        Dim DiffInt As Int64 = Convert.ToInt64(DiffTime.TotalMilliseconds)                                                                  'Millisekunden aus Zeit extrahieren
    End Sub


End Module
