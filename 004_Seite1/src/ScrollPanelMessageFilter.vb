Namespace BRINENEX_Tools.Forms

    'Scrollrad-Nachrichten (WM_MOUSEWHEEL) auf Anwendungsebene auffangen: steht der Mauszeiger über dem Ziel-Control,
    'wird das Ziel gescrollt, auch wenn ein anderes Control den Fokus hat und die Nachricht bekommen würde.
    Public Class ScrollPanelMessageFilter
        Implements IMessageFilter

        Private Const WM_MOUSEWHEEL As Integer = &H20A
        Private ScrollTarget As Control

        Public Sub New(ByVal Target As Control)
            ScrollTarget = Target
        End Sub

        Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
            If m.Msg <> WM_MOUSEWHEEL Then Return False
            If ScrollTarget.IsDisposed OrElse Not ScrollTarget.IsHandleCreated OrElse Not ScrollTarget.Visible Then Return False
            If Not ScrollTarget.RectangleToScreen(ScrollTarget.ClientRectangle).Contains(Control.MousePosition) Then Return False
            If m.HWnd = ScrollTarget.Handle Then Return False      'Nachricht geht ohnehin an das Ziel

            'Drehweite im oberen Wort von WParam (120 je Raste, positiv = nach oben)
            Dim Delta As Integer = CInt((m.WParam.ToInt64() >> 16) And &HFFFF)
            If Delta > &H7FFF Then Delta -= &H10000
            Dim Lines As Integer = Delta * SystemInformation.MouseWheelScrollLines \ 120

            If TypeOf ScrollTarget Is DataGridView Then
                Dim DGV As DataGridView = ScrollTarget
                If DGV.FirstDisplayedScrollingRowIndex < 0 Then Return True
                DGV.FirstDisplayedScrollingRowIndex = Math.Max(0, Math.Min(DGV.RowCount - 1, DGV.FirstDisplayedScrollingRowIndex - Lines))
            ElseIf TypeOf ScrollTarget Is TextBoxBase Then
                'Texteditor: Cursor an den Rand der neuen Ansicht setzen und dorthin scrollen
                Dim TB As TextBoxBase = ScrollTarget
                Dim TopLine As Integer = TB.GetLineFromCharIndex(TB.GetCharIndexFromPosition(New Point(1, 1))) - Lines
                Dim CaretLine As Integer = TopLine
                If Lines < 0 Then CaretLine = TopLine + TB.ClientSize.Height \ TB.Font.Height - 1
                CaretLine = Math.Max(0, Math.Min(TB.GetLineFromCharIndex(TB.TextLength), CaretLine))
                TB.Select(TB.GetFirstCharIndexFromLine(CaretLine), 0)
                TB.ScrollToCaret()
            ElseIf TypeOf ScrollTarget Is ScrollableControl Then
                Dim SC As ScrollableControl = ScrollTarget
                SC.AutoScrollPosition = New Point(-SC.AutoScrollPosition.X, -SC.AutoScrollPosition.Y - Lines * SC.Font.Height)
            Else
                Return False
            End If
            Return True
        End Function

    End Class

End Namespace
