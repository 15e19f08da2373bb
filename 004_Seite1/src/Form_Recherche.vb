' Edits a single research entry ("Recherche") of the current project. It shows the entry's fields
' and a rich text body, manages the entry's linked PDF files, and opens its picture album.
' btn_Save_Recherche.Tag acts as a dirty flag: the change handlers set it to 1, and Cancel and
' Delete reset it to 0. Form_Closing reads it to offer a save, then always cancels the close and
' hides the form, so the same instance is reused. Each database step opens a connection, does its
' work and closes it again, and the zoom step is stored in T00_System between sessions.
Option Explicit On
Imports ADODB
Imports System.ComponentModel
Imports System.IO
Imports NorvoZo
Imports TXSpell
Imports sev.lock

Public Class Form_Recherche
    ''' <summary>
    ''' Set when the text editor's context menu opens and cleared by the next KeyUp, so that a paste
    ''' made through the menu can be noticed afterwards.
    ''' </summary>
    Dim CM_Active As Boolean = False
    ''' <summary>
    ''' Length of the editor text at the moment the context menu opened, used by Data_Changed to
    ''' tell whether text was inserted.
    ''' </summary>
    Dim TextLen As Integer = 0
    ''' <summary>
    ''' Zoom level read from T00_System at load and written back each time the form hides, changed
    ''' by Ctrl+PageUp and Ctrl+PageDown.
    ''' </summary>
    Public ZoomSteps As Integer = 0
    Public ZoomBorder As Single = 10


    Private Sub Form_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        ' ChangeActiveWindow receives every key before the zoom check, whatever the sender is.
        ChangeActiveWindow(e.KeyCode)
        ' Zoom keys act only when the sender's name begins with "Form" and Ctrl is held.
        If Strings.Left(CType(sender, Control).Name, 4) = "Form" AndAlso My.Computer.Keyboard.CtrlKeyDown Then
            Select Case e.KeyCode()
                Case Keys.PageUp
                    Form_Resize_DPI(Me, ZoomSteps, ZoomBorder, 1)
                Case Keys.PageDown
                    Form_Resize_DPI(Me, ZoomSteps, ZoomBorder, -1)
            End Select
        End If

    End Sub

    Private Sub Form_Recherche_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        t_ArrIdx.Visible = AdminMode
        t_RE_ID.Visible = AdminMode

        ' The read connection is open only long enough to fetch the stored zoom step.
        DB_OpenForReading(False, False)
        ZoomSteps = GetDBTableValue("T00_System", 1, "T00_ZoomStep_Recherche")
        CloseDBCon()

        Me.WindowState = FormWindowState.Normal
        ' Called with a step of 0, unlike the +1 and -1 used by the key handler.
        Form_Resize_DPI(Me, ZoomSteps, ZoomBorder, 0)
        Me.Visible = True

    End Sub


    Private Sub Form_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        ' A Tag of 1 means unsaved edits. If the user chooses Yes and the save fails, the close is
        ' cancelled and the zoom step is not stored.
        If CByte(btn_Save_Recherche.Tag) = 1 Then
            If MsgBox("Du hast Daten der Recherche verändert. Sollen diese Änderungen gespeichert werden ?", MsgBoxStyle.YesNo, "Sicherheitsnachfrage") = MsgBoxResult.Yes Then
                If Not Save_Recherche() Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If
        ' The close is always cancelled, so the form is hidden rather than disposed and can be
        ' shown again with its controls intact.
        e.Cancel = True
        Me.Hide()
        SetDBTableValue1("T00_System", 1, "T00_ZoomStep_Recherche", ZoomSteps, False)

    End Sub


    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        ' Clearing the dirty flag first stops Form_Closing from asking to save.
        btn_Save_Recherche.Tag = 0
        Me.Close()
    End Sub

    Private Sub Form_Paint(sender As Object, e As PaintEventArgs) Handles MyBase.Paint
    End Sub

    Private Sub Form_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress


        If e.KeyChar = ChrW(27) Then Me.Close()
        ' Inside the text editor, Enter must stay a line break. Elsewhere it moves focus to the
        ' next control, like Tab.
        If txc_Recherchetext.Focused Then Exit Sub
        If e.KeyChar = ChrW(Keys.Enter) Then
            CType(sender, Control).SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If

    End Sub


    Private Sub Form_HelpRequested(sender As Object, hlpevent As HelpEventArgs) Handles MyBase.HelpRequested
        ' GlobalHelp_ID is saved before LoadHelpPage and restored afterwards, so showing help page
        ' 37 does not change the help context of the rest of the program.
        LastHelp_ID = GlobalHelp_ID
        LoadHelpPage(37, True, False)
        Form_Hilfe.Show()
        GlobalHelp_ID = LastHelp_ID


    End Sub

    ''' <summary>
    ''' Handler for the entry buttons in pan_Buttons, each of whose Tag holds a research ID. The
    ''' clicked button is highlighted and all others are greyed out before that entry is shown.
    ''' </summary>
    Public Sub Recherche_Click(sender As Object, e As EventArgs)

        Dim btn As Button
        btn = CType(sender, Button)
        Dim PanelBtn As Button
        Dim Recherche_ID As Integer = btn.Tag

        For Each PanelBtn In pan_Buttons.Controls
            If btn.Equals(PanelBtn) Then
                PanelBtn.BackColor = Col_Recherche
                PanelBtn.ForeColor = Color.Black
            Else
                PanelBtn.BackColor = Col_Undefined
                PanelBtn.ForeColor = Color.Gray
            End If

        Next

        Show_Recherche(Recherche_ID)

    End Sub

    Private Sub btn_Album_Recherche_Click(sender As Object, e As EventArgs) Handles btn_Album_Recherche.Click

        ' An ID of "0" marks an entry that has not been saved yet, so no album link to it can
        ' exist.
        If t_RE_ID.Text = "0" Then
            MsgBox("Bevor Du einer neuen Recherche Bilder hinzufügen kannst, musst Du die Recherche selbst einmal speichern, damit eine Verbindung zwischen Recherche und Bild hergestellt werden kann!", MsgBoxStyle.Exclamation, " ! ! WARNUNG ! !")
        Else
            Show_Album("Bilder zu " & t_Bezeichnung.Text, en_TX_Typ.Recherche, t_RE_ID.Text)
        End If
    End Sub

    Private Sub btn_Save_Recherche_Click(sender As Object, e As EventArgs) Handles btn_Save_Recherche.Click
        ' The form hides only if the save succeeds. Otherwise it stays open so the user can
        ' correct the data.
        If Save_Recherche() Then Me.Hide()

    End Sub


    Private Sub txc_Recherchen_HypertextLinkClicked(sender As Object, e As NorvoZo.HypertextLinkEventArgs) Handles txc_Recherchetext.HypertextLinkClicked

        Open_Website(e.HypertextLink.Target)

    End Sub


    ''' <summary>
    ''' Any edit to these fields or the rich text marks the entry as changed.
    ''' </summary>
    Private Sub DataChanged(sender As Object, e As EventArgs) Handles _
        t_Bezeichnung.TextChanged, _
        t_Custom1.TextChanged, _
        t_Custom1Titel.TextChanged, _
        t_Custom2.TextChanged, _
        t_Custom2Titel.TextChanged, _
        t_Custom3.TextChanged, _
        t_Custom3Titel.TextChanged, _
        t_Custom4.TextChanged, _
        t_Custom4Titel.TextChanged, _
        txc_Recherchetext.TextChanged

        btn_Save_Recherche.Tag = 1
    End Sub

    Private Sub Data_Changed(sender As Object, e As KeyEventArgs) Handles txc_Recherchetext.KeyUp
        btn_Save_Recherche.Tag = 1

        ' Runs only for the first KeyUp after the context menu opened. If the text grew, for
        ' example from 40 to 55 characters, and the clipboard holds text, the growth is treated as
        ' a paste and checked for hyperlinks.
        If Not CM_Active Then Exit Sub
        If Len(txc_Recherchetext.Text) > TextLen Then
            If Clipboard.ContainsText Then CheckAndHandleHyperlinks(txc_Recherchetext, False)
        End If
        CM_Active = False
    End Sub


    Private Sub btn_Right_Click(sender As Object, e As EventArgs) Handles btn_Left.Click, btn_Right.Click
        Dim cntr As Integer = 0
        For Each Ctrl As Control In pan_Buttons.Controls
            ' Every control in the panel is moved by 120 pixels, to the right for btn_Right and to
            ' the left for btn_Left, so the row of buttons scrolls sideways.
            If sender.Equals(btn_Right) Then Ctrl.Left += 120
            If sender.Equals(btn_Left) Then Ctrl.Left -= 120
            cntr += 1
        Next

    End Sub

    Public Sub Texteditor_Keypress(sender As Object, e As KeyPressEventArgs) Handles txc_Recherchetext.KeyPress

        If My.Computer.Keyboard.CtrlKeyDown Then
            If My.Computer.Keyboard.ShiftKeyDown Then
                Select Case e.KeyChar
                    ' Subtracting &H40 from a letter key gives the control character Ctrl
                    ' produces. For example, Keys.F is &H46, which gives character 6. With Shift
                    ' held, F sets bold, K italic and U underline.
                    Case ChrW(Keys.F - &H40)
                        txc_Recherchetext.Selection.Bold = True
                        Exit Sub
                    Case ChrW(Keys.K - &H40)
                        txc_Recherchetext.Selection.Italic = True
                        Exit Sub
                    Case ChrW(Keys.U - &H40)
                        txc_Recherchetext.Selection.Underline = 16912
                        Exit Sub
                End Select
            Else
                Select Case e.KeyChar
                    ' Without Shift, Ctrl+A, Ctrl+C and Ctrl+V are handled here. A paste also runs
                    ' the hyperlink check.
                    Case ChrW(Keys.A - &H40) ' all
                        txc_Recherchetext.SelectAll()
                    Case ChrW(Keys.C - &H40) ' Copy
                        If Not String.IsNullOrEmpty(txc_Recherchetext.Selection.Text) Then My.Computer.Clipboard.SetText(txc_Recherchetext.Selection.Text)
                    Case ChrW(Keys.V - &H40) ' Paste
                        If Clipboard.ContainsText Then CheckAndHandleHyperlinks(txc_Recherchetext, False)
                End Select
            End If
        End If
    End Sub

    Private Sub txc_Recherchetext_TextContextMenuOpening(sender As Object, e As TextContextMenuEventArgs) Handles txc_Recherchetext.TextContextMenuOpening
        CM_Active = True
        ' Records the text length before any menu paste, for the comparison in Data_Changed.
        TextLen = Len(txc_Recherchetext.Text)
    End Sub

    Private Sub btn_Delete_Recherche_Click(sender As Object, e As EventArgs) Handles btn_Delete_Recherche.Click
        If MsgBox("Möchtest Du diese Recherche wirklich löschen?", MsgBoxStyle.YesNo, "Sicherheitsnachfrage") = MsgBoxResult.Yes Then
            ' After deleting, the list on Form_Schreibtisch is reloaded, and the dirty flag is
            ' cleared so closing does not prompt to save the deleted entry.
            Delete_Recherche(Form_Schreibtisch.t_PRJ_ID.Text, t_RE_ID.Text)
            Load_RecherchenListe(Form_Schreibtisch.t_PRJ_ID.Text, Form_Schreibtisch.dgv_Recherche)
            btn_Save_Recherche.Tag = 0
            Me.Close()
        End If
    End Sub

    Private Sub lbo_PDF_Filenames_Click(sender As Object, e As EventArgs) Handles lbo_PDF_Filenames.Click
        Dim SelectedPDF As String = lbo_PDF_Filenames.SelectedIndex.ToString
        ' The delete button stays disabled until a PDF entry has been clicked.
        btn_Delete_PDF.Enabled = True
    End Sub

    Private Sub lbo_PDF_Filenames_DoubleClick(sender As Object, e As EventArgs) Handles lbo_PDF_Filenames.DoubleClick
        Dim PDFExe As String
        ' The full path is the PDF folder plus the listed name, with backslashes replaced by the
        ' platform's separator. AcroRd32 is tried first, then Acrobat, and a message is shown only
        ' if both fail.
        PDFExe = Replace(RechPDFPath & lbo_PDF_Filenames.Items(lbo_PDF_Filenames.SelectedIndex).ToString, "\", IO.Path.DirectorySeparatorChar)
        Try
            Process.Start("AcroRd32.exe", PDFExe)
        Catch
            Try
                Process.Start("Acrobat.exe", PDFExe)
            Catch
                MsgBox("Keine Version des Adobe-Acrobat-Readers gefunden!", MsgBoxStyle.Exclamation, "PDF-Dokument konnte nicht geöffnet werden")
            End Try
        End Try
    End Sub

    Private Sub btn_Delete_PDF_Click(sender As Object, e As EventArgs) Handles btn_Delete_PDF.Click

        Dim Rec As New ADODB.Recordset
        Dim PDFFile As FileInfo
        Dim Selected_PDF_Filename As String

        Selected_PDF_Filename = lbo_PDF_Filenames.Items(lbo_PDF_Filenames.SelectedIndex).ToString
        If MsgBox("Möchtest Du das ausgewählte PDF wirklich löschen?", MsgBoxStyle.YesNo, "Verlinktes PDF löschen") = MsgBoxResult.Yes Then
            DB_OpenForWriting(False)
            ' Single quotes in the file name are doubled for the SQL literal. The row is updated
            ' only when ACC_ExecSelect returns 1.
            If ACC_ExecSelect("Select T36_ID, T36_Bezeichnung, T36_ProjektRef, T36_RechercheRef, T36_Filename, T36_Filter from T36_PDF_Link where (T36_ProjektRef = " & Form_Schreibtisch.t_PRJ_ID.Text & ") and (T36_RechercheRef = " & t_RE_ID.Text & ") and (T36_Filename = '" & Replace(Selected_PDF_Filename, "'", "''") & "')", Rec) = 1 Then

                ' The link row is kept and marked with T36_Filter = 1 rather than being deleted.
                Rec("T36_Filter").Value = 1
                Rec.Update()
                Rec.Close()

            End If
            CloseDBCon()

            ' The file is deleted even when no matching row was found. A failed delete only
            ' informs the user, and the list is reloaded in either case.
            PDFFile = New FileInfo(RechPDFPath & Selected_PDF_Filename)
            Try
                PDFFile.Delete()
            Catch ex As Exception
                MsgBox("Löschen der PDF-Datei aus dem Recherchen-Verzeichnis ist fehlgeschlagen!", MsgBoxStyle.Information, " + INFORMATION + ")
            End Try
            Load_PDF_Dokumente(Form_Schreibtisch.t_PRJ_ID.Text, t_RE_ID.Text)
        End If

    End Sub

    Private Sub btn_New_PDF_Click(sender As Object, e As EventArgs) Handles btn_New_PDF.Click
        ' A PDF link needs the entry's stored ID, so an unsaved entry (ID "0") is refused.
        If t_RE_ID.Text = "0" Then
            MsgBox("Das Zuordnen eines PDF´s ist erst nach dem Speichern möglich!", vbOKOnly, " ! ! WARNUNG ! !")
        Else
            If ofd_New_PDF.ShowDialog = DialogResult.OK Then
                Dim File_Bezeichnung As String
                Dim PDFFile As FileInfo
                PDFFile = New FileInfo(ofd_New_PDF.FileName)
                File_Bezeichnung = Clean_Filename(PDFFile.Name)
                Try
                    ' The file is copied first under its cleaned name. FileInfo.CopyTo fails if
                    ' that name already exists, and any failure exits before a link record is
                    ' created, so no record points to a missing copy.
                    PDFFile.CopyTo(RechPDFPath & File_Bezeichnung)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Das Kopieren der PDF-Datei ist fehlgeschlagen")
                    Exit Sub
                End Try
                DB_OpenForWriting(False)
                CreatePDFLinkRec(Form_Schreibtisch.t_PRJ_ID.Text, t_RE_ID.Text, 0, File_Bezeichnung, "")
                CloseDBCon()
                Load_PDF_Dokumente(Form_Schreibtisch.t_PRJ_ID.Text, t_RE_ID.Text)
            End If
        End If
    End Sub

    Private Sub Tipps_Click(sender As Object, e As EventArgs) Handles lbl_Hilfe.Click

        Dim CurrentLabel As Label
        CurrentLabel = sender

        LastHelp_ID = GlobalHelp_ID

        ' Only lbl_Hilfe is handled, and it opens the same help page 37 as F1, with the same save
        ' and restore of GlobalHelp_ID.
        Select Case CurrentLabel.Name
            Case "lbl_Hilfe"
                LoadHelpPage(37, True, False)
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

        ' Every move stores the form's position in WinPos_Recherchen.
        WinPos_Recherchen = Me.Location

    End Sub



End Class
