''' <summary>
''' Formatting state lives at module level and is shared by ShowHelpPageText, PrintText and SetFont.
''' Only TTop and SumLen are reset per page, so an unclosed code such as &lt;b+&gt;, &lt;l+&gt;,
''' &lt;§+&gt; or &lt;s2&gt; carries over into the next page shown.
''' </summary>
Module EC_Hilfe
    ' THIS MODULE CONTAINS THE HELP FUNCTIONS
    Dim OutText As String
    Dim ZHeight As Integer

    ' variables to control behaviour of printing lines:
    Dim TTop As Integer = 5
    Dim LeftBorder As Integer = 5 ' Should never be less than 5 !
    Dim HSpalten As Byte = 1
    Dim PanWidth As Integer = 1000
    Dim SumLen As Integer = 0
    Dim MaxBreite As Integer = PanWidth - 20
    Dim LastBlankPos As Integer = 0
    Dim IsList As Boolean = False
    Dim IsNumber As Boolean = False
    Dim ActNumber As Integer = 1
    Dim IsComment As Boolean = False

    ' variables to control the actual font settings
    Dim FSize As Single = 11
    Dim FStyle As FontStyle = FontStyle.Regular
    Dim TFont As New Font("Calibri", FSize, FStyle)


    Public Sub PerformSearch()
        ' Startet die Volltextsuche nach dem auf Form_Hilfe
        ' in der Suchtextbox eingetragenen Text
        With Form_Hilfe
            If .t_Help_Search.Text = "" Then
                MsgBox("Kein Suchtext eingegeben.", MsgBoxStyle.Exclamation, " > FEHLENDE ODER FALSCHE EINGABE <")
                Exit Sub
            End If
        End With
        Volltextsuche(Form_Hilfe.t_Help_Search.Text)
    End Sub


    Public Sub DeleteBookmarks()
        ' löscht alle Einträge aus dem Lesezeichenpanel auf der Hilfeform
        With Form_Hilfe
            Do While .pan_Lesezeichen.Controls.Count > 0
                ' Dispose removes the control from the collection, so index 0 always reaches the
                ' next one and the loop ends when the panel is empty.
                .pan_Lesezeichen.Controls(0).Dispose()
            Loop
            ' New bookmarks start at the top again.
            .Bookmark_Top = 5
        End With
    End Sub


    Private Sub SetFont(ByVal CtrlCode As String)
        Select Case CtrlCode
            Case "<b+>" : FStyle = FStyle Or FontStyle.Bold
            ' The bit is cleared only when set, because Xor alone would switch bold on if it was
            ' already off. The same applies to italic and underline below.
            Case "<b->" : If FStyle And FontStyle.Bold Then FStyle = FStyle Xor FontStyle.Bold
            Case "<i+>" : FStyle = FStyle Or FontStyle.Italic
            Case "<i->" : If FStyle And FontStyle.Italic Then FStyle = FStyle Xor FontStyle.Italic
            Case "<u+>" : FStyle = FStyle Or FontStyle.Underline
            Case "<u->" : If FStyle And FontStyle.Underline Then FStyle = FStyle Xor FontStyle.Underline
            Case "<§+>" : IsComment = True
            Case "<§->" : IsComment = False

            Case "<l+>" : IsList = True
            Case "<l->" : IsList = False
            Case "<l#>" : IsNumber = True : ActNumber = 1
            Case "<l=>" : IsNumber = False

            Case "<11>" : FSize = 11
            Case "<12>" : FSize = 12
            Case "<14>" : FSize = 14

            Case "<s1>" : HSpalten = 1
            Case "<s2>" : HSpalten = 2
            Case "<s3>" : HSpalten = 3

            ' <xx> resets size and style only. List, numbering, comment and column settings stay
            ' as they are.
            Case "<xx>" : FSize = 11 : FStyle = FontStyle.Regular

            ' An unknown code still falls through to the font rebuild below, so rendering
            ' continues with unchanged settings.
            Case Else
                MsgBox("Ungültige Formatangabe im Rohtext: " & CtrlCode,
                       MsgBoxStyle.OkOnly)

        End Select
        TFont.Dispose()
        TFont = New Font("Calibri", FSize, FStyle)
        ' Example: <s2> gives (1000 - 20) / 2 = 490. For <s3>, 980 / 3 = 326.67 is rounded to 327
        ' on assignment to Integer.
        MaxBreite = (PanWidth - 20) / HSpalten
    End Sub


    Private Sub PrintText(ByVal HPanel As Panel, ByVal MarkSearchText As Boolean)
        Dim TSize As Size
        Dim RefSize As Size = New Size(0, 0)

        If OutText > "" Then

            ' The bullet and number prefixes are only added when the label starts near the left
            ' border. Labels continuing an item after a style change stay unprefixed and take no
            ' number; a wrapped line starts at the border again.
            If IsList And SumLen < 20 Then
                OutText = "  " + Chr(183) + "  " + OutText
            End If

            If IsNumber Then
                If SumLen < 20 Then
                    OutText = "  " + ActNumber.ToString + ".  " + OutText
                    ActNumber += 1
                End If
            End If

            Dim myLabel As Label = New Label

            TSize = TextRenderer.MeasureText(OutText, TFont, RefSize)

            With myLabel
                .AutoSize = False
                .Top = TTop
                .Left = SumLen
                .Margin = New Padding(0, 0, 0, 0)
                .Text = OutText
                ' The match is case-sensitive and per label, so a phrase split across wrapped
                ' labels is not marked. With an empty search box, Contains returns true and every
                ' label is marked.
                If MarkSearchText And OutText.Contains(Form_Hilfe.t_Help_Search.Text) Then
                    .BackColor = Color.Yellow
                Else
                    .BackColor = Color.Transparent
                End If
                If IsComment Then .ForeColor = Color.Blue Else .ForeColor = Color.Black
                .BorderStyle = BorderStyle.None
                .TabStop = False
                .TextAlign = ContentAlignment.MiddleLeft
                .Width = TSize.Width
                .Height = TSize.Height
                .Enabled = True
                ' SetFont disposes TFont on every control code, so each label needs its own copy.
                ' Otherwise it would keep a disposed font.
                .Font = TFont.Clone
            End With

            HPanel.Controls.Add(myLabel)
            ' MeasureText includes horizontal padding, so the next label starts 5 pixels before
            ' this one's measured end. Labels therefore overlap, and BringToFront keeps the later
            ' one on top.
            SumLen += (TSize.Width - 5)
            LastBlankPos = 0

            myLabel.BringToFront()

            If TSize.Height > ZHeight Then ZHeight = TSize.Height
            OutText = ""

        End If
    End Sub


    Public Sub ShowHelpPageText(ByVal RawText As String,
                            ByVal HPanel As Panel,
                            ByVal MarkSearchText As Boolean)
        ' Diese Sub übernimmt den Rohtext aus der Parameter-Variable,
        ' interpretiert die darin enthaltenden Steuercodes und
        ' gibt den entsprechend formatierten Text mit Labels in den
        ' als Pointer übergebenen Panel aus
        '
        ' Der Parameter MarkSearchText steuert, ob Suchtext, falls enthalten, markiert wird
        '
        Dim Worte() As String = {}
        Dim i, p2, strpos As Integer
        Dim TSize As Size
        Dim RefSize As Size = New Size(0, 0)

        Dim Graphic_Text As String = ""
        Dim ButtonKey As Long = 0
        Dim p As Point
        Dim Scale As Int16
        Dim myPB As PictureBox
        Dim KeyWord As String = ""

        Dim desc_string As String = ""
        Dim myLink As Label
        Dim p2Pos As Integer = 0
        Dim IsYoutubeLink As Boolean = False
        Dim TSign As String = ""

        ' clear any existing label from the panel
        Do While HPanel.Controls.Count > 0
            HPanel.Controls(0).Dispose()
        Loop
        TTop = 5
        ' Splitting on CR leaves the LF of a CRLF at the start of the next piece. It is handled as
        ' a character below and adds the paragraph spacing. The editor's text box on Mono ends lines with LF
        ' alone, so every line end is made CRLF first.
        Worte = RawText.Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf).Split(vbCr)
        SumLen = LeftBorder

        For i = 0 To Worte.Count - 1
            RawText = Worte(i)
            strpos = 0
            ' Every source line starts with a minimum height of 19 pixels; a taller label raises
            ' it in PrintText.
            OutText = "" : ZHeight = 19
            Do While strpos < Len(RawText)
                TSign = RawText(strpos)
                Select Case TSign
                    Case "<"
                        ' Steuercode entdeckt
                        Dim InText As String = Mid(RawText, strpos + 1, 4)
                        ' Pending text must be flushed with the old font before SetFont changes
                        ' it, or it would be drawn in the new style.
                        PrintText(HPanel, MarkSearchText)
                        SetFont(InText)
                        strpos += 3

                    Case "{"
                        ' eingebauter Link
                        ' es wird unterstellt, dass ein Link begonnen hat. Desc_String ist für die Linkbeschreibung,
                        ' KeyWord nimmt das Erkennungswort (Fünf Buchstaben) auf.
                        desc_string = ""
                        For p2 = strpos + 1 To Len(RawText) - 1 ' suche nach } als Endekriterium
                            If RawText(p2) = "}" Then
                                ' Ende voraus
                                KeyWord = Mid(RawText, strpos + 2, 5)
                                If KeyWord = "https" Then
                                    ' For web links the URL runs from after the brace to the first
                                    ' "#" in the whole line. The description runs to the line's
                                    ' last character minus one, so the link is expected to close
                                    ' the line.
                                    p2Pos = InStr(RawText, "#") ' finde das Trennzeichen #
                                    KeyWord = Mid(RawText, strpos + 2, p2Pos - (strpos + 2))
                                    desc_string = Mid(RawText, p2Pos + 1, Len(RawText) - p2Pos - 1)
                                    IsYoutubeLink = True
                                Else
                                    KeyWord = Mid(RawText, strpos + 2, 5)
                                    desc_string = Mid(RawText, strpos + 8, p2 - (strpos + 7))
                                    IsYoutubeLink = False
                                End If
                                ' position auf das Ende des Links ('}') schieben:
                                strpos = p2
                                Exit For
                            End If
                        Next

                        ' es wurde versucht einen Link zu definieren, also wird zuerst der bisher
                        ' ungedruckte Text mit Labels ausgegeben:
                        If OutText = "" Then
                            If IsYoutubeLink Then
                                ' ist ein youtube-Link und es ist kein Text vorher vorhanden.
                                ' Deshalb als Behelf (Video) ausgeben
                                OutText = "(Video) "
                                PrintText(HPanel, MarkSearchText)
                            End If
                        Else
                            ' es ist Text mit fontstyle <xx> ausgeschrieben, dieser wird geschrieben
                            PrintText(HPanel, MarkSearchText)
                        End If

                        ' A missing closing brace or an empty description ends rendering of the
                        ' entire page, not just this line.
                        If desc_string = "" Then
                            MsgBox("Ungültiges Format für Link: Begrenzendes } fehlt ! ")
                            Exit Sub
                        End If

                        myLink = New Label()
                        With myLink
                            .AutoSize = True
                            .Top = TTop
                            .Left = SumLen
                            .Margin = New Padding(0, 0, 0, 0)
                            .Text = desc_string
                            .BackColor = Color.Transparent
                            If IsYoutubeLink Then
                                .ForeColor = Color.DarkGreen
                            Else
                                .ForeColor = Color.DarkBlue
                            End If
                            .TabStop = False
                            .TextAlign = ContentAlignment.MiddleLeft
                            .Enabled = True
                            ' Links always use plain underline at the current size, ignoring bold
                            ' and italic.
                            .Font = New Font("Calibri", FSize, FontStyle.Underline)
                            .Cursor = Cursors.Hand
                            ' The tag holds the keyword as text. LinkLabel_Click tells web links
                            ' from page numbers by the "https" prefix.
                            .Tag = KeyWord
                        End With

                        TSize = TextRenderer.MeasureText(desc_string, myLink.Font, RefSize)

                        If SumLen + TSize.Width > MaxBreite Then
                            ' Platz reicht nicht mehr, eine Zeile tiefer neu beginnen
                            TTop = TTop + ZHeight
                            myLink.Top = TTop
                            myLink.Left = 3
                            SumLen = TSize.Width - 3
                        Else
                            SumLen = SumLen + (TSize.Width - 3)
                        End If
                        HPanel.Controls.Add(myLink)
                        myLink.BringToFront()

                        AddHandler myLink.Click, AddressOf LinkLabel_Click

                    Case "["
                        ' Button wird erkannt.
                        ' es wird unterstellt, dass ein Button beginnt. Desc_String ist für die Button-
                        ' beschreibung, ButtonKey nimmt die Erkennungsnummer (Fünf Ziffern) auf.
                        PrintText(HPanel, MarkSearchText)
                        desc_string = ""
                        For p2 = strpos + 1 To Len(RawText) - 1
                            If RawText(p2) = "]" Then
                                ' Ende voraus
                                ButtonKey = CLng(Mid(RawText, strpos + 2, 5))
                                desc_string = Mid(RawText, strpos + 8, p2 - (strpos + 7))
                                strpos = p2
                                Exit For
                            End If
                        Next

                        If desc_string = "" Then
                            MsgBox("Ungültiges Format für Button: Begrenzendes ] fehlt ! ")
                            Exit Sub
                        End If

                        Dim MyButton As Button = New Button()
                        With MyButton
                            .AutoSize = False
                            .Top = TTop - 4
                            .Left = SumLen
                            .Height = 26
                            .Text = desc_string
                            .BackColor = Color.Ivory
                            .ForeColor = Color.Navy
                            .TabStop = False
                            .TextAlign = ContentAlignment.TopCenter
                            .Enabled = True
                            .Font = New Font("Calibri", FSize, FStyle)
                            ' Keys 0 and 3 get no hand cursor, matching Button_Click, which
                            ' ignores them. Both places must be changed together.
                            If ButtonKey > 0 And ButtonKey <> 3 Then
                                .Cursor = Cursors.Hand
                            End If
                            .Tag = ButtonKey.ToString
                        End With

                        TSize = TextRenderer.MeasureText(desc_string, TFont, RefSize)
                        MyButton.Width = TSize.Width + 8
                        If SumLen + MyButton.Width > MaxBreite Then
                            ' Platz reicht nicht, zum nächsten Absatz
                            MyButton.Top = TTop + MyButton.Height - 8
                            MyButton.Left = 3
                            TTop = TTop + MyButton.Height + 1
                        End If
                        SumLen = SumLen + MyButton.Width
                        ' The row height becomes 20, so the following line clears the button.
                        ZHeight = MyButton.Height - 6

                        HPanel.Controls.Add(MyButton)
                        MyButton.BringToFront()
                        AddHandler MyButton.Click, AddressOf Button_Click

                    Case "$"
                        ' Grafikmodule werden hier bestückt, es wird unterstellt, dass
                        ' ein Grafik-Modul beginnt.
                        PrintText(HPanel, MarkSearchText)
                        myPB = New PictureBox
                        For p2 = strpos + 1 To Len(RawText) - 1
                            If RawText(p2) = "," Then
                                ' Ende des Bildpfades und Modulnames
                                Graphic_Text = Mid(RawText, strpos + 2, p2 - (strpos + 1))
                                ' Graphic format is "$path,XXXX_YYYY_SSS": four digits of X, four
                                ' of Y and three of scale, each separated by one character.
                                ' Example: ",0010_0020_050" places the picture at (10, 20) at 50
                                ' percent. The editor's placeholders must be replaced by such
                                ' numbers before the page renders.
                                p.X = Mid(RawText, p2 + 2, 4)
                                p.Y = Mid(RawText, p2 + 7, 4)
                                Scale = Mid(RawText, p2 + 12, 3)
                                Exit For
                            End If
                        Next
                        With myPB
                            .ImageLocation = Graphic_Text
                            ' The picture is placed at absolute panel coordinates and does not
                            ' move TTop or SumLen, so text flows over the area it covers.
                            .Location = p
                            .SizeMode = PictureBoxSizeMode.Zoom
                            Try
                                .Load()
                            Catch
                                MsgBox("Die Grafikdatei " & Graphic_Text & " wurde nicht im Verzeichnis gefunden!",
                                           MsgBoxStyle.Exclamation, " ! FEHLER DOKUMENTEN-ARCHIV !")
                                ' A missing image file ends rendering of the whole page.
                                Exit Sub
                            End Try
                            Dim myClientSize As New Size

                            ' Example: a 400 by 300 image at scale 50 becomes 200 by 150.
                            myClientSize.Height = .Image.Height / 100 * Scale
                            myClientSize.Width = .Image.Width / 100 * Scale
                            .ClientSize = myClientSize
                        End With
                        HPanel.Controls.Add(myPB)
                        ' A picture ends the line, so the rest of it, including the closing
                        ' dollar, is never rendered.
                        strpos = Len(RawText)

                    Case vbLf, vbCr
                        ' neuer Absatz wird erkannt. Es wird ein vertikaler Abstand eingebaut:
                        If IsList Or IsNumber Then
                            TTop = TTop + 3
                        Else
                            TTop = TTop + 5
                        End If
                        SumLen = LeftBorder

                    Case Else
                        ' jeder folgende Buchstabe des Rohtextes wird in den output-String übernommen
                        ' und nach jedem vollendeten Wort wird das Wort eingezeichnet
                        OutText = OutText + RawText(strpos)

                        ' The length recorded includes the blank, so on a wrap the blank stays at
                        ' the end of the printed part.
                        If RawText(strpos) = " " Then LastBlankPos = Len(OutText)
                        TSize = TextRenderer.MeasureText(OutText, TFont, RefSize)
                        If SumLen + TSize.Width > MaxBreite Then
                            ' Platz reicht nicht mehr, eine Zeile tiefer neu beginnen
                            Dim Remaining As String = Mid(OutText, LastBlankPos + 1, Len(OutText) - LastBlankPos)
                            OutText = Mid(OutText, 1, LastBlankPos)
                            PrintText(HPanel, MarkSearchText)
                            OutText = Remaining
                            SumLen = LeftBorder
                            LastBlankPos = 0
                            TTop = TTop + ZHeight
                            ZHeight = 18
                        End If
                End Select
                strpos += 1
            Loop
            PrintText(HPanel, MarkSearchText)
            TTop = TTop + ZHeight
        Next
    End Sub


    Public Sub LoadHelpPage(ByVal Help_ID As Integer,
                            Optional ByVal IDtoStack As Boolean = True,
                            Optional ByVal MarkSearchText As Boolean = False)
        ' Laden der Hilfeseite mit der T01_ID=Help_ID
        '
        ' Der Parameter MarkSearchText gibt an, ob Suchtexte markiert werden sollen oder nicht
        '
        Dim TRec As ADODB.Recordset = New ADODB.Recordset
        Dim TValue As Long
        Dim RawText As String

        If IDtoStack Then
            ' Once HelpPos reaches 100, each new page overwrites the top entry instead of growing
            ' the stack.
            HelpPos = Math.Min(100, HelpPos + 1)
            HelpStack(HelpPos) = Help_ID
        End If

        TValue = Help_ID

        'load text and put it to the textbox 
        With Form_Hilfe
            DB_OpenForReading(False, True)
            ' The page is shown only when the call returns 1.
            If ACC_ExecSelect("Select * from T01_Helptext where T01_ID = " & TValue, TRec) = 1 Then
                .t_Help_ID.Text = TRec.Fields("T01_ID").Value.ToString
                .lbl_Seitentitel.Text = TRec.Fields("T01_Title").Value.ToString
                RawText = TRec.Fields("T01_Text").Value.ToString
                TRec.Close()
                ShowHelpPageText(RawText, .pan_Hilfe, MarkSearchText)
            Else
                MsgBox("Hilfeseite mit ID= " & Help_ID & " nicht gefunden !",
                    MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, " # DATENBANK-FEHLER # ")
            End If
            CloseDBCon()
            ' Mono's ShowDialog disables every open form, the hidden help too, until the dialog closes; the help
            ' called from a dialog must stay usable.
            .Enabled = True
            .BringToFront()
        End With
    End Sub


    Public Sub EditHelpPage(ByVal Help_ID As String)
        Dim TRec As ADODB.Recordset = New ADODB.Recordset
        Dim TValue As Long

        ' CLng throws if the ID text is not numeric.
        TValue = CLng(Help_ID)

        'load text and put it to the textbox 
        With Form_SystemSupport
            DB_OpenForReading(False, True)
            If ACC_ExecSelect("Select * from T01_Helptext where T01_ID = " & TValue, TRec) = 1 Then
                .t_Help_ID.Text = TRec.Fields("T01_ID").Value.ToString
                .t_Help_Title.Text = TRec.Fields("T01_Title").Value.ToString
                .t_Help_Text.Text = TRec.Fields("T01_Text").Value.ToString
                TRec.Close()
            Else
                MsgBox("Hilfeseite mit ID= " & Help_ID & " nicht gefunden !",
                    MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, " # DATENBANK-FEHLER # ")
                CloseDBCon()
                Exit Sub
            End If
            CloseDBCon()
        End With
    End Sub


    Public Function SaveHelpPage(ByVal Help_ID As String) As Boolean
        ' Schreiben Helpttext aus den Textboxen des Formsystemsupport in die Datenbank
        Dim TRec As ADODB.Recordset = New ADODB.Recordset
        Dim TValue As Long

        TValue = CLng(Help_ID)
        DB_OpenForWriting(True)
        With Form_SystemSupport
            If TValue = 0 Then
                ' Hilfeseite anlegen
                TValue = CreateHilfeRec()
                If TValue = 0 Then
                    MsgBox("Es konnte kein leerer Hilfeseite-Datensatz angelegt werden!",
                            MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, " # DATENBANK-FEHLER # ")
                    Return False
                End If
            End If
            'load text and put it to the textbox 
            If ACC_ExecSelect("Select * from T01_Helptext where T01_ID = " & TValue, TRec) = 1 Then
                TRec.Fields("T01_Text").Value = .t_Help_Text.Text
                ' Every save resets T01_Parent to 0.
                TRec.Fields("T01_Parent").Value = 0
                TRec.Fields("T01_Title").Value = .t_Help_Title.Text
                TRec.Update()
                ' The new ID is written back so that a second save updates this record instead of
                ' creating another.
                .t_Help_ID.Text = TRec.Fields("T01_ID").Value.ToString
                TRec.Close()
            Else
                MsgBox("Keinen oder zu viele Datensätze gefunden !",
                       MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, " # DATENBANK-FEHLER # ")
                CloseDBCon()
                Return False
            End If
            CloseDBCon()
        End With
        Return True
    End Function


    Public Sub InsertCtrlCode(ByVal Code As String, Optional ByVal FileName As String = "")
        ' Diese Prozedur setzt Formatiercodes (Steuerzeichencodes) um den markierten Text in
        ' der Text-Box Text ein, die die Sourcetexte beinhaltet.
        ' Der Parameter Filename wird als Bild-Dateiname in den Textbausteinen für Bilder
        ' eingesetzt.
        ' Es ist zu BEACHTEN, dass eingese4zte Steuerzeichen den Text um 5 Zeichen verlängern,
        ' dadurch kommt es zu einer Verschiebung im Selektionsbereich. Sonderzeichen sind hier
        ' sehr breit. Wenn in einer zeile mehre kommen, wird es deswegen recht unzuverlässig.
        '
        Dim selstart%, sellen%
        Dim p0$ 'links vom Cursor
        Dim p1$ 'dazwischen
        Dim p2$ 'rechts vom Cursor
        Dim myBox As TextBox = Form_SystemSupport.t_Help_Text
        With myBox
            selstart = .SelectionStart
            sellen = .SelectionLength
            p0 = Left(.Text, selstart)
            p1 = Mid(.Text, selstart + 1, sellen)
            p2 = Right(.Text, Len(myBox.Text) - selstart - sellen)

            Select Case Code
                Case "normal"
                Case "link"
                    ' The 00000 key is a placeholder and must be replaced by a page number.
                    .Text = p0 + "{00000:" + p1 + "}" + p2
                Case "button"
                    .Text = p0 + "[00000:" + p1 + "]" + p2
                Case "graphic"
                    .Text = p0 + "$" + FileName + ",_PosX_,PosY,Scale%" + p1 + "$" + p2
                Case "bold"
                    .Text = p0 + "<b+>" + p1 + "<b->" + p2
                Case "italic"
                    .Text = p0 + "<i+>" + p1 + "<i->" + p2
                Case "underline"
                    .Text = p0 + "<u+>" + p1 + "<u->" + p2
                Case "comment"
                    .Text = p0 + "<§+>" + p1 + "<§->" + p2
                Case "List"
                    .Text = p0 + "<l+>" + p1 + "<l->" + p2
                Case "Numbers"
                    .Text = p0 + "<l#>" + p1 + "<l=>" + p2
                Case "FS12"
                    ' The closing code restores size 11, not whatever size was active before the
                    ' selection.
                    .Text = p0 + "<12>" + p1 + "<11>" + p2
                Case "FS14"
                    .Text = p0 + "<14>" + p1 + "<11>" + p2
            End Select
        End With
    End Sub


    Private Sub LinkLabel_Click(sender As Object, e As EventArgs)
        ' Behandelt das Ereignis, wenn auf einem Hartlink (Textlink) geklickt wurde.
        ' Wird der Text mit: https:// begonnen, dann wird der Link im Standart Webbrowser
        ' aufgerufen. ohne diese Kennung wird unterstellt, dass ein Hilfeseitentitel hinterlegt
        ' ist, der nart wird dann geöffnet
        Dim StrValue As String
        Dim Value As Integer

        Dim LinkLbl As Label = CType(sender, Label)
        StrValue = LinkLbl.Tag.ToString

        If Left(StrValue, 5) = "https" Then
            Open_Website(StrValue)
        Else
            ' Converting the tag throws for a non-numeric keyword that does not start with
            ' "https".
            Value = LinkLbl.Tag
            If Value > 9000 Then Exit Sub ' link = person, wird hier nicht behandelt
            LoadHelpPage(Value, True) ' Hilfeseite anzeigen
        End If
    End Sub


    Private Sub Button_Click(sender As Object, e As EventArgs)
        Dim Value As Integer
        Dim myButton As Button = CType(sender, Button)
        ' The tag holds the digits read by CLng in ShowHelpPageText, so it always converts.
        Value = myButton.Tag
        If Value > 9000 Then Exit Sub ' link = person, wird hier nicht behandelt
        If Value > 0 And Value <> 3 Then
            LoadHelpPage(Value, True) ' Hilfeseite anzeigen
        End If

    End Sub


    Public Sub LoadHilfeseiten()
        ' läd Titel der Hilfeseiten auf die Verwaltungsmaske für Seitenware für Admin-Anwender
        Dim TRec As ADODB.Recordset = New ADODB.Recordset
        Dim query As String = "Select T01_ID, T01_Title, T01_Text, T01_Parent from T01_Helptext order by T01_ID asc"

        DB_OpenForReading(False, True)
        ACC_ExecSelect(query, Form_SystemSupport.dgv_Hilfeseiten, Nothing)
        CloseDBCon()
    End Sub


    Public Sub Volltextsuche(ByVal Suchtext As String)
        ' läd die Liste von Hilfeseiten, deren Text das Suchargument enthält,
        ' in das Grid des Suchergebnis-Fensters
        '
        Dim TRec As ADODB.Recordset = New ADODB.Recordset
        ' Doubling single quotes keeps a quote in the search text from ending the SQL string
        ' literal.
        Dim Query As String = "Select T01_ID, T01_Title, T01_Text from T01_Helptext where T01_Text like '%" + Replace(Suchtext, "'", "''") + "%' order by T01_ID asc"

        DB_OpenForReading(False, True)
        With Form_Suchergebnis
            ACC_ExecSelect(Query, .dgv_Suchergebnis, Nothing)
            ' The result window opens to the right of the help form.
            .Top = Form_Hilfe.Top + 72
            .Left = Form_Hilfe.Left + 1020
            .Show()
        End With
        CloseDBCon()

    End Sub


    Public Sub CheckGraphicsExistence()
        ' Diese Prozedur überprüft die Hilfeseiten darauf, ob die in den als Infotexte bezeichneten Grafikpfade
        ' an denen die angegebenen Grafiken gefunden werden können
        Dim TRec As ADODB.Recordset = New ADODB.Recordset
        Dim rText As String
        Dim ID As Integer
        Dim SearchPos As Integer = 1
        Dim EndPos As Integer = -1
        Dim Offset As Integer = Len(GraphicsPath)
        Dim GrPath As String = ""
        Dim HText As String = ""
        Dim Counter As Integer = 0
        Dim NewRowNo As Integer
        Dim Msg As String = "OK"
        Dim Query As String = "Select T01_ID, T01_Title, T01_Text from T01_Helptext where T01_Text like '%$%' order by T01_ID asc"

        DB_OpenForWriting(True)
        With Form_SystemSupport
            Dim CountGrafiken As Long = ACC_ExecSelect(Query, TRec)
            If CountGrafiken > 0 Then
                .pb_CheckHilfe.Minimum = 0
                ' The maximum starts at the number of pages found, and every graphic found adds
                ' one to it. This keeps Counter, which counts graphics, from ever exceeding
                ' Maximum.
                .pb_CheckHilfe.Maximum = CountGrafiken
                Form_Suchergebnis.dgv_Suchergebnis.Rows.Clear()
                Do While Not TRec.EOF
                    .pb_CheckHilfe.Value = Counter
                    HText = ""
                    TRec.Fields("T01_Title").Value.ToString()
                    rText = TRec.Fields("T01_Text").Value.ToString()
                    ID = TRec.Fields("T01_ID").Value
                    SearchPos = 1 : EndPos = 0
                    ' Graphic entries are written as "$path,...$", so each one holds two dollar
                    ' signs. After a path is read, the next dollar found is the closing one. The
                    ' search then restarts one character past it, so it reaches the following
                    ' opening dollar.
                    Do While SearchPos > 0 And SearchPos > EndPos
                        SearchPos = InStr(SearchPos, rText, "$")
                        If SearchPos > 0 Then
                            ' Dieses Zeichen wurde gefunden, es kann also nur noch ein Teilstring sein.
                            EndPos = InStr(SearchPos + 1, rText, ",")
                            If EndPos > SearchPos Then
                                ' Eine führende Grafik wurde gefunden
                                GrPath = Mid(rText, SearchPos + 1, EndPos - SearchPos - 1)
                                ' Den Aufzählungsstring mit ID und Grafikpfad füllen:
                                Form_Suchergebnis.dgv_Suchergebnis.Rows.Add(ID, GrPath, Msg)
                                ' Ermitteln, an welcher Stelle im Grid der aktuelle Eintrag ist.
                                NewRowNo = Form_Suchergebnis.dgv_Suchergebnis.Rows.Count - 1

                                ' Überprüfen, ob der Dateipfad noch stimmt:
                                Dim img As New IO.FileInfo(GrPath)
                                If img.Exists Then
                                    ' Vergleich der ersten Zeichen (Länge des Grafikpfades):
                                    If Left(GrPath, Offset) <> GraphicsPath Then
                                        ' Grafikpfad ist anders.
                                        Form_Suchergebnis.dgv_Suchergebnis.Rows(NewRowNo).Cells(2).Value = "FALSCHER Pfad"
                                        Form_Suchergebnis.dgv_Suchergebnis.Rows(NewRowNo).DefaultCellStyle.BackColor = Color.Orange
                                    Else
                                        Form_Suchergebnis.dgv_Suchergebnis.Rows(NewRowNo).DefaultCellStyle.BackColor = Color.LightGreen
                                    End If
                                Else
                                    ' Datei kann nicht geöffnet werden
                                    Form_Suchergebnis.dgv_Suchergebnis.Rows(NewRowNo).Cells(2).Value = "Grafikdatei fehlt"
                                    Form_Suchergebnis.dgv_Suchergebnis.Rows(NewRowNo).DefaultCellStyle.BackColor = Color.Tomato
                                End If

                                ' weiteres Vorkommen suchen:
                                SearchPos = InStr(SearchPos + 1, rText, "$")
                                If SearchPos > 0 Then SearchPos += 1 ' Es lag ein Anfangswinkel vor, das ist
                                ' die anfängliche Position für die netzte Suche!
                                Counter += 1
                                .pb_CheckHilfe.Maximum += 1
                                EndPos = 0
                            Else
                                SearchPos = 0 ' kein Komma mehr: keine weitere Grafik
                            End If
                        End If
                    Loop
                    TRec.MoveNext()
                    .pb_CheckHilfe.Refresh()
                Loop
            End If
        End With
        CloseDBCon()
        With Form_Suchergebnis
            .Text = "Überprüfung der Grafiklinks auf den Hilfeseiten"
            .dgv_Suchergebnis.Columns(0).Visible = True
            .lbl_Hinweistext.Text = Form_Suchergebnis.dgv_Suchergebnis.Rows.Count.ToString() &
                " Links auf Grafiken in den Hilfeseiten gefunden"
            .Width = 750
            .Show()
        End With
    End Sub

End Module
