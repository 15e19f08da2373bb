' Shows an album of eight picture boxes, each paired with a title text box in Panel1, and each
' box's Tag holds the key of a row in table T41_Album. A mouse-up on a box stores it in
' PicBoxSelected, and the context-menu Insert and Delete items then act on that box. A left click
' either opens the stored picture in Form_AlbumZoom or lets the user pick a file to insert, while
' a drop inserts into the box it lands on. Titles are written back to the table on closing and
' before each delete, and help requests save and restore GlobalHelp_ID around showing help page
' 24.
Imports System.ComponentModel

Public Class Form_Album
    ''' <summary>
    ''' Stays Nothing until the first mouse-up on a box; after that, the Insert and Delete menu
    ''' items act on whichever box was last clicked with either the left or right button.
    ''' </summary>
    Public PicBoxSelected As PictureBox

    Private Sub Form_Album_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The object type and reference fields appear only in admin mode.
        t_ObjTyp.Visible = AdminMode
        t_ObjRef.Visible = AdminMode

    End Sub
    Private Sub Form_Paint(sender As Object, e As PaintEventArgs) Handles MyBase.Paint
    End Sub
    Private Sub Form_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ChangeActiveWindow(e.KeyCode)
    End Sub
    Private Sub Form_Charaktere_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        ' Escape closes the form, which runs the Closing handler and so saves the titles.
        If e.KeyChar = Chr(27) Then
            Me.Close()
        End If
        If e.KeyChar = Chr(13) Then
            ' Enter moves focus to the next tab stop, including nested controls, and wraps around
            ' after the last one.
            CType(sender, Control).SelectNextControl(Me.ActiveControl, True, True, True, True)
        End If
    End Sub
    Private Sub Form_HelpRequested(sender As Object, hlpevent As HelpEventArgs) Handles MyBase.HelpRequested

        ' The current help id is kept in LastHelp_ID and put back after the help form is shown, so
        ' the value in force before help opened is kept.
        LastHelp_ID = S1_Definitions.GlobalHelp_ID
        EC_Hilfe.LoadHelpPage(24, True, False)
        Form_Hilfe.Show()
        S1_Definitions.GlobalHelp_ID = LastHelp_ID

    End Sub
    Private Sub Form_Album_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing
        Dim s1 As String
        Dim t As TextBox = Nothing
        Dim i As Integer = 0
        Dim L As Long = 0

        ' Names t_Bildtitel_1 to t_Bildtitel_8 are looked up in Panel1; a name that is not found
        ' gives Nothing and is skipped.
        For i = 1 To 8
            s1 = "t_Bildtitel_" & i.ToString

            t = (CType(Me.Panel1.Controls(s1), TextBox))
            If Not t Is Nothing Then
                L = t.Tag
                ' Only a positive key is written, e.g. a Tag of 12 updates T41_Bezeichnung of row
                ' 12; a Tag of 0 or less writes nothing.
                If L > 0 Then SetDBTableValue1("T41_Album", L, "T41_Bezeichnung", t.Text, False)
            End If
        Next
    End Sub
    Private Sub pic_Album_1_DragDrop(sender As Object, e As DragEventArgs) Handles pic_Album_1.DragDrop,
       pic_Album_2.DragDrop, pic_Album_3.DragDrop, pic_Album_4.DragDrop, pic_Album_5.DragDrop, pic_Album_6.DragDrop, pic_Album_7.DragDrop,
      pic_Album_8.DragDrop
        ' The drop inserts into the box it landed on, not into PicBoxSelected, and the drag data
        ' in e is not read here.
        InsertPicture(CType(sender, PictureBox), "", True)
    End Sub
    Private Sub pic_Album_DragEnter(sender As Object, e As DragEventArgs) Handles pic_Album_1.DragEnter,
       pic_Album_2.DragEnter, pic_Album_3.DragEnter, pic_Album_4.DragEnter, pic_Album_5.DragEnter, pic_Album_6.DragEnter, pic_Album_7.DragEnter,
      pic_Album_8.DragEnter
    End Sub
    Private Sub pic_Album_MouseHover(sender As Object, e As EventArgs) Handles pic_Album_1.MouseHover,
       pic_Album_2.MouseHover, pic_Album_3.MouseHover, pic_Album_4.MouseHover, pic_Album_5.MouseHover, pic_Album_6.MouseHover, pic_Album_7.MouseHover,
      pic_Album_8.MouseHover
        Dim pic As PictureBox
        pic = sender
    End Sub
    Private Sub cms_Insert_Click(sender As Object, e As EventArgs) Handles cms_Insert.Click
        InsertPicture(PicBoxSelected, "", False)
    End Sub
    Private Sub pic_Album_MouseUp(sender As Object, e As MouseEventArgs) Handles pic_Album_1.MouseUp,
       pic_Album_2.MouseUp, pic_Album_3.MouseUp, pic_Album_4.MouseUp, pic_Album_5.MouseUp, pic_Album_6.MouseUp, pic_Album_7.MouseUp,
      pic_Album_8.MouseUp

        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' A right click only selects the box, so the context-menu items that follow act on it.
            PicBoxSelected = sender
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            PicBoxSelected = sender
            ' A Tag above 0 means the slot holds a stored picture, which opens enlarged. Otherwise,
            ' or when its file was not found (no Image), a file is picked for the slot.
            If CLng(PicBoxSelected.Tag) > 0L AndAlso PicBoxSelected.Image IsNot Nothing Then
                With Form_AlbumZoom
                    LoadPicture(.pic_Zoom, PicBoxSelected.Tag)
                    .ShowDialog()
                End With
            Else
                ' The AppStarting cursor stays on while the file dialog is open and is set back to
                ' the arrow after the dialog returns.
                Me.Cursor = Cursors.AppStarting
                With OpenFileDialogAlbum
                    .Title = "Bild auswählen"
                    .InitialDirectory = "C:\Users\Public\Pictures"
                    ' FileName is cleared first, so a cancelled dialog leaves it empty and the
                    ' check below inserts nothing.
                    .FileName = ""
                    LastHelp_ID = GlobalHelp_ID
                    ' GlobalHelp_ID is switched only while the modal dialog is open and is
                    ' restored as soon as it returns.
                    GlobalHelp_ID = 5
                    .ShowDialog()
                    GlobalHelp_ID = LastHelp_ID
                    If .FileName > "" Then
                        InsertPicture(PicBoxSelected, .FileName, False)
                    End If
                End With
                Me.Cursor = Cursors.Arrow
            End If
        End If
    End Sub

    Private Sub cms_Delete_Click(sender As Object, e As EventArgs) Handles cms_Delete.Click
        ' The titles typed so far are stored first, as on closing, since the delete reloads them from the table.
        Form_Album_Closing(Me, Nothing)
        DeletePicture(PicBoxSelected, False)
    End Sub
    Private Sub btn_OK_Album_Click(sender As Object, e As EventArgs) Handles btn_OK_Album.Click
        Me.Close()
    End Sub
    Private Sub Tipps_Click(sender As Object, e As EventArgs) Handles lbl_Hilfe.Click
        Dim lbl As Label
        lbl = CType(sender, Label)
        LastHelp_ID = GlobalHelp_ID
        ' The only case is lbl_Hilfe, which loads page 24 before the help form is shown.
        Select Case lbl.Name
            Case "lbl_Hilfe"
                EC_Hilfe.LoadHelpPage(24, True, False)
        End Select

        Form_Hilfe.Show()
        S1_Definitions.GlobalHelp_ID = LastHelp_ID


    End Sub
    Private Sub Tipps_MouseEnter(sender As Object, e As EventArgs) Handles lbl_Hilfe.MouseEnter
        ' The hand cursor marks the help label as clickable, and leaving the label restores the
        ' arrow.
        Me.Cursor = Cursors.Hand
    End Sub
    Private Sub Tipps_MouseLeave(sender As Object, e As EventArgs) Handles lbl_Hilfe.MouseLeave
        Me.Cursor = Cursors.Arrow
    End Sub
End Class
