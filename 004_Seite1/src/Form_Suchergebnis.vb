''' <summary>
''' Clicking a result row opens the help page whose ID is in that row's first cell.
''' </summary>
Public Class Form_Suchergebnis

    Private Sub dgv_Suchergebnis_CellMouseUp(sender As System.Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgv_Suchergebnis.CellMouseUp
        Dim myRow As Integer = e.RowIndex
        With dgv_Suchergebnis
            ' Header clicks report row index -1 and are skipped.
            If myRow >= 0 Then LoadHelpPage(CInt(.Rows(myRow).Cells(0).Value), True, True)
        End With
    End Sub

End Class
