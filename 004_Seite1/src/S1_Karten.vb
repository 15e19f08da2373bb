' Keeps the maps of a project in Form_Karte. Each map is a ty_Karte held in the Tag of its own tab
' page, beside a generated map panel, a notes box and a scale box, and it carries the map's
' markers and polylines. Load_Karten reads tables T51 to T54 through ADODB recordsets, builds each
' tab with CreateDynamicControls and fills the Tags. The editing routines copy the selected tab's
' Tag into a local value, change it, write it back and set btn_Save_Karte.Tag to 1 as a
' pending-save flag. Save_Karten inserts items with ID 0 and updates the rest; records left over
' are flagged with Filter 1 instead of being deleted. Backup_Karten and Restore_Karten write and
' read a line-based "## ..." text format, and the drawing helpers paint lines, arrows and pins
' onto the map panels.
Imports ADODB

Module S1_Karten

    ''' <summary>
    ''' One map: its image, display size and offset, notes and scale text, and its markers and
    ''' lines. An instance is stored boxed in the Tag of its tab page, so every routine here reads
    ''' it into a local copy, changes that copy and assigns it back to the Tag. A change that is not
    ''' written back is lost.
    ''' </summary>
    Public Structure ty_Karte
        Public ID As Long
        Public Map As Image
        Public Mapname As String
        Public Filename As String
        ''' <summary>
        ''' Screen offset of the map. Stored point and marker positions are map coordinates, so the
        ''' offset is added when hit-testing and drawing (FindNearestPoint, DeleteLine) and
        ''' subtracted from panel Left/Top when saving. Load_Karten starts it at 0.
        ''' </summary>
        Public MapOfsX As Integer
        Public MapOfsY As Integer
        Public SizeX As Integer
        Public SizeY As Integer
        ''' <summary>
        ''' Panel width divided by image width, set by Load_Karten. Only a factor above 1 enlarges
        ''' SizeX/SizeY; smaller factors keep the image at its own size.
        ''' </summary>
        Public Factor As Single
        Public Notizen As String
        Public Masstab As String
        Public Zoomstufe As Double
        ''' <summary>
        ''' Load_Karten allocates one empty slot. Create_MapMarker fills that slot before growing
        ''' the array, and the insert loop in Save_Karten treats a slot without a panel as the end
        ''' of the list.
        ''' </summary>
        Public MapMarkers() As ty_MapMarker
        ''' <summary>
        ''' A slot holding a default line (Color.Empty) marks the end of the used part; both line
        ''' loops in Save_Karten stop at the first such slot.
        ''' </summary>
        Public MapLines() As ty_MapLine
        Public Changed As Boolean
    End Structure

    ''' <summary>
    ''' One text marker on a map. MapMarker_ID 0 means the marker has no T52 record yet; Save_Karten
    ''' then creates one and stores the new ID. The saved position comes from the panel's Left/Top,
    ''' not from MMPosX/MMPosY, which only hold the position at creation.
    ''' </summary>
    Public Structure ty_MapMarker
        Public MapMarker_ID As Long
        Public MapMarkerPanel As Panel
        Public MapLocColor As Integer
        Public MMPosX As Integer
        Public MMPosY As Integer
    End Structure

    ''' <summary>
    ''' One polyline. MapLine_ID 0 means there is no T53 record yet. MapLineStartTyp picks the
    ''' marker style in Show_MapLine (0 location pins, 1 arrows, 2 filled dots, 3 rings, 4 squares),
    ''' and MapLineLinienTyp values 1 to 5 pick the dash style.
    ''' </summary>
    Public Structure ty_MapLine
        Public MapLine_ID As Long
        Public MapLineStartTyp As Integer
        Public MapLineEndTyp As Integer
        Public MapLineLinienTyp As Integer
        Public MapLineLinienDicke As Integer
        Public MapLineColor As Color
        Public MapLinePoints() As ty_MapLinePoint
        Public Changed As Boolean
    End Structure

    ''' <summary>
    ''' One vertex of a polyline, in map coordinates without offset. MapLinePoint_ID 0 means there
    ''' is no T54 record yet. Number, Last and Next are stored as T54_Number, T54_PrevRef and
    ''' T54_NextRef and come back unchanged on load.
    ''' </summary>
    Public Structure ty_MapLinePoint
        Public MapLinePoint_ID As Long
        Public MapLine_Ref As Long
        Public MapLinePoint_PosX As Integer
        Public MapLinePoint_PosY As Integer
        Public MapLinePoint_Number As Integer
        Public MapLinePoint_Next As Integer
        Public MapLinePoint_Last As Integer
        Public MapLinePointTyp As Byte
        Public Changed As Boolean
    End Structure

    Private KartenTabCt As Byte = 1
    ''' <summary>
    ''' True while Load_Karten runs, so that markers rebuilt from the database do not set
    ''' Karte.Changed in Create_MapMarker.
    ''' </summary>
    Public KartenLoading As Boolean = False

#Region "Map-Line-Handling"
    ''' <summary>
    ''' SetMapLineValue and DeleteLine look this line up in the current map with Equals. For a
    ''' structure, Equals compares every field, and the points array by reference. If no stored line
    ''' matches field for field, both routines do nothing.
    ''' </summary>
    Public Nearest_ML As ty_MapLine                 'naheliegende Map-Line
    ''' <summary>
    ''' DeleteLine draws its highlight circle at this point's position plus the map offset.
    ''' </summary>
    Public Nearest_MLP As ty_MapLinePoint           'naheliegender Map-Line-Punkt

    ''' <summary>
    ''' Scans every point of every line and returns the line that owns the point nearest to (MX, MY)
    ''' by Euclidean distance. That point goes into LP and the distance into BestDist. Each point is
    ''' shifted by the map offset first. Example: point (100, 50), offset (10, 0), mouse (113, 54)
    ''' give DistX 3, DistY 4 and distance 5. Because the test is a strict &lt;, an equal distance
    ''' keeps the earlier point. With no points at all, BestDist stays 999999 and a default line and
    ''' point are returned. Karte.MapLines must be allocated, since GetUpperBound is called on it.
    ''' </summary>
    Public Function FindNearestPoint(Karte As ty_Karte, MX As Integer, MY As Integer, ByRef LP As ty_MapLinePoint, ByRef BestDist As Double) As ty_MapLine

        Dim ML As New ty_MapLine
        Dim BestML As New ty_MapLine
        Dim MLP As New ty_MapLinePoint
        Dim BestMLP As New ty_MapLinePoint

        Dim DistX As Double
        Dim DistY As Double
        Dim Dist As Double

        ' Start value for the search; the first point closer than this becomes the best so far.
        BestDist = 999999

        For l As Integer = 0 To Karte.MapLines.GetUpperBound(0)
            ML = Karte.MapLines(l)

            ' Lines whose points array is Nothing are skipped instead of failing on GetUpperBound.
            If Not IsNothing(ML.MapLinePoints) Then
                For p As Integer = 0 To ML.MapLinePoints.GetUpperBound(0)
                    MLP = ML.MapLinePoints(p)
                    DistX = Math.Abs(MLP.MapLinePoint_PosX + Karte.MapOfsX - MX)
                    DistY = Math.Abs(MLP.MapLinePoint_PosY + Karte.MapOfsY - MY)
                    Dist = Math.Sqrt((DistX ^ 2) + (DistY ^ 2))
                    If Dist < BestDist Then
                        BestDist = Dist
                        BestML = ML
                        BestMLP = MLP
                    End If
                Next
            End If
        Next
        LP = BestMLP
        Return BestML
    End Function

    ''' <summary>
    ''' Sets one property of Nearest_ML in the map of the selected tab. Feld 1 sets the colour
    ''' (Value as a packed ARGB integer), 2 the dash type, 3 the start/marker type and 4 the
    ''' thickness. Any other Feld still marks the map changed and repaints it. Only the first
    ''' matching line is changed.
    ''' </summary>
    Public Sub SetMapLineValue(Feld As Integer, Value As Integer)
        Dim Seite As Integer = Form_Karte.tab_Karten.SelectedIndex
        Dim PanName As String = "pan_Karte" & Seite.ToString
        Dim Pan As Panel = Form_Karte.tab_Karten.TabPages(Seite).Controls(PanName)
        ' Karte is a copy taken from the Tag; the change only takes effect through the assignment
        ' back to the Tag further down.
        Dim Karte As ty_Karte = Form_Karte.tab_Karten.TabPages(Seite).Tag

        For li As Integer = 0 To Karte.MapLines.GetUpperBound(0)
            If Karte.MapLines(li).Equals(Nearest_ML) Then
                Select Case Feld
                    Case 1 : Karte.MapLines(li).MapLineColor = Color.FromArgb(Value)
                    Case 2 : Karte.MapLines(li).MapLineLinienTyp = Value
                    Case 3 : Karte.MapLines(li).MapLineStartTyp = Value
                    Case 4 : Karte.MapLines(li).MapLineLinienDicke = Value
                End Select
                Karte.Changed = True
                Form_Karte.tab_Karten.TabPages(Seite).Tag = Karte
                ' Tag 1 on the save button flags unsaved changes; Clear_KartenMask, Load_Karten
                ' and Save_Karten reset it to 0.
                Form_Karte.btn_Save_Karte.Tag = 1
                ' Invalidate raises the panel's Paint, so the map is redrawn with the new values.
                Pan.Invalidate()
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Removes Nearest_ML from the map on the selected tab after a Yes/No confirmation. The nearest
    ''' point is circled on screen first so the user sees which line is meant. Deletion shifts all
    ''' later entries down one place and shrinks the array. Example: with 3 lines and li = 0, Max is
    ''' 1, entries 1 and 2 move to 0 and 1, and ReDim Preserve keeps two. Deleting the only line
    ''' leaves an empty array. The database is not touched here; Save_Karten later flags the record
    ''' with Filter 1 because no line in memory carries its ID.
    ''' </summary>
    Public Sub DeleteLine()
        Dim Seite As Integer = Form_Karte.tab_Karten.SelectedIndex
        Dim PanName As String = "pan_Karte" & Seite.ToString
        Dim Pan As Panel = Form_Karte.tab_Karten.TabPages(Seite).Controls(PanName)
        Dim Karte As ty_Karte = Form_Karte.tab_Karten.TabPages(Seite).Tag
        Dim ML As ty_MapLine
        ' CreateGraphics paints straight onto the panel outside of Paint, so the circle lasts only
        ' until the Invalidate below repaints the panel.
        Dim G As Graphics = Pan.CreateGraphics
        Dim LMPen As New Pen(Color.Blue, 10)
        Dim P0 As New Point(Nearest_MLP.MapLinePoint_PosX + Karte.MapOfsX, Nearest_MLP.MapLinePoint_PosY + Karte.MapOfsY)

        For li As Integer = 0 To Karte.MapLines.GetUpperBound(0)
            ML = Karte.MapLines(li)
            If ML.Equals(Nearest_ML) Then
                LMPen.DashStyle = Drawing2D.DashStyle.Dash
                ' A circle of diameter 40 centred on the point: its bounding rectangle starts 20
                ' pixels left of and above the point.
                G.DrawEllipse(LMPen, P0.X - 20, P0.Y - 20, 40, 40)
                Select Case MsgBox("Möchtest Du die markierte Map-Line wirklich löschen?", MsgBoxStyle.YesNo, "Sicherheitsnachfrage")
                    Case MsgBoxResult.Yes
                        Dim Max As Integer = Karte.MapLines.GetUpperBound(0) - 1
                        ' The save flag is raised only for lines that already have a record; a
                        ' line that was never saved leaves nothing to update in the database.
                        If Karte.MapLines(li).MapLine_ID > 0 Then
                            Form_Karte.btn_Save_Karte.Tag = 1
                        End If
                        For h As Integer = li To Max
                            Karte.MapLines(h) = Karte.MapLines(h + 1)
                        Next
                        ' ReDim Preserve to Max keeps entries 0 to Max and drops the duplicate
                        ' that the shift leaves at the end.
                        ReDim Preserve Karte.MapLines(Max)
                        Karte.Changed = True
                        Form_Karte.tab_Karten.TabPages(Seite).Tag = Karte
                End Select
                ' Runs for Yes and No alike, so the highlight circle disappears either way.
                Pan.Invalidate()
                Exit For
            End If
        Next
    End Sub
#End Region

#Region "Map-Marker-Handling"
    ''' <summary>
    ''' Removes the marker whose panel is MMtoDelete from the selected map after confirmation. The
    ''' panel is taken off the map panel, later array entries shift down one place and the array
    ''' shrinks by one, as in DeleteLine. Deleting the last remaining marker leaves an empty array,
    ''' which Create_MapMarker recreates with one slot. Save_Karten later flags the T52 record when
    ''' no marker carries its ID.
    ''' </summary>
    Public Sub DeleteMapMarker(ByRef MMtoDelete As Panel)
        Dim Seite As Integer = Form_Karte.tab_Karten.SelectedIndex
        Dim PanName As String = "pan_Karte" & Seite.ToString
        Dim Pan As Panel = Form_Karte.tab_Karten.TabPages(Seite).Controls(PanName)
        Dim Karte As ty_Karte = Form_Karte.tab_Karten.TabPages(Seite).Tag

        For li As Integer = 0 To Karte.MapMarkers.GetUpperBound(0)
            ' Markers are matched by panel reference, not by ID, so markers without a record yet
            ' (ID 0) are found as well.
            If Karte.MapMarkers(li).MapMarkerPanel.Equals(MMtoDelete) Then
                If MsgBox("Möchtest Du diesen Map-Marker wirklich löschen?", MsgBoxStyle.YesNo, "Sicherheitsnachfrage") = MsgBoxResult.Yes Then
                    Pan.Controls.Remove(MMtoDelete)
                    If Karte.MapMarkers(li).MapMarker_ID > 0 Then
                        Form_Karte.btn_Save_Karte.Tag = 1
                    End If
                    Dim Max As Integer = Karte.MapMarkers.GetUpperBound(0) - 1
                    For h As Integer = li To Max
                        Karte.MapMarkers(h) = Karte.MapMarkers(h + 1)
                    Next
                    ' Keeps entries 0 to Max, dropping the duplicate left at the end by the shift.
                    ReDim Preserve Karte.MapMarkers(Max)
                    Karte.Changed = True
                    Form_Karte.tab_Karten.TabPages(Seite).Tag = Karte
                    Exit For
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Removes every map tab from Form_Karte and resets the save button to enabled with no pending
    ''' changes.
    ''' </summary>
    Public Sub Clear_KartenMask(Optional Name As String = "")
        Dim F As Form_Karte = Form_Karte
        With F.tab_Karten
            ' Disposed, not only removed: under Mono a removed map panel still got its queued mouse
            ' events and read the selected tab, which is -1 once the last plan is deleted.
            Do While .TabPages.Count > 0
                ' Dispose also takes the page out of TabPages; that is what makes the count shrink
                ' so the loop on index 0 can end.
                .TabPages(0).Dispose()
            Loop
        End With
        With F.btn_Save_Karte
            .Enabled = True
            .Tag = 0
        End With
    End Sub

    ''' <summary>
    ''' Builds the text label shown inside a marker panel. Its Name "Textlabel" is the key
    ''' Save_Karten uses to find it again. Its Tag holds MLocDir, which is saved as T52_EckMarkerTyp
    ''' through CByte(Label.Tag). With Dock Fill the panel's layout sizes the label, so the 135 × 34
    ''' set here only holds until it is docked.
    ''' </summary>
    Public Function CreateTextLabel(MarkerText As String, FontColor As Integer, MLocDir As Byte) As Label
        Dim TL As New Label

        With TL
            .Font = New Font("Segoe UI", 9, FontStyle.Regular)
            .Name = "Textlabel"
            .Text = MarkerText
            .Dock = DockStyle.Fill
            .BorderStyle = BorderStyle.None
            .ForeColor = Color.FromArgb(FontColor)
            .BackColor = Color.Transparent
            .TabStop = False
            .Left = 0
            .Top = 0
            .Width = 135
            .Height = 34
            .TextAlign = ContentAlignment.MiddleCenter
            .Tag = MLocDir
            .ContextMenuStrip = Form_Karte.cm_MapMarker

            'Ereignissbehandlungen zuweisen
            AddHandler TL.MouseDown, AddressOf Form_Karte.Handle_MapMarkerText_MouseUp
            AddHandler TL.MouseMove, AddressOf Form_Karte.Handle_MapMarkerText_MouseMove
            AddHandler TL.MouseLeave, AddressOf Form_Karte.Handle_MapMarkerText_MouseLeave
        End With
        Return TL
    End Function

    ''' <summary>
    ''' Running number for unique panel names. Load_Karten sets it back to 1 before loading, and
    ''' Create_MapMarker raises it after each marker.
    ''' </summary>
    Dim MMLfdNr As Integer = 1
    ''' <summary>
    ''' Creates the marker panel at (MMLeft, MMTop), puts the label in it and hooks up its mouse and
    ''' paint handlers. The panel's Tag holds the corner-marker colour, and its background image's
    ''' Tag holds the resource name; Save_Karten reads both back into T52_EckMarkerColor and
    ''' T52_Filename. A name not in the list leaves the panel without a background image, and an
    ''' empty name skips the lookup.
    ''' </summary>
    Public Function Create_MapMarkerPanel(MMLeft As Integer, MMTop As Integer, BGColor As Integer, BGFilename As String, EckMarkerColor As Integer, MarkerText As String, FontColor As Integer, MLocDir As Byte) As Panel

        Dim MMPanel As New Panel
        Dim TextLabel As Label = CreateTextLabel(MarkerText, FontColor, MLocDir)

        With MMPanel
            .Name = "MMPanel_" & MMLfdNr
            ' Save_Karten casts this Tag back with CType(..., Color), so it must stay a Color.
            .Tag = Color.FromArgb(EckMarkerColor)
            .Left = MMLeft
            .Top = MMTop
            .Controls.Add(TextLabel)
            .AutoSize = False
            .BorderStyle = BorderStyle.None
            If BGFilename > "" Then         'BG-Image zuweisen
                Select Case BGFilename
                    Case "Antik" : .BackgroundImage = My.Resources.Antik : .BackgroundImage.Tag = "Antik"
                    Case "Papier" : .BackgroundImage = My.Resources.Papier : .BackgroundImage.Tag = "Papier"
                    Case "Pergament" : .BackgroundImage = My.Resources.Pergament : .BackgroundImage.Tag = "Pergament"
                    Case "Marmor" : .BackgroundImage = My.Resources.Marmor : .BackgroundImage.Tag = "Marmor"
                    Case "Sandstein" : .BackgroundImage = My.Resources.Sandstein : .BackgroundImage.Tag = "Sandstein"
                    Case "Stahl" : .BackgroundImage = My.Resources.Stahl : .BackgroundImage.Tag = "Stahl"
                    Case "Wasser" : .BackgroundImage = My.Resources.Wasser : .BackgroundImage.Tag = "Wasser"
                End Select
            End If
            .BackColor = Color.FromArgb(BGColor)
            ' Overridden by the Height of 60 below; the final size is 160 × 60.
            .Height = 100
            ' With padding 13 on every side, the docked label gets 160 − 26 = 134 by 60 − 26 = 34
            ' pixels of the panel.
            .Padding = New Padding(13, 13, 13, 13)
            .Width = 160
            .Height = 60
            .ContextMenuStrip = Form_Karte.cm_MapMarker

            'Ereignissbehandlungen zuweisen
            AddHandler MMPanel.MouseDown, AddressOf Form_Karte.Handle_MMPanel_MouseDown
            AddHandler MMPanel.MouseUp, AddressOf Form_Karte.Handle_MMPanel_MouseUp
            AddHandler MMPanel.MouseMove, AddressOf Form_Karte.Handle_MMPanel_MouseMove
            AddHandler MMPanel.MouseLeave, AddressOf Form_Karte.Handle_MMPanel_MouseLeave
            AddHandler MMPanel.Paint, AddressOf Form_Karte.MapMarkerPanel_Paint

        End With

        Return MMPanel
    End Function

    ''' <summary>
    ''' Adds a marker to map PageNr. It builds the marker's panel, places it on the map panel,
    ''' records it in the map's MapMarkers and writes the map back to the tab's Tag. It serves both
    ''' for new markers and for Load_Karten rebuilding stored ones with their record IDs. When no
    ''' map is loaded it warns and returns False.
    ''' </summary>
    Public Function Create_MapMarker(PageNr As Integer, MapMarker_ID As Long, Typ As Byte, Optional MarkerText As String = "Textfeld", Optional FontColor As Integer = 0, Optional WasChanged As Boolean = False, Optional MMLeft As Integer = 20, Optional MMTop As Integer = 40, Optional MMLocDir As Byte = 0, Optional BGColor As Integer = 0, Optional EckMarkerColor As Integer = 0, Optional BGFilename As String = "") As Boolean

        ' The check reads the selected tab's Tag. When no map is there (no plan: no tab), nothing
        ' is created and False is returned.
        If Form_Karte.tab_Karten.SelectedIndex < 0 OrElse IsNothing(Form_Karte.tab_Karten.TabPages(Form_Karte.tab_Karten.SelectedIndex).Tag) Then
            MsgBox("Es wurde noch kein Kartenbild hinterlegt!", MsgBoxStyle.Exclamation, " ! ! WARNUNG ! !")
            Return False
        End If
        Dim PanName As String = "pan_Karte" & PageNr.ToString
        Dim Pan As Panel = Form_Karte.tab_Karten.TabPages(PageNr).Controls(PanName)
        Dim Karte As ty_Karte = Form_Karte.tab_Karten.TabPages(PageNr).Tag

        Dim MMPanel As Panel = Create_MapMarkerPanel(MMLeft, MMTop, BGColor, BGFilename, EckMarkerColor, MarkerText, FontColor, MMLocDir)
        Pan.Controls.Add(MMPanel)

        ' The new panel becomes the form's active control.
        Form_Karte.ActiveControl = MMPanel

        'Map-Marker erzeugen
        Dim MM As New ty_MapMarker
        MM.MapMarker_ID = MapMarker_ID
        MM.MapMarkerPanel = MMPanel
        ' MMPosX/MMPosY keep the start position; later moves change only the panel.
        MM.MMPosX = MMLeft
        MM.MMPosY = MMTop

        ' Deleting the only marker leaves an empty array, which gets its slot 0 again.
        If IsNothing(Karte.MapMarkers) OrElse Karte.MapMarkers.Length = 0 Then
            ReDim Karte.MapMarkers(0)
        End If

        ' The slot at the top of the array is reused if it holds no panel yet; otherwise the array
        ' grows by one. Example: after Load_Karten the array is one empty slot, so the first
        ' marker goes into slot 0. For the second, slot 0 has a panel, so Max becomes 1 and the
        ' array is resized to two entries.
        Dim Max As Integer = Karte.MapMarkers.GetUpperBound(0)
        If Not IsNothing(Karte.MapMarkers(Max).MapMarkerPanel) Then
            Max += 1
            ReDim Preserve Karte.MapMarkers(Max)    'Speicher für Map-Marker bereitstellen
        End If
        Karte.MapMarkers(Max) = MM
        ' Markers rebuilt by Load_Karten leave the map unchanged; any other call marks it changed.
        Karte.Changed = Not KartenLoading
        Form_Karte.tab_Karten.TabPages(PageNr).Tag = Karte

        ' Raised only after success, so panel numbers advance once per created marker.
        MMLfdNr += 1
        MMPanel.Show()

        Return True

    End Function
#End Region

#Region "Line-Handling"
    ''' <summary>
    ''' Returns a line with the given styles; Linienfarbe is a packed ARGB integer. Load_Karten
    ''' replaces the one-element default points array with one sized to the stored points.
    ''' </summary>
    Public Function Create_MapLine(ML_ID As Long, StartTyp As Integer, EndTyp As Integer, Linientyp As Integer, Linienfarbe As Integer, Dicke As Integer) As ty_MapLine
        Dim ML As New ty_MapLine With {
                    .MapLine_ID = ML_ID,
                    .MapLineStartTyp = StartTyp,
                    .MapLineEndTyp = EndTyp,
                    .MapLineLinienTyp = Linientyp,
                    .MapLineColor = Color.FromArgb(Linienfarbe),
                    .MapLineLinienDicke = Dicke,
                    .MapLinePoints = New ty_MapLinePoint(0) {}
                }
        Return ML
    End Function

    ''' <summary>
    ''' Computes arrow points for the segment PA to PE. P0 lies PLen pixels from Spitzenpunkt, back
    ''' against the segment direction, and P1 and P2 lie PBase pixels to either side of P0 at right
    ''' angles. Example: PA (0, 0), PE (100, 0), tip PE, PLen 24, PBase 10 give direction (1, 0), P0
    ''' = (76, 0), P1 = (76, −10) and P2 = (76, 10). Components are rounded to whole pixels with
    ''' Math.Round, which rounds halves to even.
    ''' </summary>
    Public Sub Get_PfeilPunkte(PA As Point, PE As Point, Spitzenpunkt As Point, PLen As Integer, PBase As Integer, ByRef P0 As Point, ByRef P1 As Point, ByRef P2 As Point)
        Dim DX As Double
        Dim DY As Double
        Dim Dist As Double
        Dim V0 As Integer
        Dim V1 As Integer

        ' With identical points Dist would be 0 and no direction could be taken from them; the
        ' outputs then keep the values passed in.
        If Not PA = PE Then
            DX = PE.X - PA.X
            DY = PE.Y - PA.Y
            Dist = Math.Sqrt((DX ^ 2) + (DY ^ 2))

            'Ermittlung Pfeilspitze
            V0 = Math.Round((DX / Dist * PLen))
            V1 = Math.Round((DY / Dist * PLen))
            P0.X = Spitzenpunkt.X - V0
            P0.Y = Spitzenpunkt.Y - V1

            'Ermittlung Pfeilenden
            V0 = Math.Round((DX / Dist * PBase))
            V1 = Math.Round((DY / Dist * PBase))
            ' (V1, −V0) is the direction turned by 90 degrees, so P1 and P2 sit opposite each
            ' other across the segment.
            P1.X = P0.X + V1
            P1.Y = P0.Y - V0
            P2.X = P0.X - V1
            P2.Y = P0.Y + V0
        Else
            MsgBox("Anfangs- und Endpunkt einer Linie dürfen nicht identisch sein.", MsgBoxStyle.OkOnly, " + INFORMATION + ")
        End If

    End Sub

    ''' <summary>
    ''' Draws a map pin with its tip at P0. Two lines run from the tip up to (±9, −15) and are
    ''' joined by a 210-degree arc of a 20-pixel circle centred 20 pixels above the tip. The shape
    ''' is filled with the pen's colour and outlined in 1-pixel black, and a white 10-pixel dot sits
    ''' at the same centre.
    ''' </summary>
    Public Sub Draw_LocationMarker(ByRef G As Graphics, P0 As Point, LMPen As Pen)
        Dim FillBrush As New SolidBrush(LMPen.Color)
        Dim CircleBrush As New SolidBrush(Color.White)
        Dim LM As New Drawing2D.GraphicsPath
        Dim TextPen As New Pen(Color.Black, 1)

        LM.AddLine(P0, New Point(P0.X - 9, P0.Y - 15))
        ' The bounding rectangle from (−10, −30) to (+10, −10) puts the circle centre at (P0.X,
        ' P0.Y − 20), the same centre as the white dot.
        LM.AddArc(P0.X - 10, P0.Y - 30, 20, 20, 160, 210)
        LM.AddLine(New Point(P0.X + 9, P0.Y - 15), P0)
        LM.FillMode = Drawing2D.FillMode.Alternate
        G.FillPath(FillBrush, LM)
        G.DrawPath(TextPen, LM)
        G.FillEllipse(CircleBrush, P0.X - 5, P0.Y - 25, 10, 10)

    End Sub

    ''' <summary>
    ''' Draws one polyline straight onto KPanel, shifting each stored point by (KOfsX, KOfsY). Point
    ''' 0 gets the start marker chosen by MapLineStartTyp. Every later point gets the segment from
    ''' its predecessor plus a marker. In non-interactive mode the last point ends with an arrow
    ''' head (StartTyp 1) or an end marker; in interactive mode it is drawn like an intermediate
    ''' point. A line with a single point shows only its start marker.
    ''' </summary>
    Public Sub Show_MapLine(KPanel As Panel, MapLine As ty_MapLine, Interactive As Boolean, KOfsX As Integer, KOfsY As Integer)
        Dim AusPeil As Integer
        Dim MLP As New ty_MapLinePoint
        Dim LineBrush As New SolidBrush(Color.DarkRed)

        If IsNothing(MapLine) Then
            MsgBox("MapLine ist leer")
            Exit Sub
        End If

        If Not IsNothing(MapLine.MapLinePoints) Then
            'Farbdefinition
            LineBrush = New SolidBrush(MapLine.MapLineColor)

            'Farbig gefüllter Kreis für Standard-Map-Line
            Dim Solidpen As New Pen(MapLine.MapLineColor, MapLine.MapLineLinienDicke)
            ' Solidpen draws the segments with the chosen dash style. Linepen stays solid and is
            ' used for ring markers, start arrows and pins.
            Dim Linepen As New Pen(MapLine.MapLineColor, MapLine.MapLineLinienDicke)
            Solidpen.SetLineCap(Drawing2D.LineCap.Round, Drawing2D.LineCap.Round, Drawing2D.DashCap.Round)
            Linepen.DashStyle = Drawing2D.DashStyle.Solid
            Linepen.SetLineCap(Drawing2D.LineCap.Round, Drawing2D.LineCap.Round, Drawing2D.DashCap.Round)
            Linepen.Alignment = Drawing2D.PenAlignment.Center

            'Coordinatenarray und Grafik erzeugen
            Dim LinePoint(MapLine.MapLinePoints.GetUpperBound(0) + 1) As Point
            ' Drawing goes to a Graphics created on the panel, not the one from a Paint event.
            Dim MapGrafik As Graphics = KPanel.CreateGraphics
            MapGrafik.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

            'Linienstil anpassen
            Select Case MapLine.MapLineLinienTyp
                ' Values outside 1 to 5 leave the new pen in its default solid style.
                Case 1 : Solidpen.DashStyle = Drawing2D.DashStyle.Solid
                Case 2 : Solidpen.DashStyle = Drawing2D.DashStyle.Dash
                Case 3 : Solidpen.DashStyle = Drawing2D.DashStyle.DashDot
                Case 4 : Solidpen.DashStyle = Drawing2D.DashStyle.DashDotDot
                Case 5 : Solidpen.DashStyle = Drawing2D.DashStyle.Dot
            End Select

            'Linien-Points einzeichnen
            For p As Integer = 0 To MapLine.MapLinePoints.GetUpperBound(0)
                ' LinePoint keeps the screen coordinates, so each segment can reuse the previous
                ' point's value.
                MLP = MapLine.MapLinePoints(p)

                'Koordinaten-Array laden
                LinePoint(p) = New Point(KOfsX + MLP.MapLinePoint_PosX, KOfsY + MLP.MapLinePoint_PosY)

                If p = 0 Then
                    'Start-Marker einzeichnen
                    AusPeil = MapLine.MapLineStartTyp
                    ' Nothing is drawn for type 1 here; the start arrow needs the second point and
                    ' is drawn when p is 1.
                    Select Case AusPeil
                        Case 1          'Pfeil
                        Case 2          'farbige Kreisfläche
                            MapGrafik.FillEllipse(LineBrush, LinePoint(p).X - 5, LinePoint(p).Y - 5, 10, 10)
                        Case 3          'nur Kreiskontur
                            MapGrafik.DrawEllipse(Linepen, LinePoint(p).X - 5, LinePoint(p).Y - 5, 10, 10)
                        Case 4          'Rechteckfläche
                            MapGrafik.FillRectangle(LineBrush, LinePoint(p).X - 5, LinePoint(p).Y - 5, 10, 10)
                        Case 0          'leer (wird nicht eingezeichnet)
                    End Select

                Else
                    ' Start arrow with its tip at point 0. Example: for points (0, 0) and (100,
                    ' 0), Get_PfeilPunkte gives P1 (−16, −12) and P2 (−16, 12), and the two
                    ' strokes from (0, 0) form a chevron pointing toward the second point.
                    If p = 1 And MapLine.MapLineStartTyp = 1 Then   'bei offener Linie
                        Dim PA As Point = LinePoint(0)
                        Dim PE As Point = LinePoint(1)
                        Dim P0 As New Point(0, 0)
                        Dim P1 As New Point(0, 0)
                        Dim P2 As New Point(0, 0)

                        Get_PfeilPunkte(PA, PE, PA, 16, 12, P0, P1, P2)

                        'Pfeil zeichnen
                        MapGrafik.DrawLine(Linepen, PA, P1)
                        MapGrafik.DrawLine(Linepen, PA, P2)

                    End If

                    ' And evaluates both sides; p equals the upper bound only for the last point.
                    If p = MapLine.MapLinePoints.GetUpperBound(0) And Not Interactive Then     'letzter Punkt bei geschlossener Linie
                        If MapLine.MapLineStartTyp = 1 Then         'Pfeil
                            Dim Pfeil As New Drawing2D.GraphicsPath
                            Dim PA As Point = LinePoint(p - 1)
                            Dim PE As Point = LinePoint(p)
                            Dim P0 As New Point(0, 0)
                            Dim P1 As New Point(0, 0)
                            Dim P2 As New Point(0, 0)

                            ' Arrow head at the last point: tip PE, base 24 pixels back,
                            ' half-width 10. For (0, 0) to (100, 0) the filled triangle is (100,
                            ' 0), (76, −10), (76, 10), and the segment is drawn only up to P0 (76,
                            ' 0), so it ends at the base of the head.
                            Get_PfeilPunkte(PA, PE, PE, 24, 10, P0, P1, P2)

                            'Pfeil zeichnen
                            Pfeil.AddLine(PE, P1)
                            Pfeil.AddLine(P1, P2)
                            MapGrafik.FillPath(LineBrush, Pfeil)
                            MapGrafik.DrawLine(Solidpen, LinePoint(p - 1), P0)

                        Else        'normale Linie
                            'Line als Verbindung zwischen 2 Punkten
                            MapGrafik.DrawLine(Solidpen, LinePoint(p - 1), LinePoint(p))

                            ' StartTyp 0 puts pins on both the first and the last point here.
                            ' Together with the pins on intermediate points, every point of such a
                            ' line carries one.
                            Select Case MapLine.MapLineStartTyp
                                Case 0      'Standort-Markierung
                                    Draw_LocationMarker(MapGrafik, LinePoint(0), Linepen)
                                    Draw_LocationMarker(MapGrafik, LinePoint(p), Linepen)
                                Case 2      'farbige Kreisfläche
                                    MapGrafik.FillEllipse(LineBrush, LinePoint(p).X - 5, LinePoint(p).Y - 5, 10, 10)
                                Case 3      'nur Kreiskontur
                                    MapGrafik.DrawEllipse(Linepen, LinePoint(p).X - 5, LinePoint(p).Y - 5, 10, 10)
                                Case 4      'Rechteckfläche
                                    MapGrafik.FillRectangle(LineBrush, LinePoint(p).X - 5, LinePoint(p).Y - 5, 10, 10)
                            End Select
                        End If

                    Else        'sämtliche Zwischenpunkte einzeichnen
                        MapGrafik.DrawLine(Solidpen, LinePoint(p - 1), LinePoint(p))

                        ' Intermediate points carry a pin for StartTyp 0 and a filled 10-pixel dot
                        ' in the line colour for every other type.
                        If MapLine.MapLineStartTyp = 0 Then
                            Draw_LocationMarker(MapGrafik, LinePoint(p), Linepen)
                        Else
                            MapGrafik.FillEllipse(LineBrush, LinePoint(p).X - 5, LinePoint(p).Y - 5, 10, 10)
                        End If
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Draws Map scaled to SizeX × SizeY with its top-left corner at (PosX, PosY), using
    ''' high-quality bicubic interpolation. Nothing is drawn when there is no image or either size
    ''' is 0. A drawing failure is reported in a message box instead of propagating to the caller.
    ''' </summary>
    Public Sub Map_anzeigen(G As Graphics, Map As Image, PosX As Integer, PosY As Integer, SizeX As Integer, SizeY As Integer)

        If IsNothing(Map) Or SizeX = 0 Or SizeY = 0 Then
        Else
            Try
                G.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                G.DrawImage(Map, PosX, PosY, SizeX, SizeY)
            Catch ex As Exception
                MsgBox(ex.Message & vbNewLine & "Bitte den Support informieren!", MsgBoxStyle.OkOnly, "Fehler beim Anzeigen der Kartengrafik")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Adds a tab page with key PageNr and builds its controls: a notes box docked right, a map
    ''' panel, and a scale box inside the panel. Control names end with PageNr ("rtf_Notizen",
    ''' "pan_Karte", "t_Masstab" plus the number), which is how every other routine here finds them.
    ''' PageNr is also used as a tab index through CInt. Add appends the page at the end, so PageNr
    ''' must equal the number of tabs before the call.
    ''' </summary>
    Public Sub CreateDynamicControls(PageNr As String, TabName As String)
        Dim Pan As New Panel
        Dim Tex As New TextBox
        Dim St As New TextBox


        'Notizen zuweisen
        Form_Karte.tab_Karten.TabPages.Add(PageNr, TabName)

        With Tex
            .Name = "rtf_Notizen" & PageNr
            .Width = 200
            .Height = 715
            .Top = 0
            .BackColor = Color.Cornsilk
            .Multiline = True
            .WordWrap = True
            .Dock = DockStyle.Right
        End With
        Form_Karte.tab_Karten.TabPages(CInt(PageNr)).Controls.Add(Tex)
        AddHandler Tex.TextChanged, AddressOf Form_Karte.Notizen_TextChanged

        'Map-Panel generieren
        With Pan
            .Name = "pan_Karte" & PageNr
            ' The panel fills the tab except for the 200-pixel notes strip and 30 pixels of
            ' height.
            .Width = Form_Karte.tab_Karten.Width - Tex.Width
            .Height = Form_Karte.tab_Karten.Height - 30
            .Top = 0
            .Left = 0
            .BackColor = Color.Transparent
            .BackgroundImageLayout = ImageLayout.None
            .AutoSize = False
            .Tag = .CreateGraphics
            Form_Karte.tab_Karten.TabPages(CInt(PageNr)).Controls.Add(Pan)
            .ContextMenuStrip = Form_Karte.cm_MapLine

            'Handler zuweisen
            AddHandler Pan.Paint, AddressOf Form_Karte.Handle_KartenPanel_Paint
            ' The notes box belongs to the tab page and the scale box to this panel; Save_Karten
            ' looks each up in that parent.
            AddHandler Pan.MouseEnter, AddressOf Form_Karte.Handle_KartenPanel_MouseEnter
            AddHandler Pan.MouseLeave, AddressOf Form_Karte.Handle_KartenPanel_MouseLeave
            AddHandler Pan.MouseUp, AddressOf Form_Karte.Handle_KartenPanel_MouseUp
            AddHandler Pan.MouseDown, AddressOf Form_Karte.Handle_KartenPanel_MouseDown
            AddHandler Pan.MouseMove, AddressOf Form_Karte.Handle_KartenPanel_MouseMove
        End With

        'Maßstab-TextBox zuweisen (1 cm Kartengröße = 1 km)
        With St
            .Name = "t_Masstab" & PageNr
            .Width = 126
            .Height = 26
            ' The scale box sits 40 pixels above the panel's bottom edge, at a fixed x of 515.
            .Top = Pan.Height - 40
            .Left = 515
            .BackColor = Color.WhiteSmoke
            .Text = "1 km"
            .TextAlign = HorizontalAlignment.Center
            .AutoSize = False
            AddHandler St.TextChanged, AddressOf Form_Karte.Masstab_TextChanged
        End With
        Pan.Controls.Add(St)
    End Sub

    ''' <summary>
    ''' Rebuilds the whole map window from the database for the project whose ID is in
    ''' Form_Schreibtisch.t_PRJ_ID. All tabs are cleared first. Then each active T51 map (Filter 0)
    ''' gets a tab with controls at the next index, its image is read and sized, and its active
    ''' markers (T52) and lines (T53) are loaded with their points (T54). Maps become tabs 0, 1, 2 …
    ''' in recordset order. KartenLoading stays True throughout, so nothing is marked changed, and
    ''' the save flag ends at 0.
    ''' </summary>
    Public Sub Load_Karten()
        Dim res As New Recordset
        Dim [rem] As New Recordset
        Dim rel As New Recordset
        Dim rel2 As New Recordset

        Dim ccC As Integer      'ConnectionCounter
        Dim SO As Integer

        Dim PanName As String
        Dim Pan As Panel

        Dim Name As String

        Dim ML_ID As Long
        Dim MLP As ty_MapLinePoint
        Dim MapLine As ty_MapLine
        Dim MLPCount As Integer

        Dim Karte As New ty_Karte

        Dim i As Integer = 0

        KartenLoading = True

        DB_OpenForReading(False, False)

        Clear_KartenMask("")
        ' Val turns non-numeric project text into 0. The code treats ACC_ExecSelect's return as
        ' the number of rows found.
        ccC = ACC_ExecSelect("Select * from T51_Map where (T51_ProjektRef = " & CLng(Val(Form_Schreibtisch.t_PRJ_ID.Text)).ToString & ") and (T51_Filter = 0)", res)
        If ccC > 0 Then
            MMLfdNr = 1
            ' Panel numbering starts again at 1 for every load.
            Do While Not res.EOF
                'alle Karten laden
                CreateDynamicControls(i.ToString, "")
                Karte = New ty_Karte
                Karte.ID = res.Fields("T51_ID").Value
                Karte.Mapname = res.Fields("T51_Mapname").Value.ToString
                Karte.Filename = res.Fields("T51_Filename").Value.ToString
                Karte.Notizen = res.Fields("T51_Notizen").Value.ToString
                Karte.Masstab = res.Fields("T51_Masstab").Value.ToString
                Karte.Zoomstufe = CDbl(res.Fields("T51_Zoomstufe").Value)
                ' One empty slot each, which Create_MapMarker and the save loops expect to find
                ' when a map has no markers or lines.
                ReDim Karte.MapMarkers(0)       'Array mit einem Element erzeugen
                ReDim Karte.MapLines(0)
                Karte.Changed = False
                ' The image is read through a managed file stream, which also finds the install folder's
                ' "\" paths under Mono (the drawing library would take them literally).
                Karte.Map = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(KartenPath & Karte.Filename)))
                Karte.MapOfsX = 0
                Karte.MapOfsY = 0

                'Karten-Tab anpassen
                With Form_Karte.tab_Karten.TabPages(i)
                    .Text = Karte.Mapname
                    'Karte eine Default-Tab-Text zuweisen, falls nötig
                    If .Text = "" Then
                        Name = Get_FilenameFromPath(Karte.Filename)
                        ' The default tab text is the file name without its 6-character ID prefix
                        ' and 4-character extension. Example: "00012_Stadt.png" has 15 characters,
                        ' and Mid from position 7 with length 5 gives "Stadt". Names shorter than
                        ' 10 characters make the length negative, which Mid rejects with an
                        ' exception.
                        Name = Mid(Name, 7, Len(Name) - 10)
                        .Text = Name
                    End If

                    'Panel initialisieren
                    PanName = "pan_Karte" & i.ToString
                    Pan = .Controls(PanName)

                    'Kartengrafik skalieren und als Faktor speichern
                    Karte.Factor = Pan.Width / Karte.Map.Width
                    If Karte.Factor > 1 Then
                        Karte.SizeX = Karte.Map.Width * Karte.Factor
                        Karte.SizeY = Karte.Map.Height * Karte.Factor
                    Else
                        Karte.SizeX = Karte.Map.Width
                        Karte.SizeY = Karte.Map.Height
                    End If
                    ' The map must be in the Tag before markers are created, because
                    ' Create_MapMarker reads it from there and writes it back after each marker it
                    ' adds.
                    .Tag = Karte

                    'Maßstab in TextBox anzeigen
                    PanName = "t_Masstab" & i.ToString
                    CType(Pan.Controls(PanName), TextBox).Text = Karte.Masstab

                    'Notizen für diese Karte anzeigen
                    PanName = "rtf_Notizen" & i.ToString
                    CType(.Controls(PanName), TextBox).Text = Karte.Notizen

                    'alle Map-Marker der aktuellen Karte initialisieren und laden
                    ccC = ACC_ExecSelect("Select * from T52_MapMarker where (T52_MapRef = " & Karte.ID.ToString & ") and (T52_Filter = 0)", [rem])
                    If ccC > 0 Then
                        Do While Not [rem].EOF
                            ' Each stored marker is rebuilt with its record ID, so Save_Karten
                            ' later updates it instead of inserting it again.
                            Create_MapMarker(i, [rem].Fields("T52_ID").Value, 1, [rem].Fields("T52_Text").Value.ToString, [rem].Fields("T52_FontColor").Value, False, [rem].Fields("T52_PosX").Value, [rem].Fields("T52_PosY").Value, [rem].Fields("T52_EckMarkerTyp").Value, [rem].Fields("T52_BGColor").Value, [rem].Fields("T52_EckMarkerColor").Value, [rem].Fields("T52_Filename").Value.ToString)
                            [rem].MoveNext()
                        Loop
                    End If
                    [rem].Close()
                End With

                'alle Map-Lines der aktuellen Karte initialisieren und laden
                With Form_Karte.tab_Karten.TabPages(i)
                    ' Reads the Tag again to get the copy that now holds the markers added above.
                    Karte = .Tag
                    ccC = ACC_ExecSelect("Select * from T53_MapLine where (T53_MapRef = " & Karte.ID.ToString & ") and (T53_Filter = 0)", rel)
                    If ccC > 0 Then
                        ' One slot per stored line. Lines without active points are skipped and SO
                        ' does not advance, so their slots stay default at the end of the array,
                        ' where the save loops stop on the empty colour.
                        ReDim Karte.MapLines(ccC - 1)   'Array generieren
                        SO = 0                          'Standort für Speicherung in MapLine (array)
                        Do While Not rel.EOF
                            ML_ID = rel.Fields("T53_ID").Value
                            'nun alle Punkte dieser Anschluss-Linie ermitteln
                            MLPCount = ACC_ExecSelect("Select * from T54_MapLinePoint where (T54_MapLineRef = " & ML_ID.ToString & ") and (T54_Filter = 0)", rel2)
                            If MLPCount > 0 Then
                                'Map-Line eintragen
                                MapLine = Create_MapLine(ML_ID, CByte(rel.Fields("T53_StartTyp").Value), CByte(rel.Fields("T53_EndTyp").Value), CByte(rel.Fields("T53_LinienTyp").Value), rel.Fields("T53_LinienFarbe").Value, rel.Fields("T53_LinienDicke").Value)

                                'MapLinePoints laden
                                ReDim MapLine.MapLinePoints(MLPCount - 1)
                                ' Index into the points array, which is filled in recordset order.
                                Dim c = 0
                                Do While Not rel2.EOF
                                    MLP = New ty_MapLinePoint
                                    MLP.MapLinePoint_ID = rel2.Fields("T54_ID").Value
                                    MLP.MapLinePoint_Number = rel2.Fields("T54_Number").Value
                                    MLP.MapLinePoint_PosX = rel2.Fields("T54_PosX").Value
                                    MLP.MapLinePoint_PosY = rel2.Fields("T54_PosY").Value
                                    MLP.MapLinePoint_Last = rel2.Fields("T54_PrevRef").Value
                                    MLP.MapLinePoint_Next = rel2.Fields("T54_NextRef").Value
                                    MLP.MapLinePointTyp = rel2.Fields("T54_PointTyp").Value
                                    MapLine.MapLinePoints(c) = MLP
                                    c += 1
                                    rel2.MoveNext()
                                Loop
                                Karte.MapLines(SO) = MapLine
                                SO += 1
                            End If
                            rel2.Close()
                            rel.MoveNext()
                        Loop
                    End If
                    rel.Close()

                    'Map-Lines speichern
                    Form_Karte.tab_Karten.TabPages(i).Tag = Karte
                    ' Context menu of the tab page itself; the map panel carries cm_MapLine.
                    Form_Karte.tab_Karten.TabPages(i).ContextMenuStrip = Form_Karte.cm_Plan
                End With
                res.MoveNext()
                i += 1
            Loop
            res.Close()
        End If
        CloseDBCon()

        ' Loading is over: from now on, marker creation marks maps changed again, and the save
        ' flag is cleared.
        KartenLoading = False
        Form_Karte.btn_Save_Karte.Tag = 0
        Form_Karte.tab_Karten.SelectedIndex = 0

        If Form_Karte.WindowState = FormWindowState.Minimized Then Form_Karte.WindowState = FormWindowState.Normal
        Form_Karte.Location = WinPos_Karte
        ' Changing Height raises the form's resize handling.
        Form_Karte.Height += 1
    End Sub

    ''' <summary>
    ''' Writes every map tab back to the database. It returns False when a distance or polyline
    ''' definition is still in progress or a map record cannot be found, and True otherwise. For
    ''' each tab, a new map (ID 0) gets a T51 record and its image is written as PNG under an
    ''' ID-prefixed name, then the T51 fields are updated. Markers, lines and points are then
    ''' reconciled with their active records: items with ID 0 are inserted and get their new IDs,
    ''' matching records are updated, and records no item matches are flagged Filter 1. Each map,
    ''' with its new IDs, is written back to its Tag.
    ''' </summary>
    Public Function Save_Karten() As Boolean
        Dim resKData As New Recordset
        Dim resMData As New Recordset
        Dim resLData As New Recordset
        Dim resLPData As New Recordset

        Dim ID As Long

        Dim Karte As ty_Karte
        Dim Tab As TabPage
        Dim PanName As String
        Dim Pan As Panel
        Dim MStab As TextBox
        Dim NText As TextBox
        Dim AltDateiname As String

        Dim MM As ty_MapMarker
        Dim ML As ty_MapLine
        Dim Label As Label
        Dim Farbe As Color
        Dim MMIstNeu As Boolean = False
        Dim MLIstNeu As Boolean = False
        Dim MLPIstNeu As Boolean = False

        Dim MLP As ty_MapLinePoint

        'Zeichnen schon gestartet?
        If Form_Karte.DefineDistance Or Form_Karte.DefinePolyline Then
            MsgBox("Bitte vor dem Speichern erst die Distanz- oder Wegstreckendefinition beenden!", MsgBoxStyle.Exclamation, " ! ! WARNUNG ! !")
            Return False
        End If
        DB_OpenForWriting(False)

        With Form_Karte
            For tb As Integer = 0 To .tab_Karten.TabPages.Count - 1

                Tab = .tab_Karten.TabPages(tb)
                PanName = "pan_Karte" & tb.ToString
                Pan = Tab.Controls(PanName)
                ' Tabs are processed in order, and the loop ends at the first tab without a map
                ' panel.
                If IsNothing(Pan) Then
                    Exit For
                End If
                PanName = "t_Masstab" & tb.ToString
                MStab = Pan.Controls(PanName)
                PanName = "rtf_Notizen" & tb.ToString
                NText = Tab.Controls(PanName)

                Karte = Tab.Tag
                ID = Karte.ID

                If ID = 0 Then
                    'neues DB-Record erzeugen
                    ID = Create_KartenRec("", Form_Schreibtisch.t_PRJ_ID.Text, "", "", "")
                    Karte.ID = ID
                    ' Example: ID 42 and a source file "…\Stadt.png" give "00042_" followed by
                    ' Clean_Filename of "Stadt.png". This is the same 6-character prefix that
                    ' Load_Karten strips for the tab text and Restore_Karten replaces.
                    Karte.Filename = ID.ToString("00000_") & Clean_Filename(Get_FilenameFromPath(Karte.Filename))
                    ' FileMode.Create replaces a file of the same name.
                    Using MapFile As New IO.FileStream(KartenPath & Karte.Filename, IO.FileMode.Create)
                        Karte.Map.Save(MapFile, Drawing.Imaging.ImageFormat.Png)
                    End Using
                Else
                    ' Existing maps keep only the file name; the folder comes from KartenPath when
                    ' the image is read.
                    Karte.Filename = Get_FilenameFromPath(Karte.Filename)
                End If

                'bereits bestehendes DB-Record updaten
                If ACC_ExecSelect("Select * from T51_Map where T51_ID = " & ID.ToString, resKData) = 1 Then       'Record gefunden
                    ' Exactly one row is expected for the ID. Any other count ends the save with a
                    ' database error message and False, and the tabs saved before it stay saved.
                    AltDateiname = resKData.Fields("T51_Filename").Value.ToString

                    If AltDateiname > "" Then
                        If Not AltDateiname = Karte.Filename Then
                            Dim FI As New IO.FileInfo(AltDateiname)
                        End If
                    End If
                    'Kartenbild-Referenz kann nicht mehr gelöscht werden (d.h. würde auch löschen und irreversiblen Datenverlust herbeiführen

                    'Kartendetails erfassen
                    resKData.Fields("T51_Mapname").Value = Tab.Text
                    ' The map name is taken from the tab text, so a renamed tab is saved under its
                    ' new name.
                    resKData.Fields("T51_Filename").Value = Karte.Filename
                    resKData.Fields("T51_Notizen").Value = NText.Text
                    resKData.Fields("T51_Masstab").Value = MStab.Text
                    ' The zoom level is written as 1.0 on every save, whatever Karte.Zoomstufe
                    ' holds.
                    resKData.Fields("T51_Zoomstufe").Value = 1.0
                    resKData.Update()
                    resKData.Close()
                Else        'Record wurde nicht gefunden
                    MsgBox("Karten-Datensatz mit ID=" & ID.ToString & " nicht gefunden", MsgBoxStyle.OkOnly, " # DATENBANK-FEHLER # ")
                    CloseDBCon()
                    Return False
                End If

                'MapMarker aktualisieren
                If ACC_ExecSelect("Select * from T52_MapMarker where T52_MapRef = " & ID.ToString & " and (T52_Filter = 0)", resMData) > 0 Then
                    Do While Not resMData.EOF
                        'alle MapMarker abarbeiten und neu anlegen, falls es sie nicht bereits gibt (MapMarker_ID=0)
                        MMIstNeu = False
                        ' Every active record is compared against every marker in memory. Markers
                        ' with ID 0 get their record during the pass for the first row, so later
                        ' passes see their new ID. Example: with rows 5 and 7 and markers with IDs
                        ' 5 and 0, row 5 updates marker 5 and inserts the new marker (say ID 9).
                        ' Row 7 then matches neither 5 nor 9 and is flagged Filter 1.
                        For mli As Integer = 0 To Karte.MapMarkers.GetUpperBound(0)
                            MM = Karte.MapMarkers(mli)
                            ' The panel Tag is the Color set in Create_MapMarkerPanel.
                            Farbe = CType(MM.MapMarkerPanel.Tag, Color)
                            Label = MM.MapMarkerPanel.Controls("Textlabel")

                            If Not IsNothing(Label) Then
                                'neuen Record erzeugen und ID zuweisen
                                If MM.MapMarker_ID = 0 Then
                                    MM.MapMarker_ID = Create_MapMarkerRec(ID, MM.MapMarkerPanel.Left - Karte.MapOfsX, MM.MapMarkerPanel.Top - Karte.MapOfsY, Label.Text, MM.MapMarkerPanel.ForeColor.ToArgb, MM.MapMarkerPanel.BackColor.ToArgb, CByte(Label.Tag), Farbe.ToArgb, If(IsNothing(MM.MapMarkerPanel.BackgroundImage), "", MM.MapMarkerPanel.BackgroundImage.Tag.ToString))
                                    Karte.MapMarkers(mli) = MM
                                End If
                            End If

                            'wenn MapMarker aktualisiert werden soll, oder gerade neu erzeugt wurde
                            If CLng(resMData.Fields("T52_ID").Value) = MM.MapMarker_ID Then
                                ' Set when a marker with the record's ID is still in memory.
                                MMIstNeu = True

                                'Felder des Recordsets aktualisieren
                                resMData.Fields("T52_Text").Value = Label.Text
                                ' The position is saved in map coordinates: panel Left/Top minus
                                ' the map offset.
                                resMData.Fields("T52_PosX").Value = MM.MapMarkerPanel.Left - Karte.MapOfsX
                                resMData.Fields("T52_PosY").Value = MM.MapMarkerPanel.Top - Karte.MapOfsY

                                If Not IsNothing(MM.MapMarkerPanel.BackgroundImage) Then
                                    If Not IsNothing(MM.MapMarkerPanel.BackgroundImage.Tag) Then
                                        resMData.Fields("T52_Filename").Value = MM.MapMarkerPanel.BackgroundImage.Tag.ToString
                                    Else
                                        resMData.Fields("T52_Filename").Value = ""
                                    End If
                                Else
                                    resMData.Fields("T52_Filename").Value = ""
                                End If

                                resMData.Fields("T52_FontColor").Value = Label.ForeColor.ToArgb
                                resMData.Fields("T52_BGColor").Value = MM.MapMarkerPanel.BackColor.ToArgb
                                resMData.Fields("T52_EckMarkerTyp").Value = CByte(Label.Tag)
                                resMData.Fields("T52_EckMarkerColor").Value = Farbe.ToArgb

                                'und updaten
                                resMData.Update()
                            End If
                        Next
                        ' No marker carries this record's ID any more, so the record is hidden
                        ' with Filter 1.
                        If Not MMIstNeu Then            'kein MapMarker mehr mit diesem (bisher gültigen) ID
                            resMData.Fields("T52_Filter").Value = 1
                            resMData.Update()
                        End If
                        resMData.MoveNext()
                    Loop
                Else
                    ' No active records yet: every marker with ID 0 is inserted, and the loop ends
                    ' at the first slot without a panel, such as the empty slot left by
                    ' Load_Karten.
                    If Not IsNothing(Karte.MapMarkers) Then
                        For mli As Integer = 0 To Karte.MapMarkers.GetUpperBound(0)
                            MM = Karte.MapMarkers(mli)

                            If Not IsNothing(MM.MapMarkerPanel) Then
                                'neu anzulegenden MapMarker vorhanden
                                Farbe = CType(MM.MapMarkerPanel.Tag, Color)
                                Label = MM.MapMarkerPanel.Controls("Textlabel")

                                If MM.MapMarker_ID = 0 Then     'nur neu Anzulegende eintragen
                                    MM.MapMarker_ID = Create_MapMarkerRec(ID, MM.MapMarkerPanel.Left - Karte.MapOfsX, MM.MapMarkerPanel.Top - Karte.MapOfsY, Label.Text, MM.MapMarkerPanel.ForeColor.ToArgb, MM.MapMarkerPanel.BackColor.ToArgb, CByte(Label.Tag), Farbe.ToArgb, If(IsNothing(MM.MapMarkerPanel.BackgroundImage), "", MM.MapMarkerPanel.BackgroundImage.Tag.ToString))
                                    Karte.MapMarkers(mli) = MM
                                End If

                            Else
                                Exit For        'kein weiterer MapMarker vorhanden
                            End If
                        Next
                    End If
                End If
                resMData.Close()

                'MapLines aktualsieren
                If ACC_ExecSelect("Select * from T53_MapLine where (T53_MapRef = " & ID.ToString & ") and (T53_Filter = 0)", resLData) > 0 Then
                    Do While Not resLData.EOF
                        'alle MapLines abarbeiten und neu anlegen, falls eine Anschlußlinie nicht existiert (MapLine_ID=0)
                        MLIstNeu = False
                        ' Same reconciliation as for markers; for each matched line, its points
                        ' are reconciled against their own active T54 records.
                        For lli As Integer = 0 To Karte.MapLines.GetUpperBound(0)
                            ML = Karte.MapLines(lli)
                            ' A default slot (Color.Empty) marks the end of the used part of the
                            ' array. Color.FromArgb never yields Empty, so loaded or created lines
                            ' do not stop the loop.
                            If ML.MapLineColor.IsEmpty Then Exit For
                            If ML.MapLine_ID = 0 Then
                                'fehlende Map-Line vollständig erzeugen und deren DB-Record mit ihren MapLinePoints-Records
                                ML.MapLine_ID = Create_MapLineRec(ID, ML.MapLineStartTyp, ML.MapLineEndTyp, ML.MapLineLinienTyp, ML.MapLineColor.ToArgb, ML.MapLineLinienDicke)
                                Dim c As Integer = 0
                                ' For Each hands out copies of the structures, so the new point ID
                                ' is written into the array itself through the index c.
                                For Each MLP In ML.MapLinePoints
                                    ML.MapLinePoints(c).MapLinePoint_ID = Create_MapLinePointRec(ML.MapLine_ID, MLP.MapLinePoint_PosX, MLP.MapLinePoint_PosY, MLP.MapLinePoint_Number, MLP.MapLinePoint_Last, MLP.MapLinePoint_Next, MLP.MapLinePointTyp)
                                    c += 1
                                Next
                                'veränderte Map-Line wieder speichern
                                Karte.MapLines(lli) = ML
                            Else
                                'vorhandene MapLine prüfen und Änderungen speichern
                                If CLng(resLData.Fields("T53_ID").Value) = ML.MapLine_ID Then
                                    MLIstNeu = True
                                    'Werte ändern
                                    resLData.Fields("T53_StartTyp").Value = ML.MapLineStartTyp
                                    resLData.Fields("T53_EndTyp").Value = ML.MapLineEndTyp
                                    resLData.Fields("T53_LinienTyp").Value = ML.MapLineLinienTyp
                                    resLData.Fields("T53_LinienFarbe").Value = ML.MapLineColor.ToArgb
                                    resLData.Fields("T53_LinienDicke").Value = ML.MapLineLinienDicke
                                    resLData.Update()
                                    If ACC_ExecSelect("Select * from T54_MapLinePoint where (T54_MapLineRef = " & ML.MapLine_ID.ToString & ") and (T54_Filter = 0)", resLPData) > 0 Then
                                        Do While Not resLPData.EOF
                                            MLPIstNeu = False
                                            For mlpi As Integer = 0 To ML.MapLinePoints.GetUpperBound(0)
                                                MLP = ML.MapLinePoints(mlpi)
                                                ' New points of an already stored line get their
                                                ' records during the pass for the first point row,
                                                ' as with markers.
                                                If MLP.MapLinePoint_ID = 0 Then 'neuen Record einfügen
                                                    ML.MapLinePoints(mlpi).MapLinePoint_ID = Create_MapLinePointRec(ML.MapLine_ID, MLP.MapLinePoint_PosX, MLP.MapLinePoint_PosY, MLP.MapLinePoint_Number, MLP.MapLinePoint_Last, MLP.MapLinePoint_Next, MLP.MapLinePointTyp)
                                                End If
                                                If CLng(resLPData.Fields("T54_ID").Value) = MLP.MapLinePoint_ID Then
                                                    MLPIstNeu = True
                                                    'Werte ändern
                                                    resLPData.Fields("T54_PosX").Value = MLP.MapLinePoint_PosX
                                                    resLPData.Fields("T54_PosY").Value = MLP.MapLinePoint_PosY
                                                    resLPData.Fields("T54_PrevRef").Value = MLP.MapLinePoint_Last
                                                    resLPData.Fields("T54_NextRef").Value = MLP.MapLinePoint_Next
                                                    resLPData.Fields("T54_PointTyp").Value = MLP.MapLinePointTyp
                                                    resLPData.Update()
                                                End If
                                            Next
                                            ' No point carries this record's ID any more, so the
                                            ' record is hidden with Filter 1.
                                            If Not MLPIstNeu Then
                                                resLPData.Fields("T54_Filter").Value = 1
                                                resLPData.Update()
                                            End If
                                            resLPData.MoveNext()
                                        Loop
                                    End If
                                    resLPData.Close()
                                End If
                            End If
                        Next
                        ' No line carries this record's ID any more; Filter 1 hides it, and
                        ' Load_Karten no longer reads it.
                        If Not MLIstNeu Then            'keine Map-Line mehr mit diesem (bisher gültigen) ID
                            resLData.Fields("T53_Filter").Value = 1
                            resLData.Update()
                        End If
                        resLData.MoveNext()
                    Loop
                Else
                    If Not IsNothing(Karte.MapLines) Then
                        'alle bisher noch nicht existierenden Map-Lines in DB einfügen (mit Anschluß-Line-Refs)
                        For lli As Integer = 0 To Karte.MapLines.GetUpperBound(0)
                            ML = Karte.MapLines(lli)
                            If ML.MapLineColor.IsEmpty Then Exit For
                            If ML.MapLine_ID = 0 Then
                                'In-Line-Daten eintragen
                                ML.MapLine_ID = Create_MapLineRec(ID, ML.MapLineStartTyp, ML.MapLineEndTyp, ML.MapLineLinienTyp, ML.MapLineColor.ToArgb, ML.MapLineLinienDicke)
                                ' Count on an array equals its Length, so this covers every point.
                                For mlpi As Integer = 0 To ML.MapLinePoints.Count - 1
                                    MLP = ML.MapLinePoints(mlpi)
                                    ML.MapLinePoints(mlpi).MapLinePoint_ID = Create_MapLinePointRec(ML.MapLine_ID, MLP.MapLinePoint_PosX, MLP.MapLinePoint_PosY, MLP.MapLinePoint_Number, MLP.MapLinePoint_Last, MLP.MapLinePoint_Next, MLP.MapLinePointTyp)
                                Next
                                Karte.MapLines(lli) = ML
                            End If
                        Next
                    End If
                End If
                resLData.Close()
                ' Writing the map back keeps the new IDs; without this, the next save would insert
                ' the same items again.
                .tab_Karten.TabPages(tb).Tag = Karte
            Next
        End With
        'Karten speichern und DB schließen
        CloseDBCon()
        ' Clears the pending-save flag.
        Form_Karte.btn_Save_Karte.Tag = 0
        Return True
    End Function

    ''' <summary>
    ''' For each active map of project PRJ_ID, creates a new T51 record for the project whose ID is
    ''' in Form_Schreibtisch.t_PRJ_ID and copies the notes, scale and image file name into it. The
    ''' new record refers to the same image file name, and markers and lines are not copied. Returns
    ''' False when PRJ_ID is 0 or a newly created record cannot be read back.
    ''' </summary>
    Public Function Copy_Karte(PRJ_ID As Long, NewPRJ_ID As Long) As Boolean
        Dim res As New Recordset
        Dim rel As New Recordset

        Dim ccC As Integer      'ConnectionCounter
        Dim i As Long
        Dim ID As Long

        If PRJ_ID = 0 Then Return False
        DB_OpenForWriting(False)

        ccC = ACC_ExecSelect("Select * from T51_Map where (T51_ProjektRef = " & PRJ_ID.ToString & ") and (T51_Filter = 0)", res)
        Do While Not res.EOF
            ID = res.Fields("T51_ID").Value
            'neues Kartenrecord erzeugen
            i = Create_KartenRec("", Form_Schreibtisch.t_PRJ_ID.Text, "", "", "")
            'Karte aktualisieren
            ccC = ACC_ExecSelect("Select * from T51_Map where (T51_ID = " & i.ToString & ")", rel)
            ' Exactly one row is expected for the new ID; otherwise the copy stops with an error
            ' message and False.
            If ccC = 1 Then
                'Karte aktualisieren
                rel.Fields("T51_Notizen").Value = res.Fields("T51_Notizen").Value
                rel.Fields("T51_Masstab").Value = res.Fields("T51_Masstab").Value
                rel.Fields("T51_Filename").Value = res.Fields("T51_Filename").Value
                rel.Fields("T51_Filter").Value = 0
                rel.Fields("T51_ChangedBy").Value = LoginUserId
                rel.Fields("T51_ChangedOn").Value = Today
                rel.Update()
                rel.Close()
            Else        'Satz nicht in Karten-Tabelle gefunden
                MsgBox("Karte mit ID " & i.ToString & " nicht gefunden!", MsgBoxStyle.Exclamation, " # DATENBANK-FEHLER # ")
                res.Close()
                CloseDBCon()
                Return False
            End If
            res.MoveNext()
        Loop
        res.Close()

        CloseDBCon()
        Return True
    End Function

    ''' <summary>
    ''' Writes all active maps of PRJ_ID to TF as blocks of "key=value" lines, opened by "## KARTE",
    ''' "## MAPMARKER", "## MAPLINE" and "## MAPLINE-POINT", and copies each image file into
    ''' DestPath. Point blocks follow their line block, and marker and line blocks follow their map
    ''' block. Restore_Karten relies on that nesting and asks for each block's keys in the order
    ''' they are written here.
    ''' </summary>
    Public Function Backup_Karten(PRJ_ID As Long, ByRef TF As IO.StreamWriter, DestPath As String) As Boolean
        Dim MapRes As New Recordset
        Dim MMRes As New Recordset
        Dim MLRes As New Recordset
        Dim MLPRes As New Recordset
        Dim ccC As Integer          'Connection-Counter
        Dim ccC2 As Integer         'Connection-Counter2
        Dim MapID As String

        Dim File As IO.FileInfo
        Dim Filename As String = ""
        Dim MLID As String

        'Datenbank öffnen
        DB_OpenForReading(False, False)

        With Form_Projekt
            'Karten eintragen
            ccC = ACC_ExecSelect("Select * from T51_Map where (T51_ProjektRef = " & PRJ_ID.ToString & ") and (T51_Filter = 0)", MapRes)
            If ccC > 0 Then
                Do While Not MapRes.EOF
                    MapID = MapRes.Fields("T51_ID").Value.ToString
                    ' Only the cleaned file name is written, matching the copy placed in DestPath.
                    Filename = Clean_Filename(Get_FilenameFromPath(MapRes.Fields("T51_Filename").Value.ToString))

                    'KARTEN-Construktion schreiben
                    TF.WriteLine("## KARTE")
                    TF.WriteLine("T51_ID=" & MapID)
                    TF.WriteLine("T51_Mapname=" & MapRes.Fields("T51_Mapname").Value.ToString)

                    ' Notes go through MaskString here, and Restore_Karten reverses this with
                    ' UnMaskString.
                    TF.WriteLine("T51_Notizen=" & MaskString(MapRes.Fields("T51_Notizen").Value.ToString))
                    TF.WriteLine("T51_Masstab=" & MapRes.Fields("T51_Masstab").Value.ToString)
                    TF.WriteLine("T51_Filename=" & Filename)
                    TF.WriteLine("T51_Zoomstufe=" & MapRes.Fields("T51_Zoomstufe").Value.ToString)

                    File = New IO.FileInfo(KartenPath & Filename)
                    ' A missing image file is skipped without a message; the map block is still
                    ' written.
                    If File.Exists AndAlso Filename > "" Then
                        ' The copy overwrites a file of the same name in DestPath.
                        File.CopyTo(DestPath & "\" & Filename, True)
                    End If

                    'MAPMARKER eintragen
                    ccC2 = ACC_ExecSelect("Select * from T52_MapMarker where (T52_MapRef = " & MapID & ") and (T52_Filter = 0)", MMRes)
                    If ccC2 > 0 Then
                        Do While Not MMRes.EOF
                            'MAPMARKER schreiben
                            TF.WriteLine("## MAPMARKER")
                            TF.WriteLine("T52_MapRef=" & MMRes.Fields("T52_MapRef").Value.ToString)
                            TF.WriteLine("T52_PosX=" & MMRes.Fields("T52_PosX").Value.ToString)
                            TF.WriteLine("T52_PosY=" & MMRes.Fields("T52_PosY").Value.ToString)
                            TF.WriteLine("T52_Text=" & MMRes.Fields("T52_Text").Value.ToString)
                            TF.WriteLine("T52_Filename=" & MMRes.Fields("T52_Filename").Value.ToString)
                            TF.WriteLine("T52_FontColor=" & MMRes.Fields("T52_FontColor").Value.ToString)
                            TF.WriteLine("T52_BGColor=" & MMRes.Fields("T52_BGColor").Value.ToString)
                            TF.WriteLine("T52_EckMarkerTyp=" & MMRes.Fields("T52_EckMarkerTyp").Value.ToString)
                            TF.WriteLine("T52_EckMarkerColor=" & MMRes.Fields("T52_EckMarkerColor").Value.ToString)
                            TF.WriteLine("## MAPMARKER ENDE")

                            MMRes.MoveNext()
                        Loop
                    End If
                    MMRes.Close()

                    'MAPLINES eintragen
                    ccC2 = ACC_ExecSelect("Select * from T53_MapLine where (T53_MapRef = " & MapID & ") and (T53_Filter = 0)", MLRes)
                    If ccC2 > 0 Then
                        Do While Not MLRes.EOF
                            MLID = MLRes.Fields("T53_ID").Value.ToString

                            'MAPLINES schreiben
                            TF.WriteLine("## MAPLINE")
                            TF.WriteLine("T53_MapRef=" & MLRes.Fields("T53_MapRef").Value.ToString)
                            TF.WriteLine("T53_StartTyp=" & MLRes.Fields("T53_StartTyp").Value.ToString)
                            TF.WriteLine("T53_EndTyp=" & MLRes.Fields("T53_EndTyp").Value.ToString)
                            TF.WriteLine("T53_LinienTyp=" & MLRes.Fields("T53_LinienTyp").Value.ToString)
                            TF.WriteLine("T53_LinienFarbe=" & MLRes.Fields("T53_LinienFarbe").Value.ToString)
                            TF.WriteLine("T53_LinienDicke=" & MLRes.Fields("T53_LinienDicke").Value.ToString)

                            'MAPLINE-POINTS eintragen
                            ccC2 = ACC_ExecSelect("Select * from T54_MapLinePoint where (T54_MapLineRef = " & MLID & ") and (T54_Filter = 0)", MLPRes)
                            If ccC2 > 0 Then
                                Do While Not MLPRes.EOF
                                    TF.WriteLine("## MAPLINE-POINT")
                                    TF.WriteLine("T54_MapLineRef=" & MLPRes.Fields("T54_MapLineRef").Value.ToString)
                                    TF.WriteLine("T54_PosX=" & MLPRes.Fields("T54_PosX").Value.ToString)
                                    TF.WriteLine("T54_PosY=" & MLPRes.Fields("T54_PosY").Value.ToString)
                                    TF.WriteLine("T54_Number=" & MLPRes.Fields("T54_Number").Value.ToString)
                                    TF.WriteLine("T54_PrevRef=" & MLPRes.Fields("T54_PrevRef").Value.ToString)
                                    TF.WriteLine("T54_NextRef=" & MLPRes.Fields("T54_NextRef").Value.ToString)
                                    TF.WriteLine("T54_PointTyp=" & MLPRes.Fields("T54_PointTyp").Value.ToString)
                                    TF.WriteLine("## MAPLINE-POINT ENDE")

                                    MLPRes.MoveNext()
                                Loop
                            End If
                            MLPRes.Close()
                            MLRes.MoveNext()
                        Loop
                        ' Written once after all the lines of a map. Restore_Karten matches end
                        ' lines but does nothing with them.
                        TF.WriteLine("## MAPLINE ENDE")
                    End If
                    MLRes.Close()
                    MapRes.MoveNext()
                Loop
            End If
        End With
        MapRes.Close()

        'KARTEN-CONSTRUCKTION ENDE
        TF.WriteLine("## KARTE ENDE")

        'Datenbank verschließen und mit Rückgabe-Meldung verlassen
        CloseDBCon()
        ' Returns True once everything is written.
        Return True

    End Function

    ''' <summary>
    ''' Reads a file written by Backup_Karten and recreates its content under project NewPRJ_ID.
    ''' Each block start creates a new record and fills it from the key lines that follow. Old IDs
    ''' are not reused: markers and lines go to the map created most recently (KartenID), and points
    ''' go to the line created most recently (MLID). This works because points follow their line in
    ''' the file. Images are moved from TempFO into KartenPath under their new names. End lines, and
    ''' any line not matched by a Case, are ignored. Returns True.
    ''' </summary>
    Public Function Restore_Karten(NewPRJ_ID As Long, TF As IO.StreamReader, TempFO As String) As Boolean

        Dim KartenRes As New Recordset
        Dim MMRes As New Recordset
        Dim MLRes As New Recordset
        Dim MLPRes As New Recordset

        Dim LineRead As String

        Dim KartenID As Long = 0
        Dim MapMarkerID As Long = 0
        Dim MLID As Long = 0
        Dim MLPID As Long = 0

        Dim OldKartenID As Long = 0
        Dim Filename As String
        Dim FName As String
        Dim DestMapFile As IO.FileInfo

        'Datenbank schreibend öffnen
        DB_OpenForWriting(False)

        'KARTEN-Construkt einlesen und übertragen
        Do While TF.EndOfStream = False
            LineRead = TF.ReadLine
            Select Case LineRead
                Case "## KARTE"                                          'Beginn KARTEN-Construkt
                    'neuen Kartenrecord erzeugen
                    KartenID = Create_KartenRec("", NewPRJ_ID, "", "", "")
                    'Karte aktualisieren
                    If ACC_ExecSelect("Select * from T51_Map where (T51_ID = " & KartenID.ToString & ")", KartenRes) = 1 Then
                        'Karte aktualisieren
                        OldKartenID = TFRead_Long("T51_ID", TF, 0)
                        ' OldKartenID keeps the ID from the file, while the new record is placed
                        ' under NewPRJ_ID.
                        KartenRes.Fields("T51_ProjektRef").Value = NewPRJ_ID
                        KartenRes.Fields("T51_Mapname").Value = TFRead_String("T51_Mapname", TF, "")
                        KartenRes.Fields("T51_Notizen").Value = UnMaskString(TFRead_String("T51_Notizen", TF, ""))
                        KartenRes.Fields("T51_Masstab").Value = TFRead_String("T51_Masstab", TF, "")
                        Filename = IO.Path.GetFileName(TFRead_String("T51_Filename", TF, ""))

                        ' The 6-character ID prefix is replaced by the new ID. Example:
                        ' "00042_Stadt.png" restored as map 108 becomes "00108_Stadt.png". A name
                        ' shorter than 6 characters makes the length negative, which Right$
                        ' rejects.
                        FName = KartenID.ToString("00000_") & Right$(Filename, Len(Filename) - 6)
                        KartenRes.Fields("T51_Filename").Value = FName
                        KartenRes.Fields("T51_Zoomstufe").Value = TFRead_String("T51_Zoomstufe", TF, "")
                        KartenRes.Fields("T51_Filter").Value = 0

                        'Karte zuweisen
                        DestMapFile = New IO.FileInfo(TempFO & "\" & Filename)
                        ' A missing image only triggers a warning; the record still refers to
                        ' FName.
                        If DestMapFile.Exists Then
                            DestMapFile.MoveTo(KartenPath & FName)
                        Else
                            MsgBox(Filename & " ist nicht im Zip-Paket enthalten!", MsgBoxStyle.Exclamation, "SYTEMFEHLER (Fehlende Kartengrafik-Datei)")
                        End If
                    End If

                    ' UpdateBatch writes the field changes held by the recordset.
                    KartenRes.UpdateBatch()
                    KartenRes.Close()

                Case "## KARTE ENDE"                                     'Ende KARTEN-Construkt

                Case "## MAPMARKER"                                          'Beginn MAPMARKER-Construkt
                    ' The marker record is first created with zero values and then filled from the
                    ' file.
                    MapMarkerID = Create_MapMarkerRec(OldKartenID, 0, 0, "", 0, 0, 1, 0)
                    If ACC_ExecSelect("Select * from T52_MapMarker where (T52_ID = " & MapMarkerID.ToString & ")", MMRes) = 1 Then
                        ' The stored map reference is read and discarded; the new map's ID is used
                        ' instead.
                        TFRead_Long("T52_MapRef", TF, 0)
                        MMRes.Fields("T52_MapRef").Value = KartenID
                        MMRes.Fields("T52_PosX").Value = TFRead_Integer("T52_PosX", TF, 0)
                        MMRes.Fields("T52_PosY").Value = TFRead_Integer("T52_PosY", TF, 0)
                        MMRes.Fields("T52_Text").Value = TFRead_String("T52_Text", TF, "")
                        MMRes.Fields("T52_Filename").Value = TFRead_String("T52_Filename", TF, "")
                        MMRes.Fields("T52_FontColor").Value = TFRead_Integer("T52_FontColor", TF, 0)
                        MMRes.Fields("T52_BGColor").Value = TFRead_Integer("T52_BGColor", TF, 0)
                        MMRes.Fields("T52_EckMarkerTyp").Value = TFRead_Byte("T52_EckMarkerTyp", TF, 0)
                        MMRes.Fields("T52_EckMarkerColor").Value = TFRead_Integer("T52_EckMarkerColor", TF, 0)
                    End If

                    MMRes.Update()
                    MMRes.Close()

                Case "## MAPMARKER ENDE"                                     'Ende MAPMARKER-Construkt

                Case "## MAPLINE"                                          'Beginn MAPLINE-Construkt
                    MLID = Create_MapLineRec(OldKartenID, 0, 0, 0, 0, 0)
                    If ACC_ExecSelect("Select * from T53_MapLine where (T53_ID = " & MLID.ToString & ")", MLRes) = 1 Then
                        ' As with markers, the stored map reference is discarded in favour of
                        ' KartenID.
                        TFRead_Long("T53_MapRef", TF, 0)
                        MLRes.Fields("T53_MapRef").Value = KartenID
                        MLRes.Fields("T53_StartTyp").Value = TFRead_Byte("T53_StartTyp", TF, 0)
                        MLRes.Fields("T53_EndTyp").Value = TFRead_Byte("T53_EndTyp", TF, 0)
                        MLRes.Fields("T53_LinienTyp").Value = TFRead_Byte("T53_LinienTyp", TF, 0)
                        MLRes.Fields("T53_LinienFarbe").Value = TFRead_Integer("T53_LinienFarbe", TF, 0)
                        MLRes.Fields("T53_LinienDicke").Value = TFRead_Integer("T53_LinienDicke", TF, 0)
                    End If

                    MLRes.Update()
                    MLRes.Close()

                Case "## MAPLINE ENDE"                                     'Ende MAPLINE-Construkt

                Case "## MAPLINE-POINT"                                          'Beginn MAPLINE-POINT-Construkt
                    ' Points belong to the line whose block came most recently before them.
                    MLPID = Create_MapLinePointRec(MLID, 0, 0, 0, 0, 0, 0)
                    If ACC_ExecSelect("Select * from T54_MapLinePoint where (T54_ID = " & MLPID & ") and (T54_Filter = 0)", MLPRes) = 1 Then
                        TFRead_Long("T54_MapLineRef", TF, 0)
                        MLPRes.Fields("T54_MapLineRef").Value = MLID
                        MLPRes.Fields("T54_PosX").Value = TFRead_Integer("T54_PosX", TF, 0)
                        MLPRes.Fields("T54_PosY").Value = TFRead_Integer("T54_PosY", TF, 0)
                        MLPRes.Fields("T54_Number").Value = TFRead_Integer("T54_Number", TF, 0)
                        MLPRes.Fields("T54_PrevRef").Value = TFRead_Integer("T54_PrevRef", TF, 0)
                        MLPRes.Fields("T54_NextRef").Value = TFRead_Integer("T54_NextRef", TF, 0)
                        MLPRes.Fields("T54_PointTyp").Value = TFRead_Byte("T54_PointTyp", TF, 0)
                    End If

                    MLPRes.Update()
                    MLPRes.Close()

                Case "## MAPLINE-POINT ENDE"                                     'Ende MAPLINE-Construkt


            End Select
        Loop

        'Datenbank verschließen und mit Rückgabe-Meldung verlassen
        CloseDBCon()
        Return True

    End Function

    ''' <summary>
    ''' Hides the map with ID MAP_ID by setting T51_Filter to 1. It then rebuilds all tabs with
    ''' Load_Karten, so tab indices and control names are numbered from 0 again. With MAP_ID 0
    ''' nothing is written and only the reload runs. Returns an empty string.
    ''' </summary>
    Public Function Delete_Plan(MAP_ID As Long) As String

        Delete_Plan = ""
        Dim DBState As Boolean = False

        If MAP_ID > 0 Then
            'Karte Löschen
            If DBConIsOpen <> 2 Then
                ' A writable connection is opened only when DBConIsOpen is not 2, and DBState
                ' records that, so only a connection opened here is closed afterwards.
                DB_OpenForWriting(False)
                DBState = True
            End If
            SetDBTableValue1("T51_Map", MAP_ID, "T51_Filter", 1, False)
            If DBState Then
                CloseDBCon()
            End If
        End If

        'Karten neu zeichnen / laden
        Form_Karte.tab_Karten.Visible = False
        ' The tab control stays hidden while Clear_KartenMask and Load_Karten rebuild it.
        Clear_KartenMask()

        Load_Karten()
        Form_Karte.tab_Karten.Visible = True

    End Function


#End Region

End Module
