' Edits one world entry of a project: its name, a formatted text with hyperlinks, linked pictures
' and linked PDF documents. Unsaved edits are tracked in btn_Save_Welt.Tag, which the text
' handlers set to 1 and the Closing handler checks before offering to save. Closing only hides the
' form so the instance is kept, and it writes the current zoom step back to T00_System, from where
' Load reads it again. PDFs are copied into WeltPDFPath and tied to the world by T36_PDF_Link
' records, and both adding and removing one end by reloading the PDF list.
Imports System.IO
Imports System.ComponentModel

Public Class Form_Welt
    ''' <summary>
    ''' ZoomSteps is the zoom level passed to Form_Resize_DPI, and ZoomBorder is passed along with
    ''' it on every resize.
    ''' </summary>
    Public ZoomSteps As Int32 = 0, ZoomBorder As Single = 10
    Private Sub Form_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ChangeActiveWindow(e.KeyCode)
        ' Only reacts when the sender's name starts with "Form", so Ctrl+PageUp/PageDown change
        ' the zoom by one step up or down.
        If Microsoft.VisualBasic.Left(DirectCast(sender, Control).Name, 4) = "Form" Then
            If My.Computer.Keyboard.CtrlKeyDown = True Then
                Select Case e.KeyCode
                    Case Keys.PageUp
                        Call Form_Resize_DPI(Me, ZoomSteps, ZoomBorder, 1)
                    Case Keys.PageDown
                        Call Form_Resize_DPI(Me, ZoomSteps, ZoomBorder, -1)
                End Select
            End If
        End If
    End Sub

    Private Sub Form_Welt_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The array index and the world ID boxes are shown only in admin mode.
        t_ArrIdx.Visible = AdminMode
        t_WE_ID.Visible = AdminMode

        ' The stored zoom step is read from row 1 of T00_System inside its own open/close pair,
        ' and the resize with delta 0 then applies it without changing it.
        Call DB_OpenForReading(False, False)
        ZoomSteps = CInt(GetDBTableValue("T00_System", 1, "T00_ZoomStep_Welt"))
        Call CloseDBCon()

        Me.WindowState = FormWindowState.Normal
        Call Form_Resize_DPI(Me, ZoomSteps, ZoomBorder, 0)

        Me.Visible = True

    End Sub

    Private Sub Form_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing

        ' A Tag of 1 means the name or text changed since the last save; Tag is compared as a
        ' byte, so it must stay numeric.
        If CByte(btn_Save_Welt.Tag) = 1 Then
            If MsgBox("Du hast Daten der Welt verändert. Sollen diese Änderungen gespeichert werden ?",
                      vbYesNo, "Sicherheitsnachfrage") = MsgBoxResult.Yes Then
                ' If saving fails, the close is cancelled and the form stays open so the data is
                ' not lost.
                If Save_Welt() = False Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If

        ' Every other path also cancels the close and hides the form instead, keeping the instance
        ' for the next use; the zoom step is still saved.
        e.Cancel = True
        Me.Hide()

        Call SetDBTableValue1("T00_System", 1, "T00_ZoomStep_Welt", ZoomSteps, False)

    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Me.Close()
    End Sub

    Private Sub Form_Paint(sender As Object, e As PaintEventArgs) Handles MyBase.Paint
    End Sub

    Private Sub Form_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        ' Escape goes through Me.Close, so the Closing handler still asks about unsaved changes.
        If e.KeyChar = Chr(Keys.Escape) Then
            Me.Close()
        End If

        ' Enter moves focus to the next control, except in the text editor, where Enter must stay
        ' a line break.
        If Not txc_Welttext.Focused Then
            If e.KeyChar = Chr(13) Then
                DirectCast(sender, Control).SelectNextControl(ActiveControl, True, True, True, True)
            End If
        End If
    End Sub

    Private Sub Form_HelpRequested(ByVal sender As Object, ByVal hlpevent As HelpEventArgs) Handles MyBase.HelpRequested

        ' The current help ID is saved, help page 87 is shown, and the ID is restored afterwards
        ' so the calling context keeps its help page.
        LastHelp_ID = GlobalHelp_ID

        Call LoadHelpPage(87, True, False)
        Form_Hilfe.Show()

        GlobalHelp_ID = LastHelp_ID

    End Sub

    ''' <summary>
    ''' Shared click handler for the world buttons in pan_Buttons: each button's Tag holds the world
    ''' index passed to Show_Welt. Every control in the panel is treated as a Button and recoloured,
    ''' with only the clicked one highlighted.
    ''' </summary>
    Public Sub Welt_Click(sender As Object, e As EventArgs)
        Dim My_Button, btn_Welt As Button
        Dim Idx As Integer

        My_Button = DirectCast(sender, Button)
        Idx = CInt(My_Button.Tag)

        For Each btn_Welt In pan_Buttons.Controls
            If My_Button.Equals(btn_Welt) Then
                btn_Welt.BackColor = Col_Welt
                btn_Welt.ForeColor = Color.Black
            Else
                btn_Welt.BackColor = Col_Undefined
                btn_Welt.ForeColor = Color.Gray
            End If
        Next
        Show_Welt(Idx)

    End Sub

    Private Sub btn_Album_Welt_Click(sender As Object, e As EventArgs) Handles btn_Album_Welt.Click
        ' An ID of "0" means the world has never been saved, so no picture can be linked to it
        ' yet.
        If t_WE_ID.Text = "0" Then
            MsgBox("Bevor Du einer neuen Welt Bilder hinzufügen kannst, musst Du die Welt selbst einmal " &
                    "speichern, damit eine Verbindung zwischen Welt und Bild hergestellt werden kann!", MsgBoxStyle.Exclamation, " ! ! WARNUNG ! !")
        Else
            Show_Album("Bilder zu " & t_Bezeichnung.Text, en_TX_Typ.Welt, CLng(t_WE_ID.Text))
        End If
    End Sub

    Private Sub btn_Save_Welt_Click(sender As Object, e As EventArgs) Handles btn_Save_Welt.Click
        If Save_Welt() Then Me.Hide()
    End Sub

    Private Sub txc_Welttext_HypertextLinkClicked(sender As Object, e As NorvoZo.HypertextLinkEventArgs) Handles txc_Welttext.HypertextLinkClicked
        Open_Website(e.HypertextLink.Target)
    End Sub

    Private Sub DataChanged(sender As Object, e As EventArgs) Handles t_Bezeichnung.TextChanged, txc_Welttext.TextChanged
        ' Any change to the name or text marks the world as unsaved for the Closing handler.
        btn_Save_Welt.Tag = 1
    End Sub

    Private Sub Data_Changed(sender As Object, e As KeyEventArgs) Handles txc_Welttext.KeyUp
        btn_Save_Welt.Tag = 1
        ' CM_Active is set when the context menu opens, so this KeyUp is the first key event after
        ' a context-menu action.
        If CM_Active = True Then ' The Textvlaue is changed by the ContextMenu
            ' A text longer than when the menu opened is taken as a paste, and the new text is
            ' then checked for hyperlinks.
            If Len(txc_Welttext.Text) > TextLen Then   ' There is a new Text in the clipboard
                If Clipboard.ContainsText = True Then
                    Call CheckAndHandleHyperlinks_Welt(txc_Welttext, False)
                End If
            End If
            CM_Active = False
        End If

    End Sub

    ''' <summary>
    ''' Both scroll buttons move every control in pan_Buttons by 120 pixels, to the right for
    ''' btn_Right and to the left for btn_Left.
    ''' </summary>
    Private Sub btn_Right_Click(sender As Object, e As EventArgs) Handles btn_Left.Click, btn_Right.Click
        Dim idx As Integer = 0
        For Each cntrl As Control In pan_Buttons.Controls
            If sender.Equals(btn_Right) Then
                cntrl.Left += 120
            End If
            If sender.Equals(btn_Left) Then
                cntrl.Left -= 120
            End If
            idx += 1
        Next

    End Sub

    ''' <summary>
    ''' CM_Active and TextLen carry the state from TextContextMenuOpening to the KeyUp handler.
    ''' </summary>
    Dim CM_Active As Boolean = False, TextLen As Integer = 0
    Public Sub Texteditor_Keypress(sender As Object, e As KeyPressEventArgs) Handles txc_Welttext.KeyPress
        If My.Computer.Keyboard.CtrlKeyDown = True Then
            If My.Computer.Keyboard.ShiftKeyDown = True Then
                ' With Ctrl held, KeyChar is the ASCII control code of the letter (1 = A, 3 = C, 6
                ' = F, 11 = K, 21 = U, 22 = V). With Shift also held, F, K and U set bold, italic
                ' and underline on the selection.
                Select Case Convert.ToInt32(e.KeyChar)
                    Case 6
                        txc_Welttext.Selection.Bold = True
                    Case 11
                        txc_Welttext.Selection.Italic = True
                    Case 21
                        txc_Welttext.Selection.Underline = CType(16912, NorvoZo.FontUnderlineStyle)
                End Select
            Else
                Select Case Convert.ToInt32(e.KeyChar)
                    Case 1
                        txc_Welttext.SelectAll()
                    Case 3
                        ' Ctrl+C copies only a non-empty selection, so the clipboard is not
                        ' cleared by an empty copy.
                        If Not String.IsNullOrEmpty(txc_Welttext.Selection.Text) Then My.Computer.Clipboard.SetText(txc_Welttext.Selection.Text)
                    Case 22
                        If Clipboard.ContainsText = True Then
                            ' Ctrl+V runs the hyperlink check on the pasted text.
                            Call CheckAndHandleHyperlinks_Welt(txc_Welttext, False)

                        End If

                End Select
            End If
        End If

    End Sub

    Private Sub txc_Welttext_TextContextMenuOpening(sender As Object, e As NorvoZo.TextContextMenuEventArgs) Handles txc_Welttext.TextContextMenuOpening
        CM_Active = True

        TextLen = Len(txc_Welttext.Text)

    End Sub

    Private Sub btn_Delete_Welt_Click(sender As Object, e As EventArgs) Handles btn_Delete_Welt.Click
        If MsgBox("Möchtest Du diese Welt-Thema wirklich löschen?",
                  vbYesNo, "Sicherheitsnachfrage") = MsgBoxResult.Yes Then

            Delete_Welt(CLng(Form_Schreibtisch.t_PRJ_ID.Text), CLng(t_WE_ID.Text))

            ' --- Reload Weltthemenliste  ------------------------------------------
            Call Load_WeltListe(Form_Schreibtisch.t_PRJ_ID.Text, Form_Schreibtisch.dgv_Welt)
            ' The dirty flag is reset before closing so that Closing does not offer to save the
            ' deleted world.
            btn_Save_Welt.Tag = 0
            Me.Close()
        End If
    End Sub

    Private Sub lbo_PDF_Filenames_Click(sender As Object, e As EventArgs) Handles lbo_PDF_Filenames.Click
        Dim strPDF_Idx As String
        strPDF_Idx = CStr(lbo_PDF_Filenames.SelectedIndex)
        ' The delete button stays disabled until a PDF has been selected once.
        btn_Delete_PDF.Enabled = True
    End Sub

    Private Sub lbo_PDF_Filenames_DoubleClick(sender As Object, e As EventArgs) Handles lbo_PDF_Filenames.DoubleClick

        Dim strFullPDFFilename As String

        ' The full path is the PDF folder plus the listed filename, with backslashes turned into
        ' the platform separator.
        strFullPDFFilename = Replace(WeltPDFPath + lbo_PDF_Filenames.Items(lbo_PDF_Filenames.SelectedIndex).ToString, "\", IO.Path.DirectorySeparatorChar)

        Try
            ' Acrobat Reader is tried first and then Acrobat, and a message is shown only when
            ' both fail to start.
            Process.Start("AcroRd32.exe", strFullPDFFilename)
        Catch
            Try
                Process.Start("Acrobat.exe", strFullPDFFilename)
            Catch
                MsgBox("Keine Version des Adobe-Acrobat-Readers gefunden!", vbExclamation, "PDF-Dokument konnte nicht geöffnet werden")
            End Try
        End Try

    End Sub

    Private Sub btn_Delete_PDF_Click(sender As Object, e As EventArgs) Handles btn_Delete_PDF.Click
        Dim rst_PDFLink_Rec As New ADODB.Recordset
        Dim MyFileName, PDFLink As String

        PDFLink = lbo_PDF_Filenames.Items(lbo_PDF_Filenames.SelectedIndex).ToString

        If MsgBox("Möchtest Du das ausgewählte PDF wirklich löschen?",
        vbYesNo, "Verlinktes PDF löschen") = MsgBoxResult.Yes Then

            Call DB_OpenForWriting(False) ' Reload the records and fields

            ' The link row is matched by project, world and filename, with apostrophes doubled for
            ' the SQL literal.
            If ACC_ExecSelect("Select T36_ID, T36_Bezeichnung, T36_ProjektRef, T36_WeltRef, T36_Filename, T36_Filter from T36_PDF_Link where (" &
                              "T36_ProjektRef = " & Form_Schreibtisch.t_PRJ_ID.Text & ") and (" &
                              "T36_WeltRef = " & t_WE_ID.Text & ") and (" &
                              "T36_Filename = '" & Replace(PDFLink, "'", "''") & "')", rst_PDFLink_Rec) = 1 Then

                ' The row is not deleted. T36_Filter is set to 1, and only when ACC_ExecSelect
                ' returns 1.
                rst_PDFLink_Rec.Fields("T36_Filter").Value = 1
                rst_PDFLink_Rec.Update()
                rst_PDFLink_Rec.Close()
            End If
            Call CloseDBCon()

            ' --- Now remove the PDF File ... 
            Dim File_to_Del As New FileInfo(WeltPDFPath + PDFLink)

            ' A failed file deletion only shows a note, because the database row has already been
            ' changed at this point.
            Try
                File_to_Del.Delete()
            Catch ex As Exception
                MsgBox("Löschen der PDF-Datei aus dem Welt-Verzeichnis ist fehlgeschlagen!", MsgBoxStyle.Information, " + INFORMATION + ")
            End Try

            Call Load_PDF_Dokumente_Welt(Form_Schreibtisch.t_PRJ_ID.Text, t_WE_ID.Text)

        End If

    End Sub

    Private Sub btn_New_PDF_Click(sender As Object, e As EventArgs) Handles btn_New_PDF.Click

        Dim File_to_copy As FileInfo, msg, CleanedFilename As String

        ' A PDF can only be linked to a world that has been saved and has a real ID.
        If t_WE_ID.Text = "0" Then
            MsgBox("Das Zuordnen eines PDF´s ist erst nach dem Speichern möglich!",
                   vbOKOnly, " ! ! WARNUNG ! !")
            Exit Sub
        End If

        If ofd_New_PDF.ShowDialog = DialogResult.OK Then

            File_to_copy = New FileInfo(ofd_New_PDF.FileName)

            CleanedFilename = Clean_Filename(File_to_copy.Name)

            Try
                ' The copy does not overwrite, so an existing file with the cleaned name raises an
                ' error. The method then stops before any link record is written.
                File_to_copy.CopyTo(WeltPDFPath + CleanedFilename)
            Catch ex As Exception
                msg = ex.Message
                MsgBox(msg,
                    vbExclamation, "Das Kopieren der PDF-Datei ist fehlgeschlagen")
                Exit Sub
            End Try

            Call DB_OpenForWriting(False)
            ' The link record stores the project ID, the world ID and the cleaned filename, which
            ' is the same name the list uses to find the file.
            CreatePDFLinkRec(CLng(Form_Schreibtisch.t_PRJ_ID.Text), 0, CLng(t_WE_ID.Text), CleanedFilename, "")

            Call CloseDBCon()

            ' --- Die PDF-Linkliste aller Dokumente zu Projekt (und Welt) neu laden und anzeigen...
            Call Load_PDF_Dokumente_Welt(Form_Schreibtisch.t_PRJ_ID.Text, t_WE_ID.Text)

        End If

    End Sub

    Private Sub Tipps_Click(sender As Object, e As EventArgs) Handles lbl_Hilfe.Click
        Dim lbl_Sender As Label = DirectCast(sender, Label)

        LastHelp_ID = GlobalHelp_ID
        Select Case lbl_Sender.Name
            Case "lbl_Hilfe"
                Call LoadHelpPage(87, True, False)
        End Select
        Form_Hilfe.Show()

        GlobalHelp_ID = LastHelp_ID

    End Sub

    Private Sub Tipps_MouseEnter(sender As Object, e As EventArgs) Handles lbl_Hilfe.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub Tipps_MouseLeave(sender As Object, e As EventArgs) Handles lbl_Hilfe.MouseLeave
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Form_LocationChanged(sender As Object, e As EventArgs) Handles MyBase.LocationChanged
        ' The window position is kept in WinPos_Welt on every move.
        WinPos_Welt = Me.Location
    End Sub

End Class
