''' <summary>
''' Shows each plan, a picture loaded from file, on its own tab page with a map panel, and lets the
''' user pan it, place and edit text markers over it, and draw distance lines and multi-point routes
''' onto it. Each tab page's Tag holds that plan's ty_Karte record: handlers read it, change it and
''' write it back to the Tag, while btn_Save_Karte.Tag = 1 marks unsaved work that the closing, OK
''' and delete paths offer to save. The form cursor also serves as mode state. Hand means a map pan
''' is under way, UpArrow means the next left click adds a line point, and the corner pan cursors
''' mark which corner of a marker a click toggles. Markers are dragged through the single floating
''' form MMForm, whose Tag holds the marker panel being moved. While DefineDistance or
''' DefinePolyline is set, tab switching is refused and marker dragging, corner toggling and text
''' editing are ignored until the line is finished.
''' </summary>
Public Class Form_Karte
    Public ZoomSteps As Integer = 0
    Public ZoomBorder As Single = 10
    ''' <summary>
    ''' True from the distance menu item until the second point of a distance is placed; while it is
    ''' set, marker drags, corner clicks, text edits and map pans are all ignored and tab switching
    ''' is refused.
    ''' </summary>
    Public DefineDistance As Boolean = False
    ''' <summary>
    ''' True while a route is being drawn; a second click on the route menu item or the Escape key
    ''' ends it, and both store MapLine in the plan before clearing the flag.
    ''' </summary>
    Public DefinePolyline As Boolean = False
    ''' <summary>
    ''' Marker panel that the context-menu commands (delete, colours, background, font colour) act
    ''' on; it is set by a right click on a marker or on its text, and cleared after deletion.
    ''' </summary>
    Private AktMM As Panel
    ''' <summary>
    ''' Label whose text is being edited; it is set when the text is clicked and read by the KeyUp
    ''' handler of the overlay TextBox, which writes the edited text back to it.
    ''' </summary>
    Private AktTB As Label
    Private AktMapMarker_Nr As Integer = 0
    Private HelpPage As Integer = 16
    ''' <summary>
    ''' One floating form is reused for every marker drag; its Tag holds the hidden marker panel,
    ''' and its handlers are wired only once, in Form_Karte_Load.
    ''' </summary>
    Private MMForm As New System.Windows.Forms.Form
    ''' <summary>
    ''' Set by a press on MMForm and cleared when the drop has been processed; while it is set,
    ''' presses on marker panels start nothing, and LostFocus keeps MMForm in step with minimizing.
    ''' </summary>
    Private MMDragActive As Boolean = False
    ''' <summary>
    ''' Number of points placed so far for MapLine. A value of 0 means the next click starts a new
    ''' line; otherwise it is the index that the next point is written to.
    ''' </summary>
    Private WayPointCt As Integer = 0
    ''' <summary>
    ''' Line under construction, held in panel coordinates until it is stored in the plan; the plan
    ''' offsets are subtracted at that point.
    ''' </summary>
    Private MapLine As S1_Karten.ty_MapLine
    ''' <summary>
    ''' True from a left press on the map until the release; Paint is skipped while it is set,
    ''' because MouseMove then draws the map itself.
    ''' </summary>
    Private MoveMap As Boolean
    Private KBuffer() As IO.Stream
    ''' <summary>
    ''' Keeps Handle_KartenPanel_Paint from starting again while it is still drawing.
    ''' </summary>
    Private KartePainting As Boolean = False
    Private GState As Drawing2D.GraphicsState
    ''' <summary>
    ''' Map offset used for drawing. MouseMove updates it while panning, clamped to 0 or below;
    ''' MouseUp copies it into MapOfsX and MapOfsY; tab selection reloads it from the plan.
    ''' </summary>
    Private NewX As Integer
    Private NewY As Integer
    ''' <summary>
    ''' Idle map cursor chosen on MouseEnter; MouseMove restores it once the pointer moves away from
    ''' a line.
    ''' </summary>
    Private LastCursor As Cursor
    ''' <summary>
    ''' Grab offset shared by two drags: where the pointer hit inside a marker when dragging the
    ''' marker, and where a map pan started.
    ''' </summary>
    Private MapMarker_DX As Integer = 0
    Private MapMarker_DY As Integer = 0

    '###############################################################################################################
    '###############################################################################################################
    Private Sub Form_Karte_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' MMForm gets its handlers and a single text label only once, here. Each later drag just
        ' refills that label's text and Tag, so the proxy's controls are not rebuilt per drag; a
        ' mouse-up on the label opens the same text editor as on a real marker.
        Dim NewLabel As Label = CreateTextLabel("MapMarkerText", System.Drawing.Color.Black.ToArgb, 0)
        AddHandler MMForm.MouseMove, AddressOf Handle_MMForm_MouseMove
        AddHandler MMForm.MouseUp, AddressOf Handle_MMForm_MouseUp
        AddHandler MMForm.Paint, AddressOf MapMarkerPanel_Paint
        MMForm.Controls.Add(NewLabel)
        AddHandler MMForm.MouseDown, AddressOf Handle_MMForm_MouseDown
        AddHandler NewLabel.MouseUp, AddressOf Handle_MapMarkerText_MouseUp

        ' Start selections for the line-style boxes: the first end type, and the second entry of
        ' colour, line type and line width.
        tsmItem_LinienEnden.SelectedIndex = 0
        tsmItem_Farbe.SelectedIndex = 1
        tsmItem_LinienTyp.SelectedIndex = 1
        tsmItem_Strichstärke.SelectedIndex = 1
        WindowState = FormWindowState.Normal
        Me.Visible = True
    End Sub
    '###############################################################################################################
    '###############################################################################################################
    Private Sub Form_Karte_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The drag proxy is a separate topmost form, so it is hidden first and does not stay on
        ' screen after this window.
        MMForm.Hide()
        ' CByte turns an unset Tag into 0, so only a Tag of 1 leads to the save question.
        If CByte(btn_Save_Karte.Tag) = 1 Then
            If MsgBox("Du hast die Daten mindestens eines Plans verändert. " &
                      "Sollen diese Änderungen gespeichert werden ?",
                      vbYesNo, "Sicherheitsnachfrage") = vbYes Then
                ' If the save reports failure, closing is cancelled so that the unsaved plans are
                ' not lost.
                If Not Save_Karten() Then
                    e.Cancel = True
                End If
            End If
        End If
    End Sub
    '###############################################################################################################
    '###############################################################################################################
    Private Sub Form_Karte_LocationChanged(sender As Object, e As EventArgs) Handles Me.LocationChanged
        ' Remembers the window position in WinPos_Karte on every move.
        WinPos_Karte = Me.Location
    End Sub
    '###############################################################################################################
    '###############################################################################################################
    Private Sub Form_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Keys only matter while a route is drawn: Escape (27) finishes and stores the route, and
        ' Backspace (8) takes back the last point.
        If DefinePolyline Then
            If e.KeyChar = ChrW(27) Then
                ' The plan comes from the selected tab's Tag and is written back to that Tag at
                ' the end of the With block. Tab switching is refused while drawing, so this is
                ' the tab the route was drawn on.
                Dim MyKarte As ty_Karte = CType(tab_Karten.TabPages(tab_Karten.SelectedIndex).Tag, ty_Karte)
                With MyKarte
                    If IsNothing(.MapLines) Then
                        ' A plan without lines gets one empty slot 0, which the route then fills.
                        ReDim .MapLines(0)
                    End If
                    ' A last slot whose MapLineColor is empty counts as free and is reused;
                    ' otherwise the array grows by one. For example, with coloured lines in slots
                    ' 0 to 2, the route goes into a new slot 3.
                    Dim LastIndex As Integer = .MapLines.GetUpperBound(0)
                    If Not .MapLines(LastIndex).MapLineColor.IsEmpty Then
                        LastIndex += 1
                        ReDim Preserve .MapLines(LastIndex)
                    End If
                    ' Panel coordinates become map coordinates, as when the route ends from the menu.
                    For Pos = 0 To MapLine.MapLinePoints.GetUpperBound(0)
                        MapLine.MapLinePoints(Pos).MapLinePoint_PosX -= .MapOfsX
                        MapLine.MapLinePoints(Pos).MapLinePoint_PosY -= .MapOfsY
                    Next
                    .MapLines(LastIndex) = MapLine
                    tab_Karten.TabPages(tab_Karten.SelectedIndex).Tag = MyKarte
                End With
                ' Returns to idle: the point counter and the mode flag are reset, the cursor and
                ' the menu item get their idle look, and the plans are flagged as changed.
                WayPointCt = 0
                DefinePolyline = False
                Me.Cursor = Cursors.Arrow
                tsmItem_New_Wegstrecke.BackColor = Color.Gainsboro
                tsmItem_New_Wegstrecke.Text = "Neue Wegstrecke"
                btn_Save_Karte.Tag = 1
                e.Handled = True
            ElseIf e.KeyChar = ChrW(8) Then  'Löschen des letzten Punktes einer Polyline
                Dim TabI As Integer = tab_Karten.SelectedIndex
                ' Shortens the point array by one but always keeps at least one slot. After three
                ' clicks the array spans 0 to 2 and WayPointCt is 3; one Backspace leaves 0 to 1
                ' and a count of 2, so the next click writes index 2 again.
                Dim LastIndex As Integer = MapLine.MapLinePoints.GetUpperBound(0)
                LastIndex = Math.Max(0, LastIndex - 1)
                ReDim Preserve MapLine.MapLinePoints(LastIndex)
                WayPointCt = Math.Max(0, WayPointCt - 1)
                Dim Pan_Karte As String = "pan_Karte" & TabI.ToString
                ' Repaints the map panel so the removed segment disappears; Paint redraws the
                ' stored lines and then the route being built.
                CType(tab_Karten.TabPages(TabI).Controls.Item(Pan_Karte), Panel).Invalidate()
                e.Handled = True
            End If
        End If
    End Sub
    '###############################################################################################################
    '###############################################################################################################
    Private Sub Form_HelpRequested(sender As Object, hlpevent As HelpEventArgs) Handles Me.HelpRequested
        ' F1 shows the help window and asks LoadHelpPage for page 91 while a distance or route is
        ' being defined, and for page 88 otherwise; afterwards LastHelp_ID is copied into
        ' GlobalHelp_ID.
        Form_Hilfe.Show()
        If DefineDistance Or DefinePolyline Then
            EC_Hilfe.LoadHelpPage(91, True, False)
        Else
            EC_Hilfe.LoadHelpPage(88, True, False)
        End If
        GlobalHelp_ID = LastHelp_ID
    End Sub
    '###############################################################################################################
    Private Sub btn_Save_Karte_Click(sender As Object, e As EventArgs) Handles btn_Save_Karte.Click
        'Hier sind nur die Distanz und Wegstrecken Informationen zu sichern. Die LocationMarker sind direkt beim schreiben
        'in die DB abgesichert worden
        Save_Karten()
    End Sub
    '###############################################################################################################
    '###############################################################################################################
    Private Sub btn_New_Plan_Click(sender As Object, e As EventArgs) Handles tsmItem_New_Plan.Click
        Dim NewMapFN As String
        Dim NewTabIndex As Integer
        Dim NewPanel As Panel
        Dim NewKarte As New S1_Karten.ty_Karte
        Dim PanelName As String
        Dim MapDescription As String

        'Neuen Kartenname und Grafik bestimmen
        If ofd_Karte.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' Cancelling the file dialog ends the method; an empty file name skips the rest without a
        ' message.
        NewMapFN = ofd_Karte.FileName
        If NewMapFN > "" Then
            With NewKarte
                .Filename = NewMapFN
                'Das geht nur in einem Try/Catch für den Fall, daß die Grafik zu groß ist
                Try
                    .Map = Bitmap.FromFile(.Filename)
                Catch ex As Exception
                    ' Nothing has been added to the tabs yet at this point, so leaving here keeps
                    ' everything unchanged.
                    MsgBox("Sorry dieses Bild ist leider zu groß!", vbOKOnly, " + INFORMATION + ")
                    Exit Sub
                End Try
                ' A new plan starts with one marker slot and one line slot, offset 0/0, zoom 1,
                ' scale text "1 km", empty notes and ID 0, and is flagged Changed.
                ReDim .MapMarkers(0)
                ReDim .MapLines(0)
                .ID = 0
                .Masstab = "1 km"
                .Notizen = ""
                .Zoomstufe = 1.0
                .MapOfsX = 0
                .MapOfsY = 0
                .Changed = True
                Get_FilenameFromPath(.Filename)
                Get_ExtensionFromPath(.Filename)
            End With
            'Panels im TabPage anlegen
            MapDescription = Get_FilenameFromPath(NewKarte.Filename)
            ' Drops the last four characters, so a file name with a dot and a three-letter
            ' extension loses the extension; the rest is passed on as the description.
            MapDescription = Strings.Left(MapDescription, Len(MapDescription) - 4)
            ' The new tab takes the next index, which equals the current page count. The lookup
            ' that follows relies on CreateDynamicControls having added a page at that index,
            ' holding a panel named pan_Karte plus the index.
            NewTabIndex = Math.Max(0, tab_Karten.TabPages.Count)
            S1_Karten.CreateDynamicControls(NewTabIndex.ToString, MapDescription)
            'Größe einstellen
            PanelName = "pan_Karte" & NewTabIndex.ToString
            NewPanel = CType(tab_Karten.TabPages(NewTabIndex).Controls.Item(PanelName), Panel)
            ' Factor is the panel width divided by the image width. A 600 px image on a 900 px
            ' panel gives 1.5, so the map is stretched to 900 px wide and its height by the same
            ' factor; an 1800 px image gives 0.5 and keeps its own size, to be panned instead.
            NewKarte.Factor = NewPanel.Width / NewKarte.Map.Width
            If NewKarte.Factor > 1.0 Then
                NewKarte.SizeX = NewKarte.Map.Width * NewKarte.Factor
                NewKarte.SizeY = NewKarte.Map.Height * NewKarte.Factor
            Else
                NewKarte.SizeX = NewKarte.Map.Width
                NewKarte.SizeY = NewKarte.Map.Height
            End If
            ' The finished record goes into the tab Tag, where every other handler reads it.
            ' Selecting the tab then loads its offsets through SelectedIndexChanged, and the save
            ' flag marks unsaved work.
            tab_Karten.TabPages(NewTabIndex).Tag = NewKarte
            tab_Karten.SelectedIndex = NewTabIndex
            btn_Save_Karte.Tag = 1
        End If
    End Sub
    '###############################################################################################################
    '###############################################################################################################
    Private Sub btn_New_MapMarker_Click(sender As Object, e As EventArgs) Handles tsmItem_New_MapMarker.Click
    '###############################################################################################################
        Create_MapMarker(tab_Karten.SelectedIndex, 0, 1, "Textfeld", Color.Black.ToArgb, True, 20, 40, 0, Color.WhiteSmoke.ToArgb, Color.DarkOrange.ToArgb, "")
    End Sub
    '###############################################################################################################
    '###############################################################################################################
    Public Sub Handle_MMPanel_MouseMove(sender As Object, e As MouseEventArgs)
        Dim maus_X As Integer
        Dim maus_Y As Integer
        Dim Panel_Li, Panel_Re, Panel_Ob, Panel_Un As Integer
        ' Schwelle is the corner width in pixels; the top corner strip is only 10 px high, while
        ' the bottom strip is Schwelle high.
        Dim Schwelle As Integer = 25

        ' Corner cursors are only offered outside line drawing, so that clicks during drawing keep
        ' the UpArrow meaning.
        If Not (DefineDistance Or DefinePolyline) Then
            Dim MMP As Panel = CType(sender, Panel)
            ' The pointer is read from the global mouse position and converted into the marker's
            ' client coordinates, instead of using the event arguments.
            Dim TmpPoint As Point = MMP.PointToClient(Windows.Forms.Control.MousePosition())
            maus_X = TmpPoint.X
            maus_Y = TmpPoint.Y

            Panel_Li = 0
            Panel_Re = MMP.Width
            Panel_Ob = 0
            Panel_Un = MMP.Height
            ' Example for a 150 x 60 marker: (140, 5) is in the top strip within 25 px of the
            ' right edge, so PanNE. (10, 50) lies below 60 - 25 = 35 near the left edge, so PanSW.
            ' (75, 30) matches no corner and gets NoMove2D, the drag cursor.
            If maus_Y > Panel_Ob AndAlso maus_Y < (Panel_Ob + 10) Then
                If maus_X > Panel_Li AndAlso maus_X < (Panel_Li + Schwelle) Then
                    Me.Cursor = Cursors.PanNW
                    Exit Sub
                ElseIf maus_X < Panel_Re AndAlso maus_X > (Panel_Re - Schwelle) Then
                    Me.Cursor = Cursors.PanNE
                    Exit Sub
                End If
            End If
            If maus_Y < Panel_Un AndAlso maus_Y > (Panel_Un - Schwelle) Then
                If maus_X > Panel_Li AndAlso maus_X < (Panel_Li + Schwelle) Then
                    Me.Cursor = Cursors.PanSW
                    Exit Sub
                ElseIf maus_X < Panel_Re AndAlso maus_X > (Panel_Re - Schwelle) Then
                    Me.Cursor = Cursors.PanSE
                    Exit Sub
                End If
            End If
            Me.Cursor = Cursors.NoMove2D
        End If
    End Sub
    '###############################################################################################################
    '###############################################################################################################
    Public Sub Handle_MMPanel_MouseLeave(sender As Object, e As EventArgs)
    '###############################################################################################################
        If Not (DefineDistance Or DefinePolyline) Then
            ' Restores the arrow when the pointer leaves a marker, except during line drawing,
            ' where the UpArrow must stay.
            Me.Cursor = Cursors.Arrow
            HelpPage = 16
        End If
    End Sub
    '###############################################################################################################
    '###############################################################################################################
    Public Sub Handle_MMPanel_MouseDown(sender As Object, e As MouseEventArgs)
        ' The locals AktMM and AktTB shadow the fields of the same name, which is why the
        ' right-click branch writes the field explicitly through Me.
        Dim AktMM As Panel
        Dim TI As Integer = tab_Karten.SelectedIndex
        Dim PanelName As String = "pan_Karte" & TI.ToString
        Dim Pan_Karte As Panel = CType(tab_Karten.TabPages(TI).Controls.Item(PanelName), Panel)
        Dim AktTB As Label
        Dim NewForm As Form

        ' Presses are ignored while a line is drawn or while a drag is already in progress.
        If Not (DefineDistance Or DefinePolyline) Then
            If Not MMDragActive Then
                AktMM = CType(sender, Panel)
                AktTB = CType(AktMM.Controls.Item("Textlabel"), Label)
                If e.Button = MouseButtons.Left Then
                    ' A drag only starts with the NoMove2D cursor that MouseMove sets; a press on
                    ' a corner zone instead toggles that corner in MouseUp.
                    If Me.Cursor = Cursors.NoMove2D Then
                        ' The real panel is hidden and the proxy form takes its place on screen.
                        ' The panel location is converted from map-panel to screen coordinates,
                        ' and MMForm.Tag keeps the panel so the drop can move it.
                        AktMM.Visible = False
                        AktMM.Capture = False      ' under Mono the pointer would stay with the hidden panel
                        NewForm = MMForm
                        NewForm.Location = Pan_Karte.PointToScreen(AktMM.Location)
                        NewForm.Tag = AktMM
                        NewForm.Padding = New Padding(12, 12, 12, 12)
                        ' The proxy label copies the text and the corner bits, so
                        ' MapMarkerPanel_Paint draws the same corners on the form.
                        With CType(NewForm.Controls.Item("TextLabel"), Label)
                            .Text = AktTB.Text
                            .Tag = AktTB.Tag
                        End With
                        ' The proxy gets a fixed border, no control box and no taskbar entry, is
                        ' placed manually at the marker's size, is 70 % opaque and stays above
                        ' other windows.
                        NewForm.ControlBox = False
                        NewForm.ShowInTaskbar = False
                        NewForm.StartPosition = FormStartPosition.Manual
                        NewForm.Width = AktMM.Width
                        NewForm.Height = AktMM.Height
                        NewForm.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
                        NewForm.AutoSize = False
                        NewForm.BackgroundImage = AktMM.BackgroundImage
                        NewForm.BackColor = AktMM.BackColor
                        NewForm.Opacity = 0.7
                        NewForm.TopMost = True
                        ' The press point inside the marker is kept, so that first the form and
                        ' later the panel stay at the same offset from the pointer.
                        MapMarker_DX = e.X
                        MapMarker_DY = e.Y
                        NewForm.Show()
                        NewForm.Focus()
                        NewForm.Cursor = Cursors.Hand
                    End If

                ElseIf e.Button = MouseButtons.Right Then
                    ' A right press only selects this marker for the context-menu commands.
                    Me.AktMM = AktMM
                End If
            End If
        End If
    End Sub
    '###############################################################################################################
    '###############################################################################################################
    Public Sub Handle_MMPanel_MouseUp(sender As Object, e As MouseEventArgs)
        Dim ML As Panel
        Dim MM As Label
        Dim NewValue As Byte = &HFF

        ' Only clicks outside a drag toggle corners, since the Hand cursor belongs to a drag; the
        ' label Tag holds the marker's corner bit mask.
        If Not (IsNothing(sender.Tag) Or Me.Cursor = Cursors.Hand) Then
            ML = CType(sender, Panel)
            MM = CType(ML.Controls.Item("Textlabel"), Label)
            ' Bits: 1 top left, 2 top right, 4 bottom right, 8 bottom left. Xor flips one bit, so
            ' a Tag of 5 clicked at the top right becomes 7, and a further click at the top left
            ' makes it 6. NoMove2D matches no case and leaves the value unchanged.
            NewValue = CType(MM.Tag, Byte)
            Select Case Me.Cursor
                Case Cursors.PanNW
                    NewValue = NewValue Xor &H1
                Case Cursors.PanNE
                    NewValue = NewValue Xor &H2
                Case Cursors.PanSE
                    NewValue = NewValue Xor &H4
                Case Cursors.PanSW
                    NewValue = NewValue Xor &H8
            End Select
            MM.Tag = NewValue
            ' Refresh repaints at once, so MapMarkerPanel_Paint shows the new corners without
            ' waiting.
            ML.Refresh()
        End If
    End Sub
    '###############################################################################################################
    Public Sub Handle_MMForm_MouseDown(sender As Object, e As MouseEventArgs)
        'Move MapMarker to new position
        Dim AktMM As Panel = CType(MMForm.Tag, Panel)
        Dim AktTB As Label = CType(AktMM.Controls.Item("Textlabel"), Label)

        ' The drag itself begins with this press on the proxy, which got the Hand cursor when it
        ' was shown. The press offset on the form replaces the one taken from the panel press.
        If MMForm.Cursor = Cursors.Hand Then
            MMDragActive = True
            MapMarker_DX = e.X
            MapMarker_DY = e.Y
        End If
    End Sub
    '###############################################################################################################
    '###############################################################################################################
    Public Sub Handle_MMForm_MouseMove(sender As Object, e As MouseEventArgs)
        Dim maus_X As Integer
        Dim maus_Y As Integer
        Dim Panel_Li, Panel_Re, Panel_Ob, Panel_Un As Integer
        Dim Schwelle As Integer = 25

        'Test ob sich der Cursor im Bereich der Seiten bzw. Ecken befindet
        If Not (DefineDistance Or DefinePolyline) Then
            ' Same corner test as on the marker panels, done on the proxy's client area; it sets
            ' the main form's cursor.
            Dim TmpPoint As Point = MMForm.PointToClient(New Point(Windows.Forms.Control.MousePosition.X, Windows.Forms.Control.MousePosition.Y))
            maus_X = TmpPoint.X
            maus_Y = TmpPoint.Y

            Panel_Li = 0
            Panel_Re = MMForm.Width
            Panel_Ob = 0
            Panel_Un = MMForm.Height
            If maus_Y > Panel_Ob AndAlso maus_Y < (Panel_Ob + 10) Then
                If maus_X > Panel_Li AndAlso maus_X < (Panel_Li + Schwelle) Then
                    Me.Cursor = Cursors.PanNW
                    Exit Sub
                ElseIf maus_X < Panel_Re AndAlso maus_X > (Panel_Re - Schwelle) Then
                    Me.Cursor = Cursors.PanNE
                    Exit Sub
                End If
            End If
            If maus_Y < Panel_Un AndAlso maus_Y > (Panel_Un - Schwelle) Then
                If maus_X > Panel_Li AndAlso maus_X < (Panel_Li + Schwelle) Then
                    Me.Cursor = Cursors.PanSW
                    Exit Sub
                ElseIf maus_X < Panel_Re AndAlso maus_X > (Panel_Re - Schwelle) Then
                    Me.Cursor = Cursors.PanSE
                    Exit Sub
                End If
            End If
            ' If the pointer is in a corner zone, the method has already returned. Otherwise, with
            ' the left button held, the proxy follows the pointer in screen coordinates minus the
            ' grab offset: grabbed at (30, 12) with the pointer at screen (500, 400), the form
            ' moves to (470, 388).
            If Windows.Forms.Control.MouseButtons = Windows.Forms.MouseButtons.Left Then
                maus_X = Windows.Forms.Control.MousePosition.X
                maus_Y = Windows.Forms.Control.MousePosition.Y
                MMForm.Left = maus_X - MapMarker_DX
                MMForm.Top = maus_Y - MapMarker_DY
            End If
        End If
    End Sub
    '###############################################################################################################
    '###############################################################################################################
    Public Sub Handle_MMForm_MouseUp(sender As Object, e As MouseEventArgs)
        Dim TI As Integer = tab_Karten.SelectedIndex
        Dim PanelName As String = "pan_Karte" & TI.ToString
        Dim Pan_Karte As Panel = CType(tab_Karten.TabPages(TI).Controls.Item(PanelName), Panel)
        ' The local MMForm is the sender, the shared proxy, and its Tag holds the panel to move.
        Dim MMForm As Form = CType(sender, Form)
        Dim MMPanel As Panel = CType(MMForm.Tag, Panel)
        Dim MMP As System.Drawing.Point
        Dim Panel_Li, Panel_Re, Panel_Ob, Panel_Un As Integer
        Dim MyKarte As ty_Karte

        ' The drop point is converted into the map panel's client coordinates and the grab offset
        ' is subtracted, which gives the marker's new top-left corner on the panel.
        MMP = Pan_Karte.PointToClient(New Point(Windows.Forms.Control.MousePosition.X, Windows.Forms.Control.MousePosition.Y))
        MMPanel.Left = MMP.X - MapMarker_DX
        MMPanel.Top = MMP.Y - MapMarker_DY
        Panel_Li = 0
        Panel_Re = Pan_Karte.Width
        Panel_Ob = 0
        Panel_Un = Pan_Karte.Height
        ' The marker is pushed back inside the panel: on an 800 px wide panel a 150 px marker with
        ' Left 700 ends at 650, and a negative Left becomes 0.
        If MMPanel.Left < Panel_Li Then
            MMPanel.Left = Panel_Li
        End If
        If MMPanel.Top < Panel_Ob Then
            MMPanel.Top = Panel_Ob
        End If
        If MMPanel.Left + MMPanel.Width > Panel_Re Then
            MMPanel.Left = Panel_Re - MMPanel.Width
        End If
        If MMPanel.Top + MMPanel.Height > Panel_Un Then
            MMPanel.Top = Panel_Un - MMPanel.Height
        End If
        ' The matching marker record is found by panel reference and gets its position in map
        ' coordinates, panel position minus offset; for example, Left 200 with MapOfsX -150 stores
        ' 350.
        MyKarte = CType(tab_Karten.TabPages(TI).Tag, ty_Karte)
        With MyKarte
            If .MapMarkers.Count > 0 Then
                For a = 0 To .MapMarkers.Count - 1
                    If Not IsNothing(.MapMarkers(a).MapMarkerPanel) Then
                        If .MapMarkers(a).MapMarkerPanel.Equals(MMPanel) Then
                            .MapMarkers(a).MMPosX = CInt(MMPanel.Left - .MapOfsX)
                            .MapMarkers(a).MMPosY = CInt(MMPanel.Top - .MapOfsY)
                        End If
                    End If
                Next
                tab_Karten.TabPages(TI).Tag = MyKarte
            End If
        End With
        ' End of the drag: the proxy is hidden, the flag cleared, the real marker shown on top of
        ' the map and the plans flagged as changed.
        MMForm.Hide()
        MMDragActive = False
        MMPanel.Visible = True
        MMPanel.BringToFront()
        btn_Save_Karte.Tag = 1
    End Sub
    '###############################################################################################################
    '###############################################################################################################
    Public Sub Handle_MapMarkerText_MouseLeave(sender As Object, e As EventArgs)
    '###############################################################################################################
        If Not (DefineDistance Or DefinePolyline) Then
            ' Leaving the text restores the arrow, except during line drawing.
            Me.Cursor = Cursors.Arrow
        End If
    End Sub
    '###############################################################################################################
    '###############################################################################################################
    Public Sub Handle_MapMarkerText_MouseMove(sender As Object, e As MouseEventArgs)
    '###############################################################################################################
        If Not (DefineDistance Or DefinePolyline) Then
            ' The IBeam cursor over the text signals that a click edits it.
            Me.Cursor = Cursors.IBeam
        End If
    End Sub
    '###############################################################################################################
    '###############################################################################################################
    Public Sub Handle_MapMarkerText_MouseUp(sender As Object, e As MouseEventArgs)
    '###############################################################################################################
        Dim Filter As String = ""
        Dim Size As Byte = 10
        Dim Style As Byte = 10
        Dim NewTextBox As New TextBox

        If Not (DefineDistance Or DefinePolyline) Then
            ' A click on a marker's text opens an inline editor: a borderless TextBox takes the
            ' label's place, and the label stays hidden until the KeyUp handler writes the text
            ' back.
            AktTB = CType(sender, Label)
            With NewTextBox
                .Parent = AktTB.Parent
                .Text = AktTB.Text
                .BorderStyle = BorderStyle.None
                .BackColor = System.Drawing.Color.Ivory
                .TabStop = False
                .Left = AktTB.Left
                .Top = AktTB.Top
                .Width = 135
                .Height = 34
            End With
            ' Font size and style for the editor come from row 1 of table T00_System; the
            ' connection is opened only for these two reads and closed again at once.
            DB_OpenForReading(False, False)
            Filter = "Segoe UI"
            Size = CByte(GetDBTableValue("T00_System", 1, "T00_Notiz_FontSize"))
            Style = CByte(GetDBTableValue("T00_System", 1, "T00_Notiz_FontStyle"))
            CloseDBCon()
            ' The stored style number is cast to FontStyle, whose flags are 1 bold, 2 italic, 4
            ' underline and 8 strikeout, so a value of 3 gives bold italic.
            NewTextBox.Font = New System.Drawing.Font(Filter, Size, CType(Style, System.Drawing.FontStyle))
            ' At most 40 characters, multi-line with word wrap and no scroll bars, in a 135 x 34
            ' box.
            NewTextBox.MaxLength = 40
            NewTextBox.Multiline = True
            NewTextBox.WordWrap = True
            NewTextBox.SelectionLength = 0
            NewTextBox.ScrollBars = ScrollBars.None
            NewTextBox.Focus()
            ' The key handler is attached to each new editor; the editor is disposed once editing
            ' ends.
            AddHandler NewTextBox.KeyUp, AddressOf Handle_MapMarkerText_KeyUp
            AktTB.Visible = False
            ' A right click on the text also selects the marker under it for the context menu.
            If e.Button = MouseButtons.Right Then
                AktMM = CType(AktTB.Parent, Panel)
            End If
        End If
    End Sub
    '###############################################################################################################
    '###############################################################################################################
    Private Sub Handle_MapMarkerText_KeyUp(sender As Object, e As KeyEventArgs)
        '###############################################################################################################
        Dim TB As TextBox = CType(sender, TextBox)

        ' And binds tighter than Or, so Escape ends the edit whatever the Shift state, while Enter
        ' ends it only without Shift. Shift+Enter therefore adds a line break and keeps editing.
        If e.KeyCode = Keys.Escape Or e.KeyCode = Keys.Enter And
            Not My.Computer.Keyboard.ShiftKeyDown Then
            If e.KeyCode = Keys.Return Then
                ' The Enter key's own line break reaches the box before KeyUp fires, so every line
                ' break (CRLF, or LF under Mono) is stripped here, including breaks added earlier
                ' with Shift+Enter. The Escape path keeps them.
                AktTB.Text = TB.Text.Replace(vbCrLf, "").Replace(vbLf, "")
            Else
                ' Keys.Return and Keys.Enter have the same value, so this branch is the Escape
                ' case, which takes the typed text unchanged.
                AktTB.Text = TB.Text
            End If
            ' The label reappears with the new text and the overlay box is removed.
            AktTB.Visible = True
            TB.Dispose()
        End If
    End Sub
    '###############################################################################################################
    '###############################################################################################################
    Public Sub tsm_MapMarker_Löschen_Click(sender As Object, e As EventArgs) Handles tsmItem_Löschen.Click
        '###############################################################################################################
        DeleteMapMarker(AktMM)
        ' AktMM is cleared so that later menu commands no longer refer to the removed panel.
        AktMM = Nothing
    End Sub
    '###############################################################################################################
    '###############################################################################################################
    Public Sub Notizen_TextChanged(sender As Object, e As EventArgs)
        '###############################################################################################################
        Dim MyKarte As ty_Karte = CType(tab_Karten.TabPages(tab_Karten.SelectedIndex).Tag, ty_Karte)
        ' Any edit in a plan's notes box flags unsaved work, which the closing, OK and delete
        ' paths ask about.
        With MyKarte
            .Changed = True
            btn_Save_Karte.Tag = 1
        End With
    End Sub
    '###############################################################################################################
    '###############################################################################################################
    Public Sub Masstab_TextChanged(sender As Object, e As EventArgs)
        '###############################################################################################################
        Dim MyKarte As ty_Karte = CType(tab_Karten.TabPages(tab_Karten.SelectedIndex).Tag, ty_Karte)
        ' Edits in the scale box are treated like note edits and set the same save flag.
        With MyKarte
            .Changed = True
            btn_Save_Karte.Tag = 1
        End With
    End Sub
    '###############################################################################################################
    '###############################################################################################################
    Public Sub MapMarkerPanel_Paint(sender As Object, e As PaintEventArgs)
    '###############################################################################################################
        Dim g As Graphics
        Dim tripint As Point
        Dim tripint2 As Point
        Dim tripint3 As Point
        Dim B(3) As System.Drawing.Point
        Dim Value As Byte
        Dim aDispBrush As SolidBrush = Nothing
        Dim PictureBox As Panel = Nothing
        Dim PanWidth As Integer = 0
        Dim PanHeigth As Integer = 0
        Dim NewTxtLabel As Label = Nothing
        Dim aBackColor As Color = Nothing
        Dim aDispColor As Color = Nothing

        ' Serves both the marker panels and the drag proxy. For a panel, all values come from the
        ' panel; for MMForm, size, back colour and label come from the form, while the corner
        ' colour and the background-image test come from the panel in its Tag.
        If TypeOf sender Is Panel Then
            PictureBox = CType(sender, Panel)
            aBackColor = PictureBox.BackColor
            ' The panel Tag must hold a Color, which is where the colour menu stores the corner
            ' colour.
            aDispColor = CType(PictureBox.Tag, Color)
            PanWidth = PictureBox.Width
            PanHeigth = PictureBox.Height
            NewTxtLabel = CType(PictureBox.Controls.Item("Textlabel"), Label)
        End If

        If TypeOf sender Is Form Then
            Dim FO As Form = CType(sender, Form)
            PictureBox = CType(FO.Tag, Panel)
            aDispColor = CType(PictureBox.Tag, Color)
            aBackColor = FO.BackColor
            PanWidth = FO.Width
            PanHeigth = FO.Height
            NewTxtLabel = CType(FO.Controls.Item("Textlabel"), Label)
        End If

        aDispBrush = New SolidBrush(aDispColor)
        g = e.Graphics
        ' The area is cleared with the back colour only when no background image is set, so an
        ' image background stays visible.
        If IsNothing(PictureBox.BackgroundImage) Then
            g.Clear(aBackColor)
        End If
        ' Value is the corner mask kept in the label Tag; 0 draws nothing.
        Value = CType(NewTxtLabel.Tag, Byte)
        If Value <> 0 Then
            ' Each set bit fills a right triangle with 17 px legs, inset 1 px from its corner. For
            ' a 150 px wide marker, bit 2 fills the triangle (149, 1), (132, 1), (149, 18).
            If (Value And &H1) = 1 Then  'The upper left corner is filled
                tripint = New System.Drawing.Point(1, 1)
                tripint2 = New System.Drawing.Point(18, 1)
                tripint3 = New System.Drawing.Point(1, 18)
                B = New System.Drawing.Point() {tripint, tripint2, tripint3}
                g.FillPolygon(aDispBrush, B)
            End If
            If (Value And &H2) = 2 Then  'The upper right corner is filled
                tripint = New System.Drawing.Point(PanWidth - 1, 1)
                tripint2 = New System.Drawing.Point(PanWidth - 18, 1)
                tripint3 = New System.Drawing.Point(PanWidth - 1, 18)
                B = New System.Drawing.Point() {tripint, tripint2, tripint3}
                g.FillPolygon(aDispBrush, B)

            End If
            If (Value And &H4) = 4 Then  'The lower right corner is filled
                tripint = New System.Drawing.Point(PanWidth - 1, PanHeigth - 1)
                tripint2 = New System.Drawing.Point(PanWidth - 1, PanHeigth - 18)
                tripint3 = New System.Drawing.Point(PanWidth - 18, PanHeigth - 1)
                B = New System.Drawing.Point() {tripint, tripint2, tripint3}
                g.FillPolygon(aDispBrush, B)

            End If
            If (Value And &H8) = 8 Then  'The lower left corner is filled
                tripint = New System.Drawing.Point(1, PanHeigth - 1)
                tripint2 = New System.Drawing.Point(1, PanHeigth - 18)
                tripint3 = New System.Drawing.Point(18, PanHeigth - 1)
                B = New System.Drawing.Point() {tripint, tripint2, tripint3}
                g.FillPolygon(aDispBrush, B)
            End If
        End If
    End Sub
    '###############################################################################################################
    '###############################################################################################################
    Private Sub Form_Karte_LostFocus(sender As Object, e As EventArgs) Handles MyBase.LostFocus
    '###############################################################################################################
        If MMDragActive Then
            ' While a drag is active, the proxy follows the main window: it is hidden when the
            ' window is minimized and shown otherwise.
            If WindowState = FormWindowState.Minimized Then
                MMForm.Hide()
            Else
                MMForm.Show()
            End If
        End If
    End Sub
    '###############################################################################################################
    '###############################################################################################################
    Private Sub tsmItem_MMColor_Click(sender As Object, e As EventArgs) Handles tsmItem_MMColor.Click
        '###############################################################################################################
        Dim NewDlg As New ColorDialog
        Dim NewColor As System.Drawing.Color

        ' The chosen colour becomes the marker panel's Tag, which Paint uses for the corner
        ' triangles.
        If NewDlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            NewColor = NewDlg.Color
            AktMM.Tag = NewColor
            AktMM.Refresh()
            btn_Save_Karte.Tag = 1
        End If
    End Sub
    '###############################################################################################################
    '###############################################################################################################
    Private Sub tsmItem_MMBackColor_Click(sender As Object, e As EventArgs) Handles tsmItem_MMBackColor.Click
        '###############################################################################################################
        Dim NewDlg As New ColorDialog
        Dim NewColor As System.Drawing.Color

        If NewDlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            NewColor = NewDlg.Color
            ' The background image is removed, so Paint clears with the new back colour instead of
            ' leaving the image visible.
            AktMM.BackgroundImage = Nothing
            AktMM.BackColor = NewColor
            AktMM.Refresh()
            btn_Save_Karte.Tag = 1
        End If
    End Sub
    '###############################################################################################################
    '###############################################################################################################
    Private Sub BG_Grafik_Click(sender As Object, e As EventArgs) _
    Handles BGItem_Antik.Click, BGItem_Papier.Click, BGItem_Pergament.Click,
            BGItem_Marmor.Click, BGItem_Sandstein.Click, BGItem_Stahl.Click, BGItem_Wasser.Click
        '###############################################################################################################
        If sender.Equals(BGItem_Antik) Then
            ' Each menu item sets the matching resource image on the selected marker and writes
            ' the resource name into the image Tag, so the chosen background is known by name.
            AktMM.BackgroundImage = My.Resources.Antik
            AktMM.BackgroundImage.Tag = "Antik"
        End If
        If sender.Equals(BGItem_Papier) Then
            AktMM.BackgroundImage = My.Resources.Papier
            AktMM.BackgroundImage.Tag = "Papier"
        End If
        If sender.Equals(BGItem_Pergament) Then
            AktMM.BackgroundImage = My.Resources.Pergament
            AktMM.BackgroundImage.Tag = "Pergament"
        End If
        If sender.Equals(BGItem_Marmor) Then
            AktMM.BackgroundImage = My.Resources.Marmor
            AktMM.BackgroundImage.Tag = "Marmor"
        End If
        If sender.Equals(BGItem_Sandstein) Then
            AktMM.BackgroundImage = My.Resources.Sandstein
            AktMM.BackgroundImage.Tag = "Sandstein"
        End If
        If sender.Equals(BGItem_Stahl) Then
            AktMM.BackgroundImage = My.Resources.Stahl
            AktMM.BackgroundImage.Tag = "Stahl"
        End If
        If sender.Equals(BGItem_Wasser) Then
            AktMM.BackgroundImage = My.Resources.Wasser
            AktMM.BackgroundImage.Tag = "Wasser"
        End If
        btn_Save_Karte.Tag = 1
    End Sub
    '###############################################################################################################
    '###############################################################################################################
    Private Sub tsmItem_FontColorBlack_Click(sender As Object, e As EventArgs) Handles BGItem_Schwarz.Click
        '###############################################################################################################
        AktMM.ForeColor = Color.Black
        ' The colour is set on the panel and on its first child control; the plans are flagged as
        ' changed.
        AktMM.Controls(0).ForeColor = System.Drawing.Color.Black
        btn_Save_Karte.Tag = 1
    End Sub
    '###############################################################################################################
    '###############################################################################################################
    Private Sub tsmItem_FontColorWhite_Click(sender As Object, e As EventArgs) Handles BGItem_Weiss.Click
        '###############################################################################################################
        AktMM.ForeColor = Color.WhiteSmoke
        ' Same as the black variant, with WhiteSmoke on the panel and its first child control.
        AktMM.Controls(0).ForeColor = System.Drawing.Color.WhiteSmoke
        btn_Save_Karte.Tag = 1
    End Sub
    '###############################################################################################################
    '###############################################################################################################
    Public Sub Handle_KartenPanel_MouseUp(sender As Object, e As MouseEventArgs)
        '###############################################################################################################
        Dim TI As Integer = tab_Karten.SelectedIndex
        Dim PanelName As String = "pan_Karte" & TI.ToString
        Dim Pan_Karte As Panel = CType(tab_Karten.TabPages(TI).Controls.Item(PanelName), Panel)
        Dim NewLine As System.Drawing.Color
        Dim MyCircle As SolidBrush
        Dim LinienTyp As Byte
        Dim NewPoint As ty_MapLinePoint
        Dim MyPen As Pen
        Dim Amount As Double
        Dim MouseG As Graphics
        ' Handles a release on the map panel in three cases, chosen by cursor and button: the end
        ' of a pan (Hand), a new line point (left button with UpArrow), or a search for the line
        ' nearest the pointer (right button).
        Dim MyKarte As ty_Karte = CType(tab_Karten.TabPages(TI).Tag, ty_Karte)

        With MyKarte
            MouseG = Pan_Karte.CreateGraphics

            'Crusor = Move Map
            If Me.Cursor = Cursors.Hand Then
                ' Ending a pan commits NewX and NewY as the plan offset and moves each marker
                ' panel to its map position plus that offset; MMPosX 350 with an offset of -150
                ' puts the panel at 200.
                MoveMap = False
                .MapOfsX = NewX
                .MapOfsY = NewY
                ' The map panel is hidden while the markers are moved, then shown again and
                ' redrawn at the new offset.
                Pan_Karte.Visible = False
                If .MapMarkers.Count > 0 Then
                    For a = 0 To .MapMarkers.Count - 1
                        If Not IsNothing(.MapMarkers(a).MapMarkerPanel) Then
                            With .MapMarkers(a)
                                .MapMarkerPanel.Left = .MMPosX + MyKarte.MapOfsX
                                .MapMarkerPanel.Top = .MMPosY + MyKarte.MapOfsY
                                .MapMarkerPanel.Visible = True
                            End With
                        End If
                    Next
                    Pan_Karte.Visible = True
                    Map_anzeigen(Pan_Karte.CreateGraphics, .Map, NewX, NewY, .SizeX, .SizeY)
                    tab_Karten.TabPages(TI).Tag = MyKarte
                End If
                ' The idle map cursor follows Factor. Above 1, the map was stretched to the panel
                ' width when it was added, so MinX in MouseMove is 0 and only vertical panning
                ' remains, which NoMoveVert shows.
                If .Factor > 1 Then
                    Me.Cursor = Cursors.NoMoveVert
                Else
                    Me.Cursor = Cursors.NoMove2D
                End If

                'Cursor = Add MapLine Point
            ElseIf e.Button = MouseButtons.Left AndAlso Me.Cursor = Cursors.UpArrow Then
                ' New lines start lime green, line type 2, width 4, with an arrow end; a distance
                ' starts with PenStart.Gerade and a route with PenStart.Ring.
                NewLine = System.Drawing.Color.LimeGreen
                MyCircle = New SolidBrush(NewLine)
                LinienTyp = 2

                'First Point
                If WayPointCt = 0 Then
                    MapLine.MapLinePoints = New ty_MapLinePoint(0) {}
                    MapLine.MapLine_ID = 0
                    If DefineDistance Then
                        MapLine.MapLineStartTyp = PenStart.Gerade
                    Else
                        MapLine.MapLineStartTyp = PenStart.Ring
                    End If
                    MapLine.MapLineEndTyp = PenEnd.Pfeil
                    MapLine.MapLineLinienTyp = LinienTyp
                    MapLine.MapLineLinienDicke = 4
                    MapLine.MapLineColor = NewLine
                    MapLine.Changed = True
                    NewPoint = New ty_MapLinePoint
                    NewPoint.MapLinePoint_ID = 0
                    NewPoint.MapLinePoint_Last = 0
                    NewPoint.MapLinePoint_Next = 0
                    NewPoint.MapLinePoint_Number = 1
                    NewPoint.MapLine_Ref = 0
                    NewPoint.MapLinePoint_PosX = e.X
                    NewPoint.MapLinePoint_PosY = e.Y
                    ReDim MapLine.MapLinePoints(1)
                    MapLine.MapLinePoints(0) = NewPoint
                    MapLine.MapLinePoints(0).MapLinePoint_Number = 1
                    MouseG = Pan_Karte.CreateGraphics

                    ' A distance start is drawn with Draw_LocationMarker using a round-capped pen
                    ' of the line width; a route start is a filled 10 px dot centred on the click.
                    If MapLine.MapLineStartTyp = PenStart.Gerade Then
                        MyPen = New Pen(MapLine.MapLineColor, CSng(MapLine.MapLineLinienDicke))
                        MyPen.DashStyle = System.Drawing.Drawing2D.DashStyle.Solid
                        MyPen.SetLineCap(
                            System.Drawing.Drawing2D.LineCap.Round,
                            System.Drawing.Drawing2D.LineCap.Round,
                            System.Drawing.Drawing2D.DashCap.Round)
                        MyPen.Alignment = System.Drawing.Drawing2D.PenAlignment.Center
                        Draw_LocationMarker(MouseG, New Point(e.X, e.Y), MyPen)
                    Else
                        MouseG.FillEllipse(MyCircle, e.X - 5, e.Y - 5, 10, 10)
                    End If
                    WayPointCt = 1
                    Exit Sub
                End If

                'All other Points
                Dim LastPoint As ty_MapLinePoint = MapLine.MapLinePoints(WayPointCt - 1)
                If IsNothing(LastPoint) Then
                    Exit Sub
                End If
                LastPoint.MapLinePoint_Next = WayPointCt

                NewPoint = New ty_MapLinePoint
                NewPoint.MapLinePoint_ID = 0
                NewPoint.MapLinePoint_Last = WayPointCt - 1
                NewPoint.MapLinePoint_Next = 0
                NewPoint.MapLinePoint_Number = WayPointCt
                NewPoint.MapLine_Ref = 0
                NewPoint.MapLinePoint_PosX = e.X
                NewPoint.MapLinePoint_PosY = e.Y
                ReDim Preserve MapLine.MapLinePoints(WayPointCt)
                MapLine.MapLinePoints(WayPointCt) = NewPoint
                MapLine.MapLinePoints(WayPointCt).MapLinePoint_Number = WayPointCt
                WayPointCt += 1

                ' A distance ends with its second point: it is stored in the plan by the same
                ' free-slot rule as a route, and the mode is left. A route keeps going and only
                ' its current state is drawn, with offsets 0 because its points are still panel
                ' coordinates.
                If DefineDistance Then
                    If IsNothing(.MapLines) Then
                        ReDim .MapLines(0)
                    End If
                    Dim LastIndex As Integer = .MapLines.GetUpperBound(0)
                    If Not .MapLines(LastIndex).MapLineColor.IsEmpty Then
                        LastIndex += 1
                        ReDim Preserve .MapLines(LastIndex)
                    End If
                    ' For example, a click at X 200 with MapOfsX -150 is stored as 350, the
                    ' position on the unshifted map.
                    For Pos = 0 To MapLine.MapLinePoints.GetUpperBound(0)
                        MapLine.MapLinePoints(Pos).MapLinePoint_PosX -= .MapOfsX
                        MapLine.MapLinePoints(Pos).MapLinePoint_PosY -= .MapOfsY
                    Next
                    .MapLines(LastIndex) = MapLine
                    tab_Karten.TabPages(TI).Tag = MyKarte
                    WayPointCt = 0
                    DefineDistance = False
                    Me.Cursor = Cursors.Arrow
                    tsmItem_New_Distanz.BackColor = Color.Gainsboro
                    Pan_Karte.Invalidate()
                    btn_Save_Karte.Tag = 1
                    Exit Sub
                Else
                    Show_MapLine(Pan_Karte, MapLine, True, 0, 0)
                End If

                'Right Mouse Button pressed now search for nearest line
            ElseIf e.Button = MouseButtons.Right Then
                ' The search leaves the nearest line and point in Nearest_ML and Nearest_MLP, and
                ' the distance in Amount.
                Nearest_ML = FindNearestPoint(CType(tab_Karten.TabPages(TI).Tag, ty_Karte), e.X, e.Y, Nearest_MLP, Amount)
            End If


        End With
    End Sub
    '###############################################################################################################
    '###############################################################################################################
    Public Sub Handle_KartenPanel_Paint(sender As Object, e As PaintEventArgs)
        '###############################################################################################################
        Dim PanelName As String
        Dim NewLine As ty_MapLine
        Dim MyKarte As ty_Karte
        Dim Pan_Karte As System.Windows.Forms.Panel
        '#####################################################################

        If Not (KartePainting Or MoveMap) Then            'MoveMap wird gesetzt,
            KartePainting = True                        'wenn die Karte verschoben wird
            ' Draws the selected tab's map at NewX/NewY, then every stored line shifted by the
            ' plan offset, and finally the route being built while a route is drawn. The panel is
            ' looked up from the selected tab rather than taken from sender.
            MyKarte = CType(tab_Karten.TabPages(tab_Karten.SelectedIndex).Tag, ty_Karte)
            PanelName = "pan_Karte" & tab_Karten.SelectedIndex.ToString
            Pan_Karte = CType(tab_Karten.TabPages(tab_Karten.SelectedIndex).Controls.Item(PanelName), Panel)
            Map_anzeigen(Pan_Karte.CreateGraphics, MyKarte.Map, NewX, NewY, MyKarte.SizeX, MyKarte.SizeY)
            If Not IsNothing(MyKarte.MapLines) Then
                For li = 0 To MyKarte.MapLines.Count - 1
                    NewLine = MyKarte.MapLines(li)
                    Show_MapLine(Pan_Karte, NewLine, False, MyKarte.MapOfsX, MyKarte.MapOfsY)
                Next
                If DefinePolyline Then
                    Show_MapLine(Pan_Karte, MapLine, True, MyKarte.MapOfsX, MyKarte.MapOfsY)
                End If
            End If
            KartePainting = False
        End If
    End Sub
    '###############################################################################################################
    '###############################################################################################################
    Public Sub Handle_KartenPanel_MouseEnter(sender As Object, e As EventArgs)
        '###############################################################################################################
        If Not (DefineDistance Or DefinePolyline Or MoveMap) Then
            ' Unless a line is drawn or a pan runs, the idle cursor is chosen from Factor, as in
            ' MouseUp, and remembered in LastCursor for MouseMove.
            With CType(tab_Karten.TabPages(tab_Karten.SelectedIndex).Tag, ty_Karte)
                If .Factor > 1 Then
                    Me.Cursor = Cursors.NoMoveVert
                Else
                    Me.Cursor = Cursors.NoMove2D
                End If
                LastCursor = Me.Cursor
            End With
        End If
    End Sub
    '###############################################################################################################
    '###############################################################################################################
    Public Sub Handle_KartenPanel_MouseLeave(sender As Object, e As EventArgs)
        '###############################################################################################################
        If Not (DefineDistance Or DefinePolyline Or MoveMap Or MMForm.Visible) Then
            ' The cursor stays while a line is drawn, a pan runs or the proxy form is visible,
            ' since those modes depend on it.
            Me.Cursor = Cursors.Arrow
        End If
    End Sub
    '###############################################################################################################
    '###############################################################################################################
    Public Sub Handle_KartenPanel_MouseDown(sender As Object, e As MouseEventArgs)
        '###############################################################################################################

        If Not (DefineDistance Or DefinePolyline Or MoveMap Or MMForm.Visible) Then
            If e.Button = MouseButtons.Left Then
                ' A left press with an idle map cursor starts a pan: the press point becomes the
                ' anchor, every marker panel is hidden while the map moves, and Hand marks the pan
                ' for MouseMove and MouseUp.
                If Me.Cursor = Cursors.NoMoveVert Or Me.Cursor = Cursors.NoMove2D Then
                    With CType(tab_Karten.TabPages(tab_Karten.SelectedIndex).Tag, ty_Karte)
                        MapMarker_DX = e.X
                        MapMarker_DY = e.Y
                        MoveMap = True
                        If .MapMarkers.Count > 0 Then
                            For MM = 0 To .MapMarkers.Count - 1
                                If Not IsNothing(.MapMarkers(MM).MapMarkerPanel) Then
                                    .MapMarkers(MM).MapMarkerPanel.Visible = False
                                End If
                            Next
                        End If
                        Me.Cursor = Cursors.Hand
                    End With
                End If
            End If
        End If
    End Sub
    '###############################################################################################################
    '###############################################################################################################
    Public Sub Handle_KartenPanel_MouseMove(sender As Object, e As MouseEventArgs)
        '###############################################################################################################
        Dim TI As Integer
        Dim PanelName As String
        Dim Pan_Karte As Panel
        Dim MyKarte As ty_Karte
        Dim MinX As Integer
        Dim MinY As Integer
        Dim Zoom_Start_PX As Integer
        Dim Zoom_Start_PY As Integer
        Dim Amount As Double
        '#####################################################################

        If Me.Cursor = Cursors.Hand Then
            TI = tab_Karten.SelectedIndex
            PanelName = "pan_Karte" & tab_Karten.SelectedIndex.ToString
            Pan_Karte = CType(tab_Karten.TabPages(TI).Controls.Item(PanelName), Panel)
            MyKarte = CType(tab_Karten.TabPages(TI).Tag, ty_Karte)
            ' Offsets may range from MinX to 0. A 1200 px wide map on an 800 px panel gives MinX
            ' -400; a map no wider than the panel gives 0, which allows no sideways movement.
            MinX = Math.Min(0, Pan_Karte.Width - MyKarte.SizeX)
            MinY = Math.Min(0, Pan_Karte.Height - MyKarte.SizeY)
            Zoom_Start_PX = MyKarte.MapOfsX
            Zoom_Start_PY = MyKarte.MapOfsY
            ' The new offset is the stored offset plus the drag distance: offset -100, press at X
            ' 300 and the pointer now at 250 give -150.
            NewX = Zoom_Start_PX + (e.X - MapMarker_DX)
            NewY = Zoom_Start_PY + (e.Y - MapMarker_DY)
            If NewX > 0 Then
                NewX = 0
            Else
                If NewX < MinX Then
                    NewX = MinX
                End If
            End If
            If NewY > 0 Then
                NewY = 0
            Else
                If NewY < MinY Then
                    NewY = MinY
                End If
            End If
            ' During the pan the map is drawn directly here, while MoveMap keeps Paint from
            ' drawing.
            Map_anzeigen(Pan_Karte.CreateGraphics, MyKarte.Map, NewX, NewY, MyKarte.SizeX, MyKarte.SizeY)
            Me.Cursor = Cursors.Hand

        ElseIf Me.Cursor = Cursors.NoMoveVert Or Me.Cursor = Cursors.NoMove2D Or
               Me.Cursor = Cursors.Arrow Then
            ' Outside a pan, the pointer is tested against the stored lines: within 10 of the
            ' nearest one the cursor becomes Arrow, otherwise the cursor from MouseEnter returns.
            ' Arrow is part of the condition so the cursor can switch back.
            Nearest_ML = FindNearestPoint(CType(tab_Karten.TabPages(tab_Karten.SelectedIndex).Tag, ty_Karte),
                                          e.X, e.Y, Nearest_MLP, Amount)

            If Amount < 10 Then
                Me.Cursor = Cursors.Arrow
            Else
                Me.Cursor = LastCursor
            End If
        End If
    End Sub
    '###############################################################################################################
    '###############################################################################################################
    Private Sub tsmItem_New_Distanz_Click(sender As Object, e As EventArgs) Handles tsmItem_New_Distanz.Click
        '###############################################################################################################
        If Not DefinePolyline Then
            ' Starts distance mode unless a route is in progress: UpArrow cursor for point clicks,
            ' counter 0, and MapLine reset with one empty point slot.
            tsmItem_New_Distanz.BackColor = Color.DodgerBlue
            DefineDistance = True
            Me.Cursor = Cursors.UpArrow
            WayPointCt = 0
            MapLine = Nothing
            ReDim MapLine.MapLinePoints(0)
        End If
    End Sub
    '###############################################################################################################
    '###############################################################################################################
    Private Sub tsmItem_New_Wegstrecke_Click(sender As Object, e As EventArgs) Handles tsmItem_New_Wegstrecke.Click
        '###############################################################################################################
        If Not (DefineDistance) Then
            ' The same menu item starts and ends a route; it does nothing while a distance is
            ' being set.
            If DefinePolyline Then
                Dim MyKarte As ty_Karte = CType(tab_Karten.TabPages(tab_Karten.SelectedIndex).Tag, ty_Karte)
                With MyKarte
                    ' Finishing stores MapLine in the plan with the same free-slot rule and
                    ' coordinate shift as the Escape key in Form_KeyPress.
                    Dim LastIndex As Integer = .MapLines.GetUpperBound(0)
                    If Not .MapLines(LastIndex).MapLineColor.IsEmpty Then
                        LastIndex += 1
                        ReDim Preserve .MapLines(LastIndex)
                    End If
                    For Pos = 0 To MapLine.MapLinePoints.GetUpperBound(0)
                        MapLine.MapLinePoints(Pos).MapLinePoint_PosX -= .MapOfsX
                        MapLine.MapLinePoints(Pos).MapLinePoint_PosY -= .MapOfsY
                    Next
                    .MapLines(LastIndex) = MapLine
                    tab_Karten.TabPages(tab_Karten.SelectedIndex).Tag = MyKarte
                End With
                WayPointCt = 0
                DefinePolyline = False
                Me.Cursor = Cursors.Arrow
                tsmItem_New_Wegstrecke.BackColor = Color.Gainsboro
                tsmItem_New_Wegstrecke.Text = "Neue Wegstrecke"
                btn_Save_Karte.Tag = 1
                ' Refresh repaints the form, so the route is now drawn from the plan's stored
                ' lines.
                Refresh()
            Else
                ' Starting: the item turns blue and shows the finish text, and left clicks on the
                ' map add points until the route is finished.
                tsmItem_New_Wegstrecke.BackColor = Color.DodgerBlue
                tsmItem_New_Wegstrecke.Text = "Wegstrecke beenden"
                DefinePolyline = True
                Me.Cursor = Cursors.UpArrow
                WayPointCt = 0
                MapLine = Nothing
                ReDim MapLine.MapLinePoints(0)
            End If
        End If
    End Sub
    '###############################################################################################################
    '###############################################################################################################
    Private Sub tab_Karten_Selecting(sender As Object, e As TabControlCancelEventArgs) Handles tab_Karten.Selecting
        '###############################################################################################################
        If DefineDistance Or DefinePolyline Then
            ' Switching tabs is refused while a line is drawn, since MapLine, WayPointCt and
            ' NewX/NewY all belong to the current tab.
            e.Cancel = True
        End If
    End Sub
    '###############################################################################################################
    '###############################################################################################################
    Private Sub tab_Karten_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tab_Karten.SelectedIndexChanged
        '###############################################################################################################
        If tab_Karten.SelectedIndex >= 0 Then
            ' NewX and NewY are the offsets Paint draws with, so they are loaded from the new
            ' tab's plan; a SelectedIndex of -1 (no tab) is skipped.
            With CType(tab_Karten.TabPages(tab_Karten.SelectedIndex).Tag, ty_Karte)
                NewX = .MapOfsX
                NewY = .MapOfsY
            End With
        End If
    End Sub
    '###############################################################################################################
    '###############################################################################################################
    Private Sub btn_Delete_Plan_Click(sender As Object, e As EventArgs) Handles btn_Delete_Plan.Click, BGItem_DeletePlan.Click
        '###############################################################################################################
        Dim MyKarte As ty_Karte

        ' The record is read before the questions; answering No ends the method with nothing
        ' changed.
        MyKarte = CType(tab_Karten.TabPages(tab_Karten.SelectedIndex).Tag, ty_Karte)
        If MsgBox("Möchtest Du den aktiven Plan wirklich löschen?", vbYesNo, "Sicherheitsnachfrage") = vbNo Then
            Exit Sub
        End If
        ' Delete_Plan loads all plans again from the database, so changes to the others are saved first
        ' (a new plan so gets the ID that the deletion takes).
        If CByte(btn_Save_Karte.Tag) = 1 Then
            If MsgBox("Du hast die Daten mindestens eines Plans verändert. " &
                      "Sollen diese Änderungen gespeichert werden ?",
                      vbYesNo, "Sicherheitsnachfrage") = vbYes Then
                ' A failed save stops the deletion; after a successful save the record is read
                ' again from the Tag before Delete_Plan gets its ID.
                If Not Save_Karten() Then Exit Sub
                MyKarte = CType(tab_Karten.TabPages(tab_Karten.SelectedIndex).Tag, ty_Karte)
            End If
        End If
        Delete_Plan(MyKarte.ID)
        btn_Save_Karte.Tag = 0
    End Sub
    '############################################################################
    '############################################################################
    Private Sub BlauToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BlauToolStripMenuItem.Click
        '############################################################################
        SetMapLineValue(1, Color.Blue.ToArgb())
    End Sub
    '############################################################################
    '############################################################################
    Private Sub RotToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RotToolStripMenuItem.Click
        '############################################################################
        SetMapLineValue(1, Color.Red.ToArgb())
    End Sub
    '############################################################################
    '############################################################################
    Private Sub GrünToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GrünToolStripMenuItem.Click
        '############################################################################
        SetMapLineValue(1, Color.LimeGreen.ToArgb())
    End Sub
    '############################################################################
    '############################################################################
    Private Sub GelbToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GelbToolStripMenuItem.Click
        '############################################################################
        SetMapLineValue(1, Color.Yellow.ToArgb())
    End Sub
    '############################################################################
    '############################################################################
    Private Sub SchwarzToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SchwarzToolStripMenuItem.Click
        '############################################################################
        SetMapLineValue(1, Color.Black.ToArgb())
    End Sub
    '############################################################################
    '############################################################################
    Private Sub tsmItem_Durchgezogen_Click(sender As Object, e As EventArgs) Handles tsmItem_Durchgezogen.Click
        '############################################################################
        SetMapLineValue(2, 1)
    End Sub
    '############################################################################
    '############################################################################
    Private Sub GestricheltToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tsmItem_Gestrichelt.Click
        '############################################################################
        SetMapLineValue(2, 2)
    End Sub
    '############################################################################
    '############################################################################
    Private Sub StrichPunktToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tsmItem_StrichPunkt.Click
        '############################################################################
        SetMapLineValue(2, 3)
    End Sub
    '############################################################################
    '############################################################################
    Private Sub StrichPunktPunktToolStripMenuItem_Click(sender As Object, e As EventArgs) _
        Handles tsmItem_StrichPunktPunkt.Click
        '############################################################################
        SetMapLineValue(2, 4)
    End Sub
    '############################################################################
    '############################################################################
    Private Sub GepunktetToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles tsmItem_Gepunktet.Click
        '############################################################################
        SetMapLineValue(2, 5)
    End Sub
    '############################################################################
    '############################################################################
    Private Sub PfeilToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PfeilToolStripMenuItem.Click
        '############################################################################
        SetMapLineValue(3, 1)
    End Sub
    '############################################################################
    '############################################################################
    Private Sub KreisToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KreisToolStripMenuItem.Click
        '############################################################################
        SetMapLineValue(3, 2)
    End Sub
    '############################################################################
    '############################################################################
    Private Sub RingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RingToolStripMenuItem.Click
        '############################################################################
        SetMapLineValue(3, 3)
    End Sub
    '############################################################################
    '############################################################################
    Private Sub QuadratToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QuadratToolStripMenuItem.Click
        '############################################################################
        SetMapLineValue(3, 4)
    End Sub
    '############################################################################
    '############################################################################
    Private Sub tsmItem_SS2_Click(sender As Object, e As EventArgs) Handles tsmItem_SS2.Click
        '############################################################################
        SetMapLineValue(4, 2)
    End Sub
    '############################################################################
    '############################################################################
    Private Sub tsmItem_SS3_Click(sender As Object, e As EventArgs) Handles tsmItem_SS3.Click
        '############################################################################
        SetMapLineValue(4, 3)
    End Sub
    '############################################################################
    '############################################################################
    Private Sub tsmItem_SS4_Click(sender As Object, e As EventArgs) Handles tsmItem_SS4.Click
        '############################################################################
        SetMapLineValue(4, 4)
    End Sub
    '############################################################################
    '############################################################################
    Private Sub tsmItem_SS5_Click(sender As Object, e As EventArgs) Handles tsmItem_SS5.Click
        '############################################################################
        SetMapLineValue(4, 5)
    End Sub
    '############################################################################
    '############################################################################
    Private Sub tsmItem_SS7_Click(sender As Object, e As EventArgs) Handles tsmItem_SS7.Click
        '############################################################################
        SetMapLineValue(4, 7)
    End Sub
    '############################################################################
    '############################################################################
    Private Sub tsmItem_DeleteLine_Click(sender As Object, e As EventArgs) Handles tsmItem_DeleteLine.Click
        '############################################################################
        DeleteLine()
    End Sub
    '############################################################################
    '############################################################################
    Private Sub lbl_Hilfe_Click(sender As Object, e As EventArgs) Handles lbl_Hilfe.Click
        '############################################################################
        Form_Hilfe.Show()
        ' Asks LoadHelpPage for page 88, the page that F1 shows outside line drawing.
        EC_Hilfe.LoadHelpPage(88, True, False)
    End Sub
    '############################################################################
    '############################################################################
    Private Sub btn_OK_Click(sender As Object, e As EventArgs) Handles btn_OK.Click
        '############################################################################
        Dim MyKarte As ty_Karte

        ' The answer decides only whether Save_Karten runs. Close then raises FormClosing, which
        ' asks again whenever the flag is still 1.
        If CByte(btn_Save_Karte.Tag) = 1 Then
            If MsgBox("Du hast die Daten mindestens eines Plans verändert. " &
                 "Sollen diese Änderungen gespeichert werden ?",
                 vbYesNo, "Sicherheitsnachfrage") = vbYes Then
                Save_Karten()
            End If
        End If
        Me.Close()
    End Sub
    '############################################################################
    '############################################################################
    Private Sub tsmItem_ChangeTabTitle_Click(sender As Object, e As EventArgs) Handles BGItem_ChangeName.Click
        '############################################################################
        Dim TI As Integer = tab_Karten.SelectedIndex
        Dim TP As TabPage = tab_Karten.TabPages(TI)

        ' An overlay TextBox is placed over the selected tab's header, assuming every header is
        ' ItemSize.Width wide; with a width of 120, the third tab (index 2) gets Left TP.Left +
        ' 240.
        t_PlanName.Text = TP.Text
        t_PlanName.Top = tab_Karten.Top
        t_PlanName.Left = TP.Left + (TI * tab_Karten.ItemSize.Width)
        t_PlanName.Width = tab_Karten.ItemSize.Width
        t_PlanName.Visible = True
        t_PlanName.BringToFront()
        ' The box gets the focus; Enter in t_PlanName_KeyPress commits the name.
        t_PlanName.Focus()
        t_PlanName.SelectionLength = 0
    End Sub
    '############################################################################
    '############################################################################
    Private Sub t_PlanName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles t_PlanName.KeyPress
        '############################################################################
        Dim TP As TabPage = tab_Karten.TabPages(tab_Karten.SelectedIndex)

        ' Enter (13) commits a non-empty name to the tab text and hides the box; an empty name
        ' only shows a message and leaves the box open. Handled keeps the key out of the box.
        If e.KeyChar = ChrW(13) Then
            If t_PlanName.Text = "" Then
                MsgBox("Du musst einen Namen für das Plotboard angeben.", vbInformation, " + INFORMATION + ")
            Else
                TP.Text = t_PlanName.Text
                t_PlanName.Visible = False
                tab_Karten.Refresh()
            End If
            e.Handled = True
        End If
    End Sub
    '############################################################################
    '############################################################################
    Private Sub Form_Karte_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        '############################################################################
        Dim TabIndex As Integer
        Dim TabPage As TabPage
        Dim TBName As String
        Dim Pan_Karte As Panel
        Dim PanelName As String
        Dim NewTB As TextBox

        ' Every tab's map panel is resized to the tab control's size minus 200 px in width and 30
        ' px in height, so each tab must have a panel and a t_Masstab box named with its index.
        For TabIndex = 0 To tab_Karten.TabPages.Count - 1
            TabPage = tab_Karten.TabPages(TabIndex)
            PanelName = "pan_Karte" & TabIndex.ToString
            Pan_Karte = CType(TabPage.Controls.Item(PanelName), Panel)
            Pan_Karte.Width = tab_Karten.Width - 200
            Pan_Karte.Height = tab_Karten.Height - 30
            TBName = "t_Masstab" & TabIndex.ToString
            NewTB = CType(Pan_Karte.Controls.Item(TBName), TextBox)
            ' The scale box, taken as 126 px wide, is centred and set 40 px above the panel's
            ' bottom; an 800 px panel gives Left 337.
            NewTB.Left = (Pan_Karte.Width - 126) / 2
            NewTB.Top = Pan_Karte.Height - 40
        Next
    End Sub
    '############################################################################
    '############################################################################
    Private Sub tab_Karten_DrawItem(sender As Object, e As DrawItemEventArgs) _
        Handles tab_Karten.DrawItem
        '############################################################################
        Tab_Control_DrawItem(sender, e)
    End Sub

End Class
