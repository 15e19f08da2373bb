' Runs the day view of the appointment calendar. On load it scrolls the hour panel to the control
' named Hour06, registers a scroll message filter for that panel and sets the form height from the
' screen height. Closing removes the filter. Clicking an empty time slot pre-fills Form_Ereignis
' as a new event, and clicking an existing event loads it through Load_Ereignis. Either way the
' event form opens modally and the day is then reloaded for the chosen start date. GlobalHelp_ID
' is saved in LastHelp_ID and restored around help pages and dialogs.
Imports Seite_1.BRINENEX_Tools.Forms

Partial Public Class Form_Terminkalender
    Private StdHöhe As Integer = 20
    ''' <summary>
    ''' Passed by reference-free value, together with ZoomBorder and a direction of +1 or -1, to
    ''' S1_SystemFunctions.Form_Resize_DPI by the Ctrl+PageUp/PageDown handler.
    ''' </summary>
    Public ZoomSteps As Integer = 0
    Public ZoomBorder As Single = 10
    ''' <summary>
    ''' Created in Load for pan_Uhrzeiten and added application-wide, so it must be removed in
    ''' Closing or it keeps filtering messages after this form is gone.
    ''' </summary>
    Dim TagesKalender_Filter As BRINENEX_Tools.Forms.ScrollPanelMessageFilter

