Public Class Form_Hilfe
    ''' <summary>
    ''' Top offset in pixels for the next bookmark button; it starts at 5 and grows by 31 per added
    ''' bookmark, giving 5, 36, 67 and so on.
    ''' </summary>
    Public Bookmark_Top As Integer = 5
    ' -------ViewMode
    Public Const DynBtnVOfs As Byte = 4
    Public DynBtnHeight As Integer
    Public ZoomSteps As Integer = 0
    Public ZoomBorder As Single = 10

    Private HELP_Filter As BRINENEX_Tools.Forms.ScrollPanelMessageFilter

    ''' <summary>
    ''' Creates the scroll-wheel filter bound to pan_Hilfe once, so the activation handlers below
    ''' can remove and re-add this same instance.
    ''' </summary>
    Private Sub Form_Hilfe_Load(sender As Object, e As EventArgs) Handles Me.Load
        'Scrollradmessages auffangen
        HELP_Filter = New BRINENEX_Tools.Forms.ScrollPanelMessageFilter(pan_Hilfe)
        Application.AddMessageFilter(HELP_Filter)
    End Sub

    ''' <summary>
    ''' Ctrl+PageUp passes +1 and Ctrl+PageDown passes -1 to Form_Resize_DPI, together with this
    ''' form's zoom step count and border.
    ''' </summary>
    Private Sub Form_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case True
            Case My.Computer.Keyboard.CtrlKeyDown
                Select Case e.KeyCode
                    Case Keys.PageUp
                        S1_SystemFunctions.Form_Resize_DPI(Me, ZoomSteps, ZoomBorder, 1)

                    Case Keys.PageDown
                        S1_SystemFunctions.Form_Resize_DPI(Me, ZoomSteps, ZoomBorder, -1)
                End Select
        End Select
    End Sub

    Private Sub Form_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        'Scroll-wheel-message-filter wieder einhängen (nur einmal)
        Application.RemoveMessageFilter(HELP_Filter)
        Application.AddMessageFilter(HELP_Filter)
    End Sub
    Private Sub Form_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        'Remove scroll-wheel-message-filter 
        Application.RemoveMessageFilter(HELP_Filter)
    End Sub

    Private Sub SetBookmark_Click(sender As Object, e As EventArgs) Handles pic_SetBookmark.Click
        Dim node As Button
        ' Each bookmark button's Tag holds the help page ID, so a match against t_Help_ID means
        ' the current page is already bookmarked.
        For Each node In pan_Lesezeichen.Controls
            If node.Tag.ToString = t_Help_ID.Text Then
                MsgBox("Diese Seite ist bereits als Lesezeichen gesetzt!", MsgBoxStyle.Information, " * HINWEIS *")
                Exit Sub
            End If
        Next
        Dim bsBtn As New Button  ' Buttons 
        With bsBtn
            .Text = lbl_Seitentitel.Text
            .Tag = t_Help_ID.Text
            .BackColor = Color.Gold
            .ForeColor = Color.Black
            .AutoSize = False
            .Top = Bookmark_Top
            .Left = 0
            .Width = 280
            .Height = 27
        End With
        ' Advances the stacking position by the button height plus a 4-pixel gap (27 + 4 = 31).
        Bookmark_Top += (bsBtn.Height + 4)
        DynBtnHeight = bsBtn.Height + 4
        pan_Lesezeichen.Controls.Add(bsBtn)
        ' The click handler reads the page ID back from the button's Tag.
        AddHandler bsBtn.Click, AddressOf btn_Bookmark_Click
    End Sub

    Private Sub Inhaltsverzeichnis_Click(sender As Object, e As EventArgs) Handles pic_Inhaltsverzeichnis.Click
        EC_Hilfe.LoadHelpPage(1, True, False)
    End Sub

    Private Sub Helpindex_Click(sender As Object, e As EventArgs) Handles pic_Index.Click
        EC_Hilfe.LoadHelpPage(2, True, False)
    End Sub

    Private Sub btn_FAQ_Click(sender As Object, e As EventArgs) Handles btn_FAQ.Click
        EC_Hilfe.LoadHelpPage(4, True, False)
    End Sub

    Private Sub Form_Hilfe_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        ' Escape only hides the form, so its bookmarks and fields stay in place for the next time
        ' it is shown.
        If e.KeyChar = ChrW(27) Then Me.Hide()
        If e.KeyChar = vbCr Then
            If Me.ActiveControl Is t_Help_Search Then
                EC_Hilfe.PerformSearch()
            End If
        End If
    End Sub

    Private Sub btn_Bookmark_Click(sender As Object, e As EventArgs)
        ' Converts the Tag text, copied from t_Help_ID when the bookmark was made, to the integer
        ' page number.
        EC_Hilfe.LoadHelpPage(CType(CType(sender, Button).Tag, Integer), True, False)
    End Sub


    Private Sub btn_Delete_Bookmarks_Click(sender As Object, e As EventArgs) Handles pic_kill_Favoriten.Click
        If MsgBox("Sollen wirklich ALLE Lesezeichen gelöscht werden?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            EC_Hilfe.DeleteBookmarks()
        End If
    End Sub

    Private Sub pic_BackToLastPage_Click(sender As Object, e As EventArgs) Handles pic_BackToLastPage.Click
        ' Worked example: with HelpPos 3 and slots 1 to 3 holding 10, 25 and 40, slot 3 is
        ' cleared, HelpPos becomes 2 and page 25 loads. At HelpPos 1, slot 1 is cleared and reads
        ' back 0, so nothing loads.
        HelpStack(HelpPos) = 0 'aktuelle Seitennummer löschen, um geschlossene Sprünge zu verhindern
        HelpPos = Math.Max(1, HelpPos - 1) 'die Stapelhöhe in der Stack-Tabelle einen zurück
        Dim HelpNo As Integer = HelpStack(HelpPos) 'die neue Seitennummer aus der Stack-Table abrufen
        If HelpNo > 0 Then
            ' Passes False as the second argument, while forward navigation from the buttons
            ' passes True.
            EC_Hilfe.LoadHelpPage(HelpNo, False, False) 'Zugriff auf eine Help-Page in umgekehrter Richtung
        End If
    End Sub

    Private Sub pic_GotoStartPage_Click(sender As Object, e As EventArgs) Handles pic_GotoStartPage.Click
        ' Stores the start page ID globally before loading it.
        GlobalHelp_ID = 10
        EC_Hilfe.LoadHelpPage(GlobalHelp_ID, False, False)
    End Sub

    Private Sub pic_Search_Click(sender As Object, e As EventArgs) Handles pic_Search.Click
        EC_Hilfe.PerformSearch()
    End Sub

    Private Sub t_Help_Search_Enter(sender As Object, e As EventArgs) Handles t_Help_Search.Enter
        ' Clears the box on entry so the search does not run on its preset text.
        t_Help_Search.Text = "" 'erstmal Vorbelegung löschen
    End Sub
End Class
