' Runs the main desk window from start to close. At load it checks for an update and the startup
' options, restores the window size and position from row 1 of T00_System, sets up spell checking
' with a user dictionary, and registers one scroll message filter for each of the five card grids.
' It then opens the last project and builds the note text box. While the window is open, resizing
' and changes into or out of the maximized state rebuild the project-dependent controls and the
' background, the latter through a one-shot timer. On closing it removes the filters, offers to
' save changed chapters and open dialogs, then writes the window bounds, colour and background
' path back to T00_System and saves the user dictionary.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports NorvoZo
Imports NorvoZo.Proofing
Imports System.Globalization

Partial Public Class Form_Schreibtisch
    Inherits System.Windows.Forms.Form

    '*****************************************************
    ' ---  Tastaturbefehle auswerten
    '*****************************************************
    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Only the key code is passed on, so modifier keys play no part here. e.Handled stays
        ' False, so the key also goes on to normal processing.
        ChangeActiveWindow(e.KeyCode)

    End Sub

    '*****************************************************
    ' ---  Programmstart ausführen
    '*****************************************************
    Private Sub Form_Schreibtisch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                                                                    Handles MyBase.Load

        ' DB_Name later takes the fixed font family for the note text box. Font_Size and
        ' Font_Style are read from T00_System just before the box is built.
        Dim DB_Name As String = ""
        Dim Font_Size As Byte
        Dim Font_Style As Byte

        '-----------------------------------------------------
        ' Produktionslizenz anmelden
        '-----------------------------------------------------
        ComponentPro.Licensing.Common.LicenseManager.SetLicenseKey("YOUR-COMPONENTPRO-LICENSE-KEY")
        ' A trial licence only triggers this warning, and start-up continues.
        If ComponentPro.Licensing.Common.LicenseManager.IsTrial Then
            MsgBox("ACHTUNG: Verwendet eine ComponentPro-SFTP-Testversion !!")
        End If

        '-----------------------------------------------------
        ' neue Programmversion???
        '-----------------------------------------------------
        If UpdateAvailable() Then
            End

        '-----------------------------------------------------
        ' Programm starten - Optionen und Einstellungen prüfen
        '-----------------------------------------------------
        ElseIf ProgrammStart() < 0 Then
            ' The update check runs first. If an update is available, End stops the program at
            ' once. If ProgrammStart returns a negative value, start-up is aborted. Exit Sub is
            ' needed because Application.Exit returns to this handler and would not stop the setup
            ' below from running.
            Application.Exit()
            Exit Sub
        End If

        '-----------------------------------------------------
        ' Datenbank öffnen und Daten laden 
        '-----------------------------------------------------
        DB_OpenForReading(False, False)


        '-----------------------------------------------------
        ' Formular positionieren
        '-----------------------------------------------------
        If S1Reset Then
            ' Centres the window on the primary working area. "/" yields a Double and CInt rounds
            ' half to even, so (1920 - 1201) / 2 = 359.5 becomes 360, and a 1040-high area with an
            ' 800-high form gives Top 120.
            Me.Left = CInt((My.Computer.Screen.WorkingArea.Width - Me.Width) / 2)
            Me.Top = CInt((My.Computer.Screen.WorkingArea.Height - Me.Height) / 2)
        Else
            ' Otherwise size and position come from the same four T00_System fields that the
            ' Closing handler writes from DeskBounds, so the window reopens where it was last
            ' closed.
            Me.Width = CInt(GetDBTableValue("T00_System", 1, "T00_DeskSizeX"))
            Me.Height = CInt(GetDBTableValue("T00_System", 1, "T00_DeskSizeY"))
            Me.Left = CInt(GetDBTableValue("T00_System", 1, "T00_DeskPosX"))
            Me.Top = CInt(GetDBTableValue("T00_System", 1, "T00_DeskPosY"))
        End If

        ' The connection is closed after the geometry is read. A second short session below reads
        ' the note font settings.
        CloseDBCon()

        ' Startphase is cleared once the geometry is applied. Everything below, including loading
        ' the last project, runs with it False.
        Startphase = False

        '-----------------------------------------------------
        ' Rechtschreibprüfung aktivieren
        '-----------------------------------------------------
        Try
            ' Setting the main dictionary can throw. The error number and text are shown, and
            ' start-up continues without that language.
            TxSpellCheck.Language = "de_DE_frami.dic"
        Catch
            MsgBox("Fehler " & Err.Number.ToString & ": " & Err.Description,
           , "Initialisierung der Rechtschreibprüfung")
        End Try

        '-----------------------------------------------------
        ' Benutzer-Worterbuch nach Windows- und App-Ordner
        '-----------------------------------------------------
        Dim UserFileInfo As IO.FileInfo
        ' On first run the user dictionary file is created with a single header line naming its
        ' character set, so the UserDictionary constructor below always gets an existing file.
        Dim swt_Text As IO.StreamWriter

        UserFileInfo = New IO.FileInfo(UserDicPath)
        If Not (UserFileInfo.Exists) Then
            swt_Text = UserFileInfo.CreateText()
            swt_Text.WriteLine("SET iso-8859-1")
            swt_Text.Close()
            MsgBox("Das Benutzer-Wörterbuch wurde neu angelegt." & vbNewLine & UserDicPath, MsgBoxStyle.Information, " + INFORMATION + ")
        End If
        ' The user dictionary is editable and is used for both checking and suggestions. Its
        ' culture is the current UI culture, not the German main dictionary set above.
        UserDic = New NorvoZo.Proofing.UserDictionary(UserDicPath)
        UserDic.Name = "Mein Wörterbuch"
        UserDic.IsSpellCheckingEnabled = True
        UserDic.IsEditable = True
        UserDic.IsGetSuggestionsEnabled = True
        UserDic.Language = CultureInfo.CurrentCulture
        ' Add returns a negative value when the dictionary could not be integrated. That case is
        ' only reported, and start-up goes on.
        If TxSpellCheck.Dictionaries.Add(UserDic) < 0 Then
            MsgBox("Integration des Benutzerwörterbuches ist fehlgeschlagen.", MsgBoxStyle.Information, " + INFORMATION + ")
        End If

        '-----------------------------------------------------
        ' Lernmodus für Rechtschreibprüfung deaktivieren
        '-----------------------------------------------------
        Lernmodus = False

        '-----------------------------------------------------
        ' Hilfe ein- oder ausschalten
        '-----------------------------------------------------
        Call ShowTippsInForms()

        '-----------------------------------------------------
        ' Hintergrundbild erzeugen
        '-----------------------------------------------------
        Call Set_DefaultBackground()

        '-----------------------------------------------------
        ' Farbeinstellungen der Oberfläche setzen
        '-----------------------------------------------------
        Call Set_GUI_SystemColors()

        '-----------------------------------------------------
        ' GUI-Komponenten einstellen
        '-----------------------------------------------------
        Set_ProjektDataFunctions(False)

        '-----------------------------------------------------
        ' Notizen im Schreibtisch anzeigen
        '-----------------------------------------------------
        Call Load_Notizen(0, 0)

        '-----------------------------------------------------
        ' Projekt-ID nur im Admin-Modus anzeigen
        '-----------------------------------------------------
        t_PRJ_ID.Visible = AdminMode

        '-----------------------------------------------------
        ' Scrollbutton im Karteireiter Charaktere und Filter einstellen
        '-----------------------------------------------------
        DGV_Charaktere_Filter = New BRINENEX_Tools.Forms.ScrollPanelMessageFilter(dgv_Charaktere)
        ' Each grid gets its own filter, registered for the whole application. The Closing handler
        ' removes these same five filter fields and adds them back if closing is cancelled, so the
        ' fields must stay assigned while the form lives.
        Application.AddMessageFilter(DGV_Charaktere_Filter)
        dgv_Charaktere.BackgroundColor = Col_Charaktere

        DGV_Orte_Filter = New BRINENEX_Tools.Forms.ScrollPanelMessageFilter(dgv_Orte)
        Application.AddMessageFilter(DGV_Orte_Filter)
        dgv_Orte.BackgroundColor = Col_Orte

        DGV_Objekte_Filter = New BRINENEX_Tools.Forms.ScrollPanelMessageFilter(dgv_Objekte)
        Application.AddMessageFilter(DGV_Objekte_Filter)
        dgv_Objekte.BackgroundColor = Col_Dinge

        DGV_Recherche_Filter = New BRINENEX_Tools.Forms.ScrollPanelMessageFilter(dgv_Recherche)
        Application.AddMessageFilter(DGV_Recherche_Filter)
        dgv_Recherche.BackgroundColor = Col_Recherche

        DGV_Welt_Filter = New BRINENEX_Tools.Forms.ScrollPanelMessageFilter(dgv_Welt)
        Application.AddMessageFilter(DGV_Welt_Filter)
        dgv_Welt.BackgroundColor = Col_Welt

        '-----------------------------------------------------
        ' zuletzt bearbeitetes Projekt öffnen und Daten laden 
        '-----------------------------------------------------
        If tsbtn_Open_LastProject.Enabled Then
            ' The last project is opened only when its toolbar button is enabled. The button's Tag
            ' carries the value passed to Load_ProjektData.
            Call Load_ProjektData(tsbtn_Open_LastProject.Tag)
        End If

        '-----------------------------------------------------
        ' Alle transparenten Elemente einstellen
        '-----------------------------------------------------
        pan_DashboardLinks.BackColor = PanelBGColorOpak
        ' Dashboard panels, frames and picture boxes always get the opaque colours.
        pan_DashboardRechts.BackColor = PanelBGColorOpak
        frm_Programm.BackColor = FrameColorOpak
        frm_Projekte.BackColor = FrameColorOpak
        frm_Toolbox.BackColor = FrameColorOpak
        pic_Kalender.BackColor = FrameColorOpak
        pic_Zeitstrahl.BackColor = FrameColorOpak
        pic_Plans.BackColor = FrameColorOpak
        lbl_Projekttitel.BackColor = PanelBGColorOpak
        pan_Fortschritt.BackColor = PanelBGColorOpak
        ' The four card panels take the opaque panel colour only when KarteipanelsOpak is set;
        ' otherwise they keep their current back colour.
        If KarteipanelsOpak Then
            pan_Charaktere.BackColor = PanelBGColorOpak
            pan_Orte.BackColor = PanelBGColorOpak
            pan_Objekte.BackColor = PanelBGColorOpak
            pan_Recherche.BackColor = PanelBGColorOpak
        End If

        '-----------------------------------------------------
        ' Notizen erzeugen
        '-----------------------------------------------------
        With NotizText
            ' A second short database session reads only the note font size and style.
            DB_OpenForReading(False, False)
            DB_Name = "Segoe UI"
            Font_Size = CType(GetDBTableValue("T00_System", 1, "T00_Notiz_FontSize"), Byte)
            Font_Style = CType(GetDBTableValue("T00_System", 1, "T00_Notiz_FontStyle"), Byte)
            CloseDBCon()

            .Name = "Notiztext"
            ' The style byte is cast straight to FontStyle flags, so 3 means Bold Or Italic (1 +
            ' 2). A stored size of 0 makes the Font constructor throw, because the em size must be
            ' greater than zero.
            .Font = New Font(DB_Name, Font_Size, CType(Font_Style, FontStyle))
            .ScrollBars = ScrollBars.None
            .WordWrap = True
            .SelectionLength = 0
            .TabStop = False
            .BorderStyle = BorderStyle.None
            .Multiline = True
            .Dock = DockStyle.Fill
        End With
        ' The text box fills NotizForm. The three mouse handlers below are attached to NotizForm
        ' itself, not to the text box.
        NotizForm.Controls.Add(NotizText)
        AddHandler NotizForm.MouseDown, AddressOf Handle_NotizForm_MouseDown
        AddHandler NotizForm.MouseMove, AddressOf Handle_NotizForm_MouseMove
        AddHandler NotizForm.MouseUp, AddressOf Handle_NotizForm_MouseUp
        Show()

    End Sub

    '*****************************************************
    ' ---  Nach der Größenänderung oder Anzeigerotation das Programmlogo neu positionieren
    '*****************************************************
    Private Sub ResizeEnd_Schreibtisch(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd

        ' An empty project ID leaves the controls as they are. Any other text must be numeric for
        ' CInt, and an ID above 0 counts as an open project.
        If t_PRJ_ID.Text <> "" Then
            '-----------------------------------------------------
            ' GUI-Komponenten einstellen
            '-----------------------------------------------------
            Set_ProjektDataFunctions(CInt(t_PRJ_ID.Text) > 0)
        End If

    End Sub

    '*****************************************************
    ' ---  Schreibtisch neu bemalen
    '*****************************************************
    Private Sub Paint_Schreibtisch(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Paint

        If t_PRJ_ID.Text <> "" Then
            ' Detects a change into or out of the maximized state by comparing with the state seen
            ' at the previous paint. For example, Normal or Minimized to Maximized makes the first
            ' clause true, and Maximized to Normal makes the second true. The background is
            ' cleared and the rebuild is left to BGTimer_Tick instead of being done inside this
            ' Paint handler.
            If ((Me.WindowState = FormWindowState.Maximized) And (Me.LastWState <> FormWindowState.Maximized)) Or
               ((Me.WindowState <> FormWindowState.Maximized) And (Me.LastWState = FormWindowState.Maximized)) Then
                '-----------------------------------------------------
                ' Hintergrundbild neu malen
                '-----------------------------------------------------
                Me.BackgroundImage = Nothing
                BGTimer.Enabled = True
            End If
            ' The state is recorded on every paint while a project ID is shown. With an empty ID
            ' it is not updated, so the next comparison uses the last state recorded.
            Me.LastWState = Me.WindowState
        End If

    End Sub

    '*****************************************************
    ' ---  Hintergrund neu zeichnen
    '*****************************************************
    Private Sub BGTimer_Tick(sender As Object, e As EventArgs) Handles BGTimer.Tick

        ' The timer is switched off first so that each start of it leads to exactly one rebuild.
        BGTimer.Enabled = False

        Call Set_ProjektDataFunctions(CInt(t_PRJ_ID.Text) > 0)

        ' A positive project ID gets the project background; 0 or less gets the default
        ' background.
        If CInt(t_PRJ_ID.Text) > 0 Then
            '-----------------------------------------------------
            ' Hintergrundbild erzeugen
            '-----------------------------------------------------
            Set_ProjectBackground()
        Else
            '-----------------------------------------------------
            ' Hintergrundbild erzeugen
            '-----------------------------------------------------
            Set_DefaultBackground()
        End If

    End Sub

    '*****************************************************
    ' --- Das Hauptprogramm beenden
    '*****************************************************
    Private Sub Form_Schreibtisch_Closing(ByVal sender As System.Object, ByVal e As CancelEventArgs) _
                                                                                Handles Me.Closing

        Dim KL_List_Item As New ty_KapitelListItem
        ' Closing is cancelled only when saving a chapter fails and the user chooses not to quit.
        ' Otherwise answering No to any question below
        ' discards those changes and the window still closes. For manuscript chapters the question
        ' is asked only once: after Yes, every later changed chapter is saved without asking, and
        ' No leaves the loop so no further chapter is saved.
        Dim ASK_for_Safe_Kapitel As Boolean = True

        '-----------------------------------------------------
        ' Scrollbutton im Karteireiter Charaktere und Filter entfernen
        '-----------------------------------------------------
        Application.RemoveMessageFilter(DGV_Charaktere_Filter)
        ' The filters are removed before any question is shown. They are added back only on the
        ' path that cancels closing.
        Application.RemoveMessageFilter(DGV_Orte_Filter)
        Application.RemoveMessageFilter(DGV_Objekte_Filter)
        Application.RemoveMessageFilter(DGV_Recherche_Filter)
        Application.RemoveMessageFilter(DGV_Welt_Filter)

        '------------------------------------------------------------------------
        ' Alle Kapitel des Manuskriptes sichern, wenn das Feld "geändert" gesetzt ist
        '------------------------------------------------------------------------
        If Form_Manuskript.FormActive Then
            ' Chapters are checked only when the manuscript form is active, and only tabs whose
            ' Tag is set.
            For TabCnt As Integer = 0 To Form_Manuskript.Tab_Kapitel.TabPages.Count - 1
                If Not IsNothing(Form_Manuskript.Tab_Kapitel.TabPages(TabCnt).Tag) Then
                    ' A failed cast or save on one tab is reported. Unless the user then cancels
                    ' closing, the loop goes on with the next tab.
                    Try
                        ' A Tag of another type makes this cast throw, which leads to the Catch
                        ' branch.
                        KL_List_Item = CType(Form_Manuskript.Tab_Kapitel.TabPages(TabCnt).Tag, S1_Definitions.ty_KapitelListItem)
                        ' A KL_Changed value above 0 marks a chapter with unsaved text.
                        If KL_List_Item.KL_Changed > 0 Then
                            If ASK_for_Safe_Kapitel Then
                                If MsgBox("Es gibt noch ungesicherte Änderungen im Manuskript. " &
                                "Sollen diese gespeichert werden?", MsgBoxStyle.YesNo,
                                "Sicherheitsnachfrage") = MsgBoxResult.No Then
                                    '------------------------------------------------------------------------
                                    ' Speichern nicht bestätigt?
                                    '------------------------------------------------------------------------
                                    Exit For
                                End If
                                ASK_for_Safe_Kapitel = False
                            End If
                            ' The chapter is saved by its KL_ID. An exception thrown here is also
                            ' handled in the Catch branch.
                            Call Save_KapitelText(KL_List_Item.KL_ID)
                        End If
                    Catch
                        '------------------------------------------------------------------------
                        ' Speichern fehlgeschlagen?
                        '------------------------------------------------------------------------
                        If MsgBox("Fehler " & Err.Number.ToString & ": " & Err.Description & vbNewLine &
                                  "Soll das Programm trotzdem beendet werden?",
                                  MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation,
                                  " # DATENBANK-FEHLER # ") = MsgBoxResult.No Then
                            ' Closing is being cancelled, so the five scroll filters are
                            ' registered again to keep grid scrolling working in the still-open
                            ' window.
                            Application.AddMessageFilter(DGV_Charaktere_Filter)
                            Application.AddMessageFilter(DGV_Orte_Filter)
                            Application.AddMessageFilter(DGV_Objekte_Filter)
                            Application.AddMessageFilter(DGV_Recherche_Filter)
                            Application.AddMessageFilter(DGV_Welt_Filter)
                            ' Cancel keeps the window open. Exit Sub also skips the dialog saves,
                            ' the settings write and the dictionary save below.
                            e.Cancel = True
                            Exit Sub
                        End If
                    End Try
                End If
            Next
        End If

        '-----------------------------------------------------
        ' Geöffnete Formulare schließen
        '-----------------------------------------------------
        ' ---  ungesicherte Daten sichern
        '-----------------------------------------------------

        If Form_Projekt.Visible Then
            ' The project dialog is saved without asking whenever its OK button is enabled. A
            ' failed save is only reported, and closing goes on.
            If Form_Projekt.btn_OK_Projekt.Enabled Then
                If Not Save_Projekt() Then
                    MsgBox("Speichern der Daten im Dialog PROJEKTMANAGER ist fehlgeschlagen.", MsgBoxStyle.Exclamation,
                            " # DATENBANK-FEHLER # ")
                End If
            End If
        End If
        If Form_Charaktere.Visible Then
            ' Here, and for the other dialogs below, a Tag of 1 on the save button marks unsaved
            ' changes. An unset Tag converts to 0 and counts as unchanged. A failed save is only
            ' reported.
            If CType(Form_Charaktere.btn_Save_Charakter.Tag, Byte) = 1 Then
                If MsgBox("Es gibt noch ungesicherte Änderungen im Dialog CHARAKTERE. " &
                "Sollen diese gespeichert werden?", MsgBoxStyle.YesNo,
                    "Sicherheitsnachfrage") = MsgBoxResult.Yes Then
                    If Not Save_Charakter() Then
                        MsgBox("Speichern der Daten im Dialog CHARAKTERE ist fehlgeschlagen.", MsgBoxStyle.Exclamation,
                                " # DATENBANK-FEHLER # ")
                    End If
                End If
            End If
        End If
        If Form_Orte.Visible Then
            If CType(Form_Orte.btn_Save_Ort.Tag, Byte) = 1 Then
                If MsgBox("Es gibt noch ungesicherte Änderungen im Dialog ORTE. " &
                "Sollen diese gespeichert werden?", MsgBoxStyle.YesNo,
                    "Sicherheitsnachfrage") = MsgBoxResult.Yes Then
                    If Not Save_Ort() Then
                        MsgBox("Speichern der Daten im Dialog ORTE ist fehlgeschlagen.", MsgBoxStyle.Exclamation,
                                " # DATENBANK-FEHLER # ")
                    End If
                End If
            End If
        End If
        If Form_Objekte.Visible Then
            ' The DINGE dialog keeps its unsaved flag in the form's own Tag rather than in a save
            ' button's Tag.
            If CType(Form_Objekte.Tag, Byte) = 1 Then
                If MsgBox("Es gibt noch ungesicherte Änderungen im Dialog DINGE. " &
                "Sollen diese gespeichert werden?", MsgBoxStyle.YesNo,
                    "Sicherheitsnachfrage") = MsgBoxResult.Yes Then
                    If Not Save_Objekt() Then
                        MsgBox("Speichern der Daten im Dialog DINGE ist fehlgeschlagen.", MsgBoxStyle.Exclamation,
                                " # DATENBANK-FEHLER # ")
                    End If
                End If
            End If
        End If
        If Form_Recherche.Visible Then
            If CType(Form_Recherche.btn_Save_Recherche.Tag, Byte) = 1 Then
                If MsgBox("Es gibt noch ungesicherte Änderungen im Dialog RECHERCHE. " &
                "Sollen diese gespeichert werden?", MsgBoxStyle.YesNo,
                    "Sicherheitsnachfrage") = MsgBoxResult.Yes Then
                    If Not Save_Recherche() Then
                        MsgBox("Speichern der Daten im Dialog RECHERCHE ist fehlgeschlagen.", MsgBoxStyle.Exclamation,
                                " # DATENBANK-FEHLER # ")
                    End If
                End If
            End If
        End If
        If Form_Welt.Visible Then
            If CType(Form_Welt.btn_Save_Welt.Tag, Byte) = 1 Then
                If MsgBox("Es gibt noch ungesicherte Änderungen im Dialog WELT. " &
                "Sollen diese gespeichert werden?", MsgBoxStyle.YesNo,
                    "Sicherheitsnachfrage") = MsgBoxResult.Yes Then
                    If Not Save_Welt() Then
                        MsgBox("Speichern der Daten im Dialog WELT ist fehlgeschlagen.", MsgBoxStyle.Exclamation,
                                " # DATENBANK-FEHLER # ")
                    End If
                End If
            End If
        End If

        '-----------------------------------------------------
        ' Das zuletzt geladene Kapitel speichern
        '-----------------------------------------------------
        Call Save_LastLoadedKapitel()

        '-----------------------------------------------------
        ' Programmbereich-Einstellungen in den Optionen speichern
        '-----------------------------------------------------
        Dim DeskBounds As Rectangle = If(Me.WindowState = FormWindowState.Minimized, Me.RestoreBounds, Me.Bounds)
        ' When the window is minimized, RestoreBounds is used so that the minimized position is
        ' not stored and the window does not reopen there. A maximized window stores its maximized
        ' Bounds.
        SetDBTableValues("T00_System", 1, "T00_DeskPosX", DeskBounds.Left, "T00_DeskPosY", DeskBounds.Top)
        SetDBTableValues("T00_System", 1, "T00_DeskSizeX", DeskBounds.Width, "T00_DeskSizeY", DeskBounds.Height)
        ' The colour is stored as a signed ARGB integer; opaque white, for example, becomes -1.
        SetDBTableValues("T00_System", 1, "T00_DashBoardFarbe", Me.BackColor.ToArgb, "T00_DashBoardBild",
                         HintergrundbildPfad)


        '-----------------------------------------------------
        ' Benutzerdefiniertes Wörterbuch übernehmen
        '-----------------------------------------------------
        UserDic.Save(UserDicPath)

    End Sub

    '*****************************************************
    ' ---   F1-Hilfe aufrufen
    '*****************************************************
    Private Sub Form_HelpRequested(ByVal sender As Object, ByVal hlpevent As HelpEventArgs) Handles Me.HelpRequested

        ' GlobalHelp_ID is saved before and restored after loading and showing the help page, so
        ' any value those calls set does not outlast this handler.
        LastHelp_ID = GlobalHelp_ID
        LoadHelpPage(HelpPage, True, False)
        Form_Hilfe.Show()
        GlobalHelp_ID = LastHelp_ID

    End Sub

    '*****************************************************
    ' ---   Ein Formular oder Toolfenster neu anzeigen
    '*****************************************************
    Private Sub dgv_Fenster_CellMouseUp(sender As Object, e As DataGridViewCellMouseEventArgs)

        ' R is -1 for a click on the column header, which the check below excludes.
        Dim R As Integer = e.RowIndex
        Dim Gr As DataGridView = CType(sender, DataGridView)
        Dim Inhalt As String

        ' Only clicks in column 0 of a data row count. Column 1 of that row holds the key that
        ' selects the window.
        If e.ColumnIndex = 0 And R >= 0 Then
            Inhalt = CStr(Gr.Rows(R).Cells(1).Value)
            Select Case Inhalt
                Case "Album"
                    Form_Album.BringToFront()
                Case "AlbumZoom"
                    Form_AlbumZoom.BringToFront()
                Case "Beziehung"
                    Form_Beziehung.BringToFront()
                Case "Charaktere"
                    Form_Charaktere.BringToFront()
                Case "Ereignis"
                    Form_Ereignis.BringToFront()
                Case "Hilfe"
                    Form_Hilfe.BringToFront()
                Case "Jahresübersicht"
                    Form_Jahresübersicht.BringToFront()
                Case "KalenderNeu"
                    Form_Kalender.BringToFront()
                Case "Kapitel"
                    Form_Kapitel.BringToFront()
                Case "Form_Kapitelmanager"
                    Form_Kapitelmanager.BringToFront()
                Case "Manuskript"
                    Form_Manuskript.BringToFront()
                Case "Notiz"
                    Form_Notiz.BringToFront()
                Case "Objekt"
                    Form_Objekte.BringToFront()
                Case "Projekt"
                    Form_Projekt.BringToFront()
                Case "Projektauswahl"
                    Form_Projektauswahl.BringToFront()
                Case "Schreibtisch"
                    Me.BringToFront()
                Case "Suchen"
                    Form_SuchenImText.BringToFront()
                Case "Suchergebnis"
                    Form_Suchergebnis.BringToFront()
                Case "System"
                    Form_System.BringToFront()
                Case "Support"
                    Form_SystemSupport.BringToFront()
                Case "Terminkalender"
                    Form_Terminkalender.BringToFront()
            End Select
            ' A key that matches no case brings no other window forward. The desk form is brought
            ' to the front either way.
            Me.BringToFront()
        End If

    End Sub

    '********************************************************************************
    ' --- Zoom einschalten
    '********************************************************************************
    Public Sub Handle_KarteiPanel_MouseDown(sender As Object, e As MouseEventArgs) _
        Handles pan_Charaktere.MouseDown, pan_Orte.MouseDown, pan_Objekte.MouseDown, pan_Recherche.MouseDown,
                                                    pan_Welt.MouseDown, pan_Wiki.MouseDown

        Dim pan As Panel = DirectCast(sender, Panel)

        ' Starts a height drag. The screen-based MousePosition is used instead of e.Location, so
        ' the change is measured in screen pixels even while the panel itself resizes under the
        ' cursor.
        Zoom_Kartei = True
        LastPos.X = MousePosition.X
        LastPos.Y = MousePosition.Y

    End Sub

    '********************************************************************************
    ' --- Zoom aufheben
    '********************************************************************************
    Public Sub Handle_KarteiPanel_MouseUp(sender As Object, e As MouseEventArgs) _
        Handles pan_Charaktere.MouseUp, pan_Orte.MouseUp, pan_Objekte.MouseUp, pan_Recherche.MouseUp,
                                                    pan_Welt.MouseUp, pan_Wiki.MouseUp

        Dim pan As Panel = DirectCast(sender, Panel)

        ' Ends the drag. Later mouse moves leave the panel height unchanged until the next
        ' MouseDown.
        Zoom_Kartei = False
        LastPos.X = 0
        LastPos.Y = 0
    End Sub

    '********************************************************************************
    ' --- Zoom einstellen
    '********************************************************************************
    Public Sub Handle_KarteiPanel_MouseMove(sender As Object, e As MouseEventArgs) _
        Handles pan_Charaktere.MouseMove, pan_Orte.MouseMove, pan_Objekte.MouseMove, pan_Recherche.MouseMove,
                                                    pan_Welt.MouseMove, pan_Wiki.MouseMove

        Dim pan As Panel = DirectCast(sender, Panel)

        If Zoom_Kartei Then
            If LastPos.Y <> MousePosition.Y Then
                ' The height changes by the vertical mouse movement and is capped at
                ' MaximumSize.Height. For example, height 200, LastPos.Y 500 and mouse at 530 give
                ' 230, or 220 if the maximum is 220. Moving upward shrinks the panel. LastPos.Y is
                ' then updated so each move adds only its own step.
                pan.Height = Math.Min(pan.MaximumSize.Height, pan.Height + (MousePosition.Y - LastPos.Y))
                LastPos.Y = MousePosition.Y
            End If
        End If
    End Sub

    Public Sub Handle_KarteiPanel_MouseEnter(sender As Object, e As EventArgs) _
        Handles pan_Charaktere.MouseEnter, pan_Orte.MouseEnter, pan_Objekte.MouseEnter, pan_Recherche.MouseEnter,
                                                    pan_Welt.MouseEnter, pan_Wiki.MouseEnter

        ' The resize cursor is set on the whole form while the pointer is over any card panel.
        ' MouseLeave sets it back to the arrow.
        Me.Cursor = Cursors.SizeNS
    End Sub

    Public Sub Handle_KarteiPanel_MouseLeave(sender As Object, e As EventArgs) _
        Handles pan_Charaktere.MouseLeave, pan_Orte.MouseLeave, pan_Objekte.MouseLeave, pan_Recherche.MouseLeave,
                                                    pan_Welt.MouseLeave, pan_Wiki.MouseLeave

        Me.Cursor = Cursors.Arrow
    End Sub

End Class