#Region " -- Form_Tagesansicht "

    Private Sub Form_Terminkalender_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim Screenhight As Double
        Screenhight = My.Computer.Screen.Bounds.Height

        pan_Uhrzeiten.VerticalScroll.Enabled = True
        pan_Uhrzeiten.ScrollControlIntoView(pan_Uhrzeiten.Controls.Item("Hour06"))

        TagesKalender_Filter = New BRINENEX_Tools.Forms.ScrollPanelMessageFilter(pan_Uhrzeiten)
        Application.AddMessageFilter(TagesKalender_Filter)

        ' Screens under 1080 pixels tall, e.g. 900, get a 733-pixel form; 1080 or more get 913.
        If Screenhight < 1080 Then
            Me.Height = 733
        Else
            Me.Height = 913
        End If

    End Sub

    Private Sub Form_Terminkalender_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        Application.RemoveMessageFilter(TagesKalender_Filter)

        Form_Jahresübersicht.BringToFront()

    End Sub

    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        S1_SystemFunctions.ChangeActiveWindow(e.KeyCode)

        ' ChangeActiveWindow sees every key first; zooming only happens when the sender is the
        ' form itself, whose name starts with "Form".
        If Strings.Left(DirectCast(sender, Control).Name, 4) = "Form" Then

            If My.Computer.Keyboard.CtrlKeyDown = True Then

                Select Case e.KeyCode

                    Case Keys.PageDown
                        S1_SystemFunctions.Form_Resize_DPI(Me, ZoomSteps, ZoomBorder, -1)

                    Case Keys.PageUp
                        S1_SystemFunctions.Form_Resize_DPI(Me, ZoomSteps, ZoomBorder, 1)

                End Select

            End If

        End If

    End Sub

    Private Sub Form_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

        If e.KeyChar = ChrW(Keys.Escape) Then Me.Close()

    End Sub

    Private Sub Form_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles MyBase.HelpRequested

        ' The current help id is kept in LastHelp_ID and written back after the help form is
        ' shown, so opening help leaves GlobalHelp_ID as it was.
        LastHelp_ID = GlobalHelp_ID
        EC_Hilfe.LoadHelpPage(41, True, False)
        Form_Hilfe.Show()
        GlobalHelp_ID = LastHelp_ID

    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As System.EventArgs) Handles btn_Cancel.Click

        Me.Close()

    End Sub

    Private Sub Form_LocationChanged(sender As Object, e As System.EventArgs) Handles MyBase.LocationChanged

        WinPos_Terminkalender = Me.Location

    End Sub

    ''' <summary>
    ''' Has no Handles clause and is also called from the context menu; the sender's Tag must hold a
    ''' ty_Timeslot.
    ''' </summary>
    Public Sub pan_Zeitraum_Click(sender As Object, e As System.EventArgs)

        Dim Timeslot As New S1_Kalender.ty_Timeslot

        Timeslot = CType(DirectCast(sender, Panel).Tag, S1_Kalender.ty_Timeslot)

        ' Refers to the default Form_Ereignis instance, so setting NewEreignis to Nothing at the
        ' end only clears this local reference.
        Dim NewEreignis As Form_Ereignis = Form_Ereignis
        EreignisLoading = True
        Clear_EreignisMask("")
        NewEreignis.Left = Me.Left + 340
        NewEreignis.Top = Me.Top + 60
        NewEreignis.Text = "Neues Ereignis anlegen"
        NewEreignis.dt_StartDatum.Value = dt_Kalendertag.Value
        NewEreignis.dt_EndDatum.Value = dt_Kalendertag.Value
        ' Start and end hour both use the slot's Stunde as list index; the end minute takes index
        ' 30 of cb_MinuteBis.
        NewEreignis.cb_ZeitVon.SelectedIndex = Timeslot.Stunde
        NewEreignis.cb_MinuteVon.SelectedIndex = 0
        NewEreignis.cb_ZeitBis.SelectedIndex = Timeslot.Stunde
        NewEreignis.cb_MinuteBis.SelectedIndex = 30
        LastHelp_ID = GlobalHelp_ID
        ' Help id 48 applies while the event dialog is open and is restored once it closes.
        GlobalHelp_ID = 48
        EreignisLoading = False
        NewEreignis.btn_Delete_Ereignis.Enabled = False
        NewEreignis.btn_Save_Ereignis.Tag = 0
        ' Show makes the form and its grids live so selections and buttons can be adjusted; Hide
        ' follows because ShowDialog throws on a form that is already visible.
        If NewEreignis.Visible = False Then
            Load_AuswahllistenBeteiligte()
            NewEreignis.Show()
            NewEreignis.dgv_Charaktere.ClearSelection()
            NewEreignis.dgv_Orte.ClearSelection()
            NewEreignis.dgv_Kapitelliste.ClearSelection()
            NewEreignis.btn_Select.Visible = False
            NewEreignis.btn_Delete_Ereignis.Visible = False
            NewEreignis.Hide()
            NewEreignis.ShowDialog()
        End If
        ' Reloads with the dialog's start date, which the user may have changed.
        Load_Terminkalender(NewEreignis.dt_StartDatum.Value)
        GlobalHelp_ID = LastHelp_ID
        NewEreignis = Nothing

    End Sub

    Private Sub btn_Save_Kalendertag_Click(sender As Object, e As System.EventArgs) Handles btn_Save_Kalendertag.Click

        Save_Terminkalender()
        ' Resets the change marker that t_Beschreibung sets to 1; Hide rather than Close means the
        ' Closing handler and its filter removal do not run here.
        btn_Save_Kalendertag.Tag = 0
        Me.Hide()

    End Sub

    Private Sub t_Beschreibung_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_Beschreibung.TextChanged

        btn_Save_Kalendertag.Tag = 1

    End Sub

    Private Sub dt_Kalendertag_ValueChanged(sender As Object, e As System.EventArgs) Handles dt_Kalendertag.ValueChanged

        Dim Updated_Terminkalender As DateTimePicker = DirectCast(sender, DateTimePicker)

        ' Skips reloading while TerminkalenderLoading is set.
        If TerminkalenderLoading = True Then Exit Sub

        Load_Terminkalender(Updated_Terminkalender.Value)

    End Sub

    Public Sub Termine_Click(sender As Object, e As System.EventArgs)

        Dim Timeslot As S1_Kalender.ty_Ereignis
        ' The first three letters of the sender's name pick the control type; any other prefix
        ' leaves Timeslot at its default, and that is still passed to Load_Ereignis.
        Dim ObjName As String = Strings.Left(DirectCast(sender, Control).Name, 3)

        Select Case ObjName
            Case "pan"
                Timeslot = CType(DirectCast(sender, Panel).Tag, S1_Kalender.ty_Ereignis)
            Case "icn"
                Timeslot = CType(DirectCast(sender, PictureBox).Tag, S1_Kalender.ty_Ereignis)
            Case "lbl"
                Timeslot = CType(DirectCast(sender, Label).Tag, S1_Kalender.ty_Ereignis)
        End Select

        ' Nothing opens when the event cannot be loaded.
        If Load_Ereignis(Timeslot) = False Then Exit Sub

        Form_Ereignis.Location = WinPos_Ereignis
        Form_Ereignis.Show()
        Form_Ereignis.dgv_Beteiligte.ClearSelection()
        Form_Ereignis.dgv_Kapitel.ClearSelection()
        Form_Ereignis.t_EreignisOrt.SelectionLength = 0
        Form_Ereignis.Hide()
        Form_Ereignis.ShowDialog()
        Load_Terminkalender(Form_Ereignis.dt_StartDatum.Value)


    End Sub

    Private Sub tsbtn_Create_Ereignis_Click(sender As Object, e As System.EventArgs) Handles tsbtn_Create_Ereignis.Click

        ' Only a control whose Tag is a time slot, an empty slot, can create an event from the
        ' context menu.
        If TypeOf cm_Termine.SourceControl.Tag Is S1_Kalender.ty_Timeslot Then pan_Zeitraum_Click(cm_Termine.SourceControl, e)

    End Sub

    Private Sub tsbtn_Delete_Ereignis_Click(sender As Object, e As System.EventArgs) Handles tsbtn_Delete_Ereignis.Click

        ' Only controls tagged with an event can delete; both the event and loop references are
        ' passed, then the current day is redrawn.
        If TypeOf cm_Termine.SourceControl.Tag Is S1_Kalender.ty_Ereignis Then
            Dim Ereignis As S1_Kalender.ty_Ereignis = CType(cm_Termine.SourceControl.Tag, S1_Kalender.ty_Ereignis)
            Delete_Ereignis(Ereignis.T05EreignisRef, Ereignis.T06LoopRef)
            Load_Terminkalender(dt_Kalendertag.Value)
        End If

    End Sub

    Private Sub btn_Delete_Ereignisse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Delete_Ereignisse.Click

        NotImplemented("Löschen aller Termine eines Tages")

    End Sub

    Private Sub Tipps_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_Hilfe.Click, lbl_LeeresFeld.Click

        Dim Tipp As Label = DirectCast(sender, Label)
        LastHelp_ID = GlobalHelp_ID

        Select Case Tipp.Name
            Case "lbl_LeeresFeld"
                EC_Hilfe.LoadHelpPage(55, True, False)
            Case "lbl_Hilfe"
                EC_Hilfe.LoadHelpPage(41, True, False)
        End Select

        Form_Hilfe.Show()
        GlobalHelp_ID = LastHelp_ID

    End Sub

    Private Sub Tipps_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_LeeresFeld.MouseEnter

        ' Sets the whole form's cursor, restored to an arrow on MouseLeave.
        Me.Cursor = Cursors.Hand

    End Sub

    Private Sub Tipps_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_LeeresFeld.MouseLeave

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub pic_Zeitstrahl_Click(sender As Object, e As System.EventArgs) Handles pic_Zeitstrahl.Click

        ' Opens the timeline for the project id shown on Form_Schreibtisch and the displayed day,
        ' with 0L as third argument.
        Load_Zeitstrahl(Form_Schreibtisch.t_PRJ_ID.Text, dt_Kalendertag.Value, 0L)

    End Sub

#End Region

End Class
