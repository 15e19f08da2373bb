' A dialog for choosing a project from a grid. Clicking a data row loads that project through
' Load_ProjektData, enables the delete button and sets ProjectSelected. Deleting removes the
' loaded project and resets Form_Projekt's title and deletion log. Only the OK button returns an
' OK result.
Imports System.ComponentModel
Public Class Form_Projektauswahl
    ''' <summary>
    ''' Only a row click sets this and only a deletion clears it, so Cancel or Escape leaves its
    ''' last value.
    ''' </summary>
    Public ProjectSelected As Boolean = False

    Private Sub Form_Paint(sender As Object, e As PaintEventArgs) Handles MyBase.Paint
    End Sub

    Private Sub Form_Projektauswahl_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing
    End Sub

    Private Sub Form_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        'Form       : Skriptmanager - Alle formularübergreifende/formularinterne Tastatureingaben abfangen
        '______________________________________________________________________________________________________________________
        Call S1_SystemFunctions.ChangeActiveWindow(e.KeyCode)
    End Sub

    Private Sub Form_Projektauswahl_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Escape closes the form without setting DialogResult, just as Cancel does.
        If e.KeyChar = Chr(Keys.Escape) Then
            Call Me.Close()
        End If
    End Sub

    Private Sub Form_Projektauswahl_HelpRequested(sender As Object, hlpevent As HelpEventArgs) Handles MyBase.HelpRequested
        ' The global help ID is saved before help page 1 opens and written back afterwards, so
        ' opening help leaves it as it was.
        LastHelp_ID = GlobalHelp_ID

        Call LoadHelpPage(1, True, False)
        Form_Hilfe.Show()

        GlobalHelp_ID = LastHelp_ID
    End Sub

    Private Sub dgv_Projektliste_CellMouseUp(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgv_Projektliste.CellMouseUp
        Dim idx As Integer
        Dim col As Integer
        Dim prjID As Long

        idx = e.RowIndex
        col = e.ColumnIndex
        ' RowIndex is -1 for the header row, so header clicks are ignored. For example, a click on
        ' a row whose first cell holds 17 loads project "17".
        If idx >= 0 Then
            prjID = dgv_Projektliste.Rows(idx).Cells(0).Value
            Call Load_ProjektData(prjID.ToString)
            btn_Delete_Projekt.Enabled = True
            ProjectSelected = True
        End If
    End Sub

    Private Sub btn_Delete_Kapitel_Click(sender As Object, e As EventArgs) Handles btn_Delete_Projekt.Click
        ' Deletes whatever AKtPrjData holds, then closes the form without an OK result.
        Call Delete_Projekt(AKtPrjData.T01_ID)

        Form_Projekt.t_ProtokollLöschung.Text = ""
        Form_Projekt.t_ProtokollLöschung.Visible = False
        Form_Projekt.Text = "Skriptmanager"

        ProjectSelected = False
        Me.Close()
    End Sub

    Private Sub btn_OK_Click(sender As Object, e As EventArgs) Handles btn_OK.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Me.Close()
    End Sub
End Class
