' Drives the desk form's sticky notes, search lists, dashboard settings and writing-goal display.
' Each note is a panel whose Tag holds its T09_Notiz ID, holding a text box whose Tag holds a
' ty_Notiz. Mouse-down on a text box stores it in AktTB, and a right click also stores its ID in
' AKtNotiz_ID; the context-menu handlers then act on that shared selection. Text edits go through
' Save_Notiz, panel size and position are written on mouse-up, and deletions only set T09_Filter
' to 1. Show_Fortschritt paints the goal bars.
Partial Public Class Form_Schreibtisch
    Inherits Form

    ' +++ Notizen - Basics - Beginn +++


#Region "Mouse down event"

    ''' <summary>
    ''' Ends a drag or resize on a note panel. The panel's Tag is the T09_Notiz row key. Size and
    ''' position are stored only while Zoom_Notiz is set, and the flag is cleared afterwards, so a
    ''' plain click writes nothing to the database.
    ''' </summary>
    Public Sub Handle_NotizPanel_MouseUp(sender As Object, e As MouseEventArgs)
        Dim MovePanel As Panel
        MovePanel = sender

        ' LastPos is reset to zero on every release, whether or not anything is saved.
        LastPos.X = 0
        LastPos.Y = 0

        If Zoom_Notiz = True Then
            ' Both updates run between this open and the CloseDBCon below.
            DB_OpenForWriting(False)

            SetDBTableValues("T09_Notiz",
                             MovePanel.Tag,
                             "T09_SizeX", MovePanel.Width,
                             "T09_SizeY", MovePanel.Height)
            SetDBTableValues("T09_Notiz",
                             MovePanel.Tag,
                             "T09_PosX", MovePanel.Left,
                             "T09_PosY", MovePanel.Top)

            CloseDBCon()

            Zoom_Notiz = False

        End If

        ' The panel is brought to front on every release, so the note just handled is drawn over
        ' any notes it overlaps.
        MovePanel.BringToFront()

    End Sub

    ''' <summary>
    ''' HelpPage is 15 while the pointer is over a note panel and 16 once it leaves.
    ''' </summary>
    Public Sub Handle_NotizPanel_MouseEnter(sender As Object, e As EventArgs)
        HelpPage = 15
    End Sub

    Public Sub Handle_NotizPanel_MouseLeave(sender As Object, e As EventArgs)
        Cursor = Cursors.Arrow
        HelpPage = 16
    End Sub

#End Region

