' Runs the plot board editor. Each tab page is a board with a park column on the page itself and a
' scroll panel of further columns, and each column's scroll panel holds cards made of a title
' label and an editor text box. The mouse handlers attached to these controls share the form's
' fields: MouseDown records the grab offset and the source, MouseMove moves the control, and
' MouseUp reparents, clamps and calls the rearrange routines. Cursor shapes set on hover also
' decide which drag a MouseDown starts. Records live in the controls' Tag values, and the save
' button's Enabled state is the unsaved-changes flag that closing checks.
Imports System.ComponentModel
Imports System.Math

Public Class Form_Plotmaker

    ''' <summary>
    ''' Screen mouse position at the start of a drag or resize. Each resize step measures movement
    ''' from it and then moves it on, and mouse-up resets it to zero.
    ''' </summary>
    Dim LastPos As Point

    Dim AktPage As TabPage
    ''' <summary>
    ''' Column panel the column menu acts on: new columns are created to the right of it and delete
    ''' hides it. AktSpalte_ID keeps its record ID.
    ''' </summary>
    Dim AktSpalte As Panel
    Dim AktSpalte_ID As Long
    ''' <summary>
    ''' Card built by the copy command and held until it is pasted and then dropped into a column,
    ''' where its title colour is carried over and the field is cleared.
    ''' </summary>
    Dim CopiedKarte As Panel = Nothing
    ''' <summary>
    ''' Card that the context menu commands act on. The mouse handlers set it, together with
    ''' AktTitel, before the menu can be shown.
    ''' </summary>
    Dim AktKarte As Panel
    Dim AktTitel As Label
    Dim AktTB As TextBox
    Dim AktPlotText_ID As Long
    Public PlotLoading As Boolean
    ''' <summary>
    ''' Index of the first column shown at the left of the scroll panel. Column scrolling updates
    ''' it, and the column rearrange starts from it.
    ''' </summary>
    Public StartSpalte As Integer = 1
    ''' <summary>
    ''' Panel a dragged card was taken from. It is kept so that panel can be rearranged once the
    ''' card leaves, and so a drop can tell a card that came from the board's own scroll panel.
    ''' </summary>
    Dim QuellPanel As Panel
    Dim Helppage As Integer
    ''' <summary>
    ''' Column panel under the pointer during a column hover or a card drag. It is the drop target
    ''' in MouseUp and carries a border while a card hovers over it.
    ''' </summary>
    Dim LastPanel As Panel = Nothing
    Dim Scrollstep As Integer
    Dim ScrollCount As Integer
    ''' <summary>
    ''' Window state seen on the last resize, so maximizing can be told apart from ordinary
    ''' resizing.
    ''' </summary>
    Dim LastWindowState As FormWindowState = FormWindowState.Normal

    ''' <summary>
    ''' Drag and zoom flags are set in MouseDown, read in MouseMove and cleared in MouseUp. The
    ''' DX/DY pairs hold the grab offset, so the moved control keeps the same point under the
    ''' pointer.
    ''' </summary>
    Public Drag_Spalte As Boolean = False
    Dim Spalte_DX As Integer = 0
    Dim Spalte_DY As Integer = 0
    Public Zoom_Karte As Boolean = False
    Public Drag_Karte As Boolean = False
    Dim Karte_DX As Integer = 0
    Dim Karte_DY As Integer = 0

    ''' <summary>
    ''' Sets up the colour menu and disables board creation for program category 0. PlotLoading is
    ''' true only while this runs.
    ''' </summary>
    Private Sub Form_Plotmaker_Load(sender As Object, e As EventArgs) Handles Me.Load
        PlotLoading = True
        cms_Dummy.LayoutStyle = ToolStripLayoutStyle.Table
        tsmItem_Color1.BackColor = Col_Plot1
        tsmItem_Color2.BackColor = Col_Plot2
        tsmItem_Color3.BackColor = Col_Plot3
        tsmItem_Color4.BackColor = Col_Plot4
        tsmItem_Color5.BackColor = Col_Plot5
        tsmItem_Color6.BackColor = Col_Plot6
        If ProgramCategory = 0 Then
            tsm_Item_Create.Enabled = False
        Else
            tsm_Item_Create.Enabled = True
        End If
        PlotLoading = False
    End Sub

    ''' <summary>
    ''' Offers to save while the save button is still enabled, which every editing handler does to
    ''' mark unsaved changes. Answering No closes without saving.
    ''' </summary>
    Private Sub Form_Plotmaker_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        If btn_SavePlotboards.Enabled Then
            If MsgBox("Du hast Änderungen vorgenommen die noch nicht gespeichert wurden." & vbNewLine &
                      "Möchtest Du diese jetzt speichern?", vbYesNo, Title:="Sicherheitsnachfrage") = vbYes Then
                Save_PlotBoards(Form_Schreibtisch.t_PRJ_ID.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows help page 58 and restores the global help ID afterwards, so opening help here does not
    ''' change the remembered page.
    ''' </summary>
    Private Sub Form_Objekte_HelpRequested(sender As Object, hlpevent As HelpEventArgs) Handles Me.HelpRequested
        LastHelp_ID = GlobalHelp_ID
        LoadHelpPage(58, True, False)
        Form_Hilfe.Show()
        GlobalHelp_ID = LastHelp_ID
    End Sub

    Private Sub Form_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ChangeActiveWindow(e.KeyCode)
    End Sub

    ''' <summary>
    ''' Finds the column panel under the mouse. Screen coordinates become form-relative by removing
    ''' the form position, border, title height and a fixed offset of 36. The park column on the tab
    ''' page is tested first, then each BGHScroll panel whose name starts with "Spalte", with X
    ''' shifted by one more column width for those panels. Returns Nothing when the pointer is over
    ''' no column.
    ''' </summary>
    Public Function Get_SpaltenPanel() As Panel
        Dim AktPanel As Panel
        Dim AktY As Integer
        Dim AktX As Integer

        AktY = MousePosition.Y - Me.Top - FormTitleHeight - 36
        AktX = MousePosition.X - Me.Left - FormBorderWidth
        AktPanel = CType(TabScroll.Controls("Spaltenpanel-0"), Panel)
        If Not IsNothing(AktPanel) AndAlso (AktX > AktPanel.Left And AktX <= AktPanel.Left + AktPanel.Width) AndAlso (AktY > AktPanel.Top And AktY < AktPanel.Top + AktPanel.Height) Then
            Get_SpaltenPanel = AktPanel
        Else
            AktX = MousePosition.X - Me.Left - FormBorderWidth - C_Plotspaltenbreite
            For Each AktPanel In BGHScroll.Controls
                With AktPanel
                    If Strings.Left(.Name, 6) = "Spalte" AndAlso (AktX > .Left And AktX <= .Left + .Width) AndAlso (AktY > .Top And AktY < .Top + .Height) Then
                        Get_SpaltenPanel = AktPanel
                        Exit Function
                    End If
                End With
            Next
            Get_SpaltenPanel = Nothing
        End If
    End Function

    Public Sub Handle_Spaltentitel_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim AktSpalte As Panel
        Dim AktSpalteTag As ty_Plotspalte
        Dim AktTitel As TextBox

        AktTitel = CType(sender, TextBox)

        AktSpalte = CType(AktTitel.Parent, Panel)
        ' The column's record is read from Tag, changed and stored back, so the new title is kept
        ' in the column's own data. The save button is then enabled to mark the change.
        AktSpalteTag = AktSpalte.Tag
        AktSpalteTag.T46_Bezeichnung = AktTitel.Text
        AktSpalte.Tag = AktSpalteTag
        btn_SavePlotboards.Enabled = True
    End Sub

    Public Sub Handle_Spaltentitel_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        Dim AktSpalte As Panel
        Dim AktSpalteTag As ty_Plotspalte
        Dim AktTitel As TextBox

        AktTitel = CType(sender, TextBox)
        ' Only Enter commits the title, and other keys are typed normally. Moving focus to the
        ' column ends editing, and Handled keeps the Enter key from reaching the text box.
        If e.KeyChar = Chr(13) Then
            AktSpalte = CType(AktTitel.Parent, Panel)
            AktSpalteTag = AktSpalte.Tag
            AktSpalteTag.T46_Bezeichnung = AktTitel.Text
            AktSpalte.Tag = AktSpalteTag
            AktSpalte.Focus()
            e.Handled = True
            btn_SavePlotboards.Enabled = True
        End If
    End Sub

    Public Sub Handle_SpaltenPanel_MouseEnter(sender As Object, e As EventArgs)
        Dim AktPanel As Panel = CType(sender, Panel)
        ' The west-east cursor set here is what MouseDown checks to start a column drag. LastPanel
        ' remembers this column for the right-click menu.
        Cursor = Cursors.SizeWE()
        LastPanel = AktPanel

    End Sub

    Public Sub Handle_SpaltenPanel_MouseDown(sender As Object, e As MouseEventArgs)
        Dim AktPanel As Panel = CType(sender, Panel)
        ' A left press starts a column drag only while the hover cursor is showing. The grab
        ' offset adds the border and one column width horizontally, and the title height plus 36
        ' vertically, matching Get_SpaltenPanel. MouseMove can then set the panel's Left to the
        ' pointer minus this offset.
        If e.Button = MouseButtons.Left AndAlso Cursor = Cursors.SizeWE() Then
            Drag_Spalte = True
            LastPos.X = MousePosition.X
            LastPos.Y = MousePosition.Y
            AktPanel.BringToFront()
            Spalte_DX = e.X + FormBorderWidth + C_Plotspaltenbreite
            Spalte_DY = e.Y + FormTitleHeight + 36
            Cursor = Cursors.NoMoveHoriz()
        End If
        If e.Button = MouseButtons.Right Then
            AktSpalte = AktPanel
            If Not IsNothing(LastPanel) Then
                ' The number after the 13-character prefix "Spaltenpanel-" is the column index.
                ' For "Spaltenpanel-0", the park column, deletion is disabled in the menu.
                If CInt(Strings.Right(LastPanel.Name, Len(LastPanel.Name) - 13)) = 0 Then
                    tms_Delete_Spalte.Enabled = False
                Else
                    tms_Delete_Spalte.Enabled = True
                End If
                cms_Spalte.Show()
            End If
        End If

    End Sub


    Public Sub Handle_SpaltenPanel_MouseMove(sender As Object, e As MouseEventArgs)
        Dim AktPanel As Panel
        Dim AktSpalte As Panel
        Dim limit As Integer = 10
        Dim AktX As Integer
        Dim MaxLeft As Integer
        AktSpalte = Get_SpaltenPanel()
        AktPanel = CType(sender, Panel)
        Dim AktScrollPanel As Panel = CType(AktPanel.Parent, Panel)
        AktX = MousePosition.X
        ' New left edge of the column: the pointer's screen X minus the form's left and the grab
        ' offset.
        MaxLeft = AktX - Me.Left - Spalte_DX
        If Drag_Spalte Then
            ' Dragging further than half a column width left of zero is refused: the "No" cursor
            ' shows and the panel stays put. MouseUp still sees that cursor and rearranges the
            ' columns.
            If MaxLeft < -C_Plotspaltenbreite \ 2 Then
                Cursor = Cursors.No()
                Exit Sub
            Else
                Cursor = Cursors.NoMoveHoriz()
            End If
            ' While the column is inside the board's scroll panel, the pointer within one column
            ' width of the form's left edge, or beyond its right edge, shifts the columns by 10
            ' pixels per move event.
            If Strings.Left(AktScrollPanel.Name, 6) = "pan_BG" Then
                If AktX < Me.Left + C_Plotspaltenbreite Then
                    ShiftPanelsHorizontal(limit)

                End If
                If AktX > Me.Left + Me.Width Then
                    ShiftPanelsHorizontal(-limit)
                End If
            End If
            AktPanel.Left = MaxLeft
        End If
    End Sub

    Public Sub Handle_SpaltenPanel_MouseUp(sender As Object, e As MouseEventArgs)
        ' Only a drag leaves one of these two cursors, so a plain click does not rearrange. The
        ' rearrange lays the columns out again from StartSpalte, which snaps a dropped column into
        ' order.
        If Cursor = Cursors.No() Or Cursor = Cursors.NoMoveHoriz() Then
            ReArrange_PlotSpalten(StartSpalte)
        End If
        Drag_Spalte = False
        LastPos.X = 0
        LastPos.Y = 0
        btn_SavePlotboards.Enabled = True
    End Sub

    Public Sub Handle_SpaltenPanel_MouseLeave(sender As Object, e As EventArgs)
        Cursor = Cursors.Arrow()

    End Sub

    Public Sub Handle_ScrollPanel_MouseDown(sender As Object, e As MouseEventArgs)
        ' The sender is a column's scroll panel. Its parent column becomes the target of the
        ' column menu, and its record ID is kept.
        AktSpalte = sender.Parent
        Dim AktPlotspalte As ty_Plotspalte = AktSpalte.Tag
        If e.Button = MouseButtons.Right Then
            AktSpalte_ID = AktPlotspalte.T46_ID
            cms_Spalte.Show()
        End If
    End Sub


    ''' <summary>
    ''' Draws horizontal lines every 10 pixels from y = 30 down to the panel's bottom. In automatic
    ''' arrangement the lines take the panel's own back colour and do not show; otherwise a white
    ''' dashed grid is drawn. The pens and brush are disposed after use.
    ''' </summary>
    Public Sub Handle_ScrollPanel_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim g As Graphics
        Dim AktPen As Pen
        Dim AktColor As New SolidBrush(Color.DimGray)
        Dim actpanel As Panel = CType(sender, Panel)

        If IsNothing(actpanel) Then Exit Sub

        g = actpanel.CreateGraphics()
        For i As Integer = 30 To actpanel.Height Step 10
            If ch_AutoArrange.Checked Then
                AktColor.Color = actpanel.BackColor
                AktPen = New Pen(AktColor)
                AktPen.Width = 1.0!
                g.DrawLine(AktPen, 1, i, (actpanel.Width), i)
                AktPen.Dispose()
            Else
                AktColor.Color = Color.White
                AktPen = New Pen(AktColor)
                AktPen.Width = 1.0!
                AktPen.DashStyle = Drawing2D.DashStyle.Dash
                g.DrawLine(AktPen, 1, i, (actpanel.Width), i)
                AktPen.Dispose()
            End If
        Next i
        g.Dispose()
        AktColor.Dispose()

    End Sub

    Public Sub Handle_KartenPanel_MouseDown(sender As Object, e As MouseEventArgs)
        Dim AktPanel As Panel = CType(sender, Panel)
        ' A left press while the north-south cursor shows starts resizing the card's height.
        ' MouseMove sets that cursor near the card's bottom edge.
        If e.Button = MouseButtons.Left AndAlso Cursor = Cursors.SizeNS() Then
            Zoom_Karte = True
            LastPos.X = MousePosition.X
            LastPos.Y = MousePosition.Y
        End If
        If e.Button = MouseButtons.Right Then
            cms_Kartentitel.Show()
        End If
    End Sub

    Public Sub Handle_KartenPanel_MouseMove(sender As Object, e As MouseEventArgs)
        Dim AktPanel As Panel
        Dim AktX As Integer
        Dim AktY As Integer

        Dim MinTop As Integer
        Dim MinLeft As Integer
        Dim MaxTop As Integer
        Dim MaxLeft As Integer

        Dim AktSpalte As Panel = Get_SpaltenPanel()
        AktPanel = CType(sender, Panel)
        Dim AktScrollPanel As Panel = CType(AktPanel.Parent, Panel)
        AktX = MousePosition.X
        AktY = MousePosition.Y
        If Zoom_Karte Then
            If LastPos.Y <> AktY Then
                ' The height follows the vertical mouse movement and is held between 120 and 500;
                ' a 480-pixel card dragged 40 pixels down becomes 500, not 520. The editor, the
                ' second child, stays 30 pixels shorter than the card. The column is rearranged so
                ' the cards below move with the new height.
                AktPanel.Height = Math.Max(120, Math.Min(500, AktPanel.Height + (AktY - LastPos.Y)))
                CType(AktPanel.Controls(1), TextBox).Height = AktPanel.Height - 30
                LastPos.Y = AktY
                Cursor = Cursors.SizeNS()
                ReArrange_PlotKarten(CType(AktPanel.Parent, Panel), False, Nothing)
            End If
        Else
            ' Check whether the Cursor pointer is over the border of the Kartenpanel
            If Not IsNothing(AktSpalte) Then
                ' Card top in screen coordinates. On the board's scroll panel it counts from the
                ' form and the fixed offsets; inside a column, the column's and scroll panel's
                ' tops are added.
                If Strings.Left(AktScrollPanel.Name, 6) = "pan_BG" Then
                    MinLeft = Me.Left + AktPanel.Left + AktPanel.Width
                    MinTop = Me.Top + FormTitleHeight + 36 + AktPanel.Top
                    MaxTop = MinTop + 24

                Else
                    MinLeft = Me.Left + AktSpalte.Left + AktPanel.Left + AktPanel.Width
                    MinTop = Me.Top + FormTitleHeight + 36 + AktSpalte.Top + AktScrollPanel.Top + AktPanel.Top
                    MaxTop = MinTop + 24
                End If
                ' The resize cursor appears only within the bottom 5 pixels of the card.
                If AktY > MinTop + AktPanel.Height - 5 And AktY <= MinTop + AktPanel.Height Then
                    Cursor = Cursors.SizeNS()
                End If
            End If
        End If
    End Sub

    Public Sub Handle_KartenPanel_MouseUp(sender As Object, e As MouseEventArgs)
        AktKarte = CType(sender, Panel)
        AktTitel = (CType(AktKarte.Controls(0), Label))
        ' A card dropped past the left edge goes back to x = 10. One reaching past the form's
        ' right edge less 16 pixels is pulled back inside.
        If AktKarte.Left < 0 Then
            AktKarte.Left = 10
        End If
        ' Top and bottom are kept only for a card on the board: in a column they count from the
        ' column's scroll panel, where a long column goes on below.
        If AktKarte.Top < 0 AndAlso AktKarte.Parent Is TabScroll Then
            AktKarte.Top = 10
        End If
        If AktKarte.Left + AktKarte.Width > Me.Width - 16 Then
            AktKarte.Left = Me.Width - 26 - AktKarte.Width
        End If
        ' A card on the board whose bottom passes 600 is moved up so it ends at 590.
        If (AktKarte.Top + AktKarte.Height) > 600 AndAlso AktKarte.Parent Is TabScroll Then
            AktKarte.Top = 590 - AktKarte.Height
        End If
        If Drag_Karte Then
            If IsNothing(LastPanel) Then
            Else
                ' Dropping into the highlighted column: its index is read from the name after
                ' "Spaltenpanel-", and the card moves into that column's child named
                ' "ScrollPanel-" with the same index.
                Dim ID As Integer = CInt(Strings.Right(LastPanel.Name, Len(LastPanel.Name) - 13))
                Dim AktScrollPanel As Panel = CType(LastPanel.Controls("ScrollPanel-" & ID.ToString), Panel)
                If Not IsNothing(AktScrollPanel) Then
                    AktKarte.Parent = AktScrollPanel
                    AktKarte.Left = 5
                    ' Cards in the park column, index 0, shrink to 55 pixels. A card at that
                    ' collapsed height dropped into any other column opens to 120 pixels with an
                    ' 85-pixel editor.
                    If ID = 0 Then
                        AktKarte.Height = 55
                        AktKarte.Controls(1).Height = AktKarte.Height - 30
                    Else
                        If AktKarte.Height = 55 Then
                            AktKarte.Height = 120
                            AktKarte.Controls(1).Height = 85
                        End If

                    End If
                    ' A pasted copy gives its panel's back colour to the first child, with light
                    ' text. Pasting stays disabled until the next copy.
                    If Not IsNothing(CopiedKarte) Then
                        AktKarte.Controls(0).BackColor = CopiedKarte.BackColor
                        AktKarte.Controls(0).ForeColor = Color.Snow
                        CopiedKarte = Nothing
                        tms_Insert_Karte.Enabled = False
                    Else
                        ' PerformClick runs the first colour handler, which reads AktKarte and
                        ' AktTitel. Both must already point at this card, as set at the start of
                        ' this handler.
                        If Strings.Left(QuellPanel.Name, 6) = "pan_BG" Then
                            tsmItem_Color1.PerformClick()
                        End If
                    End If
                    ReArrange_PlotKarten(AktScrollPanel, True, Nothing)
                Else
                    MsgBox("Fehler beim Einfügen der Plotkarte in die Spalte", vbInformation, Title:="Plotkarte verschieben")
                End If
            End If

        End If
        ' After a height resize, the card's column is laid out again without the drop flag.
        If Zoom_Karte Then
            ReArrange_PlotKarten(CType(AktKarte.Parent, Panel), False, Nothing)
        End If
        AktKarte.BringToFront()
        ' The highlight is removed and all drag state is reset, so the next press starts fresh.
        If Not IsNothing(LastPanel) Then
            LastPanel.BorderStyle = BorderStyle.None
            LastPanel = Nothing
        End If
        Zoom_Karte = False
        Drag_Karte = False
        LastPos.X = 0
        LastPos.Y = 0
        btn_SavePlotboards.Enabled = True
    End Sub

    Public Sub Handle_KartenPanel_MouseEnter(sender As Object, e As EventArgs)
        Dim AktKarte As Panel = CType(sender, Panel)
        ' Helppage is 15 while the pointer is over a card and 16 after it leaves.
        Cursor = Cursors.Arrow()
        Helppage = 15
    End Sub

    Public Sub Handle_KartenPanel_MouseLeave(sender As Object, e As EventArgs)
        Cursor = Cursors.Arrow()
        Helppage = 16
    End Sub

    Public Sub Handle_KartenTitel_MouseEnter(sender As Object, e As EventArgs)
        ' The move cursor on a card title is what MouseDown checks to start a card drag.
        Cursor = Cursors.SizeAll()
        Helppage = 15
    End Sub

    Public Sub Handle_KartenTitel_MouseLeave(sender As Object, e As EventArgs)
        Cursor = Cursors.Arrow()
        Helppage = 16
    End Sub
    Public Sub Handle_KartenTitel_LostFocus(sender As Object, e As EventArgs)
    End Sub

    Public Sub Handle_KartenTitel_MouseDown(sender As Object, e As MouseEventArgs)
        AktTitel = sender
        AktKarte = CType(AktTitel.Parent, Panel)
        ' Starts a card drag. The source panel is remembered, and the card is reparented to the
        ' tab page so it floats above every column while moving. The grab offset keeps the point
        ' under the pointer fixed, and lbl_ActPanels shows the new parent's name.
        If e.Button = MouseButtons.Left AndAlso Cursor = Cursors.SizeAll() Then
            Drag_Karte = True
            LastPos.X = MousePosition.X
            LastPos.Y = MousePosition.Y
            AktKarte.Left = AktKarte.Parent.Left
            QuellPanel = CType(AktKarte.Parent, Panel)
            AktKarte.Parent = TabScroll
            lbl_ActPanels.Text = TabScroll.Name
            AktKarte.BringToFront()
            Karte_DX = e.X + FormBorderWidth
            Karte_DY = e.Y + FormTitleHeight + 36
            Cursor = Cursors.NoMove2D()
        End If
    End Sub

    Public Sub Handle_KartenTitel_MouseMove(sender As Object, e As MouseEventArgs)
        Dim MaxTop As Integer
        Dim MaxLeft As Integer
        Dim MinTop As Integer
        Dim MinLeft As Integer
        Dim limit As Integer = 10

        Dim AktSpalte As Panel

        Dim AktX As Integer
        Dim AktY As Integer

        AktTitel = CType(sender, Label)
        Dim AktKarte As Panel = CType(AktTitel.Parent, Panel)

        AktSpalte = Get_SpaltenPanel()
        AktX = MousePosition.X
        AktY = MousePosition.Y
        ' When the column under the pointer changes, the old one loses its border and the new one
        ' gets one. That change also rearranges the source column, if it is a scroll panel, so the
        ' gap the card left closes.
        If Not IsNothing(AktSpalte) AndAlso Drag_Karte Then
            If Not IsNothing(AktSpalte) Then
                If Not AktSpalte.Equals(LastPanel) Then
                    If Not IsNothing(LastPanel) Then LastPanel.BorderStyle = BorderStyle.None
                    AktSpalte.BorderStyle = BorderStyle.FixedSingle
                    LastPanel = AktSpalte
                    If Strings.Left(QuellPanel.Name, 6) = "Scroll" Then ReArrange_PlotKarten(QuellPanel, False, Nothing)
                End If
                ' Near the edges the board scrolls 10 pixels per move event: within 50 pixels of
                ' the form's left, past its right, within 100 pixels of its top, or below the tab
                ' control's bottom plus 20.
                If AktX < Me.Left + 50 Then
                    ShiftPanelsHorizontal(limit)
                End If
                If AktX > Me.Left + Me.Width Then
                    ShiftPanelsHorizontal(-limit)
                End If
                If AktY < Me.Top + 100 Then
                    ShiftPanelVertical(limit)
                End If
                If AktY > Me.Top + Tab_Plotboards.Height + 20 Then
                    ShiftPanelVertical(-limit)
                End If
            End If
            ' The card follows the pointer using the offset captured in MouseDown.
            AktKarte.Left = AktX - Me.Left - Karte_DX
            AktKarte.Top = AktY - Me.Top - Karte_DY
            Cursor = Cursors.NoMove2D()
        End If
    End Sub

    Public Sub Handle_KartenTitel_MouseUp(sender As Object, e As MouseEventArgs)
        Dim ID As Integer
        Dim AktScrollPanel As Panel
        AktTitel = CType(sender, Label)
        AktKarte = CType(AktTitel.Parent, Panel)
        ' Clamping on a title drop works in form terms. A top less than 45 is set to 10, and a
        ' card reaching below BGHScroll's height is moved so its bottom sits at 590.
        If AktKarte.Left < 0 Then
            AktKarte.Left = 10
        End If
        If AktKarte.Top < 45 Then
            AktKarte.Top = 10
        End If
        If AktKarte.Left + AktKarte.Width > Me.Width - 16 Then
            AktKarte.Left = Me.Width - 26 - AktKarte.Width
        End If

        If (AktKarte.Top + AktKarte.Height) > BGHScroll.Height Then
            AktKarte.Top = 590 - AktKarte.Height
        End If


        If Drag_Karte Then
            If IsNothing(LastPanel) Then
            Else
                ' Same drop path as the card panel's MouseUp, with two differences. The dropped
                ' card is passed to the rearrange call, and a pasted copy's title colour goes to
                ' the child named with the prefix "Titel".
                ID = CInt(Strings.Right(LastPanel.Name, Len(LastPanel.Name) - 13))
                AktScrollPanel = CType(LastPanel.Controls("ScrollPanel-" & ID.ToString), Panel)
                If Not IsNothing(AktScrollPanel) Then
                    AktKarte.Parent = AktScrollPanel
                    AktKarte.Left = 5
                    If ID = 0 Then
                        AktKarte.Height = 55
                        AktKarte.Controls(1).Height = AktKarte.Height - 30
                    Else
                        If AktKarte.Height = 55 Then
                            AktKarte.Height = 120
                            AktKarte.Controls(1).Height = 85
                        End If
                    End If
                    If Not IsNothing(CopiedKarte) Then
                        For Each AktControl As Control In AktKarte.Controls
                            If Strings.Left(AktControl.Name, 5) = "Titel" Then
                                AktControl.BackColor = CopiedKarte.Controls(0).BackColor
                                AktControl.ForeColor = Color.Snow
                                Exit For
                            End If
                        Next
                        CopiedKarte = Nothing
                        tms_Insert_Karte.Enabled = False
                    Else
                        ' Wenn Neue Karte aus der Park-Spalte kommt, soll FarbeBlaugrau gesetzt werden
                        If Strings.Left(QuellPanel.Name, 6) = "pan_BG" Then
                            tsmItem_Color1.PerformClick()
                        End If
                    End If
                    ReArrange_PlotKarten(AktScrollPanel, True, AktKarte)
                Else
                    MsgBox("Fehler beim Einfügen der Plotkarte in die Spalte", vbInformation, Title:="Plotkarte verschieben")
                End If
            End If


        End If
        AktKarte.BringToFront()
        If Not IsNothing(LastPanel) Then
            LastPanel.BorderStyle = BorderStyle.None
            LastPanel = Nothing
        End If
        Zoom_Karte = False
        Drag_Karte = False
        LastPos.X = 0
        LastPos.Y = 0
        btn_SavePlotboards.Enabled = True
    End Sub


    Public Sub Handle_Karte_LostFocus(sender As Object, e As EventArgs)
        ' Disables the label that lost focus.
        Dim AktLabel As Label = CType(sender, Label)
        AktLabel.Enabled = False
    End Sub

    Private Sub tsmItem_TitelÄndern_Click(sender As Object, e As EventArgs) Handles tsmItem_TitelÄndern.Click
        ' Edits a title in place. The shared box t_Kartentitel moves into the card over the label,
        ' takes its text and keeps the label in its Tag; the label stays hidden until the edit
        ' ends.
        Dim AktPanel As Panel = CType(AktTitel.Parent, Panel)
        AktTitel.Enabled = False

        t_Kartentitel.Parent = AktPanel
        t_Kartentitel.Left = AktTitel.Left
        t_Kartentitel.Top = AktTitel.Top
        t_Kartentitel.Text = AktTitel.Text
        t_Kartentitel.BackColor = Color.Ivory
        t_Kartentitel.ForeColor = Color.Black
        t_Kartentitel.Tag = AktTitel
        AktTitel.Visible = False
        t_Kartentitel.Visible = True
        t_Kartentitel.Focus()
    End Sub

    Private Sub t_Kartentitel_KeyPress(sender As Object, e As KeyPressEventArgs) Handles t_Kartentitel.KeyPress
        ' Enter commits the edit: the label gets the text, the box returns to the form and is
        ' hidden, and the label is shown and enabled again. Handled keeps the Enter key out of the
        ' box.
        If e.KeyChar = Chr(13) Then
            AktTitel = DirectCast(t_Kartentitel.Tag, Label)
            AktTitel.Text = t_Kartentitel.Text
            t_Kartentitel.Parent = Me
            t_Kartentitel.Visible = False
            t_Kartentitel.BackColor = Color.Snow
            AktTitel.Enabled = True
            AktTitel.Visible = True
            e.Handled = True
            btn_SavePlotboards.Enabled = True

        End If
    End Sub
    Private Sub t_Kartentitel_LostFocus(sender As Object, e As EventArgs) Handles t_Kartentitel.LostFocus

        ' Leaving the box commits the edit the same way as Enter, so clicking elsewhere keeps the
        ' typed title.
        AktTitel = DirectCast(t_Kartentitel.Tag, Label)
        AktTitel.Text = t_Kartentitel.Text
        t_Kartentitel.Parent = Me
        t_Kartentitel.Visible = False
        AktTitel.Enabled = True
        AktTitel.Visible = True
        btn_SavePlotboards.Enabled = True

    End Sub
    Public Sub Handle_Karte_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
        btn_SavePlotboards.Enabled = True
    End Sub

    Private Sub tsmItem_Color1_Click(sender As Object, e As EventArgs) Handles tsmItem_Color1.Click
        Dim AktPlotKarte As ty_Plotkarte = AktKarte.Tag
        AktPlotKarte.T47_Color = 1
        ' Each colour item gives the current title one of the six plot colours with light text and
        ' marks the board as changed. Drops from the board's scroll panel reach this first one
        ' through PerformClick.
        AktTitel.BackColor = Col_Plot1
        AktTitel.ForeColor = Color.WhiteSmoke
        btn_SavePlotboards.Enabled = True
    End Sub

    Private Sub tsmItem_Color2_Click(sender As Object, e As EventArgs) Handles tsmItem_Color2.Click
        Dim AktPlotKarte As ty_Plotkarte = AktKarte.Tag
        AktPlotKarte.T47_Color = 2
        AktTitel.BackColor = Col_Plot2
        AktTitel.ForeColor = Color.WhiteSmoke
        btn_SavePlotboards.Enabled = True
    End Sub

    Private Sub tsmItem_Color3_Click(sender As Object, e As EventArgs) Handles tsmItem_Color3.Click
        Dim AktPlotKarte As ty_Plotkarte = AktKarte.Tag
        AktPlotKarte.T47_Color = 3
        AktTitel.BackColor = Col_Plot3
        AktTitel.ForeColor = Color.WhiteSmoke
        btn_SavePlotboards.Enabled = True
    End Sub

    Private Sub tsmItem_Color4_Click(sender As Object, e As EventArgs) Handles tsmItem_Color4.Click
        Dim AktPlotKarte As ty_Plotkarte = AktKarte.Tag
        AktPlotKarte.T47_Color = 4
        AktTitel.BackColor = Col_Plot4
        AktTitel.ForeColor = Color.WhiteSmoke
        btn_SavePlotboards.Enabled = True
    End Sub

    Private Sub tsmItem_Color5_Click(sender As Object, e As EventArgs) Handles tsmItem_Color5.Click
        Dim AktPlotKarte As ty_Plotkarte = AktKarte.Tag
        AktPlotKarte.T47_Color = 5
        AktTitel.BackColor = Col_Plot5
        AktTitel.ForeColor = Color.WhiteSmoke
        btn_SavePlotboards.Enabled = True
    End Sub

    Private Sub tsmItem_Color6_Click(sender As Object, e As EventArgs) Handles tsmItem_Color6.Click
        Dim AktPlotKarte As ty_Plotkarte = AktTitel.Parent.Tag
        AktPlotKarte.T47_Color = 6
        AktTitel.BackColor = Col_Plot6
        AktTitel.ForeColor = Color.WhiteSmoke
        btn_SavePlotboards.Enabled = True
    End Sub

    Public Sub Handle_Karte_MouseUp(sender As Object, e As MouseEventArgs)
        If TypeOf (sender) Is TextBox Then
            ' Records the clicked text box, its card and that card's title as current, so the card
            ' menu commands act on this card. When the sender is not a text box, the box from the
            ' previous call is used.
            AktTB = CType(sender, TextBox)
        End If
        AktKarte = CType(AktTB.Parent, Panel)
        AktTitel = CType(AktKarte.Controls(0), Label)
        Dim AktPlotKarte As ty_Plotkarte = AktKarte.Tag

    End Sub

    Public Sub Handle_Karte_MouseLeave(sender As Object, e As EventArgs)
        Cursor = Cursors.Arrow()
    End Sub

    Private Sub tsmItem_KarteKopieren_Click(sender As Object, e As EventArgs) Handles tsmItem_KarteKopieren.Click
        Dim KarteTitel As Label = Nothing
        Dim KarteDetails As TextBox = Nothing

        ' Finds the current card's title and editor by the name prefixes "Titel" and "Editor". A
        ' new 250 by 120 card is built with index KartenIdx and the same title, colour and text,
        ' and held in CopiedKarte until pasted. If either child is missing, nothing is copied.
        For Each AktControl As Control In AktKarte.Controls
            If Strings.Left(AktControl.Name, 5) = "Titel" Then KarteTitel = CType(AktControl, Label)
            If Strings.Left(AktControl.Name, 6) = "Editor" Then KarteDetails = CType(AktControl, TextBox)
        Next
        If Not IsNothing(KarteTitel) And Not IsNothing(KarteDetails) Then
            CopiedKarte = Create_PlotKarte(250, 120, KartenIdx, KarteTitel.Text, KarteTitel.BackColor.ToArgb(), KarteDetails.Text)
            tms_Insert_Karte.Enabled = True
        End If
    End Sub


    Private Sub tsmItem_KarteLöschen_Click(sender As Object, e As EventArgs) Handles tsmItem_KarteLöschen.Click
        'Plotkarten Löschen setzt den Filter auf gelöscht und blendet die AktKarte aus; 
        AktKarte.Visible = False
        Dim AktPlotKarte As ty_Plotkarte = AktKarte.Tag
        AktPlotKarte.T47_Filter = 1
        AktKarte.Tag = AktPlotKarte
        ' The rearrange closes the gap the hidden card leaves in its column.
        ReArrange_PlotKarten(CType(AktKarte.Parent, Panel), True, Nothing)
        btn_SavePlotboards.Enabled = True
    End Sub

    Private Sub tsm_Item_Umbenennen_Click(sender As Object, e As EventArgs) Handles tsm_Item_Umbenennen.Click
        Dim AktBoardName As String
        Dim AktPageIDX As Integer = Tab_Plotboards.SelectedIndex
        AktPage = Tab_Plotboards.TabPages(AktPageIDX)
        AktBoardName = AktPage.Text
        t_PlotboardName.Text = AktBoardName
        ' The rename box is laid over the selected tab header, which lines up when every header
        ' has the item width. The third tab with 120-pixel headers puts the box 240 pixels right
        ' of the page's left.
        t_PlotboardName.Left = AktPage.Left + AktPageIDX * Tab_Plotboards.ItemSize.Width
        t_PlotboardName.Width = Tab_Plotboards.ItemSize.Width
        t_PlotboardName.Visible = True
        t_PlotboardName.Focus()
        t_PlotboardName.SelectionLength = 0
    End Sub

    Private Sub t_PlotboardName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles t_PlotboardName.KeyPress
        If e.KeyChar = Chr(13) Then
            ' An empty name is refused with a message and the box stays open. On success the tab
            ' is redrawn with the new text.
            If t_PlotboardName.Text = "" Then
                MsgBox("Du musst einen Namen für das Plotboard angeben.", vbInformation + vbOKOnly, " + INFORMATION + ")
            Else
                AktPage.Text = t_PlotboardName.Text
                t_PlotboardName.Visible = False
                Me.Tab_Plotboards.Refresh()
                btn_SavePlotboards.Enabled = True
            End If
            e.Handled = True
        End If
    End Sub

    Private Sub tsm_Item_Create_Click(sender As Object, e As EventArgs) Handles tsm_Item_Create.Click
        ' Category 0 allows only one board, so this check backs up the menu item disabled in Load.
        If ProgramCategory = 0 Then
            MsgBox("Mehr als ein Plot-Board ist mit der Testversion nicht möglich!", vbInformation + vbOKOnly, " + INFORMATION + ")
            Exit Sub
        End If
        Create_Plotboard()
    End Sub

    Private Sub tsm_Item_Delete_Click(sender As Object, e As EventArgs) Handles tsm_Item_Delete.Click

    End Sub

    Private Sub tms_Create_Spalte_Click(sender As Object, e As EventArgs) Handles tms_Create_Spalte.Click
        Dim AktValues As ty_Plotspalte
        Dim AktPanel As Panel = New Panel
        Dim NewSpalte As Panel
        Dim AktBoard As ty_Plotboard
        Dim MinLeft As Integer = Get_MinimalXPos()
        Dim SpaltenCount As Integer = 0

        ' The count covers every control in BGHScroll, including hidden deleted columns, so in
        ' category 0 creating stops at 10.
        SpaltenCount = BGHScroll.Controls.Count
        If ProgramCategory = 0 And SpaltenCount >= 10 Then
            MsgBox("Mehr als 10 Plot-Spalten sind mit der Testversion nicht möglich!", vbInformation + vbOKOnly, " + INFORMATION + ")
            Exit Sub
        Else
        End If
        AktBoard = CType(TabScroll.Tag, ty_Plotboard)

        AktValues.T46_ID = 0     'Bedeutet = NeuEintrag
        AktValues.T46_Bezeichnung = ""
        ' The new column is placed 10 pixels right of the column the menu was opened on, with the
        ' same height. Its record names the current board, taken from the tab page's Tag.
        AktValues.T46_XPos = AktSpalte.Left + 10
        AktValues.T46_BoardRef = AktBoard.T45_ID
        AktValues.T46_Filter = 0            'Bedeutet: aktiv, = nicht gelöscht

        NewSpalte = Create_PlotSpalte(SpaltenIdx, AktSpalte.Parent.Height, AktSpalte.Left + 10, "", AktPanel)
        NewSpalte.Tag = AktValues
        SpaltenIdx += 1

        BGHScroll.Controls.Add(NewSpalte)

        ' Zuerst muss eine Lücke für die neue Spalte geschaffen werden

        If (AktSpalte.Left + C_Plotspaltenbreite) = BGHScroll.Width Then
            ' Die neue Spalte wird am Ende angehängt

            Dim AktDX As Integer = C_Plotspaltenbreite
            ' When the clicked column ends at the right edge of BGHScroll, all columns slide left
            ' instead. If less than a panel width of columns lies beyond the edge, the slide is
            ' shortened so the last column ends at the edge. The scroll button is disabled during
            ' the animation, and MinLeft moves by one column width.
            Dim MaxLeft As Integer = Get_MaximalXPos()
            If (MaxLeft - AktDX) <= BGHScroll.Width Then
                AktDX = MaxLeft - BGHScroll.Width + C_Plotspaltenbreite
            Else
                AktDX = C_Plotspaltenbreite
            End If
            lbl_SRight.Enabled = False
            For j As Integer = 1 To (AktDX \ 10)
                For Each AktSpaltenPanel As Panel In BGHScroll.Controls
                    AktSpaltenPanel.Left -= 10
                Next
                BGHScroll.Refresh()
            Next
            lbl_SRight.Enabled = True
            MinLeft -= C_Plotspaltenbreite
        Else
            ' Otherwise every column right of the clicked one moves 10 pixels 25 times, 250 pixels
            ' in all. A refresh after each step animates the opening gap.
            For i As Integer = 1 To 25
                For Each AktSpaltenPanel As Panel In BGHScroll.Controls
                    If AktSpaltenPanel.Left > AktSpalte.Left Then
                        AktSpaltenPanel.Left += 10
                    End If
                Next
                BGHScroll.Refresh()
            Next
        End If
        ' StartSpalte is the number of column widths scrolled off to the left; a minimal left
        ' three column widths below zero gives 3. The rearrange then lays out the columns again,
        ' including the new one.
        StartSpalte = Abs(MinLeft \ C_Plotspaltenbreite)
        ReArrange_PlotSpalten(StartSpalte)

        btn_SavePlotboards.Enabled = True
    End Sub

    Private Sub tms_Delete_Spalte_Click(sender As Object, e As EventArgs) Handles tms_Delete_Spalte.Click
        Dim AktValues As ty_Plotspalte
        Dim MinLeft As Integer
        MinLeft = Get_MinimalXPos()
        ' The column to delete is outlined while the confirmation is open.
        If Not IsNothing(AktSpalte) Then AktSpalte.BorderStyle = BorderStyle.FixedSingle
        If MsgBox("Diese Spalte, mit allen darin enthaltenen Karten wird gelöscht. Möchtest Du das wirklich tun?", vbYesNo, Title:="Sicherheitsnachfrage") = vbYes Then


            ' Deleting only hides the column and sets its record's filter to 1; its cards stay
            ' inside it. The columns are then laid out again from the current start.
            AktSpalte.Visible = False
            AktValues = AktSpalte.Tag
            AktValues.T46_Filter = 1
            AktSpalte.Tag = AktValues

            StartSpalte = Abs(MinLeft \ C_Plotspaltenbreite)
            ReArrange_PlotSpalten(StartSpalte)
            btn_SavePlotboards.Enabled = True
        End If
    End Sub

    Private Sub tsm_Insert_Karte_Click(sender As Object, e As EventArgs) Handles tms_Insert_Karte.Click
        ' Soll die zuvor kopierte Karte wieder einfügen
        Dim AktValues As ty_Plotkarte
        ' The copy is put on the board's scroll panel, two and a half column widths from its left,
        ' with a fresh record: ID 0, name "NEU", no column, Y position -1 and height 120.
        ' CopiedKarte stays set, so a later drop into a column copies its colour and clears it.
        If Not IsNothing(CopiedKarte) Then
            AktValues = New ty_Plotkarte()
            CopiedKarte.Left = CInt(2.5 * C_Plotspaltenbreite)
            AktValues.T47_ID = 0
            AktValues.T47_Bezeichnung = "NEU"
            AktValues.T47_SpalteRef = 0
            AktValues.T47_YPos = -1
            AktValues.T47_Color = 0
            AktValues.T47_Text = ""
            AktValues.T47_Hoehe = 120
            AktValues.T47_Filter = 0
            CopiedKarte.Tag = AktValues
            BGHScroll.Controls.Add(CopiedKarte)
            CopiedKarte.BringToFront()

            btn_SavePlotboards.Enabled = True
            tms_Insert_Karte.Enabled = False
        End If
    End Sub

    Private Sub Tab_Plotboards_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Tab_Plotboards.SelectedIndexChanged
        Dim AktPanel As Panel
        Dim AktIdx As Integer
        Dim NameOfTabScroll As String = ""
        Dim NameOfBGHScroll As String = ""

        ' Tab pages and panels are found by name: the tab at index i is "tab_Plot" plus i + 1, and
        ' its scroll panel is "pan_BGScroll" with the same number. TabScroll and BGHScroll are
        ' reassigned here, so every other handler works on the selected board.
        AktIdx = Tab_Plotboards.SelectedIndex + 1
        NameOfTabScroll = "tab_Plot" & AktIdx.ToString
        TabScroll = CType(Tab_Plotboards.TabPages(NameOfTabScroll), TabPage)
        If IsNothing(TabScroll) Then
            MsgBox("Plotboard-Register " & NameOfTabScroll & " nicht in TabPages gefunden", vbExclamation, "Interner Fehler")
            Exit Sub
        Else
            NameOfBGHScroll = "pan_BGScroll" & AktIdx
            BGHScroll = CType(TabScroll.Controls(NameOfBGHScroll), Panel)
            If Not IsNothing(BGHScroll) Then
                TabScroll.Refresh()
                ' Columns are laid out from the first one unless a save is running.
                If Not SavingActive Then
                    ReArrange_PlotSpalten(0)
                End If
                Dim AktTag As ty_Plotboard = TabScroll.Tag
                lbl_Spalten.Text = (AktTag.AnzSpalten - 1).ToString & " Spalten"
                ' Sizes are refitted to the tab page. BGHScroll is one column width narrower than
                ' the page, each column is as tall as BGHScroll, and each child named with the
                ' prefix "Scrollpanel" fills its column below its own top.
                BGHScroll.Width = TabScroll.Width - C_Plotspaltenbreite
                AktPanel = CType(TabScroll.Controls("Spaltenpanel-0"), Panel)
                If Not IsNothing(AktPanel) Then
                    AktPanel.Height = TabScroll.Height
                Else
                    MsgBox("Park-Spalte wurde auf diesem Plotboard nicht gefunden!", vbInformation, "FEHLER")
                End If

                BGHScroll.Height = TabScroll.Height
                For Each AktPanel In BGHScroll.Controls
                    AktPanel.Top = BGHScroll.Top
                    AktPanel.Height = BGHScroll.Height
                    For Each AktControl As Control In AktPanel.Controls
                        If Strings.Left(AktControl.Name, 11) = "Scrollpanel" Then
                            AktControl.Height = AktPanel.Height - AktControl.Top
                        End If
                    Next
                Next
            Else
                MsgBox("BGHScroll-Error")
            End If
        End If
        Me.lbl_ActPanels.Text = NameOfTabScroll & " / " & NameOfBGHScroll
    End Sub

    Private Sub btn_SavePlotboards_Click(sender As Object, e As EventArgs) Handles btn_SavePlotboards.Click, btn_OK.Click
        ' The button is disabled before saving, so the closing check finds no unsaved changes when
        ' OK closes the form.
        btn_SavePlotboards.Enabled = False
        Save_PlotBoards(Form_Schreibtisch.t_PRJ_ID.Text)
        If sender.Equals(btn_OK) Then
            Me.Close()
        End If
    End Sub

    Private Sub btn_CreatePlotkarte_Click(sender As Object, e As EventArgs) Handles btn_Create_Plotkarte.Click
        CreateNewPlotkarte()
    End Sub

    Private Sub lbl_SchnellStart_Click(sender As Object, e As EventArgs) Handles lbl_SchnellStart.Click
        LoadHelpPage(58, True, False)
        Form_Hilfe.Show()
    End Sub

    Private Sub btn_Undo_Click(sender As Object, e As EventArgs) Handles btn_Undo.Click
        NotImplemented("Undo-Funktion")
    End Sub

    Private Sub lbl_Left_Click(sender As Object, e As EventArgs) Handles lbl_Start.Click
        ' Lays the columns out from the first one, scrolling back to the start.
        ReArrange_PlotSpalten(0)
        BGHScroll.Refresh()
    End Sub

    Private Sub lbl_PLeft_Click(sender As Object, e As EventArgs) Handles lbl_PLeft.Click
        ' Pages left by one width of BGHScroll, or only by the distance still hidden on the left.
        ' With a minimal left of -300 and a 1000-pixel panel, the shift is 300 pixels in 30 steps.
        ' StartSpalte drops by the whole columns moved.
        Dim AktDX As Integer = BGHScroll.Width
        Dim MinLeft = Get_MinimalXPos()
        If MinLeft + AktDX > 0 Then
            AktDX = Abs(MinLeft)
        End If
        StartSpalte -= (AktDX \ C_Plotspaltenbreite)
        lbl_PLeft.Enabled = False
        For j As Integer = 1 To (AktDX \ 10)
            For Each AktSpaltenPanel As Panel In BGHScroll.Controls
                AktSpaltenPanel.Left += 10
            Next
            BGHScroll.Refresh()
        Next
        lbl_PLeft.Enabled = True
    End Sub

    Private Sub lbl_SLeft_Click(sender As Object, e As EventArgs) Handles lbl_SLeft.Click
        Dim AktDX As Integer = C_Plotspaltenbreite
        Dim MinLeft = Get_MinimalXPos()
        ' Stops when the first column already starts at 0. Otherwise all columns move right in 25
        ' steps of 10 pixels.
        If MinLeft = 0 Then Exit Sub
        StartSpalte -= 1
        lbl_SLeft.Enabled = False
        For j As Integer = 1 To 25
            For Each AktSpaltenPanel As Panel In BGHScroll.Controls
                AktSpaltenPanel.Left += 10
            Next
            BGHScroll.Refresh()
        Next
        lbl_SLeft.Enabled = True
    End Sub

    Private Sub lbl_SRight_Click(sender As Object, e As EventArgs) Handles lbl_SRight.Click
        Dim AktDX As Integer = C_Plotspaltenbreite
        Dim MaxLeft = Get_MaximalXPos()
        ' Stops when the last column's right edge lies on or inside the right edge of
        ' BGHScroll.
        If (MaxLeft + C_Plotspaltenbreite) <= BGHScroll.Width Then Exit Sub
        ' Moves one column to the right: all columns shift left in 10-pixel steps for one column
        ' width. The button stays disabled during the animation.
        StartSpalte += 1
        lbl_SRight.Enabled = False
        For j As Integer = 1 To (AktDX \ 10)
            For Each AktSpaltenPanel As Panel In BGHScroll.Controls
                AktSpaltenPanel.Left -= 10
            Next
            BGHScroll.Refresh()
        Next
        lbl_SRight.Enabled = True
    End Sub

    Private Sub lbl_PRight_Click(sender As Object, e As EventArgs) Handles lbl_PRight.Click
        Dim AktDX As Integer = BGHScroll.Width
        Dim MaxLeft = Get_MaximalXPos()
        ' Pages right by one panel width, or, when little lies beyond the edge, just far enough
        ' for the last column to end at the right edge. StartSpalte grows by the whole columns
        ' moved.
        If (MaxLeft - AktDX) <= BGHScroll.Width Then
            AktDX = MaxLeft - BGHScroll.Width + C_Plotspaltenbreite
        End If
        StartSpalte += (AktDX \ C_Plotspaltenbreite)
        lbl_PRight.Enabled = False
        For j As Integer = 1 To (AktDX \ 10)
            For Each AktSpaltenPanel As Panel In BGHScroll.Controls
                AktSpaltenPanel.Left -= 10
            Next
            BGHScroll.Refresh()
        Next
        lbl_PRight.Enabled = True

    End Sub

    Private Sub lbl_End_Click(sender As Object, e As EventArgs) Handles lbl_End.Click
        Dim SpaltensIdx As Integer
        ' Counts the visible columns and starts the layout so the last ones fill the panel. With
        ' 12 visible columns and room for 4, the layout starts at 8.
        Dim ZaehlIdx As Integer = BGHScroll.Width \ C_Plotspaltenbreite
        Dim Zaehler As Integer = 0
        For Each AktPanel As Panel In BGHScroll.Controls
            If AktPanel.Visible = True Then
                Zaehler += 1
            End If
        Next

        SpaltensIdx = Zaehler - ZaehlIdx
        Call ReArrange_PlotSpalten(SpaltensIdx)

        BGHScroll.Refresh()
    End Sub


    Private Sub Form_Plotmaker_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        ' Refits all elements after a manual resize.
        Adjust_AllElements()
    End Sub

    Private Sub Form_Plotmaker_Resize(sender As Object, e As EventArgs) Handles Me.Resize

        ' ResizeEnd is not raised when the window is maximized, so Resize watches the window
        ' state. The elements are adjusted only on the change to maximized.
        If WindowState <> LastWindowState Then
            LastWindowState = WindowState
            If WindowState = FormWindowState.Maximized Then
                Adjust_AllElements()
            End If
        End If
    End Sub

    Private Sub TestTimer_Tick(sender As Object, e As EventArgs)

    End Sub

    Private Sub ch_AutoArrange_CheckedChanged(sender As Object, e As EventArgs) Handles ch_AutoArrange.CheckedChanged
        Dim AktScroll As Panel
        Dim AktTag As ty_Plotboard

        ' Stores the arrange mode in the board's record, 0 for automatic and 1 for free placement,
        ' and writes it back to the tab's Tag. Switching to automatic rearranges the cards in each
        ' column's scroll panel. Switching it off leaves the cards in place, and the paint handler
        ' then shows the grid.
        If Not IsNothing(TabScroll) Then
            AktTag = CType(TabScroll.Tag, ty_Plotboard)
            If ch_AutoArrange.Checked Then
                AktTag.T45_ArrangeTyp = 0
            Else

                AktTag.T45_ArrangeTyp = 1
            End If
            TabScroll.Tag = AktTag
            If Not IsNothing(BGHScroll) Then

                For Each AktPanel As Panel In BGHScroll.Controls
                    AktScroll = Nothing
                    For Each aktControl As Control In AktPanel.Controls
                        If Strings.Left(aktControl.Name, 6) = "Scroll" Then
                            AktScroll = CType(aktControl, Panel)
                            Exit For
                        End If
                    Next
                    If Not IsNothing(AktScroll) AndAlso ch_AutoArrange.Checked Then
                        ReArrange_PlotKarten(AktScroll, True, Nothing)
                    End If

                Next
            End If
        End If
    End Sub

    Private Sub Tab_Plotboards_DrawItem(sender As Object, e As DrawItemEventArgs) Handles Tab_Plotboards.DrawItem
        ' Tab headers are drawn by the shared Tab_Control_DrawItem.
        Tab_Control_DrawItem(sender, e)
    End Sub
End Class
