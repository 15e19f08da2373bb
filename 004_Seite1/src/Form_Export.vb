' Dialog that builds a manuscript preview in the txc_Export text control and then norm-formats,
' prints or exports it through S1_Export. Load disables export and norm-page buttons and installs
' a scroll message filter for the text control, which Closing removes again. Only the preview
' button enables export, norm page and print, so those actions always follow a filled preview. The
' remaining handlers keep the options consistent: the chapter checkbox column, alignment pictures,
' export format, author field and target path.
Imports System.ComponentModel

Public Class Form_Export

    ''' <summary>
    ''' Zoom state handed to Form_Resize_DPI on every Ctrl+PageUp/PageDown step.
    ''' </summary>
    Public ZoomSteps As Integer = 0
    Public ZoomBorder As Single = 10
    ''' <summary>
    ''' Public flags raised only while the preview is filled or the norm formatting runs.
    ''' </summary>
    Public ExportLoading As Boolean = False
    Public NormFormatting As Boolean = False
    ''' <summary>
    ''' Kept as a field so Closing can remove the same instance that Load registered.
    ''' </summary>
    Private Manuskript_Filter As BRINENEX_Tools.Forms.ScrollPanelMessageFilter

    Private Sub Form_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        S1_SystemFunctions.ChangeActiveWindow(e.KeyCode)

        ' --- Zoomfunktion für das aktuelle Formular
        If Strings.Left(CType(sender, Control).Name, 4) = "Form" Then
            If My.Computer.Keyboard.CtrlKeyDown Then
                Select Case e.KeyCode
                    Case Keys.PageUp
                        S1_SystemFunctions.Form_Resize_DPI(Me, ZoomSteps, ZoomBorder, 1)
                    Case Keys.PageDown
                        S1_SystemFunctions.Form_Resize_DPI(Me, ZoomSteps, ZoomBorder, -1)
                End Select
            End If
        End If

    End Sub

    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If S1_Definitions.ProgramCategory > 1 Then                  ' Titelseiten werden nur im Teamwork und in der Kanzlei benötigt
            ch_PageNoTitelei.Visible = True
        End If

        btn_Exportieren.Enabled = False
        btn_Normseite.Enabled = False

        Manuskript_Filter = New BRINENEX_Tools.Forms.ScrollPanelMessageFilter(txc_Export)

        ' Registered application-wide, not per control, so it must be removed again when the form
        ' closes.
        Application.AddMessageFilter(Manuskript_Filter)

    End Sub

    Private Sub Form_Export_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Closing

        ' Removing the filter here keeps it from staying in the application's message loop after
        ' the form is gone.
        Application.RemoveMessageFilter(Manuskript_Filter)

    End Sub

    Private Sub Form_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Character code 27 is Escape, which closes the dialog like the cancel button.
        If AscW(e.KeyChar) = 27 Then
            Me.Close()
        End If
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Me.Close()
    End Sub

    ' --- Online-Hilfe fuer das aktuelle Formular einblenden
    Private Sub Form_HelpRequested(ByVal sender As Object, ByVal hlpevent As HelpEventArgs) Handles Me.HelpRequested

        ' GlobalHelp_ID is saved and restored below, so whatever showing help page 57 does to it
        ' does not persist past this handler.
        S1_Definitions.LastHelp_ID = S1_Definitions.GlobalHelp_ID

        EC_Hilfe.LoadHelpPage(57, True, False)            ' Hilfeseite anzeigen
        Form_Hilfe.Show()

        S1_Definitions.GlobalHelp_ID = S1_Definitions.LastHelp_ID

    End Sub


    Private Sub pic_Align_Left_Click(sender As Object, e As EventArgs) Handles pic_Align_Center.Click, pic_Align_Left.Click, pic_Align_Right.Click

        Dim pic As PictureBox

        pic = CType(sender, PictureBox)

        ' All three pictures are reset to flat first, then only the clicked one gets the 3D
        ' border, so exactly one alignment looks selected.
        pic_Align_Left.BorderStyle = BorderStyle.FixedSingle
        pic_Align_Center.BorderStyle = BorderStyle.FixedSingle
        pic_Align_Right.BorderStyle = BorderStyle.FixedSingle

        If sender.Equals(pic_Align_Left) Then
            pic_Align_Left.BorderStyle = BorderStyle.Fixed3D
        End If
        If sender.Equals(pic_Align_Center) Then
            pic_Align_Center.BorderStyle = BorderStyle.Fixed3D
        End If
        If sender.Equals(pic_Align_Right) Then
            pic_Align_Right.BorderStyle = BorderStyle.Fixed3D
        End If

    End Sub


    Private Sub btn_Normseite_Click(sender As Object, e As EventArgs) Handles btn_Normseite.Click

        ' Stays true only while the whole text is reformatted.
        NormFormatting = True
        Dim hF As NorvoZo.HeaderFooter

        hF = txc_Export.HeadersAndFooters.GetItem(NorvoZo.HeaderFooterType.Footer)
        If hF IsNot Nothing Then
            hF.Distance = S1_GlobalFunctions.HF_cm(2)
        End If

        ' The edit mode is switched for the select-all and formatting steps, then set back to
        ' ViewOnly combined with SelectionOnly at the end.
        txc_Export.EditMode = NorvoZo.EditMode.SelectionOnly

        ' --- Gesamt-Text auf Manuskriptseite formatieren
        txc_Export.SelectAll()
        txc_Export.Selection.FontName = "Courier New"
        txc_Export.Selection.FontSize = 240
        txc_Export.Selection.ParagraphFormat.LineSpacing = 150
        txc_Export.PageMargins.Top = 45
        txc_Export.PageMargins.Left = 30
        txc_Export.PageMargins.Right = 30
        txc_Export.PageMargins.Bottom = 45
        ' A zero length collapses the select-all so the preview no longer shows everything
        ' highlighted.
        txc_Export.Selection.Length = 0

        txc_Export.EditMode = CType((NorvoZo.EditMode.ViewOnly Or NorvoZo.EditMode.SelectionOnly), NorvoZo.EditMode)

        NormFormatting = False

    End Sub

    Private Sub dgv_Kapitelliste_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Kapitelliste.CellClick

        Dim Spalte As Integer = e.ColumnIndex
        Dim row As Integer = e.RowIndex

        ' Clicks on any other column are ignored.
        If Spalte <> 4 Then Exit Sub                                                    ' --- Nur Mausklick auf Checkbox in Spalte 4 aktiv

        ' RowIndex -1 means the header cell was clicked; that checks every row, e.g. three rows
        ' become checked in rows 0 to 2. A click on a data row toggles only that row.
        If row = -1 Then
            For row = 0 To dgv_Kapitelliste.Rows.Count - 1
                dgv_Kapitelliste.Rows(row).Cells(4).Value = CheckState.Checked
            Next
        Else
            ' The cell value is read as an integer and compared with CheckState.Checked, so any
            ' other value counts as unchecked and becomes checked.
            If CInt(dgv_Kapitelliste.Rows(row).Cells(Spalte).Value) = CheckState.Checked Then
                dgv_Kapitelliste.Rows(row).Cells(Spalte).Value = CheckState.Unchecked
            Else
                dgv_Kapitelliste.Rows(row).Cells(Spalte).Value = CheckState.Checked
            End If
        End If

    End Sub

    Private Sub btn_Vorschau_Click(sender As Object, e As EventArgs) Handles btn_Vorschau.Click

        Cursor = Cursors.WaitCursor
        ExportLoading = True

        ' The control is hidden and cleared before ManuskriptExportVorschau fills it, and shown
        ' again afterwards.
        txc_Export.Visible = False
        txc_Export.ResetContents()
        S1_Export.ManuskriptExportVorschau()

        ' Export, norm page and print become available only once a preview exists.
        btn_Exportieren.Enabled = True
        btn_Normseite.Enabled = True
        ExportLoading = False
        txc_Export.Visible = True
        Cursor = Cursors.Arrow

        btn_Print.Enabled = True

    End Sub

    Private Sub btn_Exportieren_Click(sender As Object, e As EventArgs) Handles btn_Exportieren.Click

        S1_Export.ManuskriptExportieren()

    End Sub

    Private Sub btn_Print_Click(sender As Object, e As EventArgs) Handles btn_Print.Click

        S1_Export.ManuskriptAusdrucken()

    End Sub

    Private Sub Tipps_Click(sender As Object, e As EventArgs) Handles lbl_Exporthinweise.Click

        Dim myLabel As Label

        myLabel = CType(sender, Label)
        S1_Definitions.LastHelp_ID = S1_Definitions.GlobalHelp_ID

        Select Case myLabel.Name
            Case "lbl_Exporthinweise"
                EC_Hilfe.LoadHelpPage(57, True, False)            ' Hilfeseite anzeigen
        End Select

        Form_Hilfe.Show()

        S1_Definitions.GlobalHelp_ID = S1_Definitions.LastHelp_ID

    End Sub

    Private Sub Tipps_MouseEnter(sender As Object, e As EventArgs) Handles lbl_Exporthinweise.MouseEnter

        Cursor = Cursors.Hand

    End Sub

    Private Sub Tipps_MouseLeave(sender As Object, e As EventArgs) Handles lbl_Exporthinweise.MouseLeave
        Cursor = Cursors.Arrow
    End Sub

    Private Sub btn_FileDialog_Click(sender As Object, e As EventArgs) Handles btn_FileDialog.Click

        With fbd_ExportFolder

            .RootFolder = Environment.SpecialFolder.Desktop
            .SelectedPath = S1_Definitions.ExportPath
            .ShowNewFolderButton = True

            If .ShowDialog() = DialogResult.OK Then
                ' The target is the chosen folder plus a backslash plus the title from
                ' Get_ProjektTitel(True); nothing changes if the dialog is cancelled.
                t_Exportdatei.Text = .SelectedPath & "\" & S1_Export.Get_ProjektTitel(True)
            End If

        End With

    End Sub

    Private Sub ExportFormat_CheckedChanged(sender As Object, e As EventArgs) Handles rb_HTML.CheckedChanged, rb_PDF.CheckedChanged, rb_PlainText.CheckedChanged, rb_Word.CheckedChanged, rb_RichText.CheckedChanged, rb_ebook.CheckedChanged
        ' Choosing the ebook format checks separate files, and any other format unchecks it.
        If sender.Equals(rb_ebook) Then
            ch_SeparateDateien.Checked = True
        Else
            ch_SeparateDateien.Checked = False
        End If

    End Sub

    Private Sub ch_Autor_CheckedChanged(sender As Object, e As EventArgs) Handles ch_Autor.CheckedChanged

        If ch_Autor.Checked Then
            t_Autor.Visible = True
            ' The owner from row 1 of T00_System is filled in only when the field is empty, so a
            ' typed author name is kept when the box is toggled again.
            If t_Autor.Text = "" Then
                t_Autor.Text = S1_Database.GetDBTableValue("T00_System", 1, "T00_Besitzer").ToString
            End If
        Else
            t_Autor.Visible = False
        End If

    End Sub
End Class
