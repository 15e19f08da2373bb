' Builds the plot boards of the Plotmaker form from the T45 board, T46 column and T47 card tables,
' and writes them back. Each board is a tab page: its parking column sits directly on the tab, and
' the other column panels sit inside a background panel that is scrolled sideways by moving its
' children. Cards are panels inside a column's scroll panel. The module-level TabScroll and
' BGHScroll always point at the board being built or shown, and most methods act on them
' implicitly, so they must be set before those methods are called. Child controls are found again
' by name prefixes ("Spaltenpanel", "Scrollpanel", "Spaltentitel", "Karte", "Titel", "Editor"),
' and struct copies in each control's Tag carry the database IDs and flags. Copy, backup and
' restore work on the tables alone, without the form.
Imports System.Globalization
Imports System.ComponentModel
Imports System.IO
Imports System.Drawing
Imports System.Threading
Imports Microsoft.Win32.SafeHandles


Module S1_Plotmaker

    ''' <summary>
    ''' Holds only the filter made by the latest Create_PlotSpalte call; every column scroll panel
    ''' registers its own filter with the application, and this field is overwritten each time.
    ''' </summary>
    Dim ScrollPanel_Filter As BRINENEX_Tools.Forms.ScrollPanelMessageFilter
    Dim BGScrollPanel_Filter As BRINENEX_Tools.Forms.ScrollPanelMessageFilter
    ''' <summary>
    ''' Background panel of the current board, holding the column panels 1..n (the parking column is
    ''' not in it); ShiftPanelsHorizontal, ReArrange_PlotSpalten and Save_PlotBoards all work on
    ''' whatever this points to.
    ''' </summary>
    Public BGHScroll As Panel = Nothing
    ''' <summary>
    ''' Tab page of the current board; its Tag holds the ty_Plotboard for the board, and it directly
    ''' contains the parking column and any card made by CreateNewPlotkarte.
    ''' </summary>
    Public TabScroll As TabPage = Nothing
    ''' <summary>
    ''' Guard against re-entering Save_PlotBoards, which switches tabs and may fire events that call
    ''' it again while a save is running.
    ''' </summary>
    Public SavingActive As Boolean = False
    Dim TestCt As Integer = 0

    ''' <summary>
    ''' Snaps the form width to a whole number of columns, then resizes every board's column and
    ''' scroll panels to the tab height.
    ''' </summary>
    Sub Adjust_AllElements()

        Dim TestPanel As Panel
        Dim LocPan As Panel
        Dim ScrollPanelName As String
        Dim LfdNr As String
        Dim TabIdx As Integer
        Dim AnzSpalten As Integer
        Dim PMidle As Integer

        AnzSpalten = Form_Plotmaker.Width / C_Plotspaltenbreite
        Form_Plotmaker.Width = AnzSpalten * C_Plotspaltenbreite + 24
        ' Horizontal centre of the form, used as the anchor for the six navigation labels below so
        ' they stay centred after the width changes.
        PMidle = Form_Plotmaker.Width \ 2

        'Anpassen der Überschrift
        Form_Plotmaker.lbl_Start.Left = PMidle - 242
        Form_Plotmaker.lbl_PLeft.Left = PMidle - 207
        Form_Plotmaker.lbl_SLeft.Left = PMidle - 172
        Form_Plotmaker.lbl_SRight.Left = PMidle - 122
        Form_Plotmaker.lbl_PRight.Left = PMidle - 87
        Form_Plotmaker.lbl_End.Left = PMidle - 52

        'Anpassen der Höhen der Spaltenpanels
        For TabIdx = 0 To Form_Plotmaker.Tab_Plotboards.TabCount - 1
            ' Each tab's parking column is found by its fixed name "Spaltenpanel-0"; the cast
            ' assumes every tab has one, as both Create_Plotboard and Load_Plotboards add it.
            LocPan = Form_Plotmaker.Tab_Plotboards.TabPages(TabIdx).Controls("Spaltenpanel-0")
            LocPan.Height = Form_Plotmaker.Tab_Plotboards.TabPages(TabIdx).Height
            LfdNr = (TabIdx + 1).ToString
            ' Background panels are named by 1-based board number, so tab index 0 holds
            ' "pan_BGScroll1".
            ScrollPanelName = "pan_BGScroll" & LfdNr
            TestPanel = Form_Plotmaker.Tab_Plotboards.TabPages(TabIdx).Controls(ScrollPanelName)
            If Not IsNothing(TestPanel) Then

                ' One column fewer than AnzSpalten, because the parking column to the left takes
                ' up the first column width.
                TestPanel.Width = (AnzSpalten - 1) * C_Plotspaltenbreite
                TestPanel.Height = Form_Plotmaker.Tab_Plotboards.TabPages(TabIdx).Height

                ' Adjust Scrollpaneler innerhalb der Spalten
                For Each TheCtrl As Panel In TestPanel.Controls

                    TheCtrl.Top = TestPanel.Top
                    TheCtrl.Height = TestPanel.Height

                    For Each TheSubCtrl As Control In TheCtrl.Controls
                        ' Only the card scroll panel of a column is stretched; its Top stays fixed
                        ' below the column title, so the height is what remains of the column.
                        If Left(TheSubCtrl.Name, 11) = "Scrollpanel" Then
                            TheSubCtrl.Height = TheCtrl.Height - TheSubCtrl.Top
                        End If
                    Next

                Next

            End If

        Next TabIdx

        ' Anpassen des Background Scroll panels
        If Not IsNothing(BGHScroll) Then
            BGHScroll.Width = (AnzSpalten - 1) * C_Plotspaltenbreite
            BGHScroll.Height = Form_Plotmaker.Tab_Plotboards.TabPages(0).Height
        End If

    End Sub

    ''' <summary>
    ''' Returns the smallest Left among the column panels in BGHScroll, i.e. how far the board is
    ''' scrolled; with no panels the 15000 start value comes back unchanged.
    ''' </summary>
    Function Get_MinimalXPos() As Integer

        Get_MinimalXPos = 15000

        For Each Spaltenpanel As Panel In BGHScroll.Controls
            If Spaltenpanel.Left < Get_MinimalXPos Then
                Get_MinimalXPos = Spaltenpanel.Left
            End If
        Next

    End Function

    ''' <summary>
    ''' Mirror of Get_MinimalXPos: largest Left, or -15000 when BGHScroll is empty.
    ''' </summary>
    Function Get_MaximalXPos() As Integer

        Get_MaximalXPos = -15000

        For Each Spaltenpanel As Panel In BGHScroll.Controls
            If Spaltenpanel.Left > Get_MaximalXPos Then
                Get_MaximalXPos = Spaltenpanel.Left
            End If
        Next

    End Function

    ''' <summary>
    ''' Scrolls the board by one column with a short animation: all column panels move by MoveStep
    ''' 25 times, so a MoveStep of 8 moves them 200 pixels in total.
    ''' </summary>
    Sub ShiftPanelsHorizontal(MoveStep As Integer)

        Dim I As Integer
        Dim PosLinks As Integer

        PosLinks = Get_MinimalXPos()
        ' A positive step moves the columns right; once the leftmost column is at or right of 0
        ' there is nothing further to the left to show, so the call returns without changing
        ' StartSpalte.
        If (MoveStep > 0) AndAlso (PosLinks >= 0) Then Exit Sub

        For I = 1 To 25

            For Each Spaltenpanel As Panel In BGHScroll.Controls
                Spaltenpanel.Left += MoveStep
            Next

            ' The sleep runs on the UI thread, so the message loop does not repaint; Refresh
            ' forces each intermediate position to be drawn.
            Thread.Sleep(10)
            BGHScroll.Refresh()
        Next

        ' Keeps StartSpalte, the index of the first visible column, in step with the move; it is
        ' clamped at 0 when scrolling back, but has no upper limit when scrolling forward.
        If (MoveStep > 0) Then
            Form_Plotmaker.StartSpalte = Math.Max(0, Form_Plotmaker.StartSpalte - 1)
        Else
            Form_Plotmaker.StartSpalte += 1
        End If

        Thread.Sleep(50)
        TestCt += 1

    End Sub

    ''' <summary>
    ''' Moves every card in the current column's scroll panel vertically by MoveStep; the column
    ''' comes from the form's Get_SpaltenPanel.
    ''' </summary>
    Sub ShiftPanelVertical(MoveStep As Integer)

        Dim TestPanel As Panel
        Dim Spaltenpanel As Panel = Form_Plotmaker.Get_SpaltenPanel

        ' Adjust Scrollpaneler innerhalb der Spalten
        For Each TheCtrl As Control In Spaltenpanel.Controls

            ' The first child whose name starts with "Scroll" is taken as the card container; Exit
            ' For stops after that one, so only one scroll panel is moved.
            If Left(TheCtrl.Name, 6) = "Scroll" Then
                TestPanel = TheCtrl
                ' Adjust Scrollpaneler innerhalb der Spalten
                For Each TheSubCtrl As Panel In TestPanel.Controls
                    TheSubCtrl.Top += MoveStep
                Next
                Exit For
            End If

        Next

        Thread.Sleep(10)
        BGHScroll.Refresh()

    End Sub

    ''' <summary>
    ''' Lays out the visible columns of BGHScroll side by side, in their current left-to-right
    ''' order, so that column StartNr begins at x = 0, and colours them alternately.
    ''' </summary>
    Sub ReArrange_PlotSpalten(StartNr As Integer)
        ' ***********************************************************************
        ' Move columns to left or right according to startposition
        ' ***********************************************************************

        Dim SortPanel As New Panel
        Dim PanList() As Panel
        Dim ActPanel As Panel
        Dim LastIdx As Integer = -1   ' Last panel index, -1 is necessary in case of no panels at all
        ' The first sorted column starts StartNr widths left of the visible area: with StartNr 2
        ' and width 200 the columns go to -400, -200, 0, 200, and so on.
        Dim ActXPos As Integer = StartNr * (-C_Plotspaltenbreite)
        Dim TestPanel As Panel

        Dim PanCt As Integer = BGHScroll.Controls.Count
        ' Check number of panels
        If PanCt > 60 Then
            MsgBox("Mehr als 60 Plot-Spalten!", vbInformation, " + INFORMATION + ")
            Exit Sub
        End If

        ReDim PanList(0 To PanCt)

        ' Prepare a sorted panels list
        For Each TestPanel In BGHScroll.Controls
            If Left(TestPanel.Name, 12) = "Spaltenpanel" Then
                Dim ActSpalte As ty_Plotspalte = TestPanel.Tag
                ' Columns with a non-zero T46_Filter (marked deleted) are left out, so they keep
                ' their old position and colour and take no slot in the new sequence.
                If ActSpalte.T46_Filter = 0 Then
                    LastIdx += 1
                    PanList(LastIdx) = TestPanel
                End If
            End If
        Next

        ' Exchange sort on Left: for each slot it swaps in any later panel that lies further left,
        ' which keeps the user's visual order after drags.
        If LastIdx > 0 Then
            For I = 0 To LastIdx - 1
                For J = I + 1 To LastIdx
                    If PanList(I).Left > PanList(J).Left Then ' Exchange panels
                        SortPanel = PanList(I)
                        PanList(I) = PanList(J)
                        PanList(J) = SortPanel
                    End If
                Next
            Next
        End If

        ' Move columns to left or right according to startposition
        For I = 0 To LastIdx
            ActPanel = PanList(I)
            ActPanel.Top = 0
            ActPanel.Left = ActXPos
            ' Colour alternates by the column's position relative to the scroll origin: x = -400
            ' or 0 (even multiples of the width) gives colour 1, and -200 or 200 gives colour 2,
            ' because VB's Mod keeps the sign of the dividend.
            If (ActXPos Mod (C_Plotspaltenbreite * 2)) = 0 Then
                ActPanel.BackColor = C_PlotSpaltenColor1

            Else
                ActPanel.BackColor = C_PlotSpaltenColor2
            End If

            ' Adjust scroll panels
            For Each TestCtrl As Control In ActPanel.Controls
                If Left(TestCtrl.Name, 6) = "Scroll" Then
                    ' The scroll panel covers most of the column, so it gets the same colour or
                    ' the stripe would show only in the title strip.
                    TestCtrl.BackColor = ActPanel.BackColor
                    Exit For
                End If
            Next

            ActXPos += C_Plotspaltenbreite
        Next

        ' StartSpalte is set here as well, so callers that pass a new start index do not need to
        ' update it themselves.
        Form_Plotmaker.StartSpalte = StartNr
        BGHScroll.Refresh()

    End Sub


    ''' <summary>
    ''' Re-orders the cards of one scroll panel: with auto-arrange on, the cards are stacked from
    ''' the top in their current vertical order; otherwise only AktKarte is snapped to a grid.
    ''' </summary>
    Sub ReArrange_PlotKarten(ByRef ScrollPanel As Panel, Optional Sort As Boolean = True, Optional AktKarte As Panel = Nothing)

        Dim SortPanel As New Panel
        Dim PanList() As Panel
        Dim ActPanel As Panel
        Dim LastIdx As Integer = -1
        Dim Vertshift As Integer = 10

        ' An empty panel returns at once, before the list is sized from the control count.
        If ScrollPanel.Controls.Count = 0 Then Exit Sub

        ReDim PanList(0 To ScrollPanel.Controls.Count)

        For Each ActPanel In ScrollPanel.Controls
            Dim ActKarte As ty_Plotkarte = ActPanel.Tag
            ' Every child is cast to a card and its Tag read as ty_Plotkarte, so the scroll panel
            ' must hold only card panels; cards flagged deleted are skipped and keep their place.
            If ActKarte.T47_Filter = 0 Then
                LastIdx += 1
                PanList(LastIdx) = ActPanel
            End If
        Next

        If LastIdx > 0 Then
            For I = 0 To LastIdx - 1
                For J = I + 1 To LastIdx


                    ' Same exchange sort as for columns, here on Top, so the stacking below keeps
                    ' the order the user dragged the cards into.
                    If PanList(I).Top > PanList(J).Top Then ' Exchange panels
                        SortPanel = PanList(I)
                        PanList(I) = PanList(J)
                        PanList(J) = SortPanel


                    End If
                Next
            Next
        End If

        ' Sort Kartenes
        If Form_Plotmaker.ch_AutoArrange.Checked Then

            ' Stacks from y = 10 with a 5-pixel gap: cards of height 120 and 80 get Top 10 and
            ' 135.
            For KartenIdx = 0 To LastIdx
                PanList(KartenIdx).Top = Vertshift
                Vertshift = Vertshift + PanList(KartenIdx).Height + 5
            Next

        Else
            If IsNothing(AktKarte) Then Exit Sub
            ' Without auto-arrange only the moved card is snapped. The remainder of Top mod 10
            ' decides the step: Top 143 (remainder 3) becomes 143-3-20 = 120, Top 147 (remainder
            ' 7) becomes 147-7-10 = 130, and Top 22 would give 0 but is held at 10.
            Vertshift = AktKarte.Top Mod 10

            If Vertshift < 5 Then
                AktKarte.Top = Math.Max(10, AktKarte.Top - Vertshift - 20)
            Else
                AktKarte.Top = AktKarte.Top - Vertshift - 10
            End If

        End If

    End Sub

    ''' <summary>
    ''' Adds a new board: it writes the board record, creates its tab and background panel, and
    ''' writes and builds 12 columns (the parking column plus 11 work columns). It returns False if
    ''' the tab could not be found after adding it.
    ''' </summary>
    Function Create_Plotboard() As Boolean

        Dim SpalteNr As Integer
        Dim NewPlotBoard As New ty_Plotboard
        Dim PlotSpalte As ty_Plotspalte
        Dim PlotspaltenPanel As Panel
        Dim Dyn_Karten_Scollpanel As Panel = Nothing
        Dim StrPos As String
        Dim NewBoardRef As Long
        Dim HPos As Integer

        ' CLng needs the project ID text box on the desk form to hold a number, or the conversion
        ' throws before anything is written.
        Dim ProjektRef As Long = CLng(Form_Schreibtisch.t_PRJ_ID.Text)
        ' The new board is numbered after the existing tabs, and that number becomes its LfdNr,
        ' its tab name and its background panel name.
        Dim BoardNr As Integer = Form_Plotmaker.Tab_Plotboards.TabPages.Count + 1

        NewPlotBoard.T45_Bezeichnung = "NEU"
        NewPlotBoard.T45_ProjektRef = ProjektRef
        NewPlotBoard.T45_Filter = 0

        ' The database stays open for the board and all twelve column inserts and is closed only
        ' after the loop, or at the early exit on failure.
        DB_OpenForWriting(False)
        NewPlotBoard.T45_ID = Create_PlotboardRec(ProjektRef, NewPlotBoard.T45_Bezeichnung, BoardNr, 0)
        NewPlotBoard.T45_LfdNr = BoardNr
        NewPlotBoard.T45_ArrangeTyp = 0

        StrPos = "tab_Plot" & BoardNr.ToString
        Form_Plotmaker.Tab_Plotboards.TabPages.Add(StrPos, NewPlotBoard.T45_Bezeichnung)
        ' Looking the page up by key confirms the add; the Nothing check below covers a failed
        ' lookup.
        TabScroll = Form_Plotmaker.Tab_Plotboards.TabPages(StrPos)

        If IsNothing(TabScroll) Then
            MsgBox("Fehler beim dynamischen Anlegen einer Plotboard-Registerkarte", vbInformation, "Interner Fehler")
            CloseDBCon()
            Create_Plotboard = False
            Exit Function
        End If

        TabScroll.Text = NewPlotBoard.T45_Bezeichnung
        TabScroll.BackColor = Color.WhiteSmoke
        ' BGHScroll is replaced here, so from now on the module's column methods work on the new
        ' board and no longer on the one shown before.
        BGHScroll = New Panel
        BGHScroll.AutoSize = False
        BGHScroll.AutoScroll = False
        BGHScroll.Name = "pan_BGScroll" & BoardNr.ToString
        BGHScroll.Top = 0
        BGHScroll.Left = 250
        BGHScroll.Width = 1500
        BGHScroll.Height = 614
        BGHScroll.BackColor = Color.WhiteSmoke
        BGHScroll.Parent = TabScroll
        TabScroll.Controls.Add(BGHScroll)

        Dim TitleName As String = "Plot " & BoardNr.ToString

        ' Column 0 is the parking column, stored at XPos -10 so that loading, which sorts by
        ' T46_XPos, always reads it first; columns 1..11 are stored at (n-1) column widths.
        For SpalteNr = 0 To 11

            ' Resets the value-type struct so no field carries over from the previous column.
            PlotSpalte = Nothing

            If SpalteNr = 0 Then
                PlotSpalte.T46_XPos = -10
                PlotSpalte.T46_ID = Create_PlotspalteRec(NewPlotBoard.T45_ID, "Parkplatz", -10)
                PlotSpalte.T46_Bezeichnung = "Parkplatz"
            Else
                HPos = (SpalteNr - 1) * C_Plotspaltenbreite
                PlotSpalte.T46_XPos = HPos
                PlotSpalte.T46_ID = Create_PlotspalteRec(NewPlotBoard.T45_ID, "Spalte_" & SpalteNr.ToString, HPos)
                PlotSpalte.T46_Bezeichnung = "Spalte_" & SpalteNr.ToString
            End If

            PlotSpalte.T46_XPos = HPos
            PlotSpalte.T46_BoardRef = NewPlotBoard.T45_ID
            PlotSpalte.T46_Filter = 0

            ' Create the Plotboard panels and ttick the context menu strips
            PlotspaltenPanel = Create_PlotSpalte(SpalteNr, BGHScroll.Height, HPos, PlotSpalte.T46_Bezeichnung, Dyn_Karten_Scollpanel)
            ' The struct copy in the Tag carries the new T46_ID, which Save_PlotSpalte uses to
            ' update instead of insert.
            PlotspaltenPanel.Tag = PlotSpalte

            ' The parking column goes on the tab page itself, so it stays fixed while the
            ' background panel's columns scroll.
            If SpalteNr = 0 Then
                TabScroll.Controls.Add(PlotspaltenPanel)
            Else
                BGHScroll.Controls.Add(PlotspaltenPanel)
            End If

            HPos += C_Plotspaltenbreite

        Next SpalteNr

        CloseDBCon()

        ' SpaltenIdx counts the parking column too, which is why the label shows one less.
        SpaltenIdx = 12
        NewPlotBoard.AnzSpalten = SpaltenIdx
        Form_Plotmaker.lbl_Spalten.Text = (SpaltenIdx - 1).ToString & " Spalten"
        TabScroll.Tag = NewPlotBoard
        ' Lays out and colours the new columns; this works on the new board because BGHScroll was
        ' just pointed at it.
        ReArrange_PlotSpalten(0)
        Form_Plotmaker.Tab_Plotboards.SelectedIndex = BoardNr - 1
        Create_Plotboard = True

    End Function

    ''' <summary>
    ''' Builds every active board of the project from the database and returns 1 on success, -1 if a
    ''' tab page could not be created, and 0 if the project had no boards, in which case three
    ''' default boards are written and the form is closed.
    ''' </summary>
    Function Load_Plotboards(PRJ_ID As String) As Integer

        Dim TFBoard As New ADODB.Recordset
        Dim TFSpalte As New ADODB.Recordset
        Dim TFKarte As New ADODB.Recordset
        Dim ActBoardNr As Integer
        Dim ActBoardRef As Long
        Dim SpaltenPos As Integer
        Dim NextSpaltenPos As Integer
        Dim HPos As Integer
        Dim SpalteNr As Integer
        Dim StrPos As String
        Dim Tab_Plotboard As ty_Plotboard
        Dim Tab_Plotspalte As ty_Plotspalte
        Dim PlotSpalte As Panel
        Dim PlotspaltenPanel As Panel = Nothing
        Dim PlotKarte As Panel
        Dim Tab_Plotkarte As ty_Plotkarte
        Dim KartenName As String
        Dim KartenPos As Integer
        Dim KartenIdx As Integer = 0
        Dim VertShift As Integer

        DB_OpenForWriting(False)

        ' Val plus invariant formatting turns the ID text into a plain number for the SQL text,
        ' whatever the current culture; boards come in LfdNr order, so tab n holds the n-th active
        ' board.
        If ACC_ExecSelect("Select * from T45_Plotboard where (T45_Filter = 0) and (T45_ProjektRef = " & Val(PRJ_ID).ToString(CultureInfo.InvariantCulture) & ") order by T45_LfdNr", TFBoard) > 0 Then

            ActBoardNr = 1
            While TFBoard.EOF = False

                Tab_Plotboard = Nothing
                Tab_Plotboard.T45_ID = TFBoard.Fields("T45_ID").Value
                Tab_Plotboard.T45_Bezeichnung = TFBoard.Fields("T45_Bezeichnung").Value.ToString
                Tab_Plotboard.T45_ArrangeTyp = TFBoard.Fields("T45_ArrangeTyp").Value
                Tab_Plotboard.T45_LfdNr = TFBoard.Fields("T45_LfdNr").Value
                Tab_Plotboard.T45_ProjektRef = TFBoard.Fields("T45_ProjektRef").Value
                Tab_Plotboard.T45_Filter = TFBoard.Fields("T45_Filter").Value

                '*************************************************************************************************
                ' We have to add the tabscroll ... so that the first run the tabscroll object can be properly used
                '*************************************************************************************************

                ' Get the new board
                KartenName = "tab_Plot" & ActBoardNr.ToString
                ' An existing tab with this key is reused; otherwise one is added, so loading
                ' works whether the form already has tab pages or not.
                TabScroll = Form_Plotmaker.Tab_Plotboards.TabPages(KartenName)

                ' Check whether we have to create the card or not
                If IsNothing(TabScroll) Then
                    ' Create the explicit tabscroll
                    Form_Plotmaker.Tab_Plotboards.TabPages.Add(KartenName, Tab_Plotboard.T45_Bezeichnung)
                    ' Get the new added card
                    TabScroll = Form_Plotmaker.Tab_Plotboards.TabPages(KartenName)
                End If

                ' set the api elemnts. The tabscroller should be a predefinded panel with name TabScroll initial inserted
                If IsNothing(TabScroll) Then
                    MsgBox("Fehler beim dynamischen Anlegen einer Plotboard-Registerkarte", vbInformation, "Interner Fehler")
                    CloseDBCon()
                    Load_Plotboards = -1
                    Exit Function
                End If

                TabScroll.Text = Tab_Plotboard.T45_Bezeichnung
                TabScroll.BackColor = Color.WhiteSmoke
                BGHScroll = New Panel
                BGHScroll.AutoSize = False
                BGHScroll.AutoScroll = False
                BGHScroll.Name = "pan_BGScroll" & ActBoardNr.ToString
                BGHScroll.Top = 0
                BGHScroll.Left = 250
                BGHScroll.Width = 1500
                BGHScroll.Height = 614
                BGHScroll.BackColor = Color.WhiteSmoke
                BGHScroll.Parent = TabScroll
                TabScroll.Controls.Add(BGHScroll)

                '*************************************************************************************************

                ' Read the columns per board
                If ACC_ExecSelect("Select * from T46_Plotspalte where(T46_BoardRef = " & Tab_Plotboard.T45_ID.ToString & ") and (T46_Filter = 0) order by T46_XPos", TFSpalte) > 0 Then

                    SpaltenIdx = 0

                    ' Read the boards
                    While TFSpalte.EOF = False

                        Tab_Plotspalte.T46_ID = TFSpalte.Fields("T46_ID").Value
                        Tab_Plotspalte.T46_Bezeichnung = TFSpalte.Fields("T46_Bezeichnung").Value.ToString
                        SpaltenPos = TFSpalte.Fields("T46_XPos").Value
                        Tab_Plotspalte.T46_XPos = SpaltenPos
                        Tab_Plotspalte.T46_BoardRef = TFSpalte.Fields("T46_BoardRef").Value
                        Tab_Plotspalte.T46_Filter = TFSpalte.Fields("T46_Filter").Value

                        ' Create_PlotSpalte returns the new column's card scroll panel through the
                        ' last argument, and the cards of this column are added to that panel
                        ' below.
                        PlotSpalte = Create_PlotSpalte(SpaltenIdx, BGHScroll.Height, Tab_Plotspalte.T46_XPos, Tab_Plotspalte.T46_Bezeichnung, PlotspaltenPanel)
                        PlotSpalte.Tag = Tab_Plotspalte

                        If SpaltenIdx = 0 Then
                            TabScroll.Controls.Add(PlotSpalte)
                        Else
                            BGHScroll.Controls.Add(PlotSpalte)
                        End If

                        PlotSpalte.BringToFront()
                        PlotSpalte.Refresh()

                        ' Read the Kärtchen for each spalte
                        If ACC_ExecSelect("Select * from T47_Plotkarte where (T47_SpalteRef = " & Tab_Plotspalte.T46_ID.ToString & ") and (T47_Filter = 0) order by T47_YPos", TFKarte) > 0 Then

                            KartenIdx += 1

                            ' For auto-arranged boards VertShift restarts at 10 for each column
                            ' that has cards and grows by each card's height plus 10: heights 120
                            ' and 80 give Top 10 and 140.
                            If Tab_Plotboard.T45_ArrangeTyp = 0 Then
                                VertShift = 10
                            Else
                                ' This part is done by re-arrange function: ReArrange_PlotKarten
                            End If

                            While TFKarte.EOF = False

                                Tab_Plotkarte = Nothing
                                Tab_Plotkarte.T47_ID = TFKarte.Fields("T47_ID").Value
                                Tab_Plotkarte.T47_Bezeichnung = TFKarte.Fields("T47_Bezeichnung").Value.ToString
                                Tab_Plotkarte.T47_SpalteRef = TFKarte.Fields("T47_SpalteRef").Value

                                KartenPos = TFKarte.Fields("T47_YPos").Value
                                Tab_Plotkarte.T47_YPos = KartenPos
                                Tab_Plotkarte.T47_Color = TFKarte.Fields("T47_Color").Value
                                Tab_Plotkarte.T47_Hoehe = TFKarte.Fields("T47_Hoehe").Value
                                Tab_Plotkarte.T47_Text = TFKarte.Fields("T47_Text").Value.ToString
                                Tab_Plotkarte.T47_Filter = TFKarte.Fields("T47_Filter").Value

                                ' Für die ALTEN karten gehen die y-position verloren, ESSENTIELL: T47_YPOsition !!

                                If Tab_Plotboard.T45_ArrangeTyp = 0 Then ' Autoarrange
                                    ' Auto-arranged boards ignore the stored YPos and stack the
                                    ' cards; other boards place each card at its saved T47_YPos.
                                    PlotKarte = Create_PlotKarte(VertShift, Tab_Plotkarte.T47_Hoehe, KartenIdx, Tab_Plotkarte.T47_Bezeichnung, Tab_Plotkarte.T47_Color, Tab_Plotkarte.T47_Text)
                                Else
                                    PlotKarte = Create_PlotKarte(Tab_Plotkarte.T47_YPos, Tab_Plotkarte.T47_Hoehe, KartenIdx, Tab_Plotkarte.T47_Bezeichnung, Tab_Plotkarte.T47_Color, Tab_Plotkarte.T47_Text)
                                End If

                                ' Cards in the parking column are shrunk; Controls(1) is the
                                ' card's text editor because Create_PlotKarte adds the title label
                                ' first and the editor second.
                                If SpaltenIdx = 0 Then
                                    PlotKarte.Height = 55
                                    PlotKarte.Controls(1).Height = 20
                                End If

                                ' The Tag keeps the database ID so saving updates this record
                                ' instead of creating a new one.
                                PlotKarte.Tag = Tab_Plotkarte
                                PlotspaltenPanel.Controls.Add(PlotKarte)
                                PlotspaltenPanel.Refresh()
                                PlotspaltenPanel.BringToFront()
                                PlotKarte.Refresh()
                                PlotKarte.BringToFront()

                                TFKarte.MoveNext()

                                VertShift += Tab_Plotkarte.T47_Hoehe + 10
                            End While


                        End If

                        ' Closed for every column, so the same recordset object can be reused by
                        ' the next column's query.
                        TFKarte.Close()
                        SpaltenIdx += 1
                        TFSpalte.MoveNext()
                    End While

                    Tab_Plotboard.AnzSpalten = SpaltenIdx
                    Form_Plotmaker.lbl_Spalten.Text = (SpaltenIdx - 1).ToString & " Spalten"

                    TabScroll.Tag = Tab_Plotboard
                    ReArrange_PlotSpalten(0)

                End If

                TFSpalte.Close()

                ActBoardNr += 1
                TFBoard.MoveNext()
            End While

            TFBoard.Close()

        Else
            ' Creating a couple of boards

            For ActBoardNr = 1 To 3

                KartenName = "Plot " & ActBoardNr.ToString
                ActBoardRef = Create_PlotboardRec(PRJ_ID, KartenName, ActBoardNr, 0)

                For SpalteNr = 0 To 11
                    ' Put the 12 columns on each board
                    If SpalteNr = 0 Then
                        Create_PlotspalteRec(ActBoardRef, "Parkplatz", -10)
                    Else
                        HPos = (SpalteNr - 1) * C_Plotspaltenbreite
                        Create_PlotspalteRec(ActBoardRef, "Spalte_" & SpalteNr.ToString, HPos)
                    End If
                Next SpalteNr

            Next ActBoardNr

            ' Bemerkung: Die Bezeichnung wird an dieser Stelle FEST initiert !!!!
            ' ansonsten müssen die defaultwerte aic nicht auf -10 stehen

            SpaltenIdx = 12

            CloseDBCon()
            MsgBox("Es wurden 3 Plotboards mit jeweils 12 Spalten angelegt", MsgBoxStyle.OkOnly, Nothing)
            Form_PlotmakerHinweise.ShowDialog()
            Form_Plotmaker.Close()
            Return 0

        End If

        CloseDBCon()

        ' After loading, the first tab becomes current: TabScroll and BGHScroll are pointed back
        ' at board 1, whose panel name ends in "1".
        TabScroll = Form_Plotmaker.Tab_Plotboards.TabPages(0)
        BGHScroll = TabScroll.Controls("pan_BGScroll" & "1")
        Form_Plotmaker.lbl_ActPanels.Text = TabScroll.Name & " / " & BGHScroll.Name

        ' Unboxes a copy of the board struct from the tab's Tag to set the arrange checkbox and
        ' the column label from it.
        Tab_Plotboard = TabScroll.Tag

        If Tab_Plotboard.T45_ArrangeTyp = 0 Then
            Form_Plotmaker.ch_AutoArrange.Checked = True
        Else
            Form_Plotmaker.ch_AutoArrange.Checked = False
        End If

        Form_Plotmaker.lbl_Spalten.Text = (Tab_Plotboard.AnzSpalten - 1).ToString & " Spalten"
        ' Nothing has changed right after loading, so saving starts disabled.
        Form_Plotmaker.btn_SavePlotboards.Enabled = False

        Form_Plotmaker.ch_AutoArrange.Checked = (Tab_Plotboard.T45_ArrangeTyp = 0)
        Return 1

    End Function

    ''' <summary>
    ''' Builds one column panel: index 0 gives the parking column with its icon, and other indexes
    ''' give a work column with an editable title, two grip icons and mouse handlers. Both kinds get
    ''' a card scroll panel, which is also handed back through Dyn_Karten_Scollpanel.
    ''' </summary>
    Function Create_PlotSpalte(LfdNr As Integer, SpaltenHöhe As Integer, HPos As Integer, Bezeichnung As String, ByRef Dyn_Karten_Scollpanel As Panel) As Panel

        Dim DynSpalte As New Panel
        Dim DynMoveLeftAnfasser As PictureBox
        Dim DynMoveRightAnfasser As PictureBox
        Dim DynParkplatzIcon As PictureBox
        Dim DynModifyIcon As PictureBox
        Dim DynSpaltentitel As TextBox
        Dim Dummy As Byte
        Dim PColor As Integer

        ' The "Spaltenpanel-n" name is how other methods find columns (by the 12-character prefix
        ' and, for the parking column, the exact name "Spaltenpanel-0"); renaming it breaks those
        ' lookups.
        DynSpalte.Name = "Spaltenpanel-" & LfdNr.ToString
        DynSpalte.Top = 0
        DynSpalte.Width = C_Plotspaltenbreite
        DynSpalte.Height = SpaltenHöhe
        DynSpalte.Visible = True

        If LfdNr = 0 Then

            ' Erstellen eines Parkplatzes
            DynSpalte.Left = 0
            ' The parking column gets neither the column context menu nor the mouse handlers, so
            ' it cannot be dragged or edited like a work column.
            DynSpalte.ContextMenuStrip = Form_Plotmaker.cms_Dummy
            DynSpalte.BackColor = C_PlotParkplatzColor

            DynParkplatzIcon = New PictureBox()
            DynParkplatzIcon.Top = 3
            DynParkplatzIcon.Left = 40
            DynParkplatzIcon.Width = 170
            DynParkplatzIcon.Height = 23
            Load_Icon(DynParkplatzIcon, GraphicsPath & "Parkplatz.png", Dummy)
            DynParkplatzIcon.BackgroundImageLayout = ImageLayout.Stretch
            DynSpalte.Controls.Add(DynParkplatzIcon)
            DynParkplatzIcon.BringToFront()

        Else

            ' Erstellung eine normaler Plotspalte
            DynSpalte.Left = HPos
            ' For any HPos that is a whole multiple of the width this picks colour 1; the
            ' alternating colours are applied afterwards by ReArrange_PlotSpalten.
            If (HPos Mod C_Plotspaltenbreite) = 0 Then
                DynSpalte.BackColor = C_PlotSpaltenColor1
            Else
                DynSpalte.BackColor = C_PlotSpaltenColor2
            End If


            ' Dragging and the hover effects for columns are handled by the form; the handlers are
            ' wired here because the panels are created at run time.
            AddHandler DynSpalte.MouseEnter, AddressOf Form_Plotmaker.Handle_SpaltenPanel_MouseEnter
            AddHandler DynSpalte.MouseDown, AddressOf Form_Plotmaker.Handle_SpaltenPanel_MouseDown
            AddHandler DynSpalte.MouseMove, AddressOf Form_Plotmaker.Handle_SpaltenPanel_MouseMove
            AddHandler DynSpalte.MouseUp, AddressOf Form_Plotmaker.Handle_SpaltenPanel_MouseUp
            AddHandler DynSpalte.MouseLeave, AddressOf Form_Plotmaker.Handle_SpaltenPanel_MouseLeave

            DynSpalte.ContextMenuStrip = Form_Plotmaker.cms_Spalte             ' der Kontext für die Spalten

            ' Erstellung eines Spaltentitels
            DynSpaltentitel = New TextBox()
            ' The "Spaltentitel" prefix lets Save_PlotSpalte find this box; the parking column has
            ' none.
            DynSpaltentitel.Name = "Spaltentitel-" & LfdNr.ToString
            DynSpaltentitel.Top = 4
            DynSpaltentitel.Left = 40
            DynSpaltentitel.Width = C_Plotspaltenbreite - 80
            DynSpaltentitel.BackColor = C_PlotSpaltenTitleColor
            DynSpaltentitel.ForeColor = Color.Black
            DynSpaltentitel.Font = New Font("Calibri", 12, FontStyle.Regular)
            DynSpaltentitel.BorderStyle = BorderStyle.None
            DynSpaltentitel.Text = Bezeichnung
            DynSpaltentitel.ReadOnly = False
            DynSpaltentitel.TextAlign = HorizontalAlignment.Center
            DynSpalte.Controls.Add(DynSpaltentitel)

            AddHandler DynSpaltentitel.TextChanged, AddressOf Form_Plotmaker.Handle_Spaltentitel_TextChanged
            AddHandler DynSpaltentitel.KeyPress, AddressOf Form_Plotmaker.Handle_Spaltentitel_KeyPress

            ' Erstellung des linken Anfassers
            DynMoveLeftAnfasser = New PictureBox
            DynMoveLeftAnfasser.Name = "MoveLeft-" & LfdNr.ToString
            DynMoveLeftAnfasser.Top = 3
            DynMoveLeftAnfasser.Left = 10
            DynMoveLeftAnfasser.Width = 13
            DynMoveLeftAnfasser.Height = 23
            Load_Icon(DynMoveLeftAnfasser, GraphicsPath & "Anfasser.png", Dummy)
            DynMoveLeftAnfasser.BackgroundImageLayout = ImageLayout.None
            ' The grips are shown disabled, so they do not take mouse input themselves.
            DynMoveLeftAnfasser.Enabled = False
            DynSpalte.Controls.Add(DynMoveLeftAnfasser)

            ' Erstellung des rechten Anfassers
            DynMoveRightAnfasser = New PictureBox
            DynMoveRightAnfasser.Name = "MoveRight-" & LfdNr.ToString
            DynMoveRightAnfasser.Top = 3
            DynMoveRightAnfasser.Left = C_Plotspaltenbreite - 24
            DynMoveRightAnfasser.Width = 13
            DynMoveRightAnfasser.Height = 23
            Load_Icon(DynMoveRightAnfasser, GraphicsPath & "Anfasser.png", Dummy)
            DynMoveRightAnfasser.BackgroundImageLayout = ImageLayout.None
            DynMoveRightAnfasser.Enabled = False
            DynSpalte.Controls.Add(DynMoveRightAnfasser)

        End If

        ' Creating the scroll panel
        Dyn_Karten_Scollpanel = New Panel()

        With Dyn_Karten_Scollpanel

            ' The "Scrollpanel" prefix is how Adjust_AllElements, Save_PlotSpalte and the form
            ' locate a column's card container; names starting with "Scroll" also match in other
            ' lookups.
            .Name = "Scrollpanel-" & LfdNr.ToString
            ' Starts below the title strip and fills the rest of the column, which
            ' Adjust_AllElements repeats on resize.
            .Top = 25
            .Left = 0
            .Width = C_Plotspaltenbreite
            .Height = SpaltenHöhe - .Top
            .BackColor = DynSpalte.BackColor
            .ForeColor = Color.Black
            .AutoScroll = True

            ' BEIDE EVENTS NUTZEN UM DEN SCROLL TRICK NOCH BESSER HINZUKRIEGEN! MouseEnter          MouseWheel
            AddHandler .MouseDown, AddressOf Form_Plotmaker.Handle_ScrollPanel_MouseDown
            AddHandler .Paint, AddressOf Form_Plotmaker.Handle_ScrollPanel_Paint

            ' Suppress scroll errors...
            ScrollPanel_Filter = New BRINENEX_Tools.Forms.ScrollPanelMessageFilter(Dyn_Karten_Scollpanel)
            System.Windows.Forms.Application.AddMessageFilter(ScrollPanel_Filter)

        End With


        DynSpalte.Controls.Add(Dyn_Karten_Scollpanel)
        Create_PlotSpalte = DynSpalte

    End Function

    ''' <summary>
    ''' Builds one card: a panel with a bold title label on top and a multi-line editor below, all
    ''' wired to the form's handlers; the caller sets the Tag and adds the card to a column.
    ''' </summary>
    Function Create_PlotKarte(VertPos As Integer, VertSize As Integer, LfdNr As Integer, Titel As String, PlotColor As Integer, Optional PlotText As String = "") As Panel

        Dim DynKarte As New Panel()
        Dim DynTitel As New Label()
        Dim DynKEditor As New TextBox()

        With DynKarte
            ' The order of adding matters: Controls(0) is the title and Controls(1) the editor,
            ' which Load_Plotboards relies on when it shrinks parking cards.
            .Controls.Add(DynTitel)
            .Controls.Add(DynKEditor)
            ' Card, title and editor names carry the same number; Save_PlotSpalte finds them by
            ' the prefixes "Karte", "Titel" and "Editor".
            .Name = "Karte" & LfdNr.ToString
            .AutoSize = False
            .BorderStyle = BorderStyle.None
            .Left = 5
            .Top = VertPos
            .Width = C_Plotspaltenbreite - 24
            .Height = VertSize
            .BackColor = Color.Snow
            .ForeColor = Color.Black
            .TabStop = False

            ' Same stuff for spalten can go here
            AddHandler .MouseEnter, AddressOf Form_Plotmaker.Handle_KartenPanel_MouseEnter
            AddHandler .MouseDown, AddressOf Form_Plotmaker.Handle_KartenPanel_MouseDown
            AddHandler .MouseMove, AddressOf Form_Plotmaker.Handle_KartenPanel_MouseMove
            AddHandler .MouseUp, AddressOf Form_Plotmaker.Handle_KartenPanel_MouseUp
            AddHandler .MouseLeave, AddressOf Form_Plotmaker.Handle_KartenPanel_MouseLeave
        End With

        ' Die sache wird verkompliziert in sofern das in der bedeutung ALLES klickbar zum netz, rumschieben ist.

        With DynTitel
            .Name = "Titel" & LfdNr.ToString
            ' Any leading blanks are removed and exactly two spaces put back, so "  NEUE KARTE"
            ' shows the same as "NEUE KARTE".
            .Text = "  " & LTrim(Titel) ' HINZUFÜGEN DER KARTEBEZEICHNUNG
            .Top = 0
            .Left = 0
            .Width = DynKarte.Width
            .Height = 18

            .Font = New Font("Arial", 9, FontStyle.Bold)
            .TextAlign = ContentAlignment.MiddleLeft
            .Enabled = True
            .TabStop = False
            .BorderStyle = BorderStyle.None
            .ContextMenuStrip = Form_Plotmaker.cms_Kartentitel

            ' A stored colour of 0 means no colour was chosen and gives grey with black text; any
            ' other value is taken as an ARGB integer, as written by ToArgb when saving, with
            ' white text.
            Select Case PlotColor
                Case 0
                    .BackColor = Color.Gainsboro
                    .ForeColor = Color.Black
                Case Else
                    .BackColor = System.Drawing.Color.FromArgb(PlotColor)
                    .ForeColor = Color.Snow
            End Select

            AddHandler .MouseEnter, AddressOf Form_Plotmaker.Handle_KartenTitel_MouseEnter
            AddHandler .MouseDown, AddressOf Form_Plotmaker.Handle_KartenTitel_MouseDown
            AddHandler .MouseMove, AddressOf Form_Plotmaker.Handle_KartenTitel_MouseMove
            AddHandler .MouseUp, AddressOf Form_Plotmaker.Handle_KartenTitel_MouseUp
            AddHandler .MouseLeave, AddressOf Form_Plotmaker.Handle_KartenTitel_MouseLeave
            AddHandler .LostFocus, AddressOf Form_Plotmaker.Handle_Karte_LostFocus
            AddHandler .LostFocus, AddressOf Form_Plotmaker.Handle_KartenTitel_LostFocus

        End With

        With DynKEditor
            .Name = "Editor" & LfdNr.ToString
            .Anchor = AnchorStyles.Top
            .Top = 22
            .Left = 3
            ' The editor sits below the 18-pixel title; its height is 30 less than the card's, so
            ' a 120-high card has a 90-high editor.
            .Width = DynKarte.Width - 3
            .Height = VertSize - 30
            .BorderStyle = BorderStyle.None
            .Font = New Font("Lucida Console", 9, FontStyle.Regular)
            .ScrollBars = ScrollBars.Vertical
            .ContextMenuStrip = Form_Plotmaker.cms_Kartentitel

            .Multiline = True
            .WordWrap = True
            .TextAlign = HorizontalAlignment.Left
            .Text = PlotText
            .SelectionLength = 0
            .TabStop = False
            .BackColor = Color.Snow
            .ForeColor = Color.Navy
            .Refresh()

            AddHandler .TextChanged, AddressOf Form_Plotmaker.Handle_Karte_TextChanged
            AddHandler .MouseUp, AddressOf Form_Plotmaker.Handle_Karte_MouseUp
            AddHandler .MouseLeave, AddressOf Form_Plotmaker.Handle_Karte_MouseLeave

        End With
        Create_PlotKarte = DynKarte

    End Function


    ''' <summary>
    ''' Writes all boards back. Board names and arrange types go to T45 first, then each tab is
    ''' selected in turn and its columns and cards are written by Save_PlotSpalte. Returns True when
    ''' done, and the default False if a save is already running.
    ''' </summary>
    Function Save_PlotBoards(PRJ_ID As String) As Boolean

        Dim TFBoard As New ADODB.Recordset
        Dim TestEditor As New TextBox
        Dim ActBoardNr As Integer
        Dim Tab_Plotboard As ty_Plotboard
        Dim BoardsAnz As Integer = Form_Plotmaker.Tab_Plotboards.TabPages.Count
        Dim SelectTabBoard As Integer
        Dim TabBoardIter As Integer
        Dim ActStartspalte As Integer

        ' Plotboard Arrangement
        If SavingActive = True Then Exit Function
        SavingActive = True

        ' The selected tab and the start column are remembered, because saving switches tabs and
        ' resets the scroll position, and both are put back at the end.
        SelectTabBoard = Form_Plotmaker.Tab_Plotboards.SelectedIndex
        ActStartspalte = Form_Plotmaker.StartSpalte

        ' Update the table T45 (titel and autoarrange type)
        DB_OpenForWriting(False)

        If ACC_ExecSelect("Select * from T45_Plotboard where (T45_Filter = 0) and (T45_ProjektRef = " & Val(PRJ_ID).ToString(CultureInfo.InvariantCulture) & ") order by T45_LfdNr", TFBoard) > 0 Then

            ' For each tab the whole recordset is scanned for the record with the tab's board ID,
            ' so the name typed on a tab reaches the matching record regardless of order.
            For TabBoardIter = 0 To BoardsAnz - 1

                TFBoard.MoveFirst()
                While TFBoard.EOF = False

                    Tab_Plotboard = Form_Plotmaker.Tab_Plotboards.TabPages(TabBoardIter).Tag
                    If Tab_Plotboard.T45_ID = TFBoard.Fields("T45_ID").Value Then
                        TFBoard.Fields("T45_Bezeichnung").Value = Form_Plotmaker.Tab_Plotboards.TabPages(TabBoardIter).Text
                        TFBoard.Fields("T45_ArrangeTyp").Value = Tab_Plotboard.T45_ArrangeTyp
                    End If

                    TFBoard.MoveNext()

                End While

            Next TabBoardIter

            ' The field changes are held in the recordset and written in one batch for all boards.
            TFBoard.UpdateBatch()
            TFBoard.Close()

            ' Update table T46 (save the columns)
            ActBoardNr = 0
            For TabBoardIter = 0 To BoardsAnz - 1
                ' The loop reads TabScroll and BGHScroll right after changing SelectedIndex, so
                ' those two must follow the selected tab for each board to save its own columns.
                Form_Plotmaker.Tab_Plotboards.SelectedIndex = TabBoardIter
                Save_PlotSpalte(TabScroll.Controls("Spaltenpanel-0"))
                ' Scrolling back to start column 0 before saving means each column's Left, stored
                ' as T46_XPos, counts from the first column, so every work column is saved at x >=
                ' 0 and still sorts after the parking column (-10) on reload.
                ReArrange_PlotSpalten(0)

                ' Save all the other columns
                For Each ActPlotSpalte As Panel In BGHScroll.Controls
                    If Left(ActPlotSpalte.Name, 12) = "Spaltenpanel" Then
                        Save_PlotSpalte(ActPlotSpalte)
                    End If
                Next

                ActBoardNr += 1
            Next TabBoardIter

        End If

        CloseDBCon()
        Form_Plotmaker.Tab_Plotboards.SelectedIndex = SelectTabBoard
        Form_Plotmaker.btn_SavePlotboards.Enabled = False
        ' The remembered start column is restored on the board that was selected before saving.
        ReArrange_PlotSpalten(ActStartspalte)

        SavingActive = False
        Save_PlotBoards = True

    End Function

    ''' <summary>
    ''' Writes one column and its cards. A column with ID 0 is inserted first; then its record is
    ''' updated with name, position or deletion mark. Each card in its scroll panel is inserted if
    ''' new or updated, including which column it now belongs to.
    ''' </summary>
    Sub Save_PlotSpalte(SPan As Panel)

        ' Update the table T46 (save the columns)

        ' Save the Plotspalte itself
        Dim TestEditor As New TextBox
        Dim TF46_Plotspalte As New ADODB.Recordset
        Dim TF47_Plotkarte As New ADODB.Recordset
        Dim SaveEditorData As Boolean = False
        Dim ActSpaltenRef As Long
        Dim ActKartenPanel As Panel
        Dim Tab_Plotspalte As ty_Plotspalte
        Dim ActKartenSpalte As New TextBox
        Dim ActKartenTitel As Label
        Dim KartenText As TextBox
        Dim ActKartenID As Long
        Dim Tab_Plotkarte As New ty_Plotkarte
        Dim Scrollpanel As Panel = Nothing

        Tab_Plotkarte = Nothing
        ' The Tag holds a copy of the struct, so changes made to Tab_Plotspalte must be put back
        ' into SPan.Tag to last.
        Tab_Plotspalte = SPan.Tag
        ActSpaltenRef = Tab_Plotspalte.T46_ID

        ' Finding the spaltentitel
        For Each SPanCtrl As Control In SPan.Controls
            ' If no title box is found (the parking column has none), ActKartenSpalte stays the
            ' empty TextBox made above.
            If Left(SPanCtrl.Name, 12) = "Spaltentitel" Then
                ActKartenSpalte = SPanCtrl
                Exit For
            End If
        Next

        ' An ID of 0 marks a column that has no record yet; the new record uses the title text and
        ' the current Left, and the new ID is written back into the Tag.
        If ActSpaltenRef = 0 Then
            ActSpaltenRef = Create_PlotspalteRec(Tab_Plotspalte.T46_BoardRef, ActKartenSpalte.Text, SPan.Left)
            Tab_Plotspalte.T46_ID = ActSpaltenRef
            SPan.Tag = Tab_Plotspalte
        End If

        If ACC_ExecSelect("Select * from T46_Plotspalte where(T46_ID = " & ActSpaltenRef.ToString & ")", TF46_Plotspalte) = 1 Then

            ' The name comes from the Tag struct, not from the title box; keeping the struct
            ' current is left to the form.
            TF46_Plotspalte.Fields("T46_Bezeichnung").Value = Tab_Plotspalte.T46_Bezeichnung

            ' The parking column keeps its stored position; only its name is updated.
            If Tab_Plotspalte.T46_Bezeichnung = "Parkplatz" Then

            Else

                ' A column flagged deleted is kept as a record but moved to XPos -1, renamed and
                ' filtered out, and SaveEditorData makes the loop below flag all of its cards as
                ' deleted too.
                If Tab_Plotspalte.T46_Filter = 1 Then

                    TF46_Plotspalte.Fields("T46_XPos").Value = -1

                    TF46_Plotspalte.Fields("T46_Bezeichnung").Value = "Gelöscht"
                    TF46_Plotspalte.Fields("T46_Filter").Value = 1

                    ' set later to 1 so the descending loop will work properly
                    SaveEditorData = True

                Else


                    ' A live column stores its current Left, which Save_PlotBoards has reset to
                    ' start column 0 beforehand.
                    TF46_Plotspalte.Fields("T46_XPos").Value = SPan.Left
                    SaveEditorData = False

                End If
            End If

            TF46_Plotspalte.Update()
            TF46_Plotspalte.Close()
        Else
            MsgBox("Plot-Spalte mit ID=" & ActSpaltenRef.ToString & " nicht in der Datenbank gefunden!", vbInformation, " + INFORMATION + ")
            ActSpaltenRef = -1
        End If

        If ActSpaltenRef > 0 Then

            ' Suchen des Scrollpanels ???
            For Each SPanCtrl As Control In SPan.Controls
                If Left(SPanCtrl.Name, 11) = "Scrollpanel" Then
                    Scrollpanel = SPanCtrl
                    Exit For
                End If
            Next SPanCtrl

            ' All cards can be find, if ttey are not ganz buttom right....
            ' Die Karten speichern
            If Not IsNothing(Scrollpanel) Then
                ' Update the karten
                For Each KartenCtrl As Control In Scrollpanel.Controls

                    ' Only children named with the "Karte" prefix are handled; both the title
                    ' label and the editor must be found, or the card is not saved.
                    If Left(KartenCtrl.Name, 5) = "Karte" Then

                        ActKartenPanel = KartenCtrl
                        Tab_Plotkarte = ActKartenPanel.Tag
                        ActKartenID = Tab_Plotkarte.T47_ID

                        ' Finding the title label and the text box
                        ActKartenTitel = Nothing
                        KartenText = Nothing

                        For Each KPanCtrl As Control In ActKartenPanel.Controls
                            If Left(KPanCtrl.Name, 5) = "Titel" Then
                                ActKartenTitel = KPanCtrl
                            End If
                            If Left(KPanCtrl.Name, 6) = "Editor" Then
                                KartenText = CType(KPanCtrl, TextBox)
                            End If
                        Next KPanCtrl


                        If Not IsNothing(ActKartenTitel) And Not IsNothing(KartenText) Then

                            ' A new card (ID 0) in a live column is inserted with its current Top,
                            ' the title's colour as ARGB and the height from its Tag, and the new
                            ' ID goes back into the Tag so the next save updates it.
                            If (Tab_Plotkarte.T47_ID = 0) And (SaveEditorData = False) Then
                                ActKartenID = Create_PlotkarteRec(ActSpaltenRef, ActKartenTitel.Text, KartenCtrl.Top, ActKartenTitel.BackColor.ToArgb, Tab_Plotkarte.T47_Hoehe, KartenText.Text)
                                Tab_Plotkarte.T47_ID = ActKartenID
                                ActKartenPanel.Tag = Tab_Plotkarte
                            Else
                                If ACC_ExecSelect("Select * from T47_Plotkarte where (T47_ID = " & ActKartenID.ToString & ")", TF47_Plotkarte) > 0 Then

                                    TF47_Plotkarte.Fields("T47_Bezeichnung").Value = ActKartenTitel.Text
                                    ' The column reference is written on every save, so a card
                                    ' dragged into another column moves there in the database.
                                    TF47_Plotkarte.Fields("T47_SpalteRef").Value = ActSpaltenRef
                                    TF47_Plotkarte.Fields("T47_YPos").Value = KartenCtrl.Top
                                    TF47_Plotkarte.Fields("T47_Color").Value = ActKartenTitel.BackColor.ToArgb
                                    ' Existing cards take their height from the panel, while new
                                    ' cards use the T47_Hoehe in their Tag.
                                    TF47_Plotkarte.Fields("T47_Hoehe").Value = ActKartenPanel.Height
                                    TF47_Plotkarte.Fields("T47_Text").Value = KartenText.Text

                                    ' Cards of a deleted column get filter 1 both in the record
                                    ' and in the local struct; otherwise the card's own filter
                                    ' from its Tag is written.
                                    If SaveEditorData Then
                                        TF47_Plotkarte.Fields("T47_Filter").Value = 1
                                        Tab_Plotkarte.T47_Filter = 1
                                    Else
                                        TF47_Plotkarte.Fields("T47_Filter").Value = Tab_Plotkarte.T47_Filter
                                    End If

                                    TF47_Plotkarte.Update()
                                    TF47_Plotkarte.Close()

                                End If
                            End If
                        End If

                    End If

                Next KartenCtrl
            End If

        Else
            MsgBox("Scrollpanel auf PlotSpalte nicht gefunden!", vbInformation, " + INFORMATION + ")
        End If

    End Sub

    ''' <summary>
    ''' Creates an unsaved card (ID 0, height 120, grey title) on the current tab page, to the right
    ''' of the parking column; it is written to the database only after it has been moved into a
    ''' column's scroll panel and the board is saved.
    ''' </summary>
    Sub CreateNewPlotkarte()

        ' Dieser vorgang triggert keine MouseEvents, kann so oder aber auch NEUE karte ausgebildet werden, wie die anderen auch
        ' Ich habe im MD16 es mit der MausDOWN version gemacht

        Dim Dyn_Karte As Panel
        Dim Tab_Plotkarte As New ty_Plotkarte

        Tab_Plotkarte = Nothing
        ' LfdNr -1 gives the control names "Karte-1", "Titel-1" and "Editor-1", which still match
        ' the prefixes Save_PlotSpalte looks for.
        Dyn_Karte = Create_PlotKarte(250, 120, -1, "  NEUE KARTE", 0)
        ' 2.5 column widths, rounded when assigned to the Integer Left, places the card over the
        ' columns area rather than in a column.
        Dyn_Karte.Left = 2.5 * C_Plotspaltenbreite

        Tab_Plotkarte.T47_ID = 0
        Tab_Plotkarte.T47_Bezeichnung = "NEU"
        Tab_Plotkarte.T47_SpalteRef = 0
        Tab_Plotkarte.T47_YPos = -1
        Tab_Plotkarte.T47_Color = 0
        Tab_Plotkarte.T47_Text = ""
        Tab_Plotkarte.T47_Hoehe = 120
        Tab_Plotkarte.T47_Filter = 0
        Dyn_Karte.Tag = Tab_Plotkarte
        TabScroll.Controls.Add(Dyn_Karte)
        Dyn_Karte.BringToFront()

    End Sub

    ''' <summary>
    ''' Copies the project's active boards, columns and cards to another project as new records,
    ''' linking each child to the new ID of its copied parent; returns False only for a source
    ''' project ID of 0.
    ''' </summary>
    Function Copy_Plotboards(PRJ_ID As Long, NewPRJ_ID As Long) As Boolean

        Dim ActBoardRef As Long = 0
        Dim ActSpalteRef As Long = 0
        Dim NewBoardRef As Long = 0
        Dim NewSpalteRef As Long = 0
        Dim TFBoard As New ADODB.Recordset
        Dim TFSpalte As New ADODB.Recordset
        Dim TFKarte As New ADODB.Recordset

        If PRJ_ID = 0 Then
            Return False
        End If

        ' Read the boards
        DB_OpenForWriting(False)

        If ACC_ExecSelect("Select * from T45_Plotboard where (T45_Filter = 0) and (T45_ProjektRef = " & PRJ_ID & ") order by T45_LfdNr", TFBoard) > 0 Then

            While TFBoard.EOF = False
                ActBoardRef = TFBoard.Fields("T45_ID").Value
                ' Name, sequence number and arrange type are copied; the new board's ID is taken
                ' for its columns.
                NewBoardRef = Create_PlotboardRec(NewPRJ_ID, TFBoard.Fields("T45_Bezeichnung").Value.ToString, TFBoard.Fields("T45_LfdNr").Value, TFBoard.Fields("T45_ArrangeTyp").Value)

                If ACC_ExecSelect("Select * from T46_Plotspalte where(T46_BoardRef = " & ActBoardRef.ToString & ") and (T46_Filter = 0)", TFSpalte) > 0 Then

                    While TFSpalte.EOF = False
                        ActSpalteRef = TFSpalte.Fields("T46_ID").Value
                        ' Each column's XPos is copied unchanged, so the parking column keeps -10
                        ' and loads first in the copy.
                        NewSpalteRef = Create_PlotspalteRec(NewBoardRef, TFSpalte.Fields("T46_Bezeichnung").Value.ToString, TFSpalte.Fields("T46_XPos").Value)

                        If ACC_ExecSelect("Select * from T47_Plotkarte where (T47_SpalteRef = " & ActSpalteRef.ToString & ") and (T47_Filter = 0)", TFKarte) > 0 Then

                            While TFKarte.EOF = False
                                Dim ActKartenRef As Long = TFKarte.Fields("T47_ID").Value
                                ' Each card keeps its position, colour, height and text but is
                                ' linked to the new column's ID.
                                Dim NewKartenRef As Long = Create_PlotkarteRec(NewSpalteRef, TFKarte.Fields("T47_Bezeichnung").Value.ToString, TFKarte.Fields("T47_YPos").Value, TFKarte.Fields("T47_Color").Value, TFKarte.Fields("T47_Hoehe").Value, TFKarte.Fields("T47_Text").Value.ToString)
                                TFKarte.MoveNext()
                            End While

                        End If

                        ' The card recordset is closed after each column so it can be reused for
                        ' the next column's query; the same holds for the column recordset after
                        ' each board.
                        TFKarte.Close()

                        TFSpalte.MoveNext()

                    End While
                End If

                TFSpalte.Close()

                TFBoard.MoveNext()
            End While

            TFBoard.Close()
        End If

        CloseDBCon()
        Return True

    End Function

    ''' <summary>
    ''' Writes the project's active boards, columns and cards as nested text blocks: a "##
    ''' PLOTBOARD", "## PLOTSPALTE" or "## PLOTKARTE" marker, one key=value line per field, and a
    ''' matching "... ENDE" line. Restore_Plotboards reads the fields back in this same order.
    ''' </summary>
    Function Backup_Plotboards(PRJ_ID As Long, ByRef TF As StreamWriter) As Boolean

        Dim ActBoardRef As Long = 0
        Dim ActSpalteRef As Long = 0
        Dim TFBoard As New ADODB.Recordset
        Dim TFSpalte As New ADODB.Recordset
        Dim TFKarte As New ADODB.Recordset

        ' Read the boards
        DB_OpenForReading(False, False)

        If ACC_ExecSelect("Select * from T45_Plotboard where (T45_Filter = 0) and (T45_ProjektRef = " & PRJ_ID & ") order by T45_LfdNr", TFBoard) > 0 Then

            While Not TFBoard.EOF

                ActBoardRef = TFBoard.Fields("T45_ID").Value

                TF.WriteLine("## PLOTBOARD")

                ' The old IDs and references are written out, but Restore_Plotboards replaces them
                ' with the IDs of the records it creates.
                TF.WriteLine("T45_ID=" & ActBoardRef)
                TF.WriteLine("T45_Bezeichnung=" & TFBoard.Fields("T45_Bezeichnung").Value.ToString)
                TF.WriteLine("T45_ArrangeTyp=" & TFBoard.Fields("T45_ArrangeTyp").Value.ToString)
                TF.WriteLine("T45_LfdNr=" & TFBoard.Fields("T45_LfdNr").Value.ToString)

                If ACC_ExecSelect("Select * from T46_Plotspalte where(T46_BoardRef = " & ActBoardRef.ToString & ") and (T46_Filter = 0)", TFSpalte) > 0 Then

                    While Not TFSpalte.EOF

                        ActSpalteRef = TFSpalte.Fields("T46_ID").Value
                        TF.WriteLine("## PLOTSPALTE")

                        TF.WriteLine("T46_ID=" & ActSpalteRef)
                        TF.WriteLine("T46_BoardRef=" & TFSpalte.Fields("T46_BoardRef").Value.ToString)
                        TF.WriteLine("T46_Bezeichnung=" & TFSpalte.Fields("T46_Bezeichnung").Value.ToString)
                        TF.WriteLine("T46_XPos=" & TFSpalte.Fields("T46_XPos").Value.ToString)

                        If ACC_ExecSelect("Select * from T47_Plotkarte where (T47_SpalteRef = " & ActSpalteRef.ToString & ") and (T47_Filter = 0)", TFKarte) > 0 Then

                            While Not TFKarte.EOF
                                Dim ActKartenRef As Long = TFKarte.Fields("T47_ID").Value
                                TF.WriteLine("## PLOTKARTE")

                                TF.WriteLine("T47_ID=" & ActKartenRef)
                                TF.WriteLine("T47_SpalteRef=" & TFKarte.Fields("T47_SpalteRef").Value.ToString)
                                TF.WriteLine("T47_Bezeichnung=" & TFKarte.Fields("T47_Bezeichnung").Value.ToString)
                                TF.WriteLine("T47_YPos=" & TFKarte.Fields("T47_YPos").Value.ToString)
                                TF.WriteLine("T47_Color=" & TFKarte.Fields("T47_Color").Value.ToString)
                                TF.WriteLine("T47_Hoehe=" & TFKarte.Fields("T47_Hoehe").Value.ToString)
                                ' Card text is written as is, so a multi-line text goes on over
                                ' several lines; the "## PLOTKARTE ENDE" line after it is what
                                ' marks where the text stops.
                                TF.WriteLine("T47_Text=" & TFKarte.Fields("T47_Text").Value.ToString)
                                TF.WriteLine("## PLOTKARTE ENDE")
                                TFKarte.MoveNext()
                            End While

                        End If
                        TFKarte.Close()

                        TF.WriteLine("## PLOTSPALTE ENDE")
                        TFSpalte.MoveNext()

                    End While
                End If
                TFSpalte.Close()

                TF.WriteLine("## PLOTBOARD ENDE")

                TFBoard.MoveNext()

            End While

            TFBoard.Close()

        End If

        CloseDBCon()

        Return True

    End Function

    ''' <summary>
    ''' Rebuilds boards, columns and cards for NewPRJ_ID from a file in the Backup_Plotboards
    ''' format, nesting each column under the last board read and each card under the last column
    ''' read.
    ''' </summary>
    Function Restore_Plotboards(NewPRJ_ID As Long, ByRef TF As StreamReader) As Boolean

        Dim ActBoardRef As Long = 0
        Dim ActSpalteRef As Long = 0
        Dim ParamString As String
        Dim ActBoardNr As Integer
        Dim SpaltenPosi As Integer
        Dim BoardTyp As Integer
        Dim ActKartenRef As Long
        Dim ActKartenPos As Integer
        Dim ActKartenColor As Integer
        Dim ActKartenHoehe As Integer
        Dim ActKartenText As String
        Dim TextLine As String

        DB_OpenForWriting(False)

        While Not TF.EndOfStream

            ' Only the three start markers are acted on; the "ENDE" lines of boards and columns,
            ' and any other line, match nothing and are skipped.
            TextLine = TF.ReadLine

            If TextLine = "## PLOTBOARD" Then
                ' The old ID is read only to step past its line; the new record's ID from
                ' Create_PlotboardRec replaces it and becomes the parent of the columns that
                ' follow.
                ActBoardRef = TFRead_Long("T45_ID", TF, 0)
                ParamString = TFRead_String("T45_Bezeichnung", TF, "")
                BoardTyp = TFRead_Integer("T45_ArrangeTyp", TF, 0)
                ActBoardNr = TFRead_Integer("T45_LfdNr", TF, 0)
                ActBoardRef = Create_PlotboardRec(NewPRJ_ID, ParamString, ActBoardNr, BoardTyp)
            End If

            If TextLine = "## PLOTSPALTE" Then
                ActSpalteRef = TFRead_Long("T46_ID", TF, 0)
                ' The old board reference is read and discarded, because the column is attached to
                ' the board just created.
                TFRead_Integer("T46_BoardRef", TF, 0)
                ParamString = TFRead_String("T46_Bezeichnung", TF, "")
                SpaltenPosi = TFRead_Integer("T46_XPos", TF, 0)
                ActSpalteRef = Create_PlotspalteRec(ActBoardRef, ParamString, SpaltenPosi)
            End If

            If TextLine = "## PLOTKARTE" Then

                ActKartenRef = TFRead_Long("T47_ID", TF, 0)
                TFRead_Integer("T47_SpalteRef", TF, 0)
                ParamString = TFRead_String("T47_Bezeichnung", TF, "")
                ActKartenPos = TFRead_Integer("T47_YPos", TF, 0)
                ActKartenColor = TFRead_Integer("T47_Color", TF, 0)
                ActKartenHoehe = TFRead_Integer("T47_Hoehe", TF, 0)
                ActKartenText = TFRead_String("T47_Text", TF, "")
                ' Further lines up to the card's end line belong to a multi-line card text.
                TextLine = If(TF.EndOfStream, "## PLOTKARTE ENDE", TF.ReadLine)
                While TextLine <> "## PLOTKARTE ENDE"
                    ActKartenText &= vbCrLf & TextLine
                    TextLine = If(TF.EndOfStream, "## PLOTKARTE ENDE", TF.ReadLine)
                End While
                ' The card is linked to the column created most recently, with its stored
                ' position, colour, height and the rebuilt text.
                ActKartenRef = Create_PlotkarteRec(ActSpalteRef, ParamString, ActKartenPos, ActKartenColor, ActKartenHoehe, ActKartenText)
            End If

        End While

        CloseDBCon()

        Return True

    End Function

End Module