#Region "Control elements"

    ''' <summary>
    ''' Every mouse button makes the sender the current text box AktTB, which the delete and
    ''' priority menu handlers use later. Only a right click also records the note's ID in
    ''' AKtNotiz_ID and opens cm_Notiz. The text box Tag must hold a ty_Notiz.
    ''' </summary>
    Public Sub Handle_Notiz_MouseDown(sender As Object, e As MouseEventArgs)
        Dim CurrentNotiz As New ty_Notiz

        AktTB = sender
        CurrentNotiz = AktTB.Tag

        If e.Button = Windows.Forms.MouseButtons.Right Then
            AKtNotiz_ID = CurrentNotiz.Notiz_ID
            cm_Notiz.Show()
        End If
    End Sub

    Public Sub Handle_Notiz_MouseLeave(sender As Object, e As EventArgs)
        Cursor = Cursors.Arrow
    End Sub

    Public Sub Handle_Notiz_TextChanged(sender As Object, e As EventArgs)
        Dim CurrentNotiz As New ty_Notiz

        ' Falls die Änderung aktiv vollzogen wurde, wird die Eingabe gespeichert.
        ' Andernfalls fand eine automatische Formatierung seitens des Texteditors statt
        If LoadingNotizen Then Exit Sub

        ' AktTB is set to the sender before saving, as every Save_Notiz call here is preceded by
        ' AktTB pointing at the edited note. The priority and status already stored in the note's
        ' ty_Notiz are passed on, so typing never changes either.
        AktTB = sender
        CurrentNotiz = AktTB.Tag
        Save_Notiz(CurrentNotiz.Notiz_Prio, CurrentNotiz.Notiz_Status, 0, 0)
    End Sub


    ''' <summary>
    ''' If the notes are hidden, they are made visible first, using the same name test as the
    ''' show/hide toggle. The new note then starts with priority Normal and status Neu.
    ''' </summary>
    Private Sub btn_Create_Notiz_Click(sender As Object, e As EventArgs) Handles NeueNotizToolStripMenuItem.Click, tsm_NeueNotiz.Click
        Dim ctrl As Control

        ' Falls die Notizen ausgeblendet sind, wird ersteinmal eingeblendet
        If NotizenAngezeigt = False Then
            NotizenAngezeigt = True
            For Each ctrl In Me.Controls
                If Strings.Left(ctrl.Name, 5) = "Notiz" Then ctrl.Visible = NotizenAngezeigt
            Next
        End If

        Create_Notiz(1, 0, 0, 0, "", 132, 200, 160, 170, en_Priorität.Normal, en_WorkStatus.Neu)

    End Sub

    ''' <summary>
    ''' Deletes the note last picked by mouse-down. The panel is taken as AktTB's parent, while the
    ''' database row is the one in AKtNotiz_ID, which only a right click sets. The row is not
    ''' removed; its T09_Filter is set to 1.
    ''' </summary>
    Public Sub tsm_Notiz_Löschen_Click(sender As Object, e As EventArgs) Handles tsm_Löschen.Click
        Dim NotizPanel As Panel

        NotizPanel = AktTB.Parent

        If MsgBox("Soll diese Notiz wirklich gelöscht werden?", vbYesNo, "Sicherheitsnachfrage") = vbYes Then
            SetDBTableValue1("T09_Notiz",
                             AKtNotiz_ID,
                             "T09_Filter", 1, False)

            ' The panel is hidden first. Then the text box and the panel are disposed, which also
            ' takes them out of the form's controls.
            NotizPanel.Hide()

            AktTB.Dispose()
            NotizPanel.Dispose()

        End If


    End Sub

    ''' <summary>
    ''' Sets priority 3 and keeps the current status. The changed ty_Notiz is written back into the
    ''' text box Tag, so later TextChanged saves and menu actions read the new priority. The colour
    ''' is updated before the save.
    ''' </summary>
    Public Sub tsm_PrioSehrHoch_Click(sender As Object, e As EventArgs) Handles tsm_Prio_Sehrhoch.Click
        Dim CurrentNotiz As New ty_Notiz
        Dim CurrState As en_WorkStatus

        CurrentNotiz = AktTB.Tag
        CurrentNotiz.Notiz_Prio = 3
        AktTB.Tag = CurrentNotiz
        CurrState = CurrentNotiz.Notiz_Status
        Set_NotizPrioColor(AktTB, 3)
        Save_Notiz(3, CurrState, 0, 0)

    End Sub

    ''' <summary>
    ''' Same steps as the highest-priority handler, with priority 2.
    ''' </summary>
    Public Sub tsm_PrioHoch_Click(sender As Object, e As EventArgs) Handles tsm_Prio_Hoch.Click
        Dim CurrentNotiz As New ty_Notiz
        Dim CurrState As en_WorkStatus

        CurrentNotiz = AktTB.Tag
        CurrentNotiz.Notiz_Prio = 2
        AktTB.Tag = CurrentNotiz
        CurrState = CurrentNotiz.Notiz_Status
        Set_NotizPrioColor(AktTB, 2)
        Save_Notiz(2, CurrState, 0, 0)

    End Sub

    ''' <summary>
    ''' Same steps as the other priority handlers, with priority 1.
    ''' </summary>
    Public Sub tsm_PrioMittel_Click(sender As Object, e As EventArgs) Handles tsm_Prio_Mittel.Click
        Dim CurrentNotiz As New ty_Notiz
        Dim CurrState As en_WorkStatus

        CurrentNotiz = AktTB.Tag
        CurrentNotiz.Notiz_Prio = 1
        AktTB.Tag = CurrentNotiz
        CurrState = CurrentNotiz.Notiz_Status
        Set_NotizPrioColor(AktTB, 1)
        Save_Notiz(1, CurrState, 0, 0)

    End Sub

    ''' <summary>
    ''' Same steps with priority 0. The status is read before the priority changes, which gives the
    ''' same result because only Notiz_Prio is modified.
    ''' </summary>
    Public Sub tsm_PrioNiedrig_Click(sender As Object, e As EventArgs) Handles tsm_Prio_Niedrig.Click
        Dim CurrentNotiz As New ty_Notiz
        Dim CurrState As en_WorkStatus

        CurrentNotiz = AktTB.Tag
        CurrState = CurrentNotiz.Notiz_Status
        CurrentNotiz.Notiz_Prio = 0
        AktTB.Tag = CurrentNotiz
        Set_NotizPrioColor(AktTB, 0)
        Save_Notiz(0, CurrState, 0, 0)

    End Sub

    Public Sub tsm_OrderByPrio_Click(sender As Object, e As EventArgs)
        NotImplemented("Anordnen der Notizen nac Priorität")
    End Sub

    ''' <summary>
    ''' Flips NotizenAngezeigt and applies it to every form control whose name starts with "Notiz".
    ''' Note panels must therefore keep that name prefix, and no other control should use it.
    ''' </summary>
    Public Sub tsm_Ausblenden_Click(sender As Object, e As EventArgs) Handles tsm_Ausblenden.Click, NotizenEinausblendenToolStripMenuItem.Click, NotizenEinausblendenToolStripMenuItem1.Click
        Dim ctrl As Control

        NotizenAngezeigt = Not NotizenAngezeigt
        For Each ctrl In Me.Controls
            If Strings.Left(ctrl.Name, 5) = "Notiz" Then ctrl.Visible = NotizenAngezeigt
        Next

    End Sub

    ''' <summary>
    ''' After one confirmation, soft-deletes every note panel on the form and reports how many were
    ''' removed. Controls are found by the "Notiz" name prefix, and each is treated as a Panel whose
    ''' Tag is the row ID. Any other control with that prefix would fail the cast or the ID
    ''' conversion.
    ''' </summary>
    Public Sub tsm_Delete_All_Click(sender As Object, e As EventArgs) Handles tsm_Delete_All.Click, AlleNotizenLöschenToolStripMenuItem.Click, ToolStripMenuItem2.Click
        Dim ctrl As Control
        Dim ID As Long = 0
        Dim AnzNotizen As Integer = 0

        If MsgBox("Sollen wirklich ALLE Notizen auf dem Schreibtisch gelöscht werden?", vbYesNo, "Sicherheitsnachfrage") = vbYes Then
            For Each ctrl In Me.Controls.Cast(Of Control).ToArray()
                If Strings.Left(ctrl.Name, 5) = "Notiz" Then
                    Dim CurrPanel As Panel
                    CurrPanel = ctrl
                    ' The panel Tag holds the numeric ID, unlike the text box Tag, which holds the
                    ' whole ty_Notiz.
                    ID = CurrPanel.Tag
                    SetDBTableValue1("T09_Notiz",
                                     ID,
                                     "T09_Filter", 1, False)
                    ' Disposed with its text box, as a single note's delete does (the loop runs over a copy).
                    CurrPanel.Dispose()
                    AnzNotizen += 1
                End If
            Next
            ' Example: three note panels on the desk give "Es wurden 3 Notizen gelöscht". With
            ' none, the count is 0 and the message still appears.
            MsgBox("Es wurden " & AnzNotizen.ToString & " Notizen gelöscht", vbInformation, " + INFORMATION + ")
        End If

    End Sub


#End Region

#Region "Searchfields"
    ''' <summary>
    ''' StrgActive follows the Ctrl key only while the character grid has focus. It is set on the
    ''' grid's key-down and cleared on its key-up.
    ''' </summary>
    Private Sub dgv_Charaktere_KeyDown(sender As Object, e As KeyEventArgs) Handles dgv_Charaktere.KeyDown
        If e.KeyCode = Keys.ControlKey Then
            StrgActive = True

        End If

    End Sub

    Private Sub dgv_Charaktere_KeyUp(sender As Object, e As KeyEventArgs) Handles dgv_Charaktere.KeyUp
        If e.KeyCode = Keys.ControlKey Then
            StrgActive = False

        End If

    End Sub


    ''' <summary>
    ''' Focus on the character grid selects help entry 29.
    ''' </summary>
    Private Sub dgv_Charaktere_GotFocus(sender As Object, e As EventArgs) Handles dgv_Charaktere.GotFocus
        GlobalHelp_ID = 29
    End Sub

    Private Sub tsbtn_Manuskript_Click(sender As Object, e As EventArgs) Handles btx_Manuskript.Click, pic_Manuskript.Click
        ' The action depends on the button's current caption, compared including its leading
        ' space; any other caption does nothing.
        If btx_Manuskript.Text = " Manuskript" Then
            If Form_Manuskript.WindowState = FormWindowState.Minimized Then Form_Manuskript.WindowState = FormWindowState.Normal
            Form_Manuskript.BringToFront()
        ElseIf btx_Manuskript.Text = " Kapitelauswahl" Then
            With Form_Kapitelmanager
                ' A minimized chapter manager is only restored, without reloading its list or
                ' fields.
                If .WindowState = FormWindowState.Minimized Then
                    .WindowState = FormWindowState.Normal
                    Exit Sub
                End If
                ' Otherwise the manager is filled with the current project's title and ID, and its
                ' chapter list is reloaded before it is shown.
                .t_Projekttitel.Text = AKtPrjData.T01_Bezeichnung
                .t_PRJ_ID.Text = AKtPrjData.T01_ID.ToString
                Load_Kapitelliste(AKtPrjData.T01_ID.ToString, Form_Kapitelmanager.dgv_Kapitelliste, 0)
                ' Export is offered only when neither the export window nor the manuscript window
                ' is open.
                .btn_Export.Visible = (Form_Export.Visible = False And Form_Manuskript.Visible = False)
                .Show()
                ' After the manager is shown, an open manuscript or export window is brought back
                ' in front of it, with the manuscript taking precedence.
                If Form_Manuskript.Visible = True Then
                    Form_Manuskript.BringToFront()
                ElseIf Form_Export.Visible = True Then
                    Form_Export.BringToFront()
                End If
            End With

        End If

    End Sub

    ''' <summary>
    ''' One handler serves all six search boxes. The sender picks which list is reloaded for the
    ''' project in t_PRJ_ID, on every keystroke. That list's selection is then cleared, so no row
    ''' appears chosen after the refresh.
    ''' </summary>
    Private Sub t_Search_TextChanged(sender As Object, e As EventArgs) Handles t_Search_Orte.TextChanged, t_Search_Objekte.TextChanged, t_Search_Charakter.TextChanged, t_Search_Welt.TextChanged, t_Search_Wiki.TextChanged, t_Search_Recherche.TextChanged

        If sender.Equals(t_Search_Charakter) Then
            Load_CharaktereListe(t_PRJ_ID.Text, dgv_Charaktere)
            dgv_Charaktere.ClearSelection()
        ElseIf sender.Equals(t_Search_Orte) Then
            Load_OrteListe(t_PRJ_ID.Text, dgv_Orte)
            dgv_Orte.ClearSelection()
        ElseIf sender.Equals(t_Search_Objekte) Then
            Load_ObjekteListe(t_PRJ_ID.Text, dgv_Objekte)
            dgv_Objekte.ClearSelection()
        ElseIf sender.Equals(t_Search_Recherche) Then
            Load_RecherchenListe(t_PRJ_ID.Text, dgv_Recherche)
            dgv_Recherche.ClearSelection()
        ElseIf sender.Equals(t_Search_Welt) Then
            Load_WeltListe(t_PRJ_ID.Text, dgv_Welt)
            dgv_Welt.ClearSelection()
        ElseIf sender.Equals(t_Search_Wiki) Then
            Load_Wiki(t_PRJ_ID.Text, dgv_Wiki)
            dgv_Wiki.ClearSelection()
        End If
    End Sub


#End Region

#Region "Toolbar"

    Private Sub tsbtn_Hilfe_Click(sender As Object, e As EventArgs) Handles tsbtn_Hilfe.Click, pic_Hilfe.Click
        ' Opens help at page 1.
        LoadHelpPage(1, True, False)
        Form_Hilfe.Show()
    End Sub


    Private Sub tsbtn_Problem_Click(sender As Object, e As EventArgs) Handles tsbtn_Problem.Click, pic_Report_Problem.Click
        ' The problem form is placed 150 pixels right of and 20 pixels below this form's top-left
        ' corner before it is shown.
        With Form_Problem
            .Left = Me.Left + 150
            .Top = Me.Top + 20
            .Show()
        End With
    End Sub


#End Region


    Private Sub TxSpellCheck_UserDictionaryWordAdded(ByVal sender As Object, ByVal e As NorvoZo.Proofing.UserDictionaryWordAddedEventArgs) Handles TxSpellCheck.UserDictionaryWordAdded
        ' The user dictionary is saved to UserDicPath after each added word, and after each
        ' removed word below, so changes persist without a separate save step.
        e.UserDictionary.Save(UserDicPath)
    End Sub

    Private Sub TxSpellCheck_UserDictionaryWordRemoved(ByVal sender As Object, ByVal e As NorvoZo.Proofing.UserDictionaryWordRemovedEventArgs) Handles TxSpellCheck.UserDictionaryWordRemoved
        e.UserDictionary.Save(UserDicPath)
    End Sub


#Region "Einstellungen"
    Private Sub Tipps_Click(sender As Object, e As EventArgs) Handles lbl_SchnellStart.Click
        ' Only lbl_SchnellStart is wired to this handler, and it shows help page 54. Any other
        ' label name would load no page before the help form is shown.
        Dim ClickedLabel As Label = sender
        Dim LblName As String = ClickedLabel.Name

        ' GlobalHelp_ID is saved here and restored after the help form is shown, so opening this
        ' tip leaves the form's help context as it was.
        LastHelp_ID = GlobalHelp_ID
        Select Case LblName
            Case "lbl_SchnellStart"
                LoadHelpPage(54, True, False)
            Case Else
        End Select
        Form_Hilfe.Show()
        GlobalHelp_ID = LastHelp_ID
    End Sub

    Private Sub Tipps_MouseEnter(sender As Object, e As EventArgs) Handles lbl_SchnellStart.MouseEnter, lbl_Admin.MouseEnter
        ' Both tip labels show a hand cursor while hovered, and the arrow returns when the pointer
        ' leaves.
        Cursor = Cursors.Hand
    End Sub

    Private Sub Tipps_MouseLeave(sender As Object, e As EventArgs) Handles lbl_SchnellStart.MouseLeave, lbl_Admin.MouseLeave
        Cursor = Cursors.Arrow
    End Sub

    Private Sub pic_Einstellungen_Click(sender As Object, e As EventArgs) Handles pic_Einstellungen.Click

        ' Toggles the settings panel. On opening, the six swatches are refilled from DashboardCol1
        ' to DashboardCol6 so they show the current palette.
        If pan_Einstellungen.Visible = True Then
            pan_Einstellungen.Visible = False
        Else
            pan_DBCol1.BackColor = DashboardCol1
            pan_DBCol2.BackColor = DashboardCol2
            pan_DBCol3.BackColor = DashboardCol3
            pan_DBCol4.BackColor = DashboardCol4
            pan_DBCol5.BackColor = DashboardCol5
            pan_DBCol6.BackColor = DashboardCol6
            pan_Einstellungen.Visible = True
        End If

    End Sub

    Private Sub DashboardCol_Click(sender As Object, e As EventArgs) Handles pan_DBCol1.Click, pan_DBCol2.Click, pan_DBCol3.Click, pan_DBCol4.Click, pan_DBCol5.Click, pan_DBCol6.Click, pan_DBPic.Click
        ' Marks the clicked swatch with a single border after clearing the six colour swatches;
        ' pan_DBPic is not among those cleared. The Tag must convert to a byte. Values below 7
        ' pick that colour through Set_BGColor, and any other value opens the picture dialog.
        Dim SenderPan As Panel = sender

        pan_DBCol1.BorderStyle = BorderStyle.None
        pan_DBCol2.BorderStyle = BorderStyle.None
        pan_DBCol3.BorderStyle = BorderStyle.None
        pan_DBCol4.BorderStyle = BorderStyle.None
        pan_DBCol5.BorderStyle = BorderStyle.None
        pan_DBCol6.BorderStyle = BorderStyle.None

        SenderPan.BorderStyle = BorderStyle.FixedSingle


        If CByte(SenderPan.Tag) < 7 Then
            Set_BGColor(SenderPan.Tag)
        Else
            ' FileName is emptied first, so a cancelled dialog leaves it empty and the test below
            ' skips loading. The dialog starts in the user's Hintergrundbilder folder.
            dlg_GetBGPicture.FileName = ""
            dlg_GetBGPicture.CheckPathExists = True
            dlg_GetBGPicture.InitialDirectory = UserdataPath & "Hintergrundbilder"
            dlg_GetBGPicture.ShowDialog()

            If dlg_GetBGPicture.FileName > "" Then
                HintergrundbildPfad = dlg_GetBGPicture.FileName
                Load_BGImage(BackgroundImage, HintergrundbildPfad)
                ' Choosing a picture hides pic_Logo.
                pic_Logo.Visible = False
            End If
        End If
    End Sub

    Private Sub btn_Anwenden_Click(sender As Object, e As EventArgs) Handles btn_Anwenden.Click
        ' Stores the dashboard settings. t_PRJ_ID must hold a number. A value of 0 means no
        ' project, so the settings go to row 1 of T00_System; otherwise they go to the project's
        ' T01_Projekt row. Both the background colour, as an ARGB integer, and the picture path
        ' are written.
        Dim PRJ_ID As Long = t_PRJ_ID.Text

        If HintergrundbildPfad <> "" Then
            Try
                ' A picture outside BGPicturesPath is copied into it, overwriting any file of the
                ' same name, and the stored path then points to the copy. DirectoryName has no
                ' trailing separator, so BGPicturesPath is compared and joined with "\" on that
                ' basis. Any error leaves the original path unchanged.
                Dim oldFileInfo As New IO.FileInfo(HintergrundbildPfad)
                If oldFileInfo.DirectoryName <> BGPicturesPath Then
                    oldFileInfo.CopyTo(BGPicturesPath & "\" & oldFileInfo.Name, True)
                    HintergrundbildPfad = BGPicturesPath & "\" & oldFileInfo.Name
                End If
            Catch
            End Try
        End If


        If PRJ_ID = 0 Then
            SetDBTableValues("T00_System",
                                1,
                                "T00_DashBoardFarbe", BackColor.ToArgb,
                                "T00_DashBoardBild", HintergrundbildPfad)
        Else
            SetDBTableValues("T01_Projekt",
                                PRJ_ID,
                                "T01_DashBoardFarbe", BackColor.ToArgb,
                                "T01_DashBoardBild", HintergrundbildPfad)
        End If
        pan_Einstellungen.Visible = False

    End Sub

    Private Sub tb_Sidebars_ValueChanged(sender As Object, e As EventArgs) Handles tb_Sidebars.ValueChanged, tb_Sidebars.Scroll
        ' The track bar value is used as the alpha of black for both sidebars, the title and the
        ' progress panel, so it must stay within 0 to 255. For example, 128 gives half-transparent
        ' black. Both ValueChanged and Scroll trigger the update, so the colours follow the slider
        ' while it is dragged.
        pan_DashboardLinks.BackColor = Color.FromArgb(tb_Sidebars.Value, 0, 0, 0)
        pan_DashboardRechts.BackColor = Color.FromArgb(tb_Sidebars.Value, 0, 0, 0)
        lbl_Projekttitel.BackColor = Color.FromArgb(tb_Sidebars.Value, 0, 0, 0)
        pan_Fortschritt.BackColor = Color.FromArgb(tb_Sidebars.Value, 0, 0, 0)

    End Sub

#End Region

#Region "Schreibziel"

    Private Sub pic_Schreibziel_Click(sender As Object, e As EventArgs) Handles pic_Schreibziel.Click
        ' The writing-goal editor opens only when a project is selected. t_PRJ_ID must convert to
        ' a number.
        If CLng(t_PRJ_ID.Text) = 0 Then
            MsgBox("Du hast noch kein Projekt ausgewählt", vbInformation, " + INFORMATION + ")
        Else
            SchreibzieleBearbeiten()
        End If
    End Sub

    Private Sub btn_OK_Click(sender As Object, e As EventArgs) Handles btn_OK.Click
        SchreibzieleSpeichern()
    End Sub

    Private Sub btn_ToggleDisplay_Click(sender As Object, e As EventArgs) Handles btn_ToggleDisplay.Click
        ' Toggles the goal display, using the button Tag as state: 0 is hidden and 1 is shown. The
        ' choice is written to the project row and to AKtPrjData.T01_Schreibzielanzeige, which
        ' Show_Fortschritt checks before drawing. The goal panel closes either way, and the
        ' connection opened here is closed at the end.
        Dim PRJ_ID As Long = t_PRJ_ID.Text

        DB_OpenForWriting(False)
        If CByte(btn_ToggleDisplay.Tag) = 0 Then
            btn_ToggleDisplay.Tag = 1
            pan_Fortschritt.Visible = True
            btn_ToggleDisplay.Text = "Anzeige ausblenden"
            SetDBTableValue1("T01_Projekt", PRJ_ID, "T01_Schreibzielanzeige", 1, False)
            AKtPrjData.T01_Schreibzielanzeige = 1
            pan_Fortschritt.BringToFront()
        Else
            pan_Fortschritt.Visible = False
            btn_ToggleDisplay.Tag = 0
            btn_ToggleDisplay.Text = "Anzeige einblenden"
            SetDBTableValue1("T01_Projekt", PRJ_ID, "T01_Schreibzielanzeige", 0, False)
            AKtPrjData.T01_Schreibzielanzeige = 0
        End If
        pan_Schreibziel.Visible = False
        CloseDBCon()
    End Sub

    Private Sub pan_Fortschritt_Paint(sender As Object, e As PaintEventArgs) Handles pan_Fortschritt.Paint
        ' Show_Fortschritt draws on a Graphics from CreateGraphics, not on e.Graphics. Anything it
        ' draws is therefore lost at the next repaint and redrawn by this handler.
        Show_Fortschritt()
    End Sub

    ''' <summary>
    ''' Draws two bars on pan_Fortschritt and fills the labels beside them: words reached against
    ''' the goal in four quarters, and days elapsed since the project start. Nothing is drawn when
    ''' the display is switched off. Both bars are 420 pixels wide and start at x 59, with their
    ''' tops one pixel above lbl_Wörter and lbl_Tage.
    ''' </summary>
    Public Sub Show_Fortschritt()
        Dim Grafik As Graphics
        Dim HintergrundPinsel As New SolidBrush(pan_Fortschritt.BackColor)
        Dim TagePinsel, FortschrittPinsel As SolidBrush
        Dim RahmenStift As New Pen(Color.WhiteSmoke)
        Dim ZielTop As Integer = lbl_Wörter.Top - 1
        Dim TageTop As Integer = lbl_Tage.Top - 1
        Dim BalkenHöhe As Integer = 13
        Dim BalkenBreite As Integer = 420
        Dim ViertelBreite As Integer = CInt(BalkenBreite / 4) - 1
        Dim PosX As Integer
        Dim StartX As Integer = 59
        Dim TagBreite, AnzTage As Integer
        Dim VergangeneTage As Long
        Dim Erreicht As Integer = 0
        Dim Ziel As Integer = 0
        Dim Prozent As Double = 0
        Dim HeuteErreicht As Integer = 0

        If AKtPrjData.T01_Schreibzielanzeige <> 0 Then
            ' T01_Zaehlung picks the period. A value of 0 gives 7 days of 60 pixels, and 1 gives
            ' 30 days of 14 pixels; both fill the 420-pixel bar. AnzTage is the number of
            ' dividers, one less than the days. Any other value leaves both at 0, so no dividers
            ' are drawn and the day cells get no usable width.
            Select Case AKtPrjData.T01_Zaehlung
                Case 0
                    AnzTage = 6
                    TagBreite = 60
                    lbl_Zielbeschreibung.Text = "7-Tage-Ziel:"
                    lbl_ZielWörter.Text = nud_Woche.Value.ToString & " Wörter"
                Case 1
                    AnzTage = 29
                    TagBreite = 14
                    lbl_Zielbeschreibung.Text = "30-Tage-Ziel:"
                    lbl_ZielWörter.Text = nud_Monat.Value.ToString & " Wörter"
            End Select

            ' Both periods use T01_Wochenziel as the goal. The later assignment of lbl_ZielWörter
            ' from it replaces the text set from nud_Woche or nud_Monat above.
            Ziel = AKtPrjData.T01_Wochenziel
            Grafik = pan_Fortschritt.CreateGraphics

            ' Balken für die erreichten Wörter
            Grafik.FillRectangle(HintergrundPinsel, New Rectangle(StartX, ZielTop, BalkenBreite, BalkenHöhe))
            Grafik.DrawRectangle(RahmenStift, New Rectangle(StartX, ZielTop, BalkenBreite, BalkenHöhe))
            ' Three dividers at 105, 210 and 315 pixels past StartX split the word bar into
            ' quarters.
            For Linie As Integer = 1 To 3
                Grafik.DrawLine(RahmenStift, StartX + Linie * (BalkenBreite \ 4), ZielTop, StartX + Linie * (BalkenBreite \ 4), ZielTop + BalkenHöhe)
            Next

            ' Words reached are the project's current count minus the count at the start, never
            ' below zero.
            Erreicht = Math.Max(AnzWorteImProjekt - WortZählerstandStart, 0)
            lbl_Erreicht.Text = "Bisher erreicht: " & Erreicht.ToString & " Wörter"

            ' With a goal of 0, no progress is drawn and pic_Gratulation keeps its current
            ' visibility.
            If Ziel = 0 Then
                Prozent = 0
            Else
                ' Percent of the goal; for example, a goal of 2000 with 700 words gives 35. Above
                ' 100 the value is clamped, the bar turns forest green, and the congratulation
                ' picture is centred just above the panel. Exactly 100 still uses yellow-green.
                Prozent = Erreicht / (Ziel / 100)
                If Prozent > 100 Then
                    Prozent = 100
                    FortschrittPinsel = New SolidBrush(Color.ForestGreen)
                    pic_Gratulation.Left = CInt(pan_Fortschritt.Left + pan_Fortschritt.Width / 2 - pic_Gratulation.Width / 2)
                    pic_Gratulation.Top = pan_Fortschritt.Top - pic_Gratulation.Height
                    pic_Gratulation.Visible = True
                    pic_Gratulation.BringToFront()
                Else
                    FortschrittPinsel = New SolidBrush(Color.YellowGreen)
                    pic_Gratulation.Visible = False
                End If

                ' Fills whole quarters while the percent covers them, then a partial one.
                ' ViertelBreite is 104, so each full quarter is 104 pixels ending at its divider.
                ' With 35 percent, quarter 1 fills x 60 to 163. Quarter 2 then fails the test, and
                ' the remainder 35 Mod 25 = 10 is scaled by 4.2 pixels per percent of the full bar
                ' to 42 pixels from x 165, after which the loop stops.
                For Viertel As Integer = 1 To 4
                    PosX = StartX + Viertel * (BalkenBreite \ 4)
                    If Prozent >= Viertel * 25 Then
                        Grafik.FillRectangle(FortschrittPinsel, New Rectangle(PosX - ViertelBreite, ZielTop + 1, ViertelBreite, 12))
                    Else
                        Prozent = Prozent Mod 25
                        Grafik.FillRectangle(FortschrittPinsel, New Rectangle(PosX - ViertelBreite, ZielTop + 1, CInt(BalkenBreite / 100 * Prozent), 12))
                        Exit For
                    End If
                Next
            End If

            ' Balken für die vergangenen Tage
            Grafik.FillRectangle(HintergrundPinsel, New Rectangle(StartX, TageTop, BalkenBreite, BalkenHöhe))
            Grafik.DrawRectangle(RahmenStift, New Rectangle(StartX, TageTop, BalkenBreite, BalkenHöhe))
            ' Day dividers sit at multiples of TagBreite from StartX, 6 or 29 of them.
            For Linie As Integer = 1 To AnzTage
                Grafik.DrawLine(RahmenStift, StartX + Linie * TagBreite, TageTop, StartX + Linie * TagBreite, TageTop + BalkenHöhe)
            Next

            ' Days elapsed are counted from T01_Startdatum to today and are never negative. More
            ' than the period length, 7 or 30, is clamped to it and shown in darker blue. For
            ' example, a start 3 days ago in 7-day mode fills 3 cells, x 60 to 118, 120 to 178 and
            ' 180 to 238, leaving each divider pixel free; a start today fills none.
            VergangeneTage = Math.Max(0, DateDiff(DateInterval.Day, AKtPrjData.T01_Startdatum, Today))
            If VergangeneTage > AnzTage + 1 Then
                VergangeneTage = AnzTage + 1
                TagePinsel = New SolidBrush(Color.Blue)
            Else
                TagePinsel = New SolidBrush(Color.DodgerBlue)
            End If

            For Tag As Integer = 1 To CInt(VergangeneTage)
                PosX = StartX + Tag * TagBreite
                Grafik.FillRectangle(TagePinsel, New Rectangle(PosX - TagBreite + 1, TageTop + 1, TagBreite - 1, 12))
            Next

            lbl_ZielWörter.Text = AKtPrjData.T01_Wochenziel.ToString & " Wörter"
            lbl_Startdatum.Text = "Start: " & AKtPrjData.T01_Startdatum.ToShortDateString

            ' Today's words are the current count minus WortZählerstandGestern, floored at zero.
            HeuteErreicht = Math.Max(0, AnzWorteImProjekt - WortZählerstandGestern)
            lbl_HeuteErreicht.Text = HeuteErreicht.ToString & " Wörter"

            ' The panel is centred horizontally in the form on every draw and made visible.
            pan_Fortschritt.Left = CInt(Me.Width / 2 - pan_Fortschritt.Width / 2)
            pan_Fortschritt.Visible = True
        End If
    End Sub

#End Region


End Class
