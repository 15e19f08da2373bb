' Moves spelling and hyphenation settings between stored project data and the shared TX spell
' checker on Form_Schreibtisch. Use_RechtschreibOptionen copies ignore flags from AKtPrjData and
' hyphenation limits from RSOptionen onto the checker. OpenDialog_Rechtschreibung runs it before
' opening the options dialog, so the checker holds the stored values when the dialog appears.
' Save_RechtschreibOptionen goes the other way and writes the checker's state into the joined
' T01/T44 row. Both directions find a language's hyphenation list by its position in
' HyphenationLists, and every later property access uses that index.
Imports System.IO
Imports System.Globalization
Imports ADODB
Imports DataTable = System.Data.DataTable
Imports System.ComponentModel


Module S1_RechtschreibungsOptionen
    ''' <summary>
    ''' Read-only module field evaluated once, so it keeps the SpellcheckPath value present when the
    ''' module is first used; both procedures check this file before touching hyphenation lists.
    ''' </summary>
    Private ReadOnly HypListPath As String = SpellcheckPath & "hyph_de_DE.dic"
    Public Function OpenDialog_Rechtschreibung() As Boolean
        Dim returnValue As Boolean = False
        Use_RechtschreibOptionen(Form_Schreibtisch.TxSpellCheck)
        Form_RechtschreibOptionen.ShowDialog()
        Return returnValue
    End Function
    Private Sub _RechtschreibOptionen(ByVal PRJ_ID As String)
 
    End Sub
    ''' <summary>
    ''' A missing dictionary file ends the procedure before any ignore flag is set, so the checker
    ''' keeps its previous settings in that case.
    ''' </summary>
    Public Sub Use_RechtschreibOptionen(SCO As NorvoZo.Proofing.TXSpellChecker)
        Dim Sprache As String = "de-DE"
        Dim LangRef As System.Globalization.CultureInfo = CultureInfo.GetCultureInfo(Sprache)
        Dim SpraCnt As Integer = 0 'Zähler 
        Dim Found As Boolean = False
        Dim HypList As NorvoZo.Proofing.HyphenationList
        Dim HypListFile As New IO.FileInfo(HypListPath)
        Dim Lsign As String
        If Not HypListFile.Exists Then
            Dim msg As String
            msg = "Silbentrennungs-Wörterbuch nicht im Pfad " & vbCrLf & HypListPath & vbCrLf & "gefunden!"
            MsgBox(msg, MsgBoxStyle.Exclamation, " ! ! WARNUNG ! !")
            Exit Sub
        Else
            HypList = New NorvoZo.Proofing.HyphenationList(HypListPath)
        End If


        'Übernahme der allg. Optionen
        With SCO
            ' IgnoreWord is rebuilt from zero as a bit set. Each project flag equal to 1 ORs in
            ' one IgnoreWordSettings value, and any other value leaves that bit clear;
            ' Save_RechtschreibOptionen splits the same bits back into these five columns.
            .IgnoreWord = 0
            'Wörter in Großbuchstaben ignorieren
            If AKtPrjData.T01_IgnoreUpperCase = 1 Then .IgnoreWord = .IgnoreWord Or NorvoZo.Proofing.TXSpell.IgnoreWordSettings.Uppercase
            'Wörter mit Internet- oder Netzwerkadresse ignorieren 
            If AKtPrjData.T01_IgnoreWebAdress = 1 Then .IgnoreWord = .IgnoreWord Or NorvoZo.Proofing.TXSpell.IgnoreWordSettings.InternetWebAddress
            'Wörter mit E-Mailadresse ignorieren
            If AKtPrjData.T01_IgnoreMailAdress = 1 Then .IgnoreWord = .IgnoreWord Or NorvoZo.Proofing.TXSpell.IgnoreWordSettings.EMailAddress
            'doppelte Wörter kennzeichnen
            If AKtPrjData.T01_MarkRepeatedWords = 1 Then .IgnoreWord = .IgnoreWord Or NorvoZo.Proofing.TXSpell.IgnoreWordSettings.RepeatedWords
            'Zahlen ignorieren
            If AKtPrjData.T01_IgnoreNumbers = 1 Then .IgnoreWord = .IgnoreWord Or NorvoZo.Proofing.TXSpell.IgnoreWordSettings.Numbers
            ' Only the codes 4, 8, 32 and 64 map to an IgnoreCaseSettings value; any other code,
            ' e.g. 0, leaves IgnoreCase as it was. The code is the raw integer
            ' Save_RechtschreibOptionen writes into T01_IgnoreCase.
            Select Case AKtPrjData.T01_IgnoreCase
                Case 4 : .IgnoreCase = NorvoZo.Proofing.TXSpell.IgnoreCaseSettings.Uppercase
                Case 8 : .IgnoreCase = NorvoZo.Proofing.TXSpell.IgnoreCaseSettings.MixedCase
                Case 32 : .IgnoreCase = NorvoZo.Proofing.TXSpell.IgnoreCaseSettings.NumbersWithLetter
                Case 64 : .IgnoreCase = NorvoZo.Proofing.TXSpell.IgnoreCaseSettings.SingleCharacter
            End Select
        End With

        'Sicherstellung des geladenen Hyphenation-Dictionaries vorher ermitteln 
        If SCO.HyphenationLists.Count = 0 Then
            ' With no list loaded, the German file becomes the only entry and SpraCnt stays 0
            ' pointing at it; RSOptionen.T44_Sprache is not consulted here, so the limits below go
            ' onto the German list whatever language is stored.
            SCO.HyphenationLists.Add(HypList)
            Found = True
        Else
            Select Case RSOptionen.T44_Sprache
                Case 0 : Sprache = "de-DE"
                Case 1 : Sprache = "en-EN"
                Case 2 : Sprache = "en-US"
                Case Else : Sprache = "de-DE"
            End Select
            LangRef = CultureInfo.GetCultureInfo(Sprache)
            ' The stored code picks the culture (0 German, 1 and 2 English variants, anything else
            ' German). SpraCnt counts the non-matching lists passed, giving the match's index, and
            ' GoTo stops the count there. Example: lists German, en-US with T44_Sprache 2 give
            ' SpraCnt 1. Without a match Found stays False.
            For Each HypList In SCO.HyphenationLists
                If HypList.Language.Equals(LangRef) Then
                    Found = True
                    GoTo L0
                Else
                    SpraCnt += 1
                End If
            Next
            'ermittelt jetzt Zähler 0-2
