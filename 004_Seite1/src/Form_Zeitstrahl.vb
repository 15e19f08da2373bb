''' <summary>
''' Shows a calendar's timeline one year at a time: a strip of year buttons in pan_Buttons picks the
''' year, and the year's content sits in month panels inside pan_Scrollpanel. The Public handlers
''' have no Handles clause, so they run only where they are attached to controls at runtime. Each
''' reads a record key from the sender's Tag and passes it to a shared loader that opens the
''' matching window. Month panels switch between a 30-pixel collapsed height and the height in
''' MonatsPanelHeights, with the panel's Tag recording the state and Adjust_MonatPanelPosition
''' receiving the height change and the panel's bottom edge. Help clicks save GlobalHelp_ID before
''' showing the help form and restore it afterwards.
''' </summary>
Public Class Form_Zeitstrahl
    Public ZoomSteps As Integer = 0
    Public ZoomBorder As Single = 10               'Einstellung des Zoomfaktors Pund die Schritte im GANTT-Diagramm

    ''' <summary>
    ''' Full expanded height of each month panel, indexed by the month number stored in the month
    ''' label's Tag (13 slots, 0 to 12); a collapsed panel is always 30 pixels high, so the expand
    ''' offset is this value minus 30.
    ''' </summary>
    Public MonatsPanelHeights(12) As Integer
    ''' <summary>
    ''' Year picked by the last year-button click; later used to build 1 January of that year and to
    ''' preselect the same year in the year overview.
    ''' </summary>
    Private AktJahr As Integer

    Private Sub Form_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Passes every key press on the form to ChangeActiveWindow as a key code.
        Call ChangeActiveWindow(e.KeyCode)
    End Sub

    Private Sub Form_Jahresübersicht_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    Private Sub Form_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
        End If
    End Sub

    Private Sub Form_HelpRequested(sender As Object, hlpevent As HelpEventArgs) Handles Me.HelpRequested
        ' GlobalHelp_ID is copied aside and written back after the help form is shown, so it holds
        ' the same value before and after this handler.
        LastHelp_ID = GlobalHelp_ID
        Call EC_Hilfe.LoadHelpPage(79, True, False)
        Form_Hilfe.Show()

        GlobalHelp_ID = LastHelp_ID

    End Sub

    Private Sub Form_LocationChanged(sender As Object, e As EventArgs) Handles Me.LocationChanged
        ' Remembers the current position in WinPos_Zeitstrahl.
        WinPos_Zeitstrahl = Me.Location
    End Sub

    Private Sub btn_ShiftPanel_Click(sender As Object, e As EventArgs) Handles pic_ScrollLeft.Click, pic_ScrollRight.Click
        Dim GrafikModus As Byte
        Dim ButtonShift As Integer, PanShift As Integer
        Dim BtnWidth As Integer = CInt(BtnBreite)
        ' One click moves the buttons in 10 x 10 = 100 animated steps of a tenth of a button
        ' width, e.g. BtnBreite 85 gives StepSize 8 and at most 800 pixels per click.
        Dim StepSize As Integer = BtnWidth \ 10
        ' Right-hand limit: scrolling left stops once the last calendar year's button starts
        ' within nine button widths of the panel's left edge.
        Dim MaxPanWidth As Integer = Math.Abs(BtnWidth * 9)
        Dim Schritt As Integer = 0
        Dim Durchlauf As Integer = 0
        Dim EndeReached As Boolean = False

        If sender.Equals(pic_ScrollLeft) Then
            ' A Tag of 0 on an arrow marks that end as reached, so the click does nothing until
            ' the opposite arrow resets the Tag to 1.
            If CByte(pic_ScrollLeft.Tag) = 0 Then                           'Buttons schieben nach rechts
                Exit Sub
            End If

            For PanShift = 1 To 10
                For ButtonShift = 1 To 10
                    For Each btn As Button In pan_Buttons.Controls
                        btn.Left += StepSize

                        ' Every button's Text must convert to a year number, because CInt on any
                        ' other text throws. The check runs after the step, so the first year's
                        ' button stops at the first step that brings it to 0 or beyond.
                        If CInt(btn.Text) = KalStart.Year And btn.Left >= 0 Then
                            EndeReached = True
                        End If
                    Next
                    ' Refresh after each step repaints the panel, which makes the movement visible
                    ' as an animation instead of a single jump.
                    pan_Buttons.Refresh()
                    If EndeReached Then
                        Call Load_Grafik(pic_ScrollLeft, GraphicsPath & "ScrollEnde.png", GrafikModus)
                        pic_ScrollLeft.Tag = 0
                        Exit For
                    Else
                        Call Load_Grafik(pic_ScrollRight, GraphicsPath & "ScrollRechts.png", GrafikModus)
                        pic_ScrollRight.Tag = 1
                    End If
                Next
                If EndeReached Then
                    Exit Sub
                End If
            Next

        ElseIf sender.Equals(pic_ScrollRight) Then
            If CByte(pic_ScrollRight.Tag) = 0 Then                           'Buttons schieben nach links
                Exit Sub
            End If

            For PanShift = 1 To 10
                For ButtonShift = 1 To 10
                    For Each btn As Button In pan_Buttons.Controls
                        btn.Left -= StepSize

                        If CInt(btn.Text) = KalEnde.Year And btn.Left <= MaxPanWidth Then
                            EndeReached = True
                        End If
                    Next
                    pan_Buttons.Refresh()
                    If EndeReached Then
                        Call Load_Grafik(pic_ScrollRight, GraphicsPath & "ScrollEnde.png", GrafikModus)
                        pic_ScrollRight.Tag = 0
                        Exit For
                    Else
                        Call Load_Grafik(pic_ScrollLeft, GraphicsPath & "ScrollLinks.png", GrafikModus)
                        pic_ScrollLeft.Tag = 1
                    End If
                Next
                If EndeReached Then
                    Exit Sub
                End If
            Next
        End If
    End Sub

    Public Sub btn_Jahr_Click(sender As Object, e As EventArgs)
        Dim Btn As Button = CType(sender, Button)

        ' The button's Tag holds the year as a number; its Text is what the scroll code reads.
        AktJahr = CInt(Btn.Tag)

        ' CDate parses with the current culture, so the day.month.year text gives 1 January only
        ' where that order is the culture's date format.
        ZeitstrahlStartdatum = CDate("01.01." & AktJahr.ToString)
        Call ActivateButton(Btn)
        Load_JahresZeitstrahl(True)
    End Sub

    ''' <summary>
    ''' Resets every year button to Gainsboro first, so exactly one button (the one passed in) keeps
    ''' the selection color.
    ''' </summary>
    Private Sub ActivateButton(ByRef AktBtn As Button)
        For Each btn As Button In pan_Buttons.Controls
            btn.BackColor = Color.Gainsboro

            If btn.Equals(AktBtn) Then
                btn.BackColor = Col_SelectedButton
            End If
        Next
    End Sub

    Public Sub Zeitstrahldatum_Click(sender As Object, e As EventArgs)
        'Kapitel-Datum soll öffnen Fenster Terminplaner
        Call Load_Terminkalender(CDate(sender.Tag))
    End Sub

    Public Sub Charakter_MouseDown(sender As Object, e As MouseEventArgs)
        ' The character's ID comes from the clicked control's Tag and is also kept in the shared
        ' CH_ID.
        CH_ID = CLng(sender.Tag)
        Call Load_Charaktere(CH_ID.ToString)
    End Sub

    Public Sub ChHSIcon_Click(sender As Object, e As EventArgs)
        Dim MousePos As Point

        ' Screen position for the storyline window, made from the form's position plus the offsets
        ' of lbl_Kapitel and the title bar panel.
        MousePos.X = Me.Left + lbl_Kapitel.Left
        MousePos.Y = Me.Top + pan_Titelzeile.Top

        CH_ID = CLng(sender.Tag)
        Call Load_Handlungsstrang(CH_ID.ToString, CDate("01.01." & AktJahr.ToString), MousePos, 0)
    End Sub

    Private Sub tsmItem_Karteikarte_Click(sender As Object, e As EventArgs) Handles tsmItem_Karteikarte.Click
        ' The context menu reads the ID from the control it was opened on, not from the menu item.
        Call Load_Charaktere(CLng(cms_Beteiligte.SourceControl.Tag).ToString)
    End Sub

    Private Sub tsmItem_Handlungsstrang_Click(sender As Object, e As EventArgs) Handles tsmItem_Handlungsstrang.Click
        ' Reuses the icon handler with the control that opened the menu as sender, so its Tag
        ' supplies the character ID.
        ChHSIcon_Click(cms_Beteiligte.SourceControl, e)
    End Sub

    Public Sub Ort_Click(sender As Object, e As EventArgs)
        Dim OR_Titel As String

        ' Places are passed by their title text taken from the Tag, not by a numeric ID.
        OR_Titel = CStr(sender.Tag)
        Call Load_Orte(OR_Titel)
    End Sub

    Public Sub Ereignis_Click(sender As Object, e As EventArgs)
        Dim EreignisRef As Long = CLng(sender.Tag)
        Dim Ereignis As S1_Kalender.ty_Ereignis

        Ereignis.T05EreignisRef = EreignisRef
        ' An event that has a person reference greater than 0 opens that character's card instead
        ' of the event window.
        Ereignis.T05_PersonRef = CLng(GetDBTableValue("T05_Ereignis", EreignisRef, "T05_PersonRef"))
        ' 0 is passed as the loop reference.
        Ereignis.T06LoopRef = 0

        If Ereignis.T05_PersonRef > 0 Then
            Call Load_Charaktere(Ereignis.T05_PersonRef.ToString)
        Else
            If Load_Ereignis(Ereignis) Then
                ' The form is shown and hidden once so the selection resets run while it is on
                ' screen. ShowDialog then blocks until the event window closes, after which focus
                ' returns to the year buttons.
                Form_Ereignis.Location = WinPos_Ereignis
                Form_Ereignis.Show()
                Form_Ereignis.dgv_Beteiligte.ClearSelection()
                Form_Ereignis.dgv_Kapitel.ClearSelection()
                Form_Ereignis.t_EreignisOrt.SelectionLength = 0
                Form_Ereignis.Hide()

                Form_Ereignis.ShowDialog()
                pan_Buttons.Focus()
            End If
        End If
    End Sub

    Public Sub Control_MouseMove(sender As Object, e As MouseEventArgs)
        Cursor = Cursors.Help
    End Sub

    Public Sub Control_MouseLeave(sender As Object, e As EventArgs)
        Cursor = Cursors.Arrow
    End Sub

    Public Sub Kapitel_MouseMove(sender As Object, e As EventArgs)
        Dim Kap_ID As Long
        Dim VerticalScroll As Integer = 0
        Dim HorizontalScroll As Integer = 0
        Dim TextString As String

        ' Nothing happens while a summary is already visible; Kapitel_MouseLeave hides it, so the
        ' next chapter's summary appears only after the pointer has left the previous label.
        If Not pan_Kurzfassung.Visible Then
            If Not IsNothing(sender.Tag) Then
                Kap_ID = CLng(sender.Tag)

                If Not IsNothing(sender.Parent) Then
                    Dim PanZeile As Panel = CType(sender.Parent, Panel)
                    ' Despite their names, both values are Top offsets: the row panel's offset and
                    ' its parent panel's offset. They are added to the label's own Top to place
                    ' the popup level with the label.
                    VerticalScroll = PanZeile.Top
                    HorizontalScroll = CType(PanZeile.Parent, Panel).Top
                End If
            End If

            ' Kap_ID stays 0 when the sender has no Tag, so no popup is shown.
            If Kap_ID > 0 Then
                TextString = GetDBTableValue("T02_Kapitel", Kap_ID, "T02_Kurzfassung").ToString

                If TextString = "" Then
                    TextString = "Für dieses Kapitel ist keine Kurzfassung verfügbar."
                End If

                ' Builds RTF with the title in bold (\b ... \b0) followed by a paragraph break and
                ' the summary; both texts are escaped so braces or backslashes in the data cannot
                ' break the RTF group.
                t_KapKurzRich.Rtf = "{\rtf1\b " & RtfEscape(GetDBTableValue("T02_Kapitel", Kap_ID, "T02_Titel").ToString) & "\b0 \par " & RtfEscape(TextString) & "}"

                pan_Kurzfassung.Visible = True
                pan_Kurzfassung.Top = pan_Scrollpanel.Top + HorizontalScroll + VerticalScroll + CType(sender, Label).Top
                ' Right-aligns the popup to lbl_Kapitel's left edge, so it opens to the left of
                ' the chapter column.
                pan_Kurzfassung.Left = lbl_Kapitel.Left - pan_Kurzfassung.Width
                pan_Kurzfassung.BringToFront()
                t_KapKurzRich.BringToFront()
            End If
        End If
    End Sub

    Public Sub Kapitel_MouseLeave(sender As Object, e As EventArgs)
        pan_Kurzfassung.Visible = False
    End Sub

    Private Function RtfEscape(Text As String) As String
        ' Backslashes are replaced first; done later, they would double the backslashes just added
        ' for braces. Example: a{b} becomes a\{b\}.
        Return Text.Replace("\", "\\").Replace("{", "\{").Replace("}", "\}")
    End Function

    Private Sub btn_Save_Ereignis_Click(sender As Object, e As EventArgs) Handles btn_OK.Click
        ' OK only hides the form, so the same instance and its state remain for the next Show.
        Me.Hide()
    End Sub

    Private Sub lbl_Hilfe_Click(sender As Object, e As EventArgs) Handles lbl_Hilfe.Click
        Dim Lbl As Label = CType(sender, Label)

        LastHelp_ID = GlobalHelp_ID

        ' Only lbl_Hilfe is wired to this handler, so this is its one case.
        Select Case Lbl.Name
            Case "lbl_Hilfe"
                Call EC_Hilfe.LoadHelpPage(79, True, False)
        End Select
        Form_Hilfe.Show()

        GlobalHelp_ID = LastHelp_ID

    End Sub

    Private Sub Tipps_MouseEnter(sender As Object, e As EventArgs) Handles lbl_Hilfe.MouseEnter
        Cursor = Cursors.Hand
    End Sub

    Private Sub Tipps_MouseLeave(sender As Object, e As EventArgs) Handles lbl_Hilfe.MouseLeave
        Cursor = Cursors.Arrow
    End Sub

    Public Sub Monat_Click(sender As Object, e As EventArgs)
        'Klick auf Monat blendet Inhalt im Monatspanel ein und aus
        Dim Lbl As Label = CType(sender, Label)
        Dim MonatNr As Integer = CInt(Lbl.Tag)
        Dim Pan As Panel = CType(Lbl.Parent, Panel)
        ' Extra height needed to expand, e.g. a stored height of 130 gives n = 100.
        Dim n As Integer = MonatsPanelHeights(MonatNr) - 30
        ' Start is the panel's bottom edge before resizing, e.g. Top 200 and Height 30 give 230;
        ' both branches take it before the height changes.
        Dim Start As Integer = Pan.Top + pan.Height           'Pandel.top ist relative Höhe zu Scrollpanel !!

        ' Going by the code, Tag 0 marks a collapsed panel that this branch expands (then sets Tag
        ' 1), and Tag 1 marks an expanded panel that gets collapsed.
        Select Case CInt(Pan.Tag)
            Case Is = 0             'Monatspanel ausgeklappt
                ' The scroll panel stays hidden while positions and heights change, so the
                ' intermediate layout is never painted.
                pan_Scrollpanel.Visible = False
                Call Adjust_MonatPanelPosition(pan_Scrollpanel, n, Start)

                Call Load_Icon(Lbl.Image, GraphicsPath & "MonatZuklappen.png")
                Pan.Tag = 1
                pan.Height = MonatsPanelHeights(MonatNr)
                pan_Scrollpanel.Visible = True
            Case Is = 1             'Monatspanel zugeklappt
                pan_Scrollpanel.Visible = False
                pan.Height = 30         'Minimale Panelhöhe entspricht Höhe des Labels
                ' The same n with a negative sign undoes the earlier expansion, e.g. -100 from
                ' Start 230.
                Call Adjust_MonatPanelPosition(pan_Scrollpanel, -n, Start)
                pan_Scrollpanel.Visible = True

                Call Load_Icon(Lbl.Image, GraphicsPath & "MonatAufklappen.png")
                Pan.Tag = 0
                pan_Scrollpanel.Visible = True
            ' Months marked -1 have no content and never toggle.
            Case -1                 'Monat ist ausgedünnt (kein Handlungsstrang-Inhalt)
                Exit Sub
        End Select
    End Sub

    Private Sub lbl_Datum_Click(sender As Object, e As EventArgs) Handles lbl_Datum.Click
        Dim Lbl As Label = Nothing
        Dim Pan As Panel
        Dim AktMonat As Integer
        Dim panHeight As Integer
        Dim Start As Integer


        ' lbl_Datum's Tag records the current overall state: 1 means the next click collapses all
        ' months, 0 means it expands them; each branch flips it at the end.
        If CByte(lbl_Datum.Tag) = 1 Then                        'Alle Monate auf- oder zuklappen
            pan_Scrollpanel.Visible = False

            For Each Ctrl As Control In pan_Scrollpanel.Controls      'JahresPanel durchsuchen nach  Panels
                panHeight = 0
                If Strings.Left(Ctrl.Name, 5) = "Monat" Then
                    Pan = CType(Ctrl, Panel)

                    ' Panels with Tag -1 (no content) are skipped in both directions.
                    If CInt(Pan.Tag) >= 0 Then                  'Leere Monate nicht behandeln
                        For Each SubCtrl As Control In Pan.Controls         'panMonat  durchsuchen nach  Labels
                            If Strings.Left(SubCtrl.Name, 5) = "Monat" Then
                                Lbl = CType(SubCtrl, Label)
                                Exit For                    'Label für Monat wurde gefunden, restliche Controls überspringen
                            End If
                        Next

                        If Not IsNothing(Lbl) Then
                            ' Only expanded panels are collapsed, and the offset comes from their
                            ' current height, e.g. 130 gives -100.
                            If Pan.Height > 30 Then          'Monat ist aufgeklappt
                                panHeight = Pan.Height - 30
                                Start = Pan.Top + pan.Height

                                Pan.Height = 30              'Monatspanel auf Minimum setzen
                                Call Adjust_MonatPanelPosition(pan_Scrollpanel, -panHeight, Start)      'Restliche Monate schieben und Linien anpassen
                                Call Load_Icon(lbl.Image, GraphicsPath & "MonatAufklappen.png")  'Icongrafik austauschen
                                Pan.Tag = 0             'Monat zugeklappt
                            End If
                        End If
                    End If
                End If

                If Strings.Left(Ctrl.Name, 5) = "VLine" Then
                    Ctrl.Height += panHeight            'Monatslinien vergrößern
                End If
            Next
            pan_Scrollpanel.Visible = True

            Call Load_Icon(lbl_Datum.Image, GraphicsPath & "DatumAufklappen.png")
            lbl_Datum.Tag = 0
        Else                                                    'Alle Monats-Panels aufklappen
            pan_Scrollpanel.Visible = False

            For Each Ctrl As Control In pan_Scrollpanel.Controls        'JahresPanel durchsuchen nach  Panels
                panHeight = 0
                If Strings.Left(Ctrl.Name, 5) = "Monat" Then
                    Pan = CType(Ctrl, Panel)

                    If CInt(Pan.Tag) >= 0 Then                  'Leere Monate nicht behandeln
                        For Each SubCtrl As Control In Pan.Controls         'panMonat  durchsuchen nach  Labels
                            If Strings.Left(SubCtrl.Name, 5) = "Monat" Then
                                Lbl = CType(SubCtrl, Label)
                                AktMonat = CInt(Lbl.Tag)
                                Exit For                    'Label für Monat wurde gefunden, restliche Controls überspringen
                            End If
                        Next

                        If Not IsNothing(Lbl) Then
                            ' Only panels at exactly 30 pixels are expanded, to the height stored
                            ' for the month number read from the label's Tag.
                            If Pan.Height = 30 Then          'Monat ist zugeklappt
                                panHeight = MonatsPanelHeights(AktMonat) - 30          'Zum Aufklappen benötigte Höhe berechnen
                                ' The bottom edge is read before the height changes, so the offset
                                ' applies from the panel's old edge.
                                Start = Pan.Top + pan.Height             'Startwert = untere Kante des Panels

                                Call Adjust_MonatPanelPosition(pan_Scrollpanel, panHeight, Start)   'Restliche Monate schieben und Linien anpassen
                                Call Load_Icon(lbl.Image, GraphicsPath & "MonatZuklappen.png")      'Icongrafik austauschen
                                Pan.Height = MonatsPanelHeights(AktMonat)
                                Pan.Tag = 1             'Monatspanel aufgeklappt
                            End If
                        End If
                    End If
                End If

                If Strings.Left(Ctrl.Name, 5) = "VLine" Then
                    Ctrl.Height += panHeight            'Monatslinien vergrößern
                End If
            Next
            pan_Scrollpanel.Visible = True

            Call Load_Icon(lbl_Datum.Image, GraphicsPath & "DatumZuklappen.png")
            lbl_Datum.Tag = 1
        End If
    End Sub

    Private Sub pic_Jahresübersicht_Click(sender As Object, e As EventArgs) Handles pic_Jahresübersicht.Click
        '#### Jahresübersicht öffnen
        Dim BtnName As String

        ' CLng throws if the calendar ID text on Form_Schreibtisch is not a number.
        Call Load_Jahresübersicht(CLng(Form_Schreibtisch.t_CAL_ID.Text), AktJahr)

        '### Aktuelles Jahr aktivieren und anzeigen
        BtnName = "Jahr_" & AktJahr.ToString("0000")
        ' Controls(name) returns Nothing when no button has that name; the focus and click are
        ' then skipped.
        Dim Btn As Button = CType(Form_Jahresübersicht.pan_Buttons.Controls(BtnName), Button)

        Form_Jahresübersicht.Location = WinPos_Jahresübersicht
        Form_Jahresübersicht.Visible = True
        Form_Jahresübersicht.Show()
        If Not IsNothing(Btn) Then
            Btn.Focus()
            ' PerformClick runs the overview's own year-button handler, so it shows the same year
            ' as this window.
            Btn.PerformClick()
        End If
    End Sub
End Class
