Public Class Form_Handlungsstrang
    ''' <summary>
    ''' Expanded height per month, indexed by the month label's Tag (0 to 12). Monat_Click and
    ''' lbl_Datum_Click restore a month to this height; 30 is the collapsed height.
    ''' </summary>
    Public ZoomSteps As Integer = 0
    Public ZoomBorder As Single = 10.0
    Public MonatsPanelHeights(12) As Integer
    ''' <summary>
    ''' Year shown at present, set by btn_Jahr_Click and used when jumping to the year overview or
    ''' the timeline.
    ''' </summary>
    Public AktJahr As Integer

    'Window & Keys handling
    '----------------------
    'ALT + Zahl wechselt jeweilige Window -->
    Private Sub Form_KeyDown(ByVal sender As System.Object,
                             ByVal e As System.Windows.Forms.KeyEventArgs) _
                         Handles Me.KeyDown
        S1_SystemFunctions.ChangeActiveWindow(e.KeyCode)
    End Sub

    Private Sub Form_Jahresübersicht_Load(sender As Object, e As EventArgs)
        'load nichts
    End Sub

    Private Sub Form_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
    End Sub

    'ESC = Beenden
    Private Sub Form_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' KeyPreview is on, so Escape reaches the form even when a child control has focus. Close
        ' disposes this modeless form, whereas btn_OK only hides it.
        If e.KeyChar = Chr(Keys.Escape) Then Me.Close()
    End Sub

    'Behandelt die Ausnahme, dass Ein Hilfsthema aus 2 verschiedenen Forms aufgerufen wird. Führt zur Fehlfunktion des Hilfe Buttons mancher Forms.
    Private Sub Form_HelpRequested(sender As Object, hlpevent As HelpEventArgs) Handles Me.HelpRequested
        ' Die Hilfe Funktion ruft ein anderes Hilfeform auf, dass wiederum Hilfethemen aufrufen kann. Timing!!! 
        'Das letzte Thema muss gespeichert werden und mit der Beendigung der Funktion wieder einestzen.
        S1_Definitions.LastHelp_ID = S1_Definitions.GlobalHelp_ID
        ' Show is modeless and returns at once, so the saved help id is restored while the help
        ' window is still open.
        EC_Hilfe.LoadHelpPage(80, True, False)
        Form_Hilfe.Show()
        S1_Definitions.GlobalHelp_ID = S1_Definitions.LastHelp_ID
    End Sub

    ' Schaltet den funktionsaufruf auf den Linken oder Rechten Scroll Button.
    '------------------------------------------------------------------------
    Private Sub btn_ShiftPanel_Click(ByVal sender As Object,
                                     ByVal e As EventArgs _
                                    ) Handles pic_ScrollRight.Click, pic_ScrollLeft.Click
        Dim TagID As Byte
        Dim CalObj As Button

        ' Each step moves every year button by a tenth of the button width, up to 10 x 10 steps,
        ' i.e. ten button widths per click. With a width of 80 a step is 8 px and the right stop
        ' is at 720. Integer division gives 0 px steps for widths under 10, so nothing moves.
        Dim Kalwidth As Integer = CInt(S1_Zeitstrahl.BtnBreite)
        Dim KalKorr As Integer = Kalwidth \ 10
        Dim KalendarMaximum As Integer = Math.Abs(Kalwidth * 9)
        Dim i As Integer
        Dim j As Integer
        Dim ableitung As Boolean = False
        ' ScrollButtons neben der Titelzeile funktioniert nur die ScrollLeft wenn die Zeitleiste nach rechts verschoben wurde.
        '------------------------------------------------------------------------------------------------------------------------
        If sender.Equals(pic_ScrollLeft) Then
            ' Tag 0 marks the arrow as being at its end; the opposite scroll sets it back to 1.
            If CByte(pic_ScrollLeft.Tag) = 0 Then Exit Sub

            For i = 1 To 10
                For j = 1 To 10
                    ' Every control in pan_Buttons is cast to Button and its Text is read with
                    ' CInt, so only buttons labelled with a year may be placed here.
                    For Each CalObj In Me.pan_Buttons.Controls
                        CalObj.Left += KalKorr
                        ' Wenn der Kalender angehalten hat wird der Pfeil so gesetzt dass er in die richtung zeigt in der die Zeitleiste noch
                        ' verschoben werden kann
                        '------------------------------------------------------------------------------------------------------------------
                        If CInt(CalObj.Text) = S1_Zeitstrahl.KalStart.Year And CalObj.Left >= 0 Then
                            ableitung = True
                        End If
                    Next
                    Me.pan_Buttons.Refresh()
                    If ableitung = True Then
                        Load_Grafik(pic_ScrollLeft, GraphicsPath & "ScrollEnde.png", TagID)
                        Me.pic_ScrollLeft.Tag = 0
                        Exit For
                    Else
                        ' Any step that does not hit the end leaves room to scroll back, so the
                        ' opposite arrow is enabled again.
                        Load_Grafik(pic_ScrollRight, GraphicsPath & "ScrollRechts.png", TagID)
                        Me.pic_ScrollRight.Tag = 1
                    End If
                Next
                ' The Exit For above leaves only the inner loop; this one ends the outer loop too.
                If ableitung = True Then Exit For
            Next

        ElseIf sender.Equals(pic_ScrollRight) Then
            If CByte(pic_ScrollRight.Tag) = 0 Then Exit Sub

            For i = 1 To 10
                For j = 1 To 10
                    For Each CalObj In Me.pan_Buttons.Controls
                        CalObj.Left -= KalKorr
                        ' Wenn der Kalender angehalten hat wird der Pfeil so gesetzt dass er in die richtung zeigt in der die Zeitleiste noch
                        ' verschoben werden kann
                        '------------------------------------------------------------------------------------------------------------------
                        If CInt(CalObj.Text) = S1_Zeitstrahl.KalEnde.Year And CalObj.Left <= KalendarMaximum Then
                            ableitung = True
                        End If
                    Next
                    Me.pan_Buttons.Refresh()
                    If ableitung = True Then
                        Load_Grafik(pic_ScrollRight, GraphicsPath & "ScrollEnde.png", TagID)
                        Me.pic_ScrollRight.Tag = 0
                        Exit For
                    Else
                        Load_Grafik(pic_ScrollLeft, GraphicsPath & "ScrollLinks.png", TagID)
                        Me.pic_ScrollLeft.Tag = 1
                    End If
                Next
                If ableitung = True Then Exit For
            Next
        End If
    End Sub

    'Per Click wird der 1+i Jahreshandlungsstrang geladen
    '----------------------------------------------------
    Public Sub btn_Jahr_Click(sender As Object, e As EventArgs)
        Dim AktButton As Button = CType(sender, Button)
        AktJahr = CType(AktButton.Tag, Integer)
        ' The date string is in day.month.year order and is converted with the current culture, so
        ' the conversion depends on a culture that reads it that way.
        S1_Handlungsstrang.HandlungsstrangStartdatum = CType("01.01." & AktJahr.ToString, DateTime)

        ' Highlight the clicked year before its events are loaded.
        ActivateButton(AktButton)
        S1_Handlungsstrang.Load_JahresHandlungsstrang()
    End Sub

    Private Sub ActivateButton(ByRef AktBtn As Button)
        Dim CalObj As Button
        For Each CalObj In Me.pan_Buttons.Controls
            CalObj.BackColor = Color.Gainsboro
            If CalObj.Equals(AktBtn) Then CalObj.BackColor = Col_SelectedButton
        Next
    End Sub

    ' Der Click auf ein Datum in der Übersicht lädt den Tag im Kalender
    '------------------------------------------------------------------
    Public Sub Handlungsstragdatum_Click(sender As Object, e As EventArgs)
        S1_Kalender.Load_Terminkalender(sender.Tag)
    End Sub

    Public Sub Charakter_Click(sender As Object, e As EventArgs)
        S1_Charaktere.Load_Charaktere(sender.Tag)
    End Sub

    Public Sub Ort_Click(sender As Object, e As EventArgs)
        S1_Orte.Load_Orte(sender.Tag)
    End Sub

    Public Sub Ereignis_Click(sender As Object, e As EventArgs)
        Dim key As Long
        key = sender.Tag
        Dim pId As S1_Kalender.ty_Ereignis
        pId.T05EreignisRef = key
        pId.T05_PersonRef = 0
        pId.T06LoopRef = 0

        ' False means the event is out of range, and no window opens.
        If S1_Ereignis.Load_Ereignis(pId) Then 'OutOf Range EReignisse werden nicht angezeigt
            ' Shown modeless first, so the selections are cleared on the displayed form. Hide then
            ' lets ShowDialog open it modal, which blocks until the user closes it.
            Form_Ereignis.Location = WinPos_Ereignis
            Form_Ereignis.Show()
            Form_Ereignis.dgv_Beteiligte.ClearSelection() 'Nix vorausgewählt
            Form_Ereignis.dgv_Kapitel.ClearSelection()
            Form_Ereignis.t_EreignisOrt.SelectionLength = 0
            Form_Ereignis.Hide() 'Schliesst das modeless Fenster wieder ohne Events im Form zurücksetzen zu müssen
            Form_Ereignis.ShowDialog()
        End If
    End Sub

    'Actions for alle Events in der Handlungsstrang übersicht. z.B. Getrotet durch sender.equals
    Public Sub Control_MouseMove(sender As Object, e As EventArgs) Handles lbl_Ort.MouseMove
        Me.Cursor = Cursors.Help
    End Sub

    Public Sub Control_MouseLeave(sender As Object, e As EventArgs) Handles lbl_Ort.MouseLeave
        Me.Cursor = Cursors.Arrow
    End Sub
    'Kurzfassung einblenden
    '----------------------
    Public Sub Kapitel_MouseMove(sender As Object, e As EventArgs)

        Dim KapitelKey As Long
        Dim NewSub As Integer = 0
        Dim NewTop As Integer = 0

        ' Mouse Hover soll nur bei nicht eingeblendeter Kurzfassung reagieren
        '--------------------------------------------------------------------
        If Not pan_Kurzfassung.Visible Then
            ' zuerst wird die sender Table aufgerufen, um den ID Wert zu ermitteln. 
            '----------------------------------------------------------------------
            If Not IsNothing(sender.Tag) Then
                KapitelKey = CLng(sender.Tag)
                'True wenn parent container nicht das panel sondern die table ist (siehe Ereignis
                If Not IsNothing(sender.Parent) Then
                    ' The sender's parent and grandparent must both be Panels, and the sender must
                    ' be a Label (cast below).
                    Dim ParentPanel As Panel = CType(sender.Parent, Panel)

                    NewSub = ParentPanel.Top            'Höhe der Ressourcen Zeile (vonm Pnl Kapitel)
                    NewTop = CType(ParentPanel.Parent, Panel).Top            'Ressource in Spalte
                End If

            End If
            ' Wenn eine KapitelID gefunden wurde wird die cell value auf die Kurzfassung geprüft und eingentlich auchp nur dann
            If KapitelKey > 0 Then

                Dim KapitelZusammenfassung As String = S1_Database.GetDBTableValue("T02_Kapitel", KapitelKey, "T02_Kurzfassung").ToString
                ' An empty summary is replaced by a fixed notice, so the box never shows only the
                ' title.
                If KapitelZusammenfassung = "" Then KapitelZusammenfassung = "Für dieses Kapitel ist keine Kurzfassung verfügbar."
                t_KapKurzRich.Rtf = "{\rtf1\b " & RtfEscape(S1_Database.GetDBTableValue("T02_Kapitel", KapitelKey, "T02_Titel").ToString) & "\b0 \par " & RtfEscape(KapitelZusammenfassung) & "}"
                pan_Kurzfassung.Visible = True

                ' Offsets add up down the nesting: scroll panel 95, month panel 400, row 30, label
                ' 4 gives a top of 529.
                pan_Kurzfassung.Top = pan_Scrollpanel.Top + NewTop + NewSub + CType(sender, Label).Top       'Zeile auf die Y Position setzen
                ' With lbl_Kapitel at 710 and a width of 282, the summary sits at 428 and ends
                ' where the chapter column starts.
                pan_Kurzfassung.Left = lbl_Kapitel.Left - pan_Kurzfassung.Width 'Punkt( x ist ohne X scrolling vollkommen redundant)
                pan_Kurzfassung.BringToFront()
                t_KapKurzRich.BringToFront()

            End If
        End If

    End Sub

    Public Sub Kapitel_MouseLeave(sender As Object, e As EventArgs)
        pan_Kurzfassung.Visible = False
    End Sub

    Private Function RtfEscape(ByVal Text As String) As String
        Return Text.Replace("\", "\\").Replace("{", "\{").Replace("}", "\}")
    End Function

    'Button blendet das Fenster aus
    '------------------------------
    Private Sub btn_Save_Ereignis_Click(sender As Object, e As EventArgs) Handles btn_OK.Click
        Me.Hide()
    End Sub

    'Der Hand Cursor signalisiert Click möglichkeit
    '-------------------------------------------------
    Private Sub Tipps_MouseEnter(sender As Object, e As EventArgs) Handles lbl_Hilfe.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub Tipps_MouseLeave(sender As Object, e As EventArgs) Handles lbl_Hilfe.MouseLeave
        Me.Cursor = Cursors.Arrow
    End Sub

    'Öffnet die Monate
    '-----------------
    Public Sub Monat_Click(sender As Object, e As EventArgs)
        Dim MonthIndex As Integer
        Dim AdjPnlLabel As Label = CType(sender, Label)
        MonthIndex = CInt(AdjPnlLabel.Tag)
        Dim AdjMonatsPanel As Panel = CType(AdjPnlLabel.Parent, Panel)
        Dim PanMarker As Integer
        Dim PnlBottom As Integer
        'bei 0 = Monat schließen, bei 1 = Monat Öffnen, bei < 0 = feddisch
        PanMarker = MonatsPanelHeights(MonthIndex) - 30
        ' Taken before the height changes, so both branches pass the bottom of the month as it
        ' stood before the click.
        PnlBottom = AdjMonatsPanel.Top + AdjMonatsPanel.Height

        ' Going by the code, Tag 0 expands the month to its stored height and sets Tag 1. Tag 1
        ' collapses it to 30 and sets Tag 0. Negative tags are fixed months and do nothing.
        Select Case CInt(AdjMonatsPanel.Tag)
            Case 0 ' muss zugeklappt werden. Es werden die Monate gezählt um runter schieben zu können und einen Scrollbar zu bekommen.
                pan_Scrollpanel.Visible = False 'Start erfasst den Bildlauf fehlerhaft, wenn ein OffScreen Panel als anker genutzt wird
                Adjust_MonatPanelPosition(pan_Scrollpanel, PanMarker, PnlBottom)
                Load_Icon(AdjPnlLabel.Image, GraphicsPath & "MonatZuklappenHS.png")
                AdjMonatsPanel.Tag = 1
                AdjMonatsPanel.Height = MonatsPanelHeights(MonthIndex)
                pan_Scrollpanel.Visible = True
            Case 1 ' muss aufgeklappt werden, die Monate werden addiert
                pan_Scrollpanel.Visible = False
                AdjMonatsPanel.Height = 30
                Adjust_MonatPanelPosition(pan_Scrollpanel, -PanMarker, PnlBottom)
                pan_Scrollpanel.Visible = True
                Load_Icon(AdjPnlLabel.Image, GraphicsPath & "MonatAufklappenHS.png")
                AdjMonatsPanel.Tag = 0
                pan_Scrollpanel.Visible = True
            Case -1
            Case Else
        End Select

    End Sub

    Private Sub lbl_Hilfe_Click(sender As Object, e As EventArgs) Handles lbl_Hilfe.Click
        Dim SenderLabel As Label = CType(sender, Label)

        'Ziel Thema wird gesichert
        S1_Definitions.LastHelp_ID = S1_Definitions.GlobalHelp_ID

        Select Case SenderLabel.Name
            Case "lbl_Hilfe"
                EC_Hilfe.LoadHelpPage(80, True, False)
        End Select

        Form_Hilfe.Show()
        'Hilfethema wird zurückgesetzt (für Kalendarübersicht und Schreibtisch wächter (Hintergrundlogik)
        S1_Definitions.GlobalHelp_ID = S1_Definitions.LastHelp_ID
    End Sub

    Private Sub pic_Jahresübersicht_Click(sender As Object, e As EventArgs) Handles pic_Jahresübersicht.Click
        ' Wenn der Handlungsstrang von der Jahresübersicht aufgerufen wurde kann dort der Monat markiert werden
        '------------------------------------------------------------------------------------------------------
        ' Das Übersicht beförhert diesen Kalender als Hintergrund und wartet auf Input!
        S1_Kalender.Load_Jahresübersicht(CLng(Form_Schreibtisch.t_CAL_ID.Text), AktJahr)

        ' Button names use a four-digit year, e.g. "Jahr_0987". A missing name yields Nothing, and
        ' the click is then skipped.
        Dim SelectedMonthBtn As Button = CType(Form_Jahresübersicht.pan_Buttons.Controls("Jahr_" & AktJahr.ToString("0000")), Button)
        Form_Jahresübersicht.Location = WinPos_Jahresübersicht
        ' The overview must be visible before PerformClick, which does nothing on a control that
        ' cannot be selected.
        Form_Jahresübersicht.Visible = True
        Form_Jahresübersicht.Show()

        If Not IsNothing(SelectedMonthBtn) Then
            SelectedMonthBtn.Focus()
            SelectedMonthBtn.PerformClick()
        End If
    End Sub

    'Öffnet alle Monate, oder bei allen schon geöffneten schließt sie alle
    '---------------------------------------------------------------------
    Private Sub lbl_Datum_Click(sender As Object, e As EventArgs) Handles lbl_Datum.Click
        Dim ActMonthIndex As Integer
        Dim ActMonthLabel As Label = Nothing
        Dim ActMonthPanel As Panel
        Dim ScrollLabelShift As Integer
        Dim ObjBottom As Integer
        ' Tag 1, the designer default, collapses every expanded month. Otherwise every collapsed
        ' month is expanded. The tag and icon are flipped afterwards.
        If CByte(lbl_Datum.Tag) = 1 Then ' alle Monate Öffnen
            pan_Scrollpanel.Visible = False  'Verhindert Fehlberechnung des start Online screens (Anker)
            For Each ct_DBCont As Control In pan_Scrollpanel.Controls
                ScrollLabelShift = 0
                ' Direct children of pan_Scrollpanel whose names start with "Monat" are cast to
                ' Panel. Inside them, the first child with that prefix is taken as the month
                ' label.
                If Strings.Left(ct_DBCont.Name, 5) = "Monat" Then 'Bei Monats Panels wird der Monat geöffnet.
                    ActMonthPanel = CType(ct_DBCont, Panel)
                    ' Panels with a negative tag are fixed and keep their height.
                    If CInt(ActMonthPanel.Tag) >= 0 Then 'nur bei dynamischen Monaten, lbl_Datum bleibt zu

                        For Each ct_MonthControl As Control In ActMonthPanel.Controls
                            'Downcast type Control to label, this to avoid applying 'if'false conditions
                            If Strings.Left(ct_MonthControl.Name, 5) = "Monat" Then
                                ActMonthLabel = CType(ct_MonthControl, Label)
                                Exit For
                            End If
                        Next
                        If Not IsNothing(ActMonthLabel) Then 'Label in Panal gefunden. Also 'extraahierte' aus einem Panel
                            If ActMonthPanel.Height > 30 Then 'Monat liegt nicht zugeklappt vor
                                'Scroll Panel muss anch unten verlängert werden
                                ScrollLabelShift = ActMonthPanel.Height - 30
                                'Panel start - Distance between start of Panel and Start of Scrollpanel
                                ObjBottom = ActMonthPanel.Top + ActMonthPanel.Height

                                ActMonthPanel.Height = 30           ' Label verkleindern
                                Adjust_MonatPanelPosition(pan_Scrollpanel, -ScrollLabelShift, ObjBottom)
                                Load_Icon(ActMonthLabel.Image, GraphicsPath & "MonatAufklappenHS.png") ' Grafik anpassen
                                ActMonthPanel.Tag = 0 'Label TAg auch
                            End If
                        End If
                    End If
                End If
                'Verlängert die VLine um den gesamten Bereich
                If Strings.Left(ct_DBCont.Name, 5) = "VLine" Then ct_DBCont.Height += ScrollLabelShift
            Next
            'restore panel and then exit
            pan_Scrollpanel.Visible = True
            Load_Icon(lbl_Datum.Image, GraphicsPath & "DatumAufklappen.png")
            lbl_Datum.Tag = 0
        Else 'das label datum ist zugeklappt. alle sichtbaren Monate werden runter geklappt
            pan_Scrollpanel.Visible = False  'Verhindert Fehlberechnung des start Online screens (Anker. Positioning Bugfix)

            For Each ct_DBCont As Control In pan_Scrollpanel.Controls
                ScrollLabelShift = 0
                If Strings.Left(ct_DBCont.Name, 5) = "Monat" Then 'Bei Monats Panels wird der Monat geöffnet.
                    ActMonthPanel = CType(ct_DBCont, Panel)
                    If CInt(ActMonthPanel.Tag) >= 0 Then 'nur bei dynamischen Monaten, lbl_Datum bleibt zu
                        For Each ct_MonthControl As Control In ActMonthPanel.Controls
                            'Downcast type Control to label, this to avoid applying 'if'false conditions
                            If Strings.Left(ct_MonthControl.Name, 5) = "Monat" Then
                                ActMonthLabel = CType(ct_MonthControl, Label)
                                ActMonthIndex = CInt(ActMonthLabel.Tag)
                                Exit For
                            End If
                        Next
                        If Not IsNothing(ActMonthLabel) Then 'Das heißt, es wurde nen Label im Panel gefunden und oa daraus extraiert
                            If ActMonthPanel.Height = 30 Then 'Monat liegt nicht aug. Öffnen
                                'der VLine A des monats wird auch in dieser prozedur au den richtige Wert längt verhelfen.
                                ScrollLabelShift = MonatsPanelHeights(ActMonthIndex) - 30
                                'Panel start - Distance between start of Panel and Start of Scrollpanel
                                ObjBottom = ActMonthPanel.Top + ActMonthPanel.Height
                                Adjust_MonatPanelPosition(pan_Scrollpanel, ScrollLabelShift, ObjBottom)
                                Load_Icon(ActMonthLabel.Image, GraphicsPath & "MonatZuklappenHS.png")
                                ActMonthPanel.Height = MonatsPanelHeights(ActMonthIndex)
                                ActMonthPanel.Tag = 1 'Label TAg auch
                            End If
                        End If
                    End If
                End If
                'Verlängert die VLine um den gesamten Bereich
                If Strings.Left(ct_DBCont.Name, 5) = "VLine" Then ct_DBCont.Height += ScrollLabelShift
            Next
            pan_Scrollpanel.Visible = True
            Load_Icon(lbl_Datum.Image, GraphicsPath & "DatumZuklappen.png")
            lbl_Datum.Tag = 1
        End If
    End Sub

    'Lädt den Zeitstrahl des aktuellen Jahres
    Private Sub pic_Zeitstrahl_Click(sender As Object, e As EventArgs) Handles pic_Zeitstrahl.Click

        ' Same day.month.year conversion as in btn_Jahr_Click. The project and calendar ids are
        ' read from the desk window.
        S1_Zeitstrahl.ZeitstrahlStartdatum = CType("01.01." & AktJahr.ToString, DateTime)
        S1_Zeitstrahl.Load_Zeitstrahl(Form_Schreibtisch.t_PRJ_ID.Text, CDate("01.01." & AktJahr.ToString), CType(Form_Schreibtisch.t_CAL_ID.Text, Long))
    End Sub
End Class
