' Event handlers of the main desk window that route menu, toolbar and picture clicks to project,
' chapter, character, place, object, research, world, calendar, plot and timeline functions,
' mostly by preparing a shared form and showing it. Several handlers save GlobalHelp_ID in
' LastHelp_ID, set a context number for the dialog and restore it afterwards. The entity side
' panels share one pattern: a toggle loads the list into its grid whenever the panel appears, a
' sort button flips a 0/1 direction flag, and a left mouse-up joins the IDs of the selected rows
' into a comma-separated list for a loader. The note handlers work as a pair of modes chosen by
' the cursor set on mouse move: a corner drag resizes the panel in place, while a drag on its top
' strip hands the note to a floating translucent NotizForm whose mouse-up writes the new position
' to T09_Notiz and shows the panel again.
Imports Microsoft.Win32
Imports ADODB
Imports NorvoZo.SaveFormat
Imports System.IO.Compression
Imports System.Security.Cryptography


Partial Public Class Form_Schreibtisch
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the project chooser modally and, only if it reports a selection, opens the chapter
    ''' manager for the project now held in AKtPrjData, since title and ID are read from it after
    ''' the chooser has closed.
    ''' </summary>
    Private Sub tsbtn_Load_Projekt_Click(sender As Object, e As EventArgs) Handles menubtn_Open_Project.Click, pic_Open_Projekt.Click

        ' The open chapter is saved before the project list is reloaded, but only while the ID box
        ' holds something other than "0" or empty text.
        If t_PRJ_ID.Text > "0" Then Save_LastLoadedKapitel()

        Load_ProjekteListe(Form_Projektauswahl.dgv_Projektliste)
        LastHelp_ID = GlobalHelp_ID
        GlobalHelp_ID = 8
        ' Reset before the dialog so that closing the chooser without a choice leaves it False and
        ' the chapter manager is skipped.
        Form_Projektauswahl.ProjectSelected = False
        Form_Projektauswahl.btn_Delete_Projekt.Visible = True
        Form_Projektauswahl.ShowDialog()
        If Form_Projektauswahl.ProjectSelected Then

            With Form_Kapitelmanager
                .Left = Me.Left + 20
                .Top = Me.Top + 80
                .t_Projekttitel.Text = AKtPrjData.T01_Bezeichnung
                .t_PRJ_ID.Text = AKtPrjData.T01_ID.ToString
                Load_Kapitelliste(AKtPrjData.T01_ID.ToString, .dgv_Kapitelliste, 0)
                .BringToFront()
                .ShowDialog()
            End With

            ' After the modal chapter manager returns, an open manuscript window is brought back
            ' above the desk.
            If Form_Manuskript.Visible Then Form_Manuskript.BringToFront()

            ' The previous help context is restored only on this path; if no project was chosen
            ' GlobalHelp_ID stays at 8.
            GlobalHelp_ID = LastHelp_ID
        End If
    End Sub

    ''' <summary>
    ''' Prepares the copy dialog with a fresh project list, no selected row and an empty title
    ''' before showing it modally.
    ''' </summary>
    Private Sub tsbtn_Copy_Projekt_Click(sender As Object, e As EventArgs) Handles menubtn_Copy_Project.Click, pic_Copy_Projekt.Click

        If t_PRJ_ID.Text > "0" Then Save_LastLoadedKapitel()

        Load_ProjekteListe(Form_ProjektKopieren.dgv_Projektliste)
        Form_ProjektKopieren.dgv_Projektliste.ClearSelection()
        Form_ProjektKopieren.t_Projekttitel.Text = ""
        ' Default copy options: characters, things and places are preselected, research and
        ' plotboards are not.
        Form_ProjektKopieren.ch_Recherche.Checked = False
        Form_ProjektKopieren.ch_Plotboards.Checked = False
        Form_ProjektKopieren.ch_Charaktere.Checked = True
        Form_ProjektKopieren.ch_Dinge.Checked = True
        Form_ProjektKopieren.ch_Orte.Checked = True
        LastHelp_ID = GlobalHelp_ID
        ' Help context 84 is set for the copy dialog and is not restored in this handler.
        GlobalHelp_ID = 84
        Form_ProjektKopieren.ShowDialog()
    End Sub

    Private Sub menubtn_Close_Projekt_Click(sender As Object, e As EventArgs) Handles menubtn_Close_Projekt.Click, pic_Close_Projekt.Click

        Close_Projekt()
    End Sub

    ''' <summary>
    ''' Deletes the project whose ID is shown in t_PRJ_ID, then clears and hides the deletion log
    ''' box on Form_Projekt.
    ''' </summary>
    Private Sub ProjektLöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles menubtn_Delete_Project.Click

        Delete_Projekt(t_PRJ_ID.Text)
        Form_Projekt.t_ProtokollLöschung.Text = ""
        Form_Projekt.t_ProtokollLöschung.Visible = False
    End Sub

    Private Sub pic_Sicherung_Click(sender As Object, e As EventArgs) Handles menubtn_Backup_Project.Click, pic_Sicherung.Click

        Datensicherung()
    End Sub

    ''' <summary>
    ''' Runs on every change of the ID box, so the delete menu entry follows each load or close:
    ''' disabled for "0", enabled for any other text.
    ''' </summary>
    Private Sub t_PRJ_ID_TextChanged(sender As Object, e As EventArgs) Handles t_PRJ_ID.TextChanged

        If t_PRJ_ID.Text = "0" Then
            menubtn_Delete_Project.Enabled = False
        Else
            menubtn_Delete_Project.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Reopens the project whose ID is kept in the button's Tag.
    ''' </summary>
    Private Sub tsbtn_Open_LastProject_Click(sender As Object, e As EventArgs) Handles tsbtn_Open_LastProject.Click

        ' The chapter list below is loaded from t_PRJ_ID.Text, so after this call that box must
        ' already hold the loaded project's ID.
        Load_ProjektData(tsbtn_Open_LastProject.Tag)
        Form_Kapitelmanager.t_Projekttitel.Text = AKtPrjData.T01_Bezeichnung
        Form_Kapitelmanager.Left = Me.Left + 10
        Form_Kapitelmanager.Top = Me.Top + 120
        Load_Kapitelliste(t_PRJ_ID.Text, Form_Kapitelmanager.dgv_Kapitelliste, 0)
        Form_Kapitelmanager.ShowDialog()
        If Form_Manuskript.Visible Then Form_Manuskript.BringToFront()
        If Form_Export.Visible Then Form_Export.BringToFront()
    End Sub

    ''' <summary>
    ''' Starts the new-project dialog after an optional test version check.
    ''' </summary>
    Private Sub tsbtn_New_Click(sender As Object, e As EventArgs) Handles menubtn_Create_Project.Click, pic_New_Projekt.Click

        Dim SucheREC As ADODB.Recordset
        Dim found As Long
        SucheREC = New ADODB.Recordset
        If ProgramCategory = MyCategory.TESTVERSION Then
            DB_OpenForReading(False, False)
            ' found is compared with 2: a result of 1 for projects with T01_Filter = 0 lets the
            ' user continue, 2 or more shows the limit message and leaves without opening the
            ' dialog.
            found = ACC_ExecSelect("Select * from T01_Projekt where T01_Filter = 0", SucheREC)
            ' The connection is closed before any message box or dialog, so none stays open while
            ' the user decides.
            CloseDBCon()

            If found >= 2 Then
                MsgBox("In der Testversion kann nur mit EINEM eigenen Projekt gearbeitet werden!", MsgBoxStyle.OkOnly, "TESTVERSION-Limitierung")
                Exit Sub
            End If
        End If

        ' Help context 7 is set for the new-project dialog and not restored here.
        GlobalHelp_ID = 7
        ClearProjektMaske()
        Form_NeuesProjekt.t_Projekttitel.Text = ""
        Form_NeuesProjekt.ShowDialog()
    End Sub

    ''' <summary>
    ''' The map form is placed 150 pixels right of and below the desk's corner, filled by
    ''' Load_Karten and shown modelessly.
    ''' </summary>
    Private Sub tsbtn_MapMarker_Click(sender As Object, e As EventArgs) Handles tsbtn_Storyboard.Click, pic_Plans.Click

        Form_Karte.Left = Me.Left + 150
        Form_Karte.Top = Me.Top + 150
        Load_Karten()
        Form_Karte.Show()
    End Sub

    Private Sub tsbtn_System_Click(sender As Object, e As EventArgs) Handles tsbtn_Systemeinstellungen.Click, pic_Lizenz.Click

        Form_System.ShowDialog()
    End Sub

    Private Sub tsBtn_Datenbank_Click(sender As Object, e As EventArgs) Handles tsbtn_Maintenance.Click

        Form_SystemSupport.Show()
    End Sub

    Private Sub lbl_Admin_Click(sender As Object, e As EventArgs) Handles lbl_Admin.Click

        Form_SystemSupport.Show()
    End Sub

    ''' <summary>
    ''' The character list is reloaded each time the panel becomes visible, so changes made in other
    ''' forms show on reopening; hiding the panel leaves the grid as it is.
    ''' </summary>
    Private Sub btn_Charaktere_Click(sender As Object, e As EventArgs) Handles btx_Charaktere.Click

        pan_Charaktere.Visible = Not pan_Charaktere.Visible
        If pan_Charaktere.Visible Then
            Load_CharaktereListe(t_PRJ_ID.Text, dgv_Charaktere)
            dgv_Charaktere.ClearSelection()
        End If
    End Sub

    Private Sub btn_SortNumber_Charaktere_Click(sender As Object, e As EventArgs) Handles btn_SortNumber_Charaktere.Click

    End Sub

    ''' <summary>
    ''' Sort_Character flips between 0 and 1 and is passed as the ListSortDirection (0 ascending, 1
    ''' descending); starting at 0, a click sets 1, sorts descending and the button then reads
    ''' "A...Z", the direction the next click gives.
    ''' </summary>
    Private Sub btn_SortAlpha_Charaktere_Click(sender As Object, e As EventArgs) Handles btn_SortAlpha_Charaktere.Click

        If Sort_Character = 0 Then
            Sort_Character = 1
            btn_SortAlpha_Charaktere.Text = "A...Z"
        Else
            Sort_Character = 0
            btn_SortAlpha_Charaktere.Text = "Z...A"

        End If
        ' Column 1 is the sort key; column 0 holds the record IDs read in the mouse-up handler.
        dgv_Charaktere.Sort(dgv_Charaktere.Columns(1), Sort_Character)
        dgv_Charaktere.ClearSelection()
    End Sub

    ''' <summary>
    ''' Clears the character mask and removes the buttons in its button panel before showing the
    ''' form modelessly.
    ''' </summary>
    Private Sub btn_Create_Charakter_Click(sender As Object, e As EventArgs) Handles btn_Create_Charakter.Click

        Clear_CharaktereMask("")
        Form_Charaktere.pan_Buttons.Controls.Clear()
        LastHelp_ID = GlobalHelp_ID
        GlobalHelp_ID = 29
        Form_Charaktere.Show()
        ' Show returns at once, so help context 29 is replaced by the previous one right after the
        ' form appears.
        GlobalHelp_ID = LastHelp_ID

    End Sub

    ''' <summary>
    ''' Collects the column-0 IDs of all selected rows into a comma-separated list, e.g. rows with
    ''' IDs 4 and 9 give "4,9", in the order of SelectedRows.
    ''' </summary>
    Private Sub dgv_Charaktere_CellMouseUp(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgv_Charaktere.CellMouseUp

        Dim row_pos, CHA_ID As Long
        Dim DV_ID_List As String
        Dim row As DataGridViewRow
        row_pos = e.RowIndex
        CHA_ID = 0
        DV_ID_List = ""

        ' Acts only on a left click on a data row (RowIndex -1 is the header) and while StrgActive
        ' is False.
        If row_pos >= 0 And e.Button = Windows.Forms.MouseButtons.Left AndAlso StrgActive = False Then
            For Each row In dgv_Charaktere.SelectedRows
                CHA_ID = row.Cells(0).Value
                ' The comma is added only before the second and later IDs, so the list has no
                ' leading separator.
                If DV_ID_List > "" Then DV_ID_List += ","
                DV_ID_List += CHA_ID.ToString
            Next

            ' With no selected rows the list stays empty and nothing is loaded.
            If DV_ID_List > "" Then
                LastHelp_ID = GlobalHelp_ID
                GlobalHelp_ID = 29
                Load_Charaktere(DV_ID_List)
                GlobalHelp_ID = LastHelp_ID
            End If
        End If
    End Sub

    ''' <summary>
    ''' Place panel toggle; the list is reloaded on each showing, as for characters.
    ''' </summary>
    Private Sub btn_Orte_Click(sender As Object, e As EventArgs) Handles btx_Orte.Click

        pan_Orte.Visible = Not pan_Orte.Visible
        If pan_Orte.Visible Then
            Load_OrteListe(t_PRJ_ID.Text, dgv_Orte)
            dgv_Orte.ClearSelection()
        End If
    End Sub

    Private Sub btn_SortNumber_Ort_Click(sender As Object, e As EventArgs) Handles btn_SortNumber_Orte.Click

    End Sub

    ''' <summary>
    ''' Same 0/1 direction toggle as the character sort, using Sort_Orte; the button text names the
    ''' next direction.
    ''' </summary>
    Private Sub btn_SortAlpha_Ort_Click(sender As Object, e As EventArgs) Handles btn_SortAlpha_Ort.Click

        If Sort_Orte = 0 Then
            Sort_Orte = 1
            btn_SortAlpha_Ort.Text = "A-Z"
        Else
            Sort_Orte = 0
            btn_SortAlpha_Ort.Text = "Z-A"
        End If
        dgv_Orte.Sort(dgv_Orte.Columns(1), Sort_Orte)
        dgv_Orte.ClearSelection()

    End Sub

    ''' <summary>
    ''' Same ID list building as for characters, handed to Load_Orte without changing the help
    ''' context.
    ''' </summary>
    Private Sub dgv_Orte_CellMouseUp(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgv_Orte.CellMouseUp

        Dim row_pos, DV_ID As Long
        Dim DV_ID_List As String
        Dim row As DataGridViewRow

        row_pos = e.RowIndex
        DV_ID = 0
        DV_ID_List = ""

        If row_pos >= 0 And e.Button = Windows.Forms.MouseButtons.Left AndAlso StrgActive = False Then
            For Each row In dgv_Orte.SelectedRows
                DV_ID = row.Cells(0).Value
                If DV_ID_List > "" Then DV_ID_List += ","
                DV_ID_List += DV_ID.ToString
            Next

            If DV_ID_List > "" Then Load_Orte(DV_ID_List)

        End If
    End Sub

    ''' <summary>
    ''' Clears the place mask and its button panel, then shows the place form modelessly.
    ''' </summary>
    Private Sub btn_Create_Ort_Click(sender As Object, e As EventArgs) Handles btn_Create_Ort.Click

        Clear_OrteMask("")
        Form_Orte.pan_Buttons.Controls.Clear()
        Form_Orte.Show()
    End Sub

    ''' <summary>
    ''' Object panel toggle; the list is reloaded on each showing.
    ''' </summary>
    Private Sub btn_Objekte_Click(sender As Object, e As EventArgs) Handles btx_Objekte.Click

        pan_Objekte.Visible = Not pan_Objekte.Visible
        If pan_Objekte.Visible Then
            Load_ObjekteListe(t_PRJ_ID.Text, dgv_Objekte)
            dgv_Objekte.ClearSelection()
        End If
    End Sub

    Private Sub btn_SortNumber_Objekte_Click(sender As Object, e As EventArgs) Handles btn_SortNumber_Objekte.Click

    End Sub

    ''' <summary>
    ''' Direction toggle for the object grid using Sort_Objekte, sorting by column 1.
    ''' </summary>
    Private Sub btn_SortAlpha_Objekte_Click(sender As Object, e As EventArgs) Handles btn_SortAlpha_Objekte.Click

        If Sort_Objekte = 0 Then
            Sort_Objekte = 1
            btn_SortAlpha_Objekte.Text = "A-Z"
        Else
            Sort_Objekte = 0
            btn_SortAlpha_Objekte.Text = "Z-A"
        End If
        dgv_Objekte.Sort(dgv_Objekte.Columns(1), Sort_Objekte)
        dgv_Objekte.ClearSelection()
    End Sub

    ''' <summary>
    ''' Clears the object mask and its button panel, then shows the object form modelessly.
    ''' </summary>
    Private Sub btn_Create_Objekte_Click(sender As Object, e As EventArgs) Handles btn_Create_Objekt.Click

        Clear_ObjekteMask("")
        Form_Objekte.pan_Buttons.Controls.Clear()
        Form_Objekte.Show()
    End Sub

    ''' <summary>
    ''' Builds the comma-separated ID list from the selected object rows for Load_Objekte.
    ''' </summary>
    Private Sub dgv_Objekte_CellMouseUp(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgv_Objekte.CellMouseUp

        Dim row_pos, DV_ID As Long
        Dim DV_ID_List As String
        Dim row As DataGridViewRow

        row_pos = e.RowIndex
        DV_ID = 0
        DV_ID_List = ""

        If row_pos >= 0 And e.Button = Windows.Forms.MouseButtons.Left AndAlso StrgActive = False Then
            For Each row In dgv_Objekte.SelectedRows
                DV_ID = row.Cells(0).Value
                If DV_ID_List > "" Then DV_ID_List += ","
                DV_ID_List += DV_ID.ToString
            Next

            If DV_ID_List > "" Then Load_Objekte(DV_ID_List)
        End If
    End Sub

    ''' <summary>
    ''' Research panel toggle; the list is reloaded on each showing.
    ''' </summary>
    Private Sub btn_Recherche_Click(sender As Object, e As EventArgs) Handles btx_Recherche.Click

        pan_Recherche.Visible = Not pan_Recherche.Visible
        If pan_Recherche.Visible Then
            Load_RecherchenListe(t_PRJ_ID.Text, dgv_Recherche)
            dgv_Recherche.ClearSelection()
        End If
    End Sub

    ''' <summary>
    ''' Direction toggle for the research grid using Sort_Recherche.
    ''' </summary>
    Private Sub btn_SortAlpha_Recherche_Click(sender As Object, e As EventArgs) Handles btn_SortAlpha_Recherche.Click


        If Sort_Recherche = 0 Then
            Sort_Recherche = 1
            btn_SortAlpha_Recherche.Text = "A-Z"
        Else
            Sort_Recherche = 0
            btn_SortAlpha_Recherche.Text = "Z-A"
        End If
        dgv_Recherche.Sort(dgv_Recherche.Columns(1), Sort_Recherche)
        dgv_Recherche.ClearSelection()

    End Sub

    ''' <summary>
    ''' Clears the research mask and shows the research form modelessly.
    ''' </summary>
    Private Sub btn_Create_Recherche_Click(sender As Object, e As EventArgs) Handles btn_Create_Recherche.Click

        Clear_RechercheMask()
        Form_Recherche.Show()

    End Sub

    ''' <summary>
    ''' Builds the comma-separated ID list from the selected research rows for Load_Recherchen.
    ''' </summary>
    Private Sub dgv_Recherche_CellMouseUp(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgv_Recherche.CellMouseUp

        Dim row_pos, DV_ID As Long
        Dim DV_ID_List As String
        Dim row As DataGridViewRow

        row_pos = e.RowIndex
        DV_ID = 0
        DV_ID_List = ""

        If row_pos >= 0 And e.Button = Windows.Forms.MouseButtons.Left AndAlso StrgActive = False Then
            For Each row In dgv_Recherche.SelectedRows
                DV_ID = row.Cells(0).Value
                If DV_ID_List > "" Then DV_ID_List += ","
                DV_ID_List += DV_ID.ToString
            Next

            If DV_ID_List > "" Then Load_Recherchen(DV_ID_List)
        End If
    End Sub

    ''' <summary>
    ''' Needs an open project; a project without a calendar is offered one, and the year overview
    ''' opens only once t_CAL_ID holds an ID.
    ''' </summary>
    Private Sub tsbtn_Kalender_Click(sender As Object, e As EventArgs) Handles tsbtn_Kalender.Click, pic_Kalender.Click

        If t_PRJ_ID.Text = "0" Then
            MsgBox("Du hast noch kein Projekt ausgewählt", MsgBoxStyle.Information, " + INFORMATION + ")
        Else
            ' "0" in the calendar ID box marks a project without a calendar.
            If t_CAL_ID.Text = "0" Then '-- noch kein Kalender für dieses Projekt vorhanden?

                If MsgBox("Für dieses Projekt wurde noch kein Kalender angelegt. Möchtest Du das jetzt tun?", MsgBoxStyle.YesNo, "Sicherheitsnachfrage") = MsgBoxResult.Yes Then
                    Clear_KalenderNeu()
                    Form_Kalender.ShowDialog() '-- neuen Kalender anlegen
                    ' Checked again after the modal calendar form: still "0" means no calendar was
                    ' created, so the overview is not opened.
                    If t_CAL_ID.Text = "0" Then Exit Sub
                Else
                    Exit Sub
                End If
            Else
                Select Case ProgramCategory
                Case MyCategory.SCHRIFTSTELLERIN
                Case Else
                End Select
            End If
            Load_Jahresübersicht(t_CAL_ID.Text, 0)
        End If
    End Sub

    ''' <summary>
    ''' Prepares an empty calendar mask and shows the calendar form modelessly, unlike the modal
    ''' call in the calendar button handler.
    ''' </summary>
    Private Sub btn_Create_Kalender_Click(sender As Object, e As EventArgs)

        Clear_KalenderNeu()
        Form_Kalender.Show()
    End Sub

    ''' <summary>
    ''' Needs an open project; the plot maker opens when Load_Plotboards returns 1.
    ''' </summary>
    Private Sub pic_Plotmaker_Click(sender As Object, e As EventArgs) Handles pic_Plotmaker.Click

        If t_PRJ_ID.Text = "0" Then
            MsgBox("Du hast noch kein Projekt ausgewählt", MsgBoxStyle.Information, " + INFORMATION + ")
        Else
            ' On a result of 0 the boards are loaded a second time and the form opens only if that
            ' call returns 1; other results open nothing.
            Select Case Load_Plotboards(t_PRJ_ID.Text)
            Case 0

                Select Case Load_Plotboards(t_PRJ_ID.Text)
                Case 1
                    Form_Plotmaker.Show()
                End Select

            Case 1
                Form_Plotmaker.Show()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Opens the timeline for the current project once both a project and a calendar exist.
    ''' </summary>
    Private Sub pic_Zeitstrahl_Click(sender As Object, e As EventArgs) Handles pic_Zeitstrahl.Click

        Dim CAL As Long
        ' The text is converted to a number before the project check, so t_CAL_ID must hold
        ' numeric text even when no project is open.
        CAL = t_CAL_ID.Text
        If t_PRJ_ID.Text = "0" Then
            MsgBox("Du hast noch kein Projekt ausgewählt", MsgBoxStyle.Information, " + INFORMATION + ")
        Else
            If CAL = 0 Then
                MsgBox("Für dieses Projekt wurde noch kein Kalender angelegt.", MsgBoxStyle.Information, "Kalender fehlt")
            Else
                Select Case ProgramCategory
                Case MyCategory.SCHRIFTSTELLERIN
                Case Else
                End Select
                ' The timeline receives the project ID, the calendar's start read from field
                ' T04_Beginn of its T04_Kalender record, and the calendar ID.
                Load_Zeitstrahl(t_PRJ_ID.Text, GetDBTableValue("T04_Kalender", t_CAL_ID.Text, "T04_Beginn"), CAL)
            End If
        End If
    End Sub

    ''' <summary>
    ''' World panel toggle; the list is reloaded on each showing.
    ''' </summary>
    Private Sub btn_Welt_Click(sender As Object, e As EventArgs) Handles bxx_Welt.Click

        pan_Welt.Visible = Not pan_Welt.Visible
        If pan_Welt.Visible Then
            Load_WeltListe(t_PRJ_ID.Text, dgv_Welt)
            dgv_Welt.ClearSelection()
        End If
    End Sub

    Private Sub btn_SortNumber_Welt_Click(sender As Object, e As EventArgs) Handles btn_SortNumber_Welt.Click

    End Sub

    ''' <summary>
    ''' Direction toggle for the world grid using Sort_Welt, sorting by column 1.
    ''' </summary>
    Private Sub btn_SortAlpha_Welt_Click(sender As Object, e As EventArgs) Handles btn_SortAlpha_Welt.Click

        If Sort_Welt = 0 Then
            Sort_Welt = 1
            btn_SortAlpha_Welt.Text = "A-Z"
        Else
            Sort_Welt = 0
            btn_SortAlpha_Welt.Text = "Z-A"
        End If
        dgv_Welt.Sort(dgv_Welt.Columns(1), Sort_Welt)

    End Sub

    ''' <summary>
    ''' Clears the world mask and its button panel, then shows the world form modelessly.
    ''' </summary>
    Private Sub btn_Create_Welt_Click(sender As Object, e As EventArgs) Handles btn_Create_Welt.Click

        Clear_Welt_Mask()
        Form_Welt.pan_Buttons.Controls.Clear()
        Form_Welt.Show()
    End Sub

    ''' <summary>
    ''' Builds the comma-separated ID list from the selected world rows for Load_Welt.
    ''' </summary>
    Private Sub dgv_Welt_CellMouseUp(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgv_Welt.CellMouseUp

        Dim row_pos, DV_ID As Long
        Dim DV_ID_List As String
        Dim row As DataGridViewRow

        row_pos = e.RowIndex
        DV_ID = 0
        DV_ID_List = ""

        If row_pos >= 0 And e.Button = Windows.Forms.MouseButtons.Left AndAlso StrgActive = False Then
            For Each row In dgv_Welt.SelectedRows
                DV_ID = row.Cells(0).Value
                If DV_ID_List > "" Then DV_ID_List += ","
                DV_ID_List += DV_ID.ToString
            Next

            If DV_ID_List > "" Then Load_Welt(DV_ID_List)
        End If
    End Sub

    ''' <summary>
    ''' Converts the screen mouse position into client coordinates of the panel that raised the
    ''' event.
    ''' </summary>
    Public Sub Handle_VPanel_MouseMove(sender As Object, e As MouseEventArgs)

        Dim P As Point
        Dim x, y As Long

        P = CType(sender, Panel).PointToClient(New Point(MousePosition.X, MousePosition.Y))
        x = P.X
        y = P.Y

    End Sub

    ''' <summary>
    ''' Starts dragging a note: its panel is hidden and a floating NotizForm copy of the same size
    ''' and place takes its role until mouse-up.
    ''' </summary>
    Public Sub Handle_VPanel_MouseDown(sender As Object, e As MouseEventArgs)

        Dim VPanel As Panel

        ' Ignored while a drag runs or the floating form is already shown, so only one note is in
        ' flight.
        If Drag_Notiz = False And NotizForm.Visible = False Then

            VPanel = CType(sender, Panel)
            ' The panel's text box becomes AktTB for left and right clicks alike.
            AktTB = VPanel.Controls("Notiztext")

            ' NoMove2D is set by Handle_NotizPanel_MouseMove when the pointer is in the panel's
            ' top strip, so only a press there starts a drag.
            If e.Button = Windows.Forms.MouseButtons.Left AndAlso Me.Cursor = Cursors.NoMove2D Then

                VPanel.Visible = False
                With NotizForm
                    ' The panel location is in the desk's client coordinates; PointToScreen turns
                    ' it into screen coordinates for the top-level form.
                    .Location = Me.PointToScreen(VPanel.Location)
                    .Width = VPanel.Width
                    .Height = VPanel.Height
                    ' The Tag links the floating form back to its panel, which
                    ' Handle_NotizForm_MouseUp reads to update and show it.
                    .Tag = VPanel
                    ' With Fill docking the text box keeps 30 pixels free at the top and 10 on the
                    ' other sides, leaving a margin around it.
                    .Padding = New Padding(10, 30, 10, 10)
                    Dim vTB As TextBox
                    vTB = .Controls("Notiztext")
                    vTB.Text = AktTB.Text
                    vTB.Tag = AktTB.Tag
                    vTB.Dock = DockStyle.Fill
                    .ControlBox = False
                    .ShowInTaskbar = False
                    .StartPosition = FormStartPosition.Manual
                    .Width = VPanel.Width
                    .Height = VPanel.Height
                    .FormBorderStyle = FormBorderStyle.FixedSingle
                    .AutoSize = False
                    .BackgroundImage = VPanel.BackgroundImage
                    .BackColor = VPanel.BackColor
                    ' The copy is drawn translucent and above other windows while it moves.
                    .Opacity = 0.7
                    .TopMost = True
                    ' The grab offset inside the panel is kept so the form moves with the pointer
                    ' without jumping.
                    Notiz_DX = e.X
                    Notiz_DY = e.Y
                    .Show()
                    .Focus()
                    ' The Hand cursor is the signal Handle_NotizForm_MouseDown checks before a
                    ' drag may begin.
                    .Cursor = Cursors.Hand

                End With

            ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
                ' A right click records the panel as AktMM.
                AktMM = CType(sender, Panel)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Arms the drag only when the floating form shows the Hand cursor set in
    ''' Handle_VPanel_MouseDown.
    ''' </summary>
    Public Sub Handle_NotizForm_MouseDown(sender As Object, e As MouseEventArgs)

        If Not NotizForm.Cursor = Cursors.Hand Then Exit Sub

        Drag_Notiz = True
        Notiz_DX = e.X ' die DeltaX & Y vom Mousezeiger zur linken oberen Ecke des Panels korrigieren
        Notiz_DY = e.Y

    End Sub

    ''' <summary>
    ''' Moves the floating note with the pointer while armed and the left button is held, keeping it
    ''' inside a margin of the desk window.
    ''' </summary>
    Public Sub Handle_NotizForm_MouseMove(sender As Object, e As MouseEventArgs)

        Dim P As Point
        Dim x, y As Integer
        Dim LimitLO_X As Integer
        Dim LimitRU_X As Integer
        Dim LimitLO_Y As Integer
        Dim LimitRU_Y As Integer
        Dim neuleft, neutop As Integer

        P = NotizForm.PointToClient(New Point(MousePosition.X, MousePosition.Y))
        x = P.X
        y = P.Y

        ' New position is pointer minus grab offset; e.g. with desk Left 100 and Width 1000 and a
        ' note 300 wide, a left edge is taken only if above 232 and below 668.
        If Drag_Notiz And MouseButtons = Windows.Forms.MouseButtons.Left Then

            x = MousePosition.X
            y = MousePosition.Y

            ' Limits are screen coordinates: 132 pixels in from each side, 40 below the desk's top
            ' and 5 above its bottom.
            LimitLO_X = Me.Left + 132
            LimitRU_X = Me.Left + Me.Width - 132
            LimitLO_Y = Me.Top + 40
            LimitRU_Y = Me.Top + Me.Height - 5

            neuleft = x - Notiz_DX
            neutop = y - Notiz_DY

            ' Each axis is checked separately; a move that would cross a limit leaves that axis
            ' where it was instead of clamping it.
            If neuleft > LimitLO_X And neuleft + NotizForm.Width < LimitRU_X Then NotizForm.Left = x - Notiz_DX
            If neutop > LimitLO_Y And neutop + NotizForm.Height < LimitRU_Y Then NotizForm.Top = y - Notiz_DY

        End If
    End Sub

    ''' <summary>
    ''' Drops the floating note: its panel is placed under the pointer, kept within the desk, its
    ''' position stored, its text taken over and the panel shown again.
    ''' </summary>
    Public Sub Handle_NotizForm_MouseUp(sender As Object, e As MouseEventArgs)

        Dim vForm As Form
        Dim vP As Panel
        Dim vTB, NotizTB As TextBox
        Dim P As Point
        Dim LimitLO_X As Integer
        Dim LimitRU_X As Integer
        Dim LimitLO_Y As Integer
        Dim LimitRU_Y As Integer

        vForm = CType(sender, Form)

        vTB = vForm.Controls("Notiztext")

        ' The Tag holds the panel set in Handle_VPanel_MouseDown, so the form must have been
        ' opened there.
        vP = vForm.Tag
        NotizTB = vP.Controls("Notiztext")
        ' Pointer in desk client coordinates minus the grab offset gives the panel's top-left
        ' corner.
        P = Me.PointToClient(New Point(MousePosition.X, MousePosition.Y))
        vP.Left = P.X - Notiz_DX
        vP.Top = P.Y - Notiz_DY
        LimitLO_X = 132
        LimitRU_X = Me.Width - 150

        LimitLO_Y = 10
        LimitRU_Y = Me.Height - 40

        ' Clamp: left at least 132, top at least 10, right edge at most Width - 150; e.g. with
        ' Width 1200 a 300-wide panel at left 900 is moved to 750.
        If vP.Left < LimitLO_X Then vP.Left = LimitLO_X
        If vP.Top < LimitLO_Y Then vP.Top = LimitLO_Y
        If vP.Left + vP.Width > LimitRU_X Then vP.Left = LimitRU_X - vP.Width
        ' A top below Height - 40 moves the panel to Height - 40 minus its own height.
        If vP.Top > LimitRU_Y Then vP.Top = LimitRU_Y - vP.Height
        vForm.Hide()
        Drag_Notiz = False
        Zoom_Notiz = False

        ' The clamped position is written to the T09_Notiz row whose key is the panel's Tag.
        DB_OpenForWriting(False)
        SetDBTableValues("T09_Notiz", vP.Tag, "T09_PosX", vP.Left, "T09_PosY", vP.Top)
        CloseDBCon()

        ' Text edited in the floating box is copied back to the panel's text box.
        NotizTB.Text = vTB.Text

        vP.Visible = True
        vP.BringToFront()

    End Sub

    ''' <summary>
    ''' Left press with the resize cursor starts a resize from the current screen pointer; right
    ''' press makes the panel's first child the active text box.
    ''' </summary>
    Public Sub Handle_NotizPanel_MouseDown(sender As Object, e As MouseEventArgs)

        Dim P As Panel

        P = CType(sender, Panel)

        If e.Button = Windows.Forms.MouseButtons.Left AndAlso Me.Cursor = Cursors.SizeNWSE Then
            Zoom_Notiz = True
            LastPos.X = MousePosition.X
            LastPos.Y = MousePosition.Y
        End If

        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' The cast requires the panel's first control to be a TextBox.
            AktTB = CType(P.Controls(0), TextBox)
        End If

    End Sub

    ''' <summary>
    ''' Resizes a note while Zoom_Notiz is set; otherwise sets the desk cursor that tells the
    ''' mouse-down handlers which mode a press starts.
    ''' </summary>
    Public Sub Handle_NotizPanel_MouseMove(sender As Object, e As MouseEventArgs)

        Dim vPanel As Panel
        Dim MPos As Point
        Dim y, x As Integer
        Dim lLo_X, lLo_Y, lRu_X, lRu_Y As Long

        vPanel = CType(sender, Panel)
        MPos = MousePosition
        x = MPos.X
        y = MPos.Y

        ' Growth is the pointer movement since the last event, and LastPos is updated per axis so
        ' the next delta starts from here.
        If Zoom_Notiz Then

            If LastPos.X <> x Then
                ' Width stays within 200 to 500 and height within 100 to 500; e.g. width 480 with
                ' the pointer 30 pixels further right gives 510, clamped to 500.
                vPanel.Width = Math.Max(200, Math.Min(500, vPanel.Width + (x - LastPos.X)))
                LastPos.X = x
            End If

            If LastPos.Y <> y Then
                vPanel.Height = Math.Max(100, Math.Min(500, vPanel.Height + (y - LastPos.Y)))
                LastPos.Y = y
            End If


        Else

            ' The panel's rectangle in screen coordinates: desk outer position plus panel offset,
            ' with FormTitleHeight added vertically because Me.Top is the window's outer edge.
            lLo_X = Me.Left + vPanel.Left
            lRu_X = lLo_X + vPanel.Width
            ' The drag zone is the top 40 pixels of the panel.
            lLo_Y = Me.Top + vPanel.Top + FormTitleHeight
            lRu_Y = lLo_Y + 40

            ' Mouse moves reach this handler only over the panel, so being within 5 pixels of its
            ' right and bottom edges means the bottom-right corner; the cursor is left unchanged
            ' outside both zones.
            If x > lRu_X - 5 And y > lLo_Y + vPanel.Height - 5 Then
                Me.Cursor = Cursors.SizeNWSE
            ElseIf x > lLo_X And x < lRu_X And y > lLo_Y And y < lRu_Y Then
                Me.Cursor = Cursors.NoMove2D
            End If

        End If

    End Sub


End Class
