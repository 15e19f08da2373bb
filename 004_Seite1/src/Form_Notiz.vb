' Edits a note attached to the manuscript editor's current text selection. The value of t_StartPos
' decides whether the form handles a new note ("0") or an existing one starting at that position.
' Saving adds a SubTextPart carrying the note text, and deleting removes the part at that start.
' Both redraw the note markings by calling Unmark_Notizen and then Mark_Notizen.
Imports NorvoZo

Public Class Form_Notiz
    Private Sub Form_Notiz_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A start position of "0" means a new note, so there is nothing to delete yet.
        If t_StartPos.Text = "0" Then
            btn_Delete_Notiz.Visible = False
        Else
            btn_Delete_Notiz.Visible = True
        End If
        ' Save stays disabled until the note text changes.
        btn_Save_Notiz.Enabled = False
    End Sub

    Private Sub t_Notiz_TextChanged(sender As Object, e As EventArgs) Handles t_Notiz.TextChanged
        btn_Save_Notiz.Enabled = True
        S1_GlobalFunctions.SetCancelButtonText(btn_Cancel, btn_Save_Notiz)
    End Sub

    Private Sub Form_Closing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        btn_Save_Notiz.Enabled = False
        Me.Close()
    End Sub
    Private Sub Form_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        S1_SystemFunctions.ChangeActiveWindow(e.KeyCode)
    End Sub
    Private Sub Form_Notiz_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Chr(27) is the Escape key.
        If e.KeyChar = Chr(27) Then Me.Close()
    End Sub

    Private Sub Form_Notiz_HelpRequested(sender As Object, hlpevent As HelpEventArgs) Handles Me.HelpRequested
        LastHelp_ID = GlobalHelp_ID ' letztes Hilfethema aufheben, um im Hilfe-Formular wieder den Zustand herzustellen
        LoadHelpPage(27, True, False)
        Form_Hilfe.Show()
        GlobalHelp_ID = LastHelp_ID   ' das vorher gespeicherte Hilfethema wieder herstellen
    End Sub

    Private Sub btn_Save_Notiz_Click(sender As Object, e As EventArgs) Handles btn_Save_Notiz.Click
        ' Any non-empty text passes this string comparison. Empty text saves nothing but still
        ' closes the form with OK.
        If t_Notiz.Text > "" Then
            ' The note is anchored to the current selection start and length.
            Dim mySTP As New SubTextPart("", 0, Form_Manuskript.ManEd.Selection.Start, Form_Manuskript.ManEd.Selection.Length)
            mySTP.Data = t_Notiz.Text
            Form_Manuskript.ManEd.SubTextParts.Add(mySTP)
            ' Clearing the old marks first lets the new note appear among the redrawn marks.
            Unmark_Notizen()
            Mark_Notizen()
            btn_Save_Notiz.Enabled = False
            S1_GlobalFunctions.SetCancelButtonText(btn_Cancel, btn_Save_Notiz)
        End If
        DialogResult = DialogResult.OK
        Me.Hide()
    End Sub

    Private Sub btn_Delete_Notiz_Click(sender As Object, e As EventArgs) Handles btn_Delete_Notiz.Click
        Dim answer As Integer = MsgBox("Soll die Notiz wirklich gelöscht werden?", MsgBoxStyle.YesNo, "Sicherheitsnachfrage")
        If answer = vbYes Then
            Dim stp As SubTextPart
            For Each stp In Form_Manuskript.ManEd.SubTextParts
                ' CInt needs t_StartPos to hold a number.
                If stp.Start = CInt(t_StartPos.Text) Then
                    Form_Manuskript.ManEd.SubTextParts.Remove(stp, False, False)
                    Unmark_Notizen()
                    Mark_Notizen()
                End If
            Next
        End If
    End Sub
End Class
