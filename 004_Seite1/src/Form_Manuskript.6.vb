' Event handlers on the manuscript form apply the toolbar's font choices to the editor's selected
' text, open the map window offset from this form, and hand chapter-tab painting to a shared
' drawing routine.
Imports NorvoZo
Partial Public Class Form_Manuskript
	Inherits System.Windows.Forms.Form

    Private Sub tscb_Font_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tscb_Font.SelectedIndexChanged, tscb_FontSize.SelectedIndexChanged

        If Not IsNothing(ManEd) Then

            ' Both combo boxes share this handler, and it changes nothing unless text is selected.
            If ManEd.Selection.Length > 0 Then

                ManEd.Selection.FontName = tscb_Font.SelectedItem.ToString
                ' The size text is multiplied by 20, so a choice of 12 sets 240.
                ManEd.Selection.FontSize = CInt(tscb_FontSize.Text) * 20

            End If
        End If

    End Sub

    Private Sub bty_Geomarker_Click(sender As Object, e As EventArgs) Handles bty_Geomarker.Click

        Form_Karte.Left = Me.Left + 150
        Form_Karte.Top = Me.Top + 150

        Load_Karten()

        Form_Karte.Show()

    End Sub

    Private Sub Tab_Kapitel_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) Handles Tab_Kapitel.DrawItem

        Tab_Control_DrawItem(sender, e)

    End Sub

End Class
