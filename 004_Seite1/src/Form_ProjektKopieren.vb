''' <summary>
''' Copies the project picked in the grid into a new project, optionally bringing along its
''' characters, places, things, plotboards and research entries, then reopens project selection.
''' Entering a grid row sets the source ID and enables OK. The OK handler first creates the project,
''' then copies each checked category into it, and finally refreshes and shows the selection dialog.
''' </summary>
Public Class Form_ProjektKopieren

    Dim SourcePRJ_ID As Long = 0
    Dim NewPRJ_ID As Long = 0

    Private Sub Form_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        LastHelp_ID = GlobalHelp_ID
        LoadHelpPage(84, True, False)
        Form_Hilfe.Show()
        GlobalHelp_ID = LastHelp_ID
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Me.Close()
    End Sub

    Private Sub btn_OK_Click(sender As Object, e As EventArgs) Handles btn_OK.Click

        If t_Projekttitel.Text = "" Then
            MsgBox("Du musst zuerst einen neuen Projekttitel eintragen", MsgBoxStyle.Information, " + INFORMATION +")
            Exit Sub
        End If

        ' The returned ID is the target for every copy step below.
        NewPRJ_ID = Copy_Projekt(SourcePRJ_ID)

        If ch_Charaktere.Checked = True Then
            Copy_Personen(SourcePRJ_ID, NewPRJ_ID)
        End If

        If ch_Orte.Checked = True Then
            Copy_Orte(SourcePRJ_ID, NewPRJ_ID)
        End If

        If ch_Dinge.Checked = True Then
            Copy_Objekte(SourcePRJ_ID, NewPRJ_ID)
        End If

        ' This runs whatever is checked, and before CopyTable is cleared, so it still sees what
        ' the earlier copy steps left there.
        Copy_Beziehungen()

        CopyTable.Clear()

        If ch_Plotboards.Checked Then               'copy Plotboards

            If Not Copy_Plotboards(SourcePRJ_ID, NewPRJ_ID) Then
                ' A failure only warns; research copying and the reload still run.
                MsgBox("Fehler beim Kopieren der Plotboards", 48 + 0, " ! ! WARNUNG ! !")

            End If

        End If

        If ch_Recherche.Checked Then                'copy Recherchen

            If Not Copy_Recherchen(SourcePRJ_ID, NewPRJ_ID) Then
                MsgBox("Fehler beim Kopieren der Recherchen", 48 + 0, " ! ! WARNUNG ! !")
            End If

        End If

        Me.Close()
        ' The list is reloaded before the dialog opens, so the new project is listed.
        Load_ProjekteListe(Form_Projektauswahl.dgv_Projektliste)
        LastHelp_ID = GlobalHelp_ID
        GlobalHelp_ID = 8
        Form_Projektauswahl.ProjectSelected = False
        Form_Projektauswahl.ShowDialog()
    End Sub

    Private Sub dgv_Projektliste_RowEnter(sender As Object, e As DataGridViewCellEventArgs) Handles dgv_Projektliste.RowEnter
        If e.RowIndex >= 0 Then
            ' The ID is taken from the first cell. The header row (-1) is skipped.
            SourcePRJ_ID = CInt(dgv_Projektliste.Rows(e.RowIndex).Cells(0).Value)
            btn_OK.Enabled = True
        End If
    End Sub

End Class