L0:
        End If


        With SCO
            If Found Then
                ' The T44 limits go onto the list at the index found; the two flag columns pass
                ' through CBool, so any nonzero value switches the option on.
                .HyphenationLists(SpraCnt).MinCharsAtWordEnd = RSOptionen.T44_ZeichenAmWortende
                .HyphenationLists(SpraCnt).MinCharsAtWordBegin = RSOptionen.T44_ZeichenAmWortanfang
                .HyphenationLists(SpraCnt).HyphenateCapitalizedWords = (CBool(RSOptionen.T44_TrennenGross))
                .HyphenationLists(SpraCnt).MinSyllablesBeforeCompoundHyphenationPoint = RSOptionen.T44_SilbenVorTrennstelle
                .HyphenationLists(SpraCnt).MinSyllablesAfterCompoundHyphenationPoint = RSOptionen.T44_SilbenNachTrennstelle
                .HyphenationLists(SpraCnt).UseOnlyCompoundHyphenationPoints = (CBool(RSOptionen.T44_TrennenKombiWorte))
            Else
                ' Reached when lists exist but none has the requested culture; the ignore settings
                ' above remain applied and only the hyphenation limits are skipped.
                Lsign = "Kein Silbentrennungs-Wörterbuch für die angeforderte Sprache (" & Sprache & ") gefunden!"
                MsgBox(Lsign, MsgBoxStyle.Exclamation, " ! ! WARNUNG ! !")
            End If
        End With

    End Sub
    ''' <summary>
    ''' Reads the checker's current state, so it must run after the dialog has changed the checker.
    ''' Unlike Use_RechtschreibOptionen, a missing dictionary file only warns and saving continues.
    ''' </summary>
    Public Sub Save_RechtschreibOptionen()
        Dim SCO As NorvoZo.Proofing.TXSpellChecker = Form_Schreibtisch.TxSpellCheck
        Dim ICase As Integer = SCO.IgnoreCase
        Dim WORD As Integer = SCO.IgnoreWord
        ' The project key comes from RSOptionen while the language filter uses
        ' AKtPrjData.T01_Sprache, so both must describe the same project for a row to be found.
        Dim PRJ_ID As Integer = RSOptionen.T44_ProjektRef
        Dim AdoRS As New ADODB.Recordset
        Dim AdoMs As New ADODB.Recordset

        Dim Sprache As String = "de-DE"
        Dim LangRef As System.Globalization.CultureInfo = CultureInfo.GetCultureInfo(Sprache)
        Dim SpraCnt As Integer = 0 'Zähler 
        Dim Found As Boolean = False
        Dim HypList As NorvoZo.Proofing.HyphenationList
        Dim HypListFile As New IO.FileInfo(HypListPath)
        Dim Lsign As String
        If Not HypListFile.Exists Then
            Dim msg As String
            msg = "Silbentrennungs-Wörterbuch nicht im Pfad " & vbCrLf & HypListPath & vbCrLf & "gefunden!"
            MsgBox(msg, MsgBoxStyle.Exclamation, " ! ! WARNUNG ! !")
        Else

            HypList = New NorvoZo.Proofing.HyphenationList(HypListPath)


        End If

        DB_OpenForWriting(False)
        ' Editing happens only when the join returns exactly one row; zero or several matches skip
        ' every write, while CloseDBCon below still runs.
        If ACC_ExecSelect("Select * from T01_Projekt, T44_SilbentrennungsOptionen where (T01_ID = " & PRJ_ID & _
                    ") and (T44_Sprache = " & AKtPrjData.T01_Sprache.ToString & ") and (T01_ID = T44_ProjektRef) and (T44_Filter = 0)", AdoMs) = 1 Then


            'Wörter in Großbuchstaben ignorieren
            If (WORD And NorvoZo.Proofing.TXSpell.IgnoreWordSettings.Uppercase) = NorvoZo.Proofing.TXSpell.IgnoreWordSettings.Uppercase Then
                ' Each bit is tested by masking: (WORD And flag) = flag stores 1, otherwise 0,
                ' mirroring the OR-building in Use_RechtschreibOptionen.
                AdoMs.Fields("T01_IgnoreUpperCase").Value = 1
            Else : AdoMs.Fields("T01_IgnoreUpperCase").Value = 0
            End If


            'Zahlen ignorieren
            If (WORD And NorvoZo.Proofing.TXSpell.IgnoreWordSettings.Numbers) = NorvoZo.Proofing.TXSpell.IgnoreWordSettings.Numbers Then
                AdoMs.Fields("T01_IgnoreNumbers").Value = 1
            Else : AdoMs.Fields("T01_IgnoreNumbers").Value = 0
            End If

            'doppelte Wörter kennzeichnen
            If (WORD And NorvoZo.Proofing.TXSpell.IgnoreWordSettings.RepeatedWords) = NorvoZo.Proofing.TXSpell.IgnoreWordSettings.RepeatedWords Then
                AdoMs.Fields("T01_MarkRepeatedWords").Value = 1
            Else : AdoMs.Fields("T01_MarkRepeatedWords").Value = 0
            End If
            'Wörter mit E-Mailadresse ignorieren
            If (WORD And NorvoZo.Proofing.TXSpell.IgnoreWordSettings.EMailAddress) = NorvoZo.Proofing.TXSpell.IgnoreWordSettings.EMailAddress Then
                AdoMs.Fields("T01_IgnoreMailAdress").Value = 1
            Else : AdoMs.Fields("T01_IgnoreMailAdress").Value = 0
            End If

            'Wörter mit Internet- oder Netzwerkadresse ignorieren 
            If (WORD And NorvoZo.Proofing.TXSpell.IgnoreWordSettings.InternetWebAddress) = NorvoZo.Proofing.TXSpell.IgnoreWordSettings.InternetWebAddress Then
                AdoMs.Fields("T01_IgnoreWebAdress").Value = 1
            Else : AdoMs.Fields("T01_IgnoreWebAdress").Value = 0
            End If


            AdoMs.Fields("T01_IgnoreCase").Value = ICase
            ' Here the language comes from the row's T01_Sprache rather than
            ' RSOptionen.T44_Sprache, with the same code-to-culture mapping and the same index
            ' search below.
            Select Case CInt(AdoMs.Fields("T01_Sprache").Value)
                Case 0 : Sprache = "de-DE"
                Case 1 : Sprache = "en-EN"
                Case 2 : Sprache = "en-US"
                Case Else : Sprache = "de-DE"
            End Select
            LangRef = CultureInfo.GetCultureInfo(Sprache)
            For Each HypList In SCO.HyphenationLists
                If HypList.Language.Equals(LangRef) Then
                    Found = True
                    GoTo L0
                Else
                    SpraCnt += 1
                End If
            Next
            'ermittelt jetzt Zähler 0-2
