Option Explicit On
Option Infer Off
Imports System.ComponentModel

Public Class Form_RechtschreibOptionen
#Region "Load"
    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim CurCategory As Byte = S1_Definitions.ProgramCategory
    End Sub
#End Region

#Region "Close"
    Private Sub Form_Export_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing

    End Sub
#End Region

#Region "Paint"
    Private Sub Form_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint

    End Sub
#End Region

#Region "ESC"
    Private Sub Form_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' KeyPreview is set in the designer, so the form gets this key before the focused control
        ' and Escape closes the dialog from any tab.
        If e.KeyChar = ChrW(Keys.Escape) Then Close()
    End Sub
    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Close()
    End Sub
#End Region

#Region "Help"
    Private Sub Form_HelpRequested(sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        ' The help ID is saved here and written back after Show, which returns at once without
        ' waiting for the help window to close.
        S1_Definitions.LastHelp_ID = S1_Definitions.GlobalHelp_ID
        EC_Hilfe.LoadHelpPage(5, True, False)
        Form_Hilfe.Show()
        S1_Definitions.GlobalHelp_ID = S1_Definitions.LastHelp_ID
    End Sub

#End Region

    Private Sub btn_Save_Optionen_Click(sender As Object, e As EventArgs) Handles btn_Save_Optionen.Click
    End Sub

    Private Sub Tipps_Click(sender As Object, e As EventArgs) Handles lbl_Hilfe.Click

        Dim lbl_Tipp As Label = CType(sender, Label)
        S1_Definitions.LastHelp_ID = S1_Definitions.GlobalHelp_ID
        ' Any other label name loads no page but still shows the help form.
        Select Case lbl_Tipp.Name
            Case "lbl_Hilfe"
                EC_Hilfe.LoadHelpPage(5, True, False)
        End Select
        Form_Hilfe.Show()
        S1_Definitions.GlobalHelp_ID = S1_Definitions.LastHelp_ID
    End Sub

    Private Sub Tipps_MouseEnter(sender As Object, e As EventArgs) Handles lbl_Hilfe.MouseEnter
        Cursor = Cursors.Hand
    End Sub
    Private Sub Tipps_MouseLeave(sender As Object, e As EventArgs) Handles lbl_Hilfe.MouseLeave
        Cursor = Cursors.Arrow
    End Sub
End Class
