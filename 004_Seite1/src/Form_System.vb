Imports System.ComponentModel
Imports System.IO
Imports ComponentPro.IO

Public Class Form_System

  ''' <summary>
  ''' Step counter handed to Form_Resize_DPI on every Ctrl+PageUp/PageDown, so the zoom level builds
  ''' up across key presses.
  ''' </summary>
  Public ZoomSteps As Integer = 0
  ''' <summary>
  ''' Border value passed with ZoomSteps to Form_Resize_DPI for each zoom step.
  ''' </summary>
  Public ZoomBorder As Single = 10.0
  ''' <summary>
  ''' True while Form_System_Load fills the controls, so that t_LicenseKey_TextChanged ignores the
  ''' text it sets.
  ''' </summary>
  Public DataLoading As Boolean = False

  Private Sub Form_System_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Dim pCategory As Byte

    ' Set before any control is filled; the key box below raises TextChanged, and its handler
    ' would otherwise relabel btn_Register.
    DataLoading = True

    ' Key creation and manual category choice are open only in CreatorMode; other users just see
    ' the stored category.
    btn_Create_LicenseKey.Visible = CreatorMode
    rb_Typ0.Enabled = CreatorMode
    rb_Typ1.Enabled = CreatorMode
    rb_Typ2.Enabled = CreatorMode
    rb_Typ3.Enabled = CreatorMode

    ' The system table is read from row 1 only; the connection stays open until CloseDBCon below.
    DB_OpenForReading(False, False)

    pCategory = CByte(GetDBTableValue("T00_System", 1, "T00_Category"))

    ' A stored category outside 0 to 3 leaves every radio button unchecked.
    Select Case pCategory
      Case 0  ' "TESTVERSION" (LIZENZFREI)

        rb_Typ0.Checked = True

      Case 1  ' "LIZENZVERSION"

        rb_Typ1.Checked = True

      Case 2  ' "PLUS-VERSION"

        rb_Typ2.Checked = True

      Case 3  ' "ALL-IN-VERSION"

        rb_Typ3.Checked = True

    End Select

    ' Filling these boxes raises t_ED__TextChanged, which enables btn_Save_System.
    t_LicenseKey.Text = GetDBTableValue("T00_System", 1, "T00_LicenseKey").ToString
    t_ED_Besitzer.Text = GetDBTableValue("T00_System", 1, "T00_Besitzer").ToString
    t_ED_Strasse.Text = GetDBTableValue("T00_System", 1, "T00_Strasse").ToString
    t_ED_PLZ.Text = GetDBTableValue("T00_System", 1, "T00_PLZ").ToString
    t_ED_Wohnort.Text = GetDBTableValue("T00_System", 1, "T00_Ort").ToString
    t_ED_Email.Text = GetDBTableValue("T00_System", 1, "T00_Email").ToString
    ' Turns off again the save button that the loading just enabled, so only the user's own edits
    ' count as unsaved changes.
    btn_Save_System.Enabled = False

    ' A test version always shows "---", whatever key is stored, so btn_Register_Click sends the
    ' user to the shop instead of the license server.
    If pCategory = 0 Then  ' "TESTVERSION" (LIZENZFREI)

      t_LicenseKey.Text = "---"

      btn_Register.Text = "Lizenz kaufen"

    Else

      ' A licensed category with a real key offers an update; with "---" the user is asked to
      ' enter and activate a key.
      If t_LicenseKey.Text <> "---" Then

        btn_Register.Text = "Lizenz aktualisieren"

      Else

        btn_Register.Text = "Lizenzschlüssel aktivieren"

      End If

    End If

    CloseDBCon()

    DataLoading = False

    ' The list box sits in the space that the shorter EULA box leaves free, so the heights switch
    ' together.
    If AdminMode Or CreatorMode Then

      lb_LicFiledata.Visible = True
      rtb_EULA.Height = 320

    Else

      lb_LicFiledata.Visible = False
      rtb_EULA.Height = 460

    End If

  End Sub

  Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

    ' Runs only when the sender's name starts with "Form", i.e. for key events raised by the form
    ' itself.
    If Microsoft.VisualBasic.Left(CType(sender, Control).Name, 4) = "Form" Then

      If My.Computer.Keyboard.CtrlKeyDown Then

        Select Case e.KeyCode

          Case Keys.PageUp

            ' Ctrl+PageUp zooms in one step and Ctrl+PageDown zooms out one step.
            Form_Resize_DPI(Me, ZoomSteps, ZoomBorder, 1)

          Case Keys.PageDown

            Form_Resize_DPI(Me, ZoomSteps, ZoomBorder, -1)

        End Select

      End If

    End If

  End Sub

  Private Sub Form_System_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing

    ' An enabled save button means edited, unsaved data.
    If btn_Save_System.Enabled = True Then

      If MsgBox("Du hast Systemdaten verändert. Sollen diese gespeichert werden ?",
                MsgBoxStyle.YesNo, "Sicherheitsnachfrage") = MsgBoxResult.Yes Then

        ' A nonzero result from SaveProgramSettings means saving failed, so the form stays open
        ' and the edits are kept.
        If SaveProgramSettings() > 0 Then e.Cancel = True

      End If

    End If

  End Sub

  Private Sub Form_System_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

    If e.KeyChar = ChrW(Keys.Escape) Then

      ' Closing this way still goes through Form_System_Closing and its save prompt.
      Close()

    End If

  End Sub

  Private Sub Form_HelpRequested(sender As Object, hlpevent As System.Windows.Forms.HelpEventArgs) Handles MyBase.HelpRequested

    ' The current global help ID is kept so that it can be put back once the system-data help page
    ' is loaded.
    LastHelp_ID = GlobalHelp_ID

    Call LoadHelpPage(9, True, False)  '  Systemdaten

    Form_Hilfe.Show()

    GlobalHelp_ID = LastHelp_ID

  End Sub

  Private Sub btn_Save_System_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Save_System.Click

    ' Only a result of 0 counts as saved; Hide is used instead of Close, so the Closing prompt is
    ' not raised.
    If SaveProgramSettings() = 0 Then
      DialogResult = DialogResult.OK
      Me.Hide()
    End If

  End Sub

  Private Sub t_ED__TextChanged(sender As Object, e As EventArgs) Handles t_ED_Besitzer.TextChanged,
                                                                          t_ED_Strasse.TextChanged,
                                                                          t_ED_PLZ.TextChanged,
                                                                          t_ED_Wohnort.TextChanged,
                                                                          t_ED_Telefon.TextChanged,
                                                                          t_ED_Email.TextChanged
    ' Any change to an address field marks the data as unsaved for Form_System_Closing.
    btn_Save_System.Enabled = True

  End Sub

  Private Sub ch_Lernmodus_CheckedChanged(sender As Object, e As EventArgs) Handles ch_Lernmodus.CheckedChanged

    ' Copies the checkbox into the global flag before ShowTippsInForms reads it.
    Lernmodus = ch_Lernmodus.Checked

    ' Die globale Activierung als Schalter für alle Tipps :

    ShowTippsInForms()

  End Sub

  Private Sub btn_Register_Click(sender As Object, e As EventArgs) Handles btn_Register.Click
    Dim sLicFile As String
    Dim sFTP_Path As String = ""
    Dim sr_LicFile As StreamReader = Nothing  ' Note: sr wird für den LizenzFILE-Text-Stream verwendet !
    ' Every downloaded license file is written to this same local name, replacing the previous
    ' one.
    Dim sLicPath As String = DownloadPath & "LicFile.txt"
    ' Ten tries with 250 ms between them.
    Dim iTimeOut As Integer = 10  ' * 250 ms = 2,5 sec.
    Dim iLines As Integer = 1
    Dim iNewCategory As Byte
    Dim sLicLine As String
    Dim sNewCategory As String = "---"

    ' "---" means no key, so the shop page opens instead and the form closes.
    If t_LicenseKey.Text = "---" Then

      Call Open_Website("https://product-shop.example/")

      Me.Close()

    Else

      ' The server file is named after the key itself, e.g. key "AAAAA-BBBBB-CCCCC-DDDDD" is
      ' looked up as "AAAAA-BBBBB-CCCCC-DDDDD.txt".
      sLicFile = t_LicenseKey.Text & ".txt"

      sFTP_Path = FTP_LIC_URI & sLicFile

      Me.Cursor = Cursors.WaitCursor

      ' If the download fails, nothing else runs except the cursor reset at the end.
      If SFTP_DownloadFile(sLicPath, sFTP_Path, FileTransferType.Binary) Then

        ' Opening the file is retried until it succeeds or the tries run out; each failed open
        ' waits 250 ms and counts one down.
        While IsNothing(sr_LicFile) And iTimeOut > 0

          Try

            sr_LicFile = New StreamReader(sLicPath)

          Catch

            If IsNothing(sr_LicFile) Then

              Threading.Thread.Sleep(250)

              iTimeOut -= 1

            Else

              Exit While

            End If

          End Try

        End While

        ' Zero tries left means the downloaded file could never be opened.
        If iTimeOut = 0 Then

          Me.Cursor = Cursors.Arrow

          MsgBox("Keine Verbindung zum Lizenz-Server!" & vbNewLine &
                 "Lizenzbestätigung leider nicht möglich.",
                 MsgBoxStyle.Information, "Lizenzbestätigung")

          Exit Sub

        Else

          Me.Cursor = Cursors.Arrow

          While Not sr_LicFile.EndOfStream

            sLicLine = sr_LicFile.ReadLine

            Select Case iLines

              Case 1

                ' CByte throws if the first line is not a number.
                iNewCategory = CByte(sLicLine)

              Case 2

                t_ED_Besitzer.Text = sLicLine

              Case 3

                t_ED_Strasse.Text = sLicLine

              Case 4

                t_ED_PLZ.Text = sLicLine

              Case 5

                t_ED_Wohnort.Text = sLicLine

              Case 6

                t_ED_Telefon.Text = sLicLine

              Case 7

                t_ED_Email.Text = sLicLine

            End Select

            iLines += 1

          End While

          sr_LicFile.Close()

          ' Only categories 0 and 1 get a display name; any other value leaves "---" in the
          ' messages.
          Select Case iNewCategory

            Case 0  ' TESTVERSION

              rb_Typ0.Checked = True

              sNewCategory = "TEST-VERSION"

            Case 1  ' LIZENZVERSION

              rb_Typ1.Checked = True

              sNewCategory = "LIZENZ-VERSION"

          End Select

          ' A higher category is an upgrade, an equal one changes nothing, a lower one is stored
          ' as a downgrade; in both changing cases the category and key are written and the
          ' program ends so it restarts with the new category.
          If iNewCategory > ProgramCategory Then

            DB_OpenForWriting(False)

            Call SetDBTableValues("T00_System", 1, "T00_Category", iNewCategory, "T00_LicenseKey", t_LicenseKey.Text)

            CloseDBCon()

            MsgBox("Lizenzierung erfolgreich abgeschlossen! " & vbNewLine & vbNewLine &
                   "Willkommen und viel Spaß mit der" & vbNewLine & sNewCategory & "-Version von Seite-1 !",
                    MsgBoxStyle.Information, " + INFORMATION + ")

            ' The End statement after the restart message terminates the whole application.
            ProgramCategory = iNewCategory

            MsgBox("Bitte Seite-1 jetzt neu starten um das Lizenz-Upgrade zu aktivieren",
                    MsgBoxStyle.Information, " + INFORMATION + ")

            End

          ElseIf iNewCategory = ProgramCategory Then

            MsgBox("Es liegt (bisher) keine geänderte Lizenzinformation auf dem Seite1-Server vor.",
                      MsgBoxStyle.Information, " + INFORMATION + ")

          Else

            DB_OpenForWriting(False)

            Call SetDBTableValues("T00_System", 1, "T00_Category", iNewCategory, "T00_LicenseKey", t_LicenseKey.Text)

            CloseDBCon()

            MsgBox("Lizenz-Downgrade auf die " & sNewCategory & "-Version eingestellt." & vbNewLine &
                    "Bitte Seite-1 jetzt neu starten um die geänderte Lizenz zu aktivieren.",
                    MsgBoxStyle.Information, " + INFORMATION + ")

            End

          End If

        End If

      End If

      Me.Cursor = Cursors.Arrow

    End If

  End Sub

  ''' <summary>
  ''' Returns a value from minValue up to but not including maxValue; maxValue must be greater than
  ''' minValue, or the Mod divides by zero.
  ''' </summary>
  Private Shared Function SecureNext(minValue As Integer, maxValue As Integer) As Integer
    Dim buffer(3) As Byte

    Using rng As New Security.Cryptography.RNGCryptoServiceProvider()
      rng.GetBytes(buffer)
    End Using

    ' Example: SecureNext(5, 7) takes the random UInt32 Mod 2 and adds 5, giving 5 or 6.
    Return minValue + CInt(BitConverter.ToUInt32(buffer, 0) Mod CUInt(maxValue - minValue))

  End Function

  Private Sub btn_Create_LicenseKey_Click(sender As Object, e As EventArgs) Handles btn_Create_LicenseKey.Click
    ' Muster für link-Key: AG3HF-PL7LM-1KORM-ABTC9
    '                       12345-ABCDE-FGHIJ-KLMNO
    '                              |    |    |
    '                       1-12345-12345-12345-1234
    Dim sFTP_Path As String = ""
    Dim iLicenseNr As Integer = 0  '  1.Zeile # im LizenzFILE=TopLickey (Zeitsequenz)
    Dim lic_key As String = ""
    Dim sLicFilepath As String = ""
    Dim iLoop1 As Integer
    Dim iLoop2 As Integer
    Dim sNr As String
    Dim sw As StreamWriter         'TextSchreib-Stream
    Dim objFileInfo As IO.FileInfo 'File-Info

    ' Lizenznummer vergeben:
    DB_OpenForWriting(False)

    ' The counter is read, incremented and written back within one write connection, so each key
    ' gets the next license number.
    iLicenseNr = CInt(GetDBTableValue("T00_System", 1, "T00_LicenseNumber"))

    iLicenseNr += 1

    SetDBTableValue1("T00_System", 1, "T00_LicenseNumber", iLicenseNr, False)

    CloseDBCon()

    sNr = iLicenseNr.ToString

    'Key-starter-string
    '-------------------------------------
    ' Codierung aller Zeichen ab Pos. 6:
    Randomize()

    ' Starts from 20 random letters of the 18-letter alphabet; SecureNext(0, 17) yields indices 0
    ' to 16.
    For iLoop1 = 1 To 20

      iLoop2 = SecureNext(0, 17)  ' also (-1) = 16

      lic_key &= "ACDEFGHKLNPQSTUXYZ".Chars(iLoop2)

    Next

    ' One pass per digit of the license number; digit i gets a random position from the range of
    ' case i, and the ranges go up with i, so the digits appear in their order in the key.
    For iLoop1 = 0 To (Len(iLicenseNr.ToString) - 1)   ' die jetzige LizNummer in den Key einsetzen:

      Select Case iLoop1

        Case 0

          iLoop2 = SecureNext(1, 4)  ' Pos 2-3

        Case 1

          iLoop2 = SecureNext(5, 7)  ' Pos 5-6-7

        Case 2

          iLoop2 = SecureNext(8, 9)  ' Pos 8-9-10

        Case 3

          iLoop2 = SecureNext(10, 11)  ' Pos 10-11

        Case 4

          iLoop2 = SecureNext(12, 14)  ' Pos 12-13-14

        Case 5

          iLoop2 = SecureNext(15, 17)  ' Pos 15-16-17

        Case 6

          iLoop2 = SecureNext(18, 19)  ' Pos 18-19-20

      End Select

      ' Keeps the first iLoop2 - 1 characters, puts the digit after them, then appends the
      ' rightmost 19 - iLoop2 characters.
      lic_key = Microsoft.VisualBasic.Left(lic_key, (iLoop2 - 1)) &              ' pos 1-12 = Nr# + 8 Zufallszeichen
                sNr.Chars(iLoop1) &
                Microsoft.VisualBasic.Right(lic_key, (20 - iLoop2 - 1))

    Next

    ' Insert "-" sektors  ( e.g. "-12345-12345-12345-12345" )
    '----------------------------------------------------------
    lic_key = Microsoft.VisualBasic.Left(lic_key, 5) & "-" &
              Mid(lic_key, 6, 5) & "-" &
              Mid(lic_key, 11, 5) & "-" &
              Microsoft.VisualBasic.Right(lic_key, 5)

    ' The dash-split key, e.g. "AAAAA-BBBBB-CCCCC-DDDDD", becomes the file name, as
    ' btn_Register_Click expects.
    sLicFilepath = ExportPath & lic_key & ".txt"

    t_LicenseKey.Text = lic_key

    ' Daten-Zeilen aufbauen und in einen LIzenzFile übertragen (der LizenzKey dient als FILEname):
    objFileInfo = New IO.FileInfo(sLicFilepath)

    ' CreateText overwrites a file of the same name in the export folder.
    sw = objFileInfo.CreateText

    ' Created files always carry category 1; btn_Register_Click reads this line as the new
    ' category.
    sw.WriteLine("1")    ' LicFileKategorie # "VollLizenz" 

    sw.WriteLine(t_ED_Besitzer.Text)
    sw.WriteLine(t_ED_Strasse.Text)
    sw.WriteLine(t_ED_PLZ.Text)
    sw.WriteLine(t_ED_Wohnort.Text)
    sw.WriteLine(t_ED_Telefon.Text)
    sw.WriteLine(t_ED_Email.Text)
    ' This header follows the seven data lines, so the download loop skips it.
    sw.WriteLine("#---- Informationen zu den PC's, auf denen Seite1 gestartet wurde ----#")

    sw.Close()          ' der LizenzFILE ist erstellt

    ' Upload-Pfad vorbereiten:
    sFTP_Path = FTP_LIC_URI & lic_key & ".txt"

    ' Übertragen des LizenzFILEs auf den Cloud-Server:  ' Usage FileTransferType: Ascii=0  Binary=1
    If SFTP_UploadFile(sLicFilepath, sFTP_Path, FileTransferType.Binary) Then

      MsgBox("Lizenzfile wurde erfolgreich erstellt und hochgeladen.",
              MsgBoxStyle.Information, "Lizenz-Erzeugung")

    Else

      MsgBox("Lizenzfile wurde erfolgreich im Export-Verzeichnis erstellt, konnte aber nicht hochgeladen werden.",
              MsgBoxStyle.Information, "Lizenz-Erzeugung")

    End If

  End Sub

  Private Sub t_LicenseKey_TextChanged(sender As Object, e As EventArgs) Handles t_LicenseKey.TextChanged

    ' Ignored during Form_System_Load, whose text changes are not user input.
    If Not DataLoading Then

      If t_LicenseKey.Text <> "---" Then

        ' Checks the dash layout of a generated key: dashes at characters 6, 12 and 18, as in
        ' "AAAAA-BBBBB-CCCCC-DDDDD"; shorter text makes Mid return "" and fails.
        If Mid(t_LicenseKey.Text, 6, 1) = "-" AndAlso
           Mid(t_LicenseKey.Text, 12, 1) = "-" AndAlso
           Mid(t_LicenseKey.Text, 18, 1) = "-" Then

          btn_Register.Text = "Lizenzschlüssel aktivieren"

        End If

      End If

    End If

  End Sub

  ''' <summary>
  ''' A right-click on the version label resets the license to the test version.
  ''' </summary>
  Private Sub lbl_Produktversion_MouseUp(sender As Object, e As MouseEventArgs) Handles lbl_Produktversion.MouseUp

    If e.Button = MouseButtons.Right Then

      t_LicenseKey.Text = "---"

      DB_OpenForWriting(False)

      ' Category 0 with key "---" is the same state Form_System_Load shows as a test version.
      SetDBTableValues("T00_System", 1, "T00_LicenseKey", "---", "T00_Category", 0)

      CloseDBCon()

      MsgBox("Programm wird beendet, bitte neu starten um den Lizenzwechsel zu aktivieren",
              MsgBoxStyle.Information, "Lizenz wurde auf TEST zurückgesetzt")

      End

    End If

  End Sub

  Private Sub btn_ShowGraphicsList_Click(sender As Object, e As EventArgs) Handles btn_ShowGraphicsList.Click
    Dim sDirectory() As String = New String() {}
    Dim sbuffer As String

    ' Moves the list box up over the form area to make room for the full listing.
    lb_LicFiledata.Top = 13
    lb_LicFiledata.Height = 478

    lb_LicFiledata.Items.Clear()

    ' If the directory cannot be read, the list simply stays empty after the Clear above.
    If SFTP_GetDirectoryContent(FTP_Update_GRAPHICS, sDirectory) Then

      For Each sbuffer In sDirectory

        lb_LicFiledata.Items.Add(sbuffer)

      Next

    End If

  End Sub

End Class
