' Runs the project settings window, where the user edits a project's weekly goal, paper format and
' colour, margins, fonts, alignment and quote style. Nearly every change handler writes 1 into
' btn_OK_Projekt.Tag, and that value serves as the unsaved-changes flag. Closing the window checks
' the flag and offers to save. The OK button saves and only hides the form. The public Loading
' field stops AnyValue_Changed and ch_ShowKapTitel_CheckedChanged from reacting while controls are
' being filled. The custom paper size lives in PaperSizes(0) and is kept in sync with the two
' numeric boxes through their ValueChanged handlers.
Imports System.ComponentModel

Public Class Form_Projekt

    ''' <summary>
    ''' Starts True, so the handlers that test it ignore control events until other code sets it to
    ''' False after filling the form.
    ''' </summary>
    Public Loading As Boolean = True
    Public ZoomSteps As Integer = 0
    Public ZoomBorder As Single = 10

    '===========================================================================================================
    ' Projektdaten 
    '===========================================================================================================

    '-----------------------------------------------------------------------------------------------------------
    ' Focus bestimmen
    Private Sub Form_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' The key code is passed on to ChangeActiveWindow before anything else in this form sees
        ' it.
        ChangeActiveWindow(e.KeyCode)

        If Microsoft.VisualBasic.Left(CType(sender, Control).Name, 4) = "Form" Then

        End If

    End Sub
    '-----------------------------------------------------------------------------------------------------------
    ' Initialisieren
    Private Sub Form_Projekt_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The ID, paper width, paper length and paper colour boxes show raw stored values, so they
        ' are visible only when AdminMode is set.
        t_PRJ_ID.Visible = AdminMode
        t_PBreite.Visible = AdminMode       'Als Admin die Sichtbarkeit aufheben
        t_PLaenge.Visible = AdminMode
        t_PaperColor.Visible = AdminMode
    End Sub
    '-----------------------------------------------------------------------------------------------------------
    ' Schließen
    Private Sub Form_Projekt_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        ' The Tag is the dirty flag set by the change handlers. Any other value lets the form
        ' close without asking.
        If CByte(btn_OK_Projekt.Tag) = 1 Then
            Select MsgBox("Du hast Daten des Projekts verändert. Sollen diese gespeichert werden ?", vbYesNo, "Sicherheitsnachfrage")
                Case MsgBoxResult.Yes
                    ' Yes saves, and if Save_Projekt returns False the close is cancelled so the
                    ' edits are not lost. No and any other answer let the form close without
                    ' saving.
                    If Not Save_Projekt() Then e.Cancel = True
                    Exit Sub
                Case MsgBoxResult.No
                    Exit Sub
                Case Else
                    Exit Sub
            End Select
        End If
    End Sub
    '-----------------------------------------------------------------------------------------------------------
    ' Fenster per Escape sperren und per Enter zum nächsten Eingabefeld bzw. Button wechseln
    Private Sub Form_Projekt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Closing here raises Form_Projekt_Closing, so Escape still goes through the save prompt.
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
        End If
        If e.KeyChar = ChrW(Keys.Enter) Then
            ' Enter moves focus forward through tab-stop controls, including nested ones, and
            ' wraps back to the first control after the last.
            CType(sender, Control).SelectNextControl(Me.ActiveControl, True, True, True, True)

        End If

    End Sub
    '-----------------------------------------------------------------------------------------------------------
    ' Show Help-File
    Private Sub Form_Projekt_HelpRequested(sender As Object, hlpevent As HelpEventArgs) Handles Me.HelpRequested

        ' GlobalHelp_ID is saved and then restored around the call, so showing this form's own
        ' help entry 7 leaves the global help context as it was.
        LastHelp_ID = GlobalHelp_ID                  ' Aktuelle HilfeID sichern
        LoadHelpPage(7, True, False)                 ' Speziellen Hilfeeintrag laden
        Form_Hilfe.Show()                            ' und Anzeigen
        GlobalHelp_ID = LastHelp_ID                  ' Ursprünglichen Wert zurückholen

    End Sub
    '-----------------------------------------------------------------------------------------------------------
    ' Kapitel zur Bearbeitung auswählen  
    Private Sub btn_Kapitelauswahl_Click(sender As Object, e As EventArgs) Handles btn_Select_Kapitel.Click

        ' This form is hidden, and nothing in this handler shows it again after the chapter
        ' manager dialog closes.
        Me.Hide()
        With Form_Kapitelmanager
            'Im Hintergrund sinnhafte Daten aufbauen
            '----------------------------------------------------------------------------------------------------------------------------
            .t_Projekttitel.Text = AktPrjData.T01_Bezeichnung
            .t_PRJ_ID.Text = AktPrjData.T01_ID.ToString
            ' The chapter manager is filled with the current project's title and ID, and its
            ' chapter grid is loaded, before it is shown modally.
            Load_Kapitelliste(AktPrjData.T01_ID.ToString, Form_Kapitelmanager.dgv_Kapitelliste, 0)
            '----------------------------------------------------------------------------------------------------------------------------

            .ShowDialog()
        End With
    End Sub

    '-----------------------------------------------------------------------------------------------------------
    ' Button OK
    Private Sub btn_OK_Projekt_Click(sender As Object, e As EventArgs) Handles btn_OK_Projekt.Click

        If t_PRJ_ID.Text = "0" Then
        End If

        ' The form hides whether or not the save succeeds. Hide does not raise Closing, so no save
        ' prompt appears on this path.
        If Save_Projekt() Then
            If Form_Manuskript.Visible Then Form_Manuskript.BringToFront()
        End If

        Me.Hide()

    End Sub

    '-----------------------------------------------------------------------------------------------------------
    ' Textänderungen in verschiedenen Feldern erkennen
    Private Sub AnyValue_Changed(sender As Object, e As EventArgs) Handles _
        t_Wochenziel.TextChanged, rb_Worte.CheckedChanged, rb_Zeilen.CheckedChanged, rb_7Tage.CheckedChanged,
        rb_5Tage.CheckedChanged, dt_Start.ValueChanged

        ' Changes made while Loading is True do not mark the project as changed.
        If Not Loading Then

            btn_OK_Projekt.Tag = 1
            ' Only the weekly goal and the words/lines choice feed the monthly goal. Switching
            ' radio buttons raises CheckedChanged on both of them, so the calculation can run
            ' twice for one click.
            If sender.Equals(t_Wochenziel) Or sender.Equals(rb_Worte) Or sender.Equals(rb_Zeilen) Then CalculateMonatsziel()

        End If

    End Sub

    '-----------------------------------------------------------------------------------------------------------
    ' Button Headline-Format
    Private Sub btn_HeadlineFont_Click(sender As Object, e As EventArgs)

        ' The dialog only accepts fonts installed on the system. Its result is not read in this
        ' method.
        With Projekt_FontDialog
            .FontMustExist = True
            .ShowDialog()
        End With

    End Sub

    '-----------------------------------------------------------------------------------------------------------
    ' Papierformate auswählen
    Private Sub cb_Papierformate_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb_Papierformate.SelectedIndexChanged

        ' The selected index is used directly as an index into PaperSizes, so the order of the
        ' combo items must match that array.
        t_PBreite.Text = PaperSizes(cb_Papierformate.SelectedIndex).T42_Breite.ToString
        t_PLaenge.Text = PaperSizes(cb_Papierformate.SelectedIndex).T42_Laenge.ToString
        ' Index 0 is the user-defined format. Only that entry gets the editable width and height
        ' panel.
        btn_OK_Projekt.Tag = 1

        'Handelt es sich um von Userd vorgegebenes Format ? Wenn JA : Da nun den Wert zuweisen !
        If cb_Papierformate.SelectedIndex = 0 Then
            pan_UserdefiniedPapersize.Visible = True
            ' Assigning Value raises nud_Breite_ValueChanged and nud_Höhe_ValueChanged, which
            ' write back into PaperSizes(0). PaperSizes(0) holds the project's own size (a new
            ' project has none yet and takes the preset one).
            nud_Breite.Value = PaperSizes(0).T42_Breite
            nud_Höhe.Value = PaperSizes(0).T42_Laenge
        Else
            pan_UserdefiniedPapersize.Visible = False

        End If

    End Sub

    '-----------------------------------------------------------------------------------------------------------
    ' Papierfarbe auswählen
    Public Sub pan_PColor_Click(sender As Object, e As EventArgs) Handles pan_PColor1.Click, pan_PColor2.Click, pan_PColor3.Click

        ' The clicked panel is identified by its Name string, so renaming a panel in the designer
        ' stops it from being selected here.
        Dim ctrlName As String = CType(sender, Panel).Name
        Select Case ctrlName
            Case "pan_PColor1"
                pan_PColor1.BorderStyle = BorderStyle.Fixed3D
                pan_PColor2.BorderStyle = BorderStyle.FixedSingle
                pan_PColor3.BorderStyle = BorderStyle.FixedSingle

                ' The Fixed3D border marks the chosen colour, and the colour is stored as its ARGB
                ' integer in text form. For example, a white panel gives Color.White.ToArgb, which
                ' is -1, so the text becomes "-1".
                t_PaperColor.Text = pan_PColor1.BackColor.ToArgb.ToString
            Case "pan_PColor2"
                pan_PColor1.BorderStyle = BorderStyle.FixedSingle
                pan_PColor2.BorderStyle = BorderStyle.Fixed3D
                pan_PColor3.BorderStyle = BorderStyle.FixedSingle

                t_PaperColor.Text = pan_PColor2.BackColor.ToArgb.ToString
            Case "pan_PColor3"
                pan_PColor1.BorderStyle = BorderStyle.FixedSingle
                pan_PColor2.BorderStyle = BorderStyle.FixedSingle
                pan_PColor3.BorderStyle = BorderStyle.Fixed3D

                t_PaperColor.Text = pan_PColor3.BackColor.ToArgb.ToString
        End Select
        btn_OK_Projekt.Tag = 1
    End Sub

    '-----------------------------------------------------------------------------------------------------------
    ' Seitenraender ajustieren
    Private Sub Seitenränder_ValueChanged(sender As Object, e As EventArgs) Handles nud_links.ValueChanged, nud_rechts.ValueChanged, nud_oben.ValueChanged, nud_unten.ValueChanged

        ' Margin changes only set the dirty flag. They take effect through the save or the apply
        ' button.
        btn_OK_Projekt.Tag = 1

    End Sub

    '-----------------------------------------------------------------------------------------------------------
    ' Spiegelungen aktivieren
    Private Sub Spiegeln_CheckedChanged(sender As Object, e As EventArgs) Handles ch_Spiegeln.CheckedChanged, ch_Doppelseite.CheckedChanged
        ' Mirroring and double-page settings only mark the project as changed here.
        btn_OK_Projekt.Tag = 1
    End Sub

    '-----------------------------------------------------------------------------------------------------------
    ' Font für Titel auswählen
    Private Sub TitlelFont_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb_TitleSize.SelectedIndexChanged, cb_TitlelFont.SelectedIndexChanged
        ' Title font and size changes only set the dirty flag.
        btn_OK_Projekt.Tag = 1
    End Sub

    '-----------------------------------------------------------------------------------------------------------
    Private Sub cb_BodyFont_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb_BodyFont.SelectedIndexChanged, cb_BodySize.SelectedIndexChanged
        ' Body font and size changes only set the dirty flag.
        btn_OK_Projekt.Tag = 1
    End Sub

    '-----------------------------------------------------------------------------------------------------------
    ' Einzug und Zeilenabstand aendern 
    Private Sub EinzugLinks_ValueChanged(sender As Object, e As EventArgs) Handles nud_EinzugLinks.ValueChanged
        ' A left indent change only marks the project as changed.
        btn_OK_Projekt.Tag = 1
    End Sub
    Private Sub Zeilenabstand_ValueChanged(sender As Object, e As EventArgs) Handles nud_Zeilenabstand.ValueChanged, nud_AbsatzAbstandVor.ValueChanged, nud_AbsatzAbstandNach.ValueChanged
        ' Changes to line spacing and paragraph spacing before and after only set the dirty flag.
        btn_OK_Projekt.Tag = 1
    End Sub

    '-----------------------------------------------------------------------------------------------------------
    ' Anführungszeichen für Dialoge festlegen
    Private Sub Anfuehrungszeichen_Changed(sender As Object, e As EventArgs) Handles rb_Chevrons.CheckedChanged, rb_normal.CheckedChanged, rb_ObenUnten.CheckedChanged
        ' A change of quote style is recorded only as the dirty flag.
        btn_OK_Projekt.Tag = 1
    End Sub

    '-----------------------------------------------------------------------------------------------------------
    ' Start-Alignment ändern
    Private Sub pic_Align_Title_Click(sender As Object, e As EventArgs) Handles pic_Align_Left.Click, pic_Align_Center.Click, pic_Align_Right.Click

        ' The three pictures act like radio buttons. The Fixed3D border on exactly one of them is
        ' the only record of the chosen alignment in this form.
        Dim Ctrl As PictureBox = CType(sender, PictureBox)
        btn_OK_Projekt.Tag = 1

        If Ctrl.Equals(pic_Align_Left) Then
            pic_Align_Left.BorderStyle = BorderStyle.Fixed3D
            pic_Align_Center.BorderStyle = BorderStyle.FixedSingle
            pic_Align_Right.BorderStyle = BorderStyle.FixedSingle
        End If

        If Ctrl.Equals(pic_Align_Center) Then
            pic_Align_Left.BorderStyle = BorderStyle.FixedSingle
            pic_Align_Center.BorderStyle = BorderStyle.Fixed3D
            pic_Align_Right.BorderStyle = BorderStyle.FixedSingle
        End If

        If Ctrl.Equals(pic_Align_Right) Then
            pic_Align_Left.BorderStyle = BorderStyle.FixedSingle
            pic_Align_Center.BorderStyle = BorderStyle.FixedSingle
            pic_Align_Right.BorderStyle = BorderStyle.Fixed3D
        End If
    End Sub

    '-----------------------------------------------------------------------------------------------------------
    ' Style-Modifier ändern
    Private Sub pic_Style_Click(sender As Object, e As EventArgs) Handles pic_Bold.Click, pic_Italic.Click

        ' Bold and italic toggle independently, so both can be on at once. A Fixed3D border means
        ' the style is on.
        Dim Ctrl As PictureBox = CType(sender, PictureBox)
        btn_OK_Projekt.Tag = 1

        If Ctrl.Equals(pic_Bold) Then
            If Ctrl.BorderStyle = BorderStyle.Fixed3D _
            Then
                Ctrl.BorderStyle = BorderStyle.FixedSingle
            Else
                Ctrl.BorderStyle = BorderStyle.Fixed3D
            End If
        End If

        If Ctrl.Equals(pic_Italic) Then
            If Ctrl.BorderStyle = BorderStyle.Fixed3D Then
                Ctrl.BorderStyle = BorderStyle.FixedSingle
            Else
                Ctrl.BorderStyle = BorderStyle.Fixed3D
            End If
        End If

    End Sub

    '-----------------------------------------------------------------------------------------------------------
    ' Anzeige von Kapitel-Titelm im Manuskript aktivieren
    Private Sub ch_ShowKapTitel_CheckedChanged(sender As Object, e As EventArgs) Handles ch_ShowKapTitel.CheckedChanged

        ' While Loading is True the title formatting frame keeps its current visibility, but the
        ' form is still brought to the front.
        If Not Loading Then
            If ch_ShowKapTitel.Checked Then
                frm_Titelformatierung.Visible = True
            Else
                frm_Titelformatierung.Visible = False

            End If
        End If
        Me.BringToFront()
    End Sub

    '-----------------------------------------------------------------------------------------------------------
    ' Projekt und alle dependenten Daten löschen
    Private Sub btn_Delete_Projekt_Click(sender As Object, e As EventArgs)

        ' The ID is passed as text, and this method asks for no confirmation before deleting.
        Delete_Projekt(t_PRJ_ID.Text)

    End Sub


    '-----------------------------------------------------------------------------------------------------------
    ' Papierdaten anwenden und speichern
    Private Sub btn_ExecuteChanges_Click(sender As Object, e As EventArgs) Handles btn_ExecuteChanges.Click
        ' The manuscript window is hidden while the paper values are applied and then shown again.
        ' After that this form is brought back on top of it.
        If Form_Manuskript.Visible Then
            Form_Manuskript.Hide()
            Update_PaperValues()
            Form_Manuskript.Show()
            Me.BringToFront()
        Else
            ' When the manuscript is not visible, nothing is applied and the user only gets a
            ' notice.
            MsgBox("Die geänderten Werte können nur angewendet werden, wenn Kapiteltexte im Manuskript-Direktor geladen sind", MsgBoxStyle.Exclamation + vbOKOnly, " + INFORMATION + ")
        End If
    End Sub

    '-----------------------------------------------------------------------------------------------------------
    ' Rechtschreibung und Silbentrennung
    Private Sub btn_Optionen_Click(sender As Object, e As EventArgs) Handles btn_Optionen.Click
        ' Opens the spelling and hyphenation dialog.
        OpenDialog_Rechtschreibung()
    End Sub

    '-----------------------------------------------------------------------------------------------------------
    ' Papierdaten umdefinieren
    Private Sub nud_Höhe_ValueChanged(sender As Object, e As EventArgs) Handles nud_Höhe.ValueChanged
        Try
            ' Convert.ToInt32 rounds the decimal to the nearest integer, with ties going to the
            ' even number. For example, 210.5 becomes 210 and 211.5 becomes 212. A failed
            ' conversion is swallowed, and PaperSizes(0) keeps its previous length.
            PaperSizes(0).T42_Laenge = System.Convert.ToInt32(nud_Höhe.Value)
        Catch
        End Try
    End Sub
    Private Sub nud_Breite_ValueChanged(sender As Object, e As EventArgs) Handles nud_Breite.ValueChanged
        Try
            ' Same round trip as for the height. The box value is written into the width of the
            ' user-defined entry PaperSizes(0), and conversion errors leave the old width in
            ' place.
            PaperSizes(0).T42_Breite = System.Convert.ToInt32(nud_Breite.Value)
        Catch
        End Try

    End Sub


End Class