L0:
            If Found Then
                ' Boolean list options are stored as 1 or 0 so that CBool reads them back
                ' correctly when loading.
                AdoMs.Fields("T44_ZeichenAmWortende").Value = SCO.HyphenationLists(SpraCnt).MinCharsAtWordEnd
                AdoMs.Fields("T44_ZeichenAmWortanfang").Value = SCO.HyphenationLists(SpraCnt).MinCharsAtWordBegin
                If SCO.HyphenationLists(SpraCnt).HyphenateCapitalizedWords Then
                    AdoMs.Fields("T44_TrennenGross").Value = 1
                Else : AdoMs.Fields("T44_TrennenGross").Value = 0
                End If
                AdoMs.Fields("T44_SilbenVorTrennstelle").Value = SCO.HyphenationLists(SpraCnt).MinSyllablesBeforeCompoundHyphenationPoint
                AdoMs.Fields("T44_SilbenNachTrennstelle").Value = SCO.HyphenationLists(SpraCnt).MinSyllablesAfterCompoundHyphenationPoint
                If SCO.HyphenationLists(SpraCnt).UseOnlyCompoundHyphenationPoints Then
                    AdoMs.Fields("T44_TrennenKombiWorte").Value = 1
                Else : AdoMs.Fields("T44_TrennenKombiWorte").Value = 0
                End If
            Else
                Lsign = "Kein Silbentrennungs-Wörterbuch für die angeforderte Sprache (" & Sprache & ") gefunden!"
                MsgBox(Lsign, MsgBoxStyle.Exclamation, " ! ! WARNUNG ! !")
            End If

            ' Update runs even when no matching list was found, so the ignore flags and IgnoreCase
            ' are saved while the T44 columns keep their old values.
            AdoMs.Update()
            AdoMs.Close()
        End If
        CloseDBCon()

    End Sub


End Module
