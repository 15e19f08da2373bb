''' <summary>
''' Lets the user pick one of four data safety actions: a complete backup, a project backup, a
''' complete restore or a project restore. The OK handler hides this form, then chooses the action
''' from the selected tab and radio button. It asks for a target folder or a source file and passes
''' the result to Backup_Complete, Backup_Projekt, Restore_Complete or Restore_Projekt.
''' GlobalHelp_ID and LastHelp_ID are shared help-context state. They are saved, changed and put
''' back around the nested dialogs so that help follows whichever dialog is active.
''' </summary>
Public Class Form_Sicherung_Auswahl

#Region "OK,Cancel und ToggleButtons"

    Private Sub btn_OK_Click(sender As Object, e As EventArgs) Handles btn_OK.Click
        Me.Hide()
        ' Tab index 0 is the backup tab, and any other index is treated as restore.
        If Tab_Sicherung.SelectedIndex = 0 Then 'Es wurde BACKUP ausgewählt
            If rb_Komplettsicherung.Checked = True Then
                'BACKUP - KOMPLETT
                Dim iResult As Integer = fbd_SaveBackup.ShowDialog() ' Show the FolderBrowserDialog.
                If iResult <> System.Windows.Forms.DialogResult.Cancel Then 'CANCEL nicht geklickt
                    ' The string comparison is true for any non-empty path, so an empty selection
                    ' shows the message below instead of exporting.
                    If fbd_SaveBackup.SelectedPath > "" Then
                        'Und exportieren
                        GlobalHelp_ID = LastHelp_ID
                        Backup_Complete(fbd_SaveBackup.SelectedPath)
                    Else
                        MsgBox("Du mussst ein Verzeichnis zum Speichern der Sicherungsdatei auswählen", MsgBoxStyle.Information, " + INFORMATION + ")
                    End If
                End If
            ElseIf rb_Projektsicherung.Checked = True Then
                'BACKUP - PROJEKT
                If Form_Schreibtisch.t_PRJ_ID.Text > "0" Then
                    'Letzter Stand ist gespeichert worden
                    Save_LastLoadedKapitel()
                End If

                ' The project grid is filled before the selection dialog opens, so it lists the
                ' current projects.
                Load_ProjekteListe(Form_Projektauswahl.dgv_Projektliste)
                'LASTHELP_ID HIER SICHERN
                LastHelp_ID = GlobalHelp_ID
                GlobalHelp_ID = 8
                ' The flag is reset so that only a choice made in this dialog run counts. Deleting
                ' is hidden because the dialog is only used for picking here.
                Form_Projektauswahl.ProjectSelected = False
                Form_Projektauswahl.btn_Delete_Projekt.Visible = False
                Form_Projektauswahl.ShowDialog()
                If Form_Projektauswahl.ProjectSelected = True Then
                    fbd_SaveBackup.Description = "Bitte das Sicherungsverzeichnis auswählen ..."
                    Dim iResult As Integer = fbd_SaveBackup.ShowDialog() ' Show the FolderBrowserDialog.
                    If iResult <> System.Windows.Forms.DialogResult.Cancel Then 'CANCEL nicht geklickt
                        If fbd_SaveBackup.SelectedPath > "" Then
                            'Und exportieren
                            GlobalHelp_ID = LastHelp_ID
                            ' The ID and name from AKtPrjData are passed together with the chosen
                            ' folder.
                            Backup_Projekt(AKtPrjData.T01_ID, AKtPrjData.T01_Bezeichnung, fbd_SaveBackup.SelectedPath)
                        Else
                            MsgBox("Du mussst ein Verzeichnis zum Speichern der Sicherungsdatei auswählen", MsgBoxStyle.Information, " + INFORMATION + ")
                        End If
                    End If
                End If
            End If
        Else 'Es wurde RESTORE ausgewählt
            If rb_RestoreComplete.Checked = True Then
                'RESTORE - KOMPLETT
                ofd_Restore.Title = "Komplettsicherung auswählen..."
                Dim iResult As Integer = ofd_Restore.ShowDialog()
                If iResult <> System.Windows.Forms.DialogResult.Cancel Then
                    ' An empty file name after a non-cancel result shows a hint and ends the
                    ' handler without restoring.
                    If ofd_Restore.FileName = "" Then
                        MsgBox("Du mussst eine Seite 1 KOMPLETT-Sicherungsdatei auswählen", MsgBoxStyle.Information, " + INFORMATION + ")
                        Exit Sub
                    Else
                        GlobalHelp_ID = LastHelp_ID
                        Restore_Complete(ofd_Restore.FileName)
                    End If
                End If
            ElseIf rb_Restore_Projekt.Checked = True Then
                'RESTORE - PROJEKT
                ofd_Restore.Title = "Projektsicherung auswählen..."
                Dim iResult As Integer = ofd_Restore.ShowDialog()
                If iResult <> System.Windows.Forms.DialogResult.Cancel Then
                    If ofd_Restore.FileName = "" Then
                        MsgBox("Du mussst eine Seite 1 PROJEKT-Sicherungsdatei auswählen", MsgBoxStyle.Information, " + INFORMATION + ")
                        Exit Sub
                    Else
                        GlobalHelp_ID = LastHelp_ID
                        Restore_Projekt(ofd_Restore.FileName)
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub Tipps_Click(sender As Object, e As EventArgs) Handles lbl_Hilfe.Click
        Dim sdr As Label
        sdr = sender
        LastHelp_ID = GlobalHelp_ID
        ' The current help ID is saved, help page 3 is loaded and the help form is shown
        ' modelessly. The saved ID is then restored, so this form's help context stays unchanged.
        LoadHelpPage(3, True, False)
        Form_Hilfe.Show()
        GlobalHelp_ID = LastHelp_ID
    End Sub

    ''' <summary>
    ''' A hand cursor marks the help label as clickable, and MouseLeave sets the arrow cursor back.
    ''' </summary>
    Private Sub Tipps_MouseEnter(sender As Object, e As EventArgs) Handles lbl_Hilfe.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub Tipps_MouseLeave(sender As Object, e As EventArgs) Handles lbl_Hilfe.MouseLeave
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Cancel closes the form without running any backup or restore.
    ''' </summary>
    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Close()
    End Sub

#End Region

End Class
