''' <summary>
''' A color picker dialog whose labels act as preset color swatches: a palette of fixed colors, a
''' gray scale, four colors taken from the Col_Notiz globals and a transparent entry. Clicking a
''' swatch stores its color and a frame rectangle around it in the public fields, as the background
''' choice when BG_Transparent is visible and as the foreground choice otherwise. The form is then
''' hidden with result OK, so the caller can read those fields afterwards. On showing and on every
''' repaint, a black frame is drawn around the swatch chosen last. Escape and the cancel button
''' close the form without changing the selection.
''' </summary>
Public Class Form_Farbauswahl

    ''' <summary>
    ''' Public so the caller can read the chosen colors after the dialog ends; each rectangle marks
    ''' where the frame for that choice is drawn.
    ''' </summary>
    Public SelectedForeColor As Color = Color.Black             'Globaldaten für RTB
    Public SelectedForeRect As Rectangle

    Public SelectedBackColor As Color = Color.Transparent
    Public SelectedBackRect As Rectangle

    Private Sub Form_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ChangeActiveWindow(e.KeyCode)
    End Sub

    ''' <summary>
    ''' The frame drawn in the Shown handler is lost when the form repaints, so it is redrawn here
    ''' from the same stored rectangle.
    ''' </summary>
    Private Sub Form_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        If BG_Transparent.Visible Then
            e.Graphics.DrawRectangle(Pens.Black, SelectedBackRect)
        Else
            e.Graphics.DrawRectangle(Pens.Black, SelectedForeRect)
        End If
    End Sub

    Private Sub Form_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then Me.Close()            '1220 Mit Escape soll das Fenster auch geschlossen werden.
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Me.Close()
    End Sub

    Private Sub Form_HelpRequested(sender As Object, hlpevent As HelpEventArgs) Handles Me.HelpRequested
        ' GlobalHelp_ID is saved and restored around the help call, so the value LoadHelpPage
        ' leaves there does not outlast this handler.
        LastHelp_ID = GlobalHelp_ID
        LoadHelpPage(5, True, False)
        Form_Hilfe.Show()
        GlobalHelp_ID = LastHelp_ID
    End Sub

    Private Sub Form_Farbauswahl_MarkCurrent(sender As Object, e As EventArgs) Handles Me.Shown   'Sender aufsuchen und markieren
        '143 das SHOWN-Ereignis erledigt das einwandfrei ( nicht mehr LOAD)
        Dim G As System.Drawing.Graphics = Me.CreateGraphics()
        If BG_Transparent.Visible Then
            G.DrawRectangle(Pens.Black, SelectedBackRect)       'Hintergrund soll transparent sein
        Else
            G.DrawRectangle(Pens.Black, SelectedForeRect)       'Vordergrundfarbe
        End If
        ' The Graphics object from CreateGraphics must be released here.
        G.Dispose()

    End Sub

    Private Sub Form_Farbauswahl_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Each swatch is a label whose BackColor is the color it offers; the click handler returns
        ' exactly that value.
        L1.BackColor = Get_RGB_Color(215, 0, 0)
        L2.BackColor = Get_RGB_Color(255, 0, 0)
        L3.BackColor = Get_RGB_Color(255, 127, 127)
        L4.BackColor = Get_RGB_Color(0, 0, 155)
        L5.BackColor = Get_RGB_Color(0, 5, 255)
        L6.BackColor = Get_RGB_Color(159, 159, 255)

        L7.BackColor = Get_RGB_Color(7, 191, 0)
        L8.BackColor = Get_RGB_Color(0, 255, 0)
        L9.BackColor = Get_RGB_Color(156, 252, 156)
        L10.BackColor = Get_RGB_Color(0, 156, 156)
        L11.BackColor = Get_RGB_Color(0, 204, 204)
        L12.BackColor = Get_RGB_Color(156, 252, 252)

        L13.BackColor = Get_RGB_Color(181, 0, 181)
        L14.BackColor = Get_RGB_Color(255, 32, 255)
        L15.BackColor = Get_RGB_Color(229, 186, 255)
        L16.BackColor = Get_RGB_Color(0, 108, 180)
        L17.BackColor = Get_RGB_Color(0, 156, 252)
        L18.BackColor = Get_RGB_Color(186, 218, 255)

        L19.BackColor = Get_RGB_Color(228, 216, 0)
        L20.BackColor = Get_RGB_Color(255, 255, 0)
        L21.BackColor = Get_RGB_Color(252, 252, 124)
        L22.BackColor = Get_RGB_Color(228, 108, 0)
        L23.BackColor = Get_RGB_Color(255, 182, 0)
        L24.BackColor = Get_RGB_Color(255, 186, 144)

        G1.BackColor = Get_RGB_Color(0, 0, 0)
        G2.BackColor = Get_RGB_Color(67, 67, 67)
        G3.BackColor = Get_RGB_Color(119, 119, 119)
        G4.BackColor = Get_RGB_Color(203, 203, 203)
        G5.BackColor = Get_RGB_Color(220, 220, 220)
        G6.BackColor = Get_RGB_Color(237, 237, 237)

        N1.BackColor = Col_Notiz1
        N2.BackColor = Col_Notiz2
        N3.BackColor = Col_Notiz3
        N4.BackColor = Col_Notiz4
        BG_Transparent.BackColor = Color.Transparent

    End Sub


    Private Sub LX_Click(sender As Object, e As EventArgs) Handles L1.Click, L2.Click, L3.Click, L4.Click, L5.Click, L6.Click, L7.Click, L8.Click, L9.Click, L10.Click,
                                                                   L11.Click, L12.Click, L13.Click, L14.Click, L15.Click, L16.Click, L17.Click, L18.Click, L19.Click, L20.Click,
                                                                   L21.Click, L22.Click, L23.Click, L24.Click,
                                                                   G1.Click, G2.Click, G3.Click, G4.Click, G5.Click, G6.Click,
                                                                   N1.Click, N2.Click, N3.Click, N4.Click, BG_Transparent.Click
        ' Every control listed in Handles must be a Label, or this cast throws.
        With CType(sender, Label)
            Dim NewRect As Rectangle
            ' Label at Left 10, Top 20, Width 30, Height 15 gives X 7, Y 17, Width 35, Height 20:
            ' the frame reaches 3 px past the left and top edges and 2 px past the right and
            ' bottom.
            NewRect.X = .Left - 3
            NewRect.Y = .Top - 3
            NewRect.Width = .Width + 5
            NewRect.Height = .Height + 5
            ' BG_Transparent being visible puts the dialog in background mode, so the same click
            ' fills either the back or the fore pair.
            If BG_Transparent.Visible Then
                SelectedBackColor = .BackColor
                SelectedBackRect = NewRect
            Else
                SelectedForeColor = .BackColor
                SelectedForeRect = NewRect
            End If
        End With
        ' Hide keeps the form instance alive, so the Selected fields stay readable after the OK
        ' result.
        DialogResult = DialogResult.OK
        Hide()
    End Sub

End Class
