Imports System.Text.RegularExpressions
Imports ADODB
Imports NorvoZo

''' <summary>
''' Suchen, Markieren und Ersetzen im Texteditor des Manuskripts; Karteikarten im Kapiteltext finden.
''' </summary>
Module S1_Suchen

    ''' <summary>Position des ersten markierten Treffers (999999 = keiner seit dem letzten Zurücksetzen).</summary>
    Public MinInPos As Integer = 999999

    '=========================================================================================
    ' Karteikarten im aktuellen Kapitel
    '=========================================================================================

    ''' <summary>
    ''' Trägt in die Listen des Manuskripts (Charaktere, Orte, Dinge) die Karteikarten des Projekts
    ''' ein, deren Name oder Aliasname im Text des aktuellen Kapitels vorkommt (ganzes Wort, ohne
    ''' Rücksicht auf Groß- und Kleinschreibung). Ausgewählte Zeilen bleiben ausgewählt.
    ''' </summary>
    Public Sub Find_Datenbankobjekte()
        Dim Kapiteltext As String
        Dim PRJ_ID As Long = CLng(Val(Form_Schreibtisch.t_PRJ_ID.Text))
        Dim CloseDBConAtEnd As Boolean = False

        If Form_Manuskript.ManEd Is Nothing Then Exit Sub
        Kapiteltext = Form_Manuskript.ManEd.Text

        If DBConIsOpen = TableLockOption.Closed Then
            DB_OpenForReading(False, False)
            CloseDBConAtEnd = True
        End If
        Fill_Trefferliste(Form_Manuskript.dgv_Charaktere, "T10_Person", "T10_Name", 10, PRJ_ID, Kapiteltext)
        Fill_Trefferliste(Form_Manuskript.dgv_Orte, "T20_Ort", "T20_Bezeichnung", 20, PRJ_ID, Kapiteltext)
        Fill_Trefferliste(Form_Manuskript.dgv_Objekte, "T30_Objekt", "T30_Bezeichnung", 30, PRJ_ID, Kapiteltext)
        If CloseDBConAtEnd Then CloseDBCon()
    End Sub

    Private Sub Fill_Trefferliste(ByVal DGV As DataGridView, ByVal Table As String, ByVal NameField As String,
                                  ByVal Datatyp As Integer, ByVal PRJ_ID As Long, ByVal Kapiteltext As String)
        Dim T As String = Left(Table, 4)
        Dim Gefunden As New SortedDictionary(Of String, Long)(StringComparer.CurrentCultureIgnoreCase)
        Dim Namen As New Dictionary(Of Long, String)
        Dim Ausgewählt As New List(Of Long)
        Dim RS As Recordset
        Dim ID As Long

        For Each row As DataGridViewRow In DGV.SelectedRows
            Ausgewählt.Add(CLng(row.Cells(0).Value))
        Next

        ' Namen der Karteikarten
        RS = Exec_Parameterabfrage("Select " & T & "ID, " & NameField & " from " & Table &
                                   " where (" & T & "ProjektRef = ?) and (" & T & "Filter = 0)", PRJ_ID)
        While Not RS.EOF
            ID = CLng(RS.Fields(T & "ID").Value)
            Namen(ID) = RS.Fields(NameField).Value.ToString
            If ImText(Kapiteltext, Namen(ID)) Then Gefunden(Namen(ID)) = ID
            RS.MoveNext()
        End While
        RS.Close()

        ' Aliasnamen
        RS = Exec_Parameterabfrage("Select T08_DataRef, T08_Bezeichnung from T08_Aliasname " &
                                   "where (T08_ProjektRef = ?) and (T08_Datatyp = ?) and (T08_Filter = 0)", PRJ_ID, Datatyp)
        While Not RS.EOF
            ID = CLng(RS.Fields("T08_DataRef").Value)
            If Namen.ContainsKey(ID) AndAlso Not Gefunden.ContainsValue(ID) Then
                If ImText(Kapiteltext, RS.Fields("T08_Bezeichnung").Value.ToString) Then Gefunden(Namen(ID)) = ID
            End If
            RS.MoveNext()
        End While
        RS.Close()

        DGV.Rows.Clear()
        For Each Eintrag As KeyValuePair(Of String, Long) In Gefunden
            DGV.Rows.Add(Eintrag.Value, Eintrag.Key)
        Next
        DGV.ClearSelection()
        For Each row As DataGridViewRow In DGV.Rows
            If Ausgewählt.Contains(CLng(row.Cells(0).Value)) Then row.Selected = True
        Next
    End Sub

    ''' <summary>Abfrage mit Werten als Parameter (je ein ? in der Reihenfolge der Werte).</summary>
    Private Function Exec_Parameterabfrage(ByVal SQL As String, ByVal ParamArray Werte() As Long) As Recordset
        Dim Cmd As New Command

        Cmd.ActiveConnection = DBConn
        Cmd.CommandText = SQL
        For i As Integer = 0 To Werte.Length - 1
            Cmd.Parameters.Append(Cmd.CreateParameter("P" & i.ToString, DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 0, Werte(i)))
        Next
        Return Cmd.Execute()
    End Function

    ' Kommt der Name als ganzes Wort im Text vor?
    Private Function ImText(ByVal Text As String, ByVal Name As String) As Boolean
        If Trim(Name) = "" Then Return False
        Return Regex.IsMatch(Text, "(?<!\w)" & Regex.Escape(Trim(Name)) & "(?!\w)", RegexOptions.IgnoreCase)
    End Function

    ''' <summary>
    ''' Öffnet die Karteikarte (Charakter, Ort oder Ding) des Projekts, deren Name oder Aliasname der
    ''' im Text ausgewählte Name ist.
    ''' </summary>
    Public Sub SuchenUndAnzeigen(ByVal Name As String)
        Dim PRJ_ID As Long = CLng(Val(Form_Schreibtisch.t_PRJ_ID.Text))
        Dim Tabellen() As String = {"T10_Person", "T20_Ort", "T30_Objekt"}
        Dim Namensfelder() As String = {"T10_Name", "T20_Bezeichnung", "T30_Bezeichnung"}
        Dim Datatypen() As Long = {10, 20, 30}
        Dim RS As Recordset
        Dim ID As Long = 0
        Dim Typ As Integer

        DB_OpenForReading(False, False)
        For Typ = 0 To 2
            Dim T As String = Left(Tabellen(Typ), 4)
            RS = Exec_Parameterabfrage("Select " & T & "ID, " & Namensfelder(Typ) & " from " & Tabellen(Typ) &
                                       " where (" & T & "ProjektRef = ?) and (" & T & "Filter = 0)", PRJ_ID)
            While Not RS.EOF And ID = 0
                If String.Compare(RS.Fields(Namensfelder(Typ)).Value.ToString, Name, True) = 0 Then ID = CLng(RS.Fields(T & "ID").Value)
                RS.MoveNext()
            End While
            RS.Close()
            If ID = 0 Then
                RS = Exec_Parameterabfrage("Select T08_DataRef, T08_Bezeichnung from T08_Aliasname " &
                                           "where (T08_ProjektRef = ?) and (T08_Datatyp = ?) and (T08_Filter = 0)", PRJ_ID, Datatypen(Typ))
                While Not RS.EOF And ID = 0
                    If String.Compare(RS.Fields("T08_Bezeichnung").Value.ToString, Name, True) = 0 Then ID = CLng(RS.Fields("T08_DataRef").Value)
                    RS.MoveNext()
                End While
                RS.Close()
            End If
            If ID > 0 Then Exit For
        Next
        CloseDBCon()

        If ID = 0 Then
            MsgBox("""" & Name & """ ist keine Karteikarte dieses Projekts.", MsgBoxStyle.Information, C_INFO)
            Exit Sub
        End If
        Select Case Typ
            Case 0 : Load_Charaktere(ID.ToString)
            Case 1 : Load_Orte(ID.ToString)
            Case 2 : Load_Objekte(ID.ToString)
        End Select
    End Sub

    ''' <summary>
    ''' Ersetzt einen Namen in allen Kapiteln des Projekts (gespeicherte Texte und die im Manuskript
    ''' geöffneten Kapitel) als ganzes Wort durch den neuen Namen. Was: Text für die Meldung, z.B.
    ''' "Der Name".
    ''' </summary>
    Public Sub ChangeNamesAllover(ByVal PRJ_ID As String, ByVal AlterName As String, ByVal NeuerName As String, ByVal Was As String)
        Dim RS As Recordset
        Dim KapTxt As String = ""
        Dim Anzahl As Integer = 0
        Dim Geöffnet As New List(Of Long)
        Dim Optionen As FindOptions = FindOptions.MatchCase Or FindOptions.WholeWord Or FindOptions.NoMessageBox
        Dim CloseDBConAtEnd As Boolean = False

        If AlterName = "" Or AlterName = NeuerName Then Exit Sub
        Form_Schreibtisch.Cursor = Cursors.WaitCursor

        ' Im Manuskript geöffnete Kapitel
        If Form_Manuskript.Visible Then
            For Each Seite As TabPage In Form_Manuskript.Tab_Kapitel.TabPages
                If TypeOf Seite.Tag Is ty_KapitelListItem Then
                    For Each ctl As Control In Seite.Controls
                        If Left(ctl.Name, 10) = "Texteditor" Then
                            Dim Ersetzt As Integer = Replace_All(CType(ctl, TextControl), AlterName, NeuerName, Optionen)
                            Dim KL As ty_KapitelListItem = CType(Seite.Tag, ty_KapitelListItem)
                            If Ersetzt > 0 Then
                                ' Marked unsaved as ActivateChangeFlag does, so that saving the manuscript keeps the new name.
                                If KL.KL_Changed = 0 Then Seite.Text = Left(Seite.Text, Len(Seite.Text) - 1) + "  *"
                                KL.KL_Changed += 1
                                Seite.Tag = KL
                                Form_Manuskript.tsbtn_Save.Enabled = True
                            End If
                            Anzahl += Ersetzt
                            Geöffnet.Add(KL.KL_ID)
                        End If
                    Next
                End If
            Next
        End If

        ' Gespeicherte Kapiteltexte
        If DBConIsOpen <> TableLockOption.ForWrite Then
            DB_OpenForWriting(False)
            CloseDBConAtEnd = True
        End If
        RS = Exec_Parameterabfrage("Select T02_ID, T02_Text from T02_Kapitel where (T02_ProjektRef = ?) and (T02_Filter = 0)", CLng(Val(PRJ_ID)))
        While Not RS.EOF
            If Not Geöffnet.Contains(CLng(RS.Fields("T02_ID").Value)) AndAlso RS.Fields("T02_Text").Value.ToString > "" Then
                With Form_ReplaceAllOver.TEX
                    .Load(RS.Fields("T02_Text").Value.ToString, StringStreamType.RichTextFormat, New LoadSettings)
                    Dim Ersetzt As Integer = Replace_All(Form_ReplaceAllOver.TEX, AlterName, NeuerName, Optionen)
                    If Ersetzt > 0 Then
                        .Save(KapTxt, StringStreamType.RichTextFormat)
                        RS.Fields("T02_Text").Value = KapTxt
                        RS.Update()
                        Anzahl += Ersetzt
                    End If
                End With
            End If
            RS.MoveNext()
        End While
        RS.Close()
        If CloseDBConAtEnd Then CloseDBCon()

        Form_Schreibtisch.Cursor = Cursors.Arrow
        MsgBox(Was & " """ & AlterName & """ wurde im Manuskript " & Anzahl.ToString & "-mal durch """ & NeuerName & """ ersetzt.",
               MsgBoxStyle.Information, C_INFO)
    End Sub

    ' Alle Vorkommen ersetzen, liefert die Anzahl
    Private Function Replace_All(ByVal TE As TextControl, ByVal Suchtext As String, ByVal Ersatz As String, ByVal Optionen As FindOptions) As Integer
        Dim Pos As Integer = 0
        Dim Anzahl As Integer = 0

        Do
            Pos = TE.Find(Suchtext, Pos, Optionen Or FindOptions.NoMessageBox)
            If Pos < 0 Then Exit Do
            TE.Selection.Text = Ersatz
            Pos += Len(Ersatz)
            Anzahl += 1
        Loop
        Return Anzahl
    End Function

    '=========================================================================================
    ' Markieren, Suchen und Ersetzen im Texteditor
    '=========================================================================================

    ''' <summary>
    ''' Hinterlegt alle Vorkommen von Suchtext im aktuellen Kapitel mit der Farbe (Transparent nimmt
    ''' die Markierung zurück). PositionBehalten: die Auswahl bleibt, sonst wird der erste Treffer
    ''' ausgewählt. OhneMeldung: keine Meldung, wenn nichts gefunden wurde.
    ''' </summary>
    Public Sub FindAndMark(ByVal Suchtext As String, ByVal Farbe As Color, ByVal Optionen As FindOptions,
                           ByVal PositionBehalten As Boolean, ByVal OhneMeldung As Boolean)
        Dim TE As TextControl = Form_Manuskript.ManEd
        Dim Pos As Integer = 0
        Dim Treffer As Integer = 0
        Dim AltStart As Integer
        Dim AltLänge As Integer

        If TE Is Nothing Or Suchtext = "" Then Exit Sub
        AltStart = TE.Selection.Start
        AltLänge = TE.Selection.Length
        If Not PositionBehalten Then MinInPos = 999999

        Do
            Pos = TE.Find(Suchtext, Pos, Optionen Or FindOptions.NoMessageBox)
            If Pos < 0 Then Exit Do
            TE.Selection.TextBackColor = Farbe
            If Pos < MinInPos Then MinInPos = Pos
            Treffer += 1
            Pos += Len(Suchtext)
        Loop

        If PositionBehalten Or Treffer = 0 Then
            TE.Selection.Start = AltStart
            TE.Selection.Length = AltLänge
        Else
            TE.Selection.Start = MinInPos
            TE.Selection.Length = Len(Suchtext)
        End If
        If Treffer = 0 And Not OhneMeldung Then
            MsgBox("""" & Suchtext & """ wurde im Text nicht gefunden.", MsgBoxStyle.Information, C_INFO)
        End If
    End Sub

    ''' <summary>Ersetzt im Texteditor alle Vorkommen von Suchtext durch Ersatz (Groß-/Kleinschreibung beachtet).</summary>
    Public Sub FindAndReplace(ByVal TE As TextControl, ByVal Suchtext As String, ByVal Ersatz As String)
        If TE Is Nothing Or Suchtext = "" Then Exit Sub
        Replace_All(TE, Suchtext, Ersatz, FindOptions.MatchCase)
    End Sub

    ''' <summary>
    ''' Suchen und Ersetzen im aktuellen Kapitel ab StartPos: ersetzt den nächsten Treffer (oder alle)
    ''' und liefert die Position, ab der weitergesucht wird (0, wenn nichts mehr gefunden wurde).
    ''' </summary>
    Public Function FindAndReplace(ByVal Suchtext As String, ByVal Ersatz As String, ByVal AlleErsetzen As Boolean, ByVal StartPos As Integer) As Integer
        Dim TE As TextControl = Form_Manuskript.ManEd
        Dim Optionen As FindOptions = FindOptions.NoMessageBox
        Dim Pos As Integer
        Dim Anzahl As Integer

        If TE Is Nothing Or Suchtext = "" Then Return 0
        If Form_SuchenImText.ch_WholeWords.Checked Then Optionen = Optionen Or FindOptions.WholeWord

        If AlleErsetzen Then
            Anzahl = Replace_All(TE, Suchtext, Ersatz, Optionen)
            ' Marked unsaved here: the editor's change handler is not attached while this dialog has the focus.
            If Anzahl > 0 Then Form_Manuskript.ActivateChangeFlag()
            MsgBox("""" & Suchtext & """ wurde " & Anzahl.ToString & "-mal ersetzt.", MsgBoxStyle.Information, C_INFO)
            Return 0
        End If

        Pos = TE.Find(Suchtext, StartPos, Optionen)
        If Pos < 0 Then
            MsgBox("""" & Suchtext & """ wurde (ab hier) nicht mehr gefunden.", MsgBoxStyle.Information, C_INFO)
            Return 0
        End If
        TE.Selection.Text = Ersatz
        Form_Manuskript.ActivateChangeFlag()
        TE.Selection.Start = Pos
        TE.Selection.Length = Len(Ersatz)
        Return Pos + Len(Ersatz)
    End Function

    ''' <summary>Sucht auf der ausgewählten Kapitelseite das Control, dessen Name mit Name beginnt.</summary>
    Public Function Find_Control(ByVal Name As String) As Control
        If Form_Manuskript.Tab_Kapitel.SelectedTab Is Nothing Then Return Nothing
        For Each ctl As Control In Form_Manuskript.Tab_Kapitel.SelectedTab.Controls
            If Left(ctl.Name, Len(Name)) = Name Then Return ctl
        Next
        Return Nothing
    End Function

    ''' <summary>Anzahl der Wörter im Text des Editors.</summary>
    Public Function CountWords(ByVal TE As TextControl) As Long
        If TE Is Nothing Then Return 0
        Return Regex.Matches(TE.Text, "\w[\w\-']*").Count
    End Function

End Module
