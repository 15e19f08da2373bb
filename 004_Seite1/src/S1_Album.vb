' Manages an album window of eight picture slots, each a picture box with a matching title box,
' backed by rows of table T41_Album that are linked to an object by type and reference. Show_Album
' sizes the window and stores the object's type and ID in the text boxes t_ObjTyp and t_ObjRef.
' Reload_Album, InsertPicture and DeletePicture read those two boxes back. Reload_Album empties
' the slots and refills them from active rows (T41_Filter = 0) through LoadPicture. The row ID
' travels in the controls' Tag, set when a slot is filled and read back by DeletePicture. Deleting
' never removes a row: it sets T41_Filter to 1 and deletes the image file under AlbumPath.
Imports System.Windows
Imports ADODB

Module S1_Album

    ''' <summary>
    ''' Resets slots 1 to 8, finding each picture box by its name "pic_Album_n" in
    ''' Form_Album.Panel1. The Tag goes back to 0, which DeletePicture treats as an empty slot, and
    ''' image and location are cleared.
    ''' </summary>
    Public Sub Clear_ImageList()
        Dim i As Integer = 1
        Dim piCtr As PictureBox = Nothing
        Dim stCtrn As String

        For i = 1 To 8
            stCtrn = "pic_Album_" & i.ToString
            For Each con As Control In Form_Album.Panel1.Controls
                If con.Name = stCtrn Then
                    piCtr = CType(con, PictureBox)
                    Exit For
                End If
            Next

            ' When no picture box with that name exists, a box reports it and the title box of
            ' that slot is left as it was.
            If IsNothing(piCtr) = True Then
                MsgBox("Album-Bildcontrol [" & stCtrn & "] konnte nicht gefunden werden")
            Else
                piCtr.Tag = 0
                piCtr.ImageLocation = ""
                piCtr.Image = Nothing

                stCtrn = "t_Bildtitel_" & i.ToString
                ' Unlike the picture box, the title box is taken straight from the Controls
                ' collection by its name as key.
                Dim teCtr As TextBox = CType(Form_Album.Panel1.Controls(stCtrn), TextBox)
                teCtr.Text = ""
                teCtr.Tag = 0
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shows the file of album row T41_ID in PicControl and stores the ID in its Tag. An ID of -1
    ''' loads CloseTab.png from GraphicsPath. Zero and other negative IDs close the connection and
    ''' return, leaving the control unchanged. Any positive ID reads T41_Filename and prefixes
    ''' AlbumPath.
    ''' </summary>
    Public Sub LoadPicture(ByRef PicControl As PictureBox, T41_ID As Long)
        Dim Filename As String = ""
        Dim thmbUrl As System.Drawing.Image

        DB_OpenForReading(False, False)

        If T41_ID <= 0 Then
            Select Case T41_ID
                Case -1
                    Filename = GraphicsPath & "CloseTab.png"
                Case Else
                    CloseDBCon()
                    Exit Sub
            End Select
        Else
            Filename = AlbumPath & GetDBTableValue("T41_Album", T41_ID, "T41_Filename").ToString
        End If

        ' The image is read from a stream and copied into a new Bitmap, so the control keeps a
        ' picture that no longer depends on the disposed stream or on the file. A missing or
        ' unreadable file throws to the caller, and Reload_Album catches it.
        Using fs As New System.IO.FileStream(Filename, IO.FileMode.Open)
            Using SrcImg As System.Drawing.Image = System.Drawing.Image.FromStream(fs)
                thmbUrl = New System.Drawing.Bitmap(SrcImg)
            End Using
        End Using

        PicControl.Image = thmbUrl
        PicControl.Tag = T41_ID
        CloseDBCon()
    End Sub

    ''' <summary>
    ''' Fills the slots in record order, starting at slot 1, from the active rows of the object
    ''' named in t_ObjTyp and t_ObjRef. The slot number advances only after a row with a non-empty
    ''' filename has also found its title box. For example, rows with filenames "a", "" and "b" fill
    ''' slots 1 and 2.
    ''' </summary>
    Public Sub Reload_Album()
        Dim Filename As String
        Dim rec As New Recordset
        Dim i As Integer = 1
        Dim piCtr As PictureBox = Nothing
        Dim teCtr As TextBox = Nothing
        Dim stCtrn As String

        Clear_ImageList()

        DB_OpenForReading(False, False)

        ' ACC_ExecSelect returns the number of rows found, and only a positive count starts the
        ' loop. CByte needs t_ObjTyp to hold a number from 0 to 255.
        If (ACC_ExecSelect("Select * from T41_Album where (T41_Filter = 0) and " &
            "(T41_TX_Typ = " & CByte(Form_Album.t_ObjTyp.Text) & ") and (T41_TX_Ref = " &
            Form_Album.t_ObjRef.Text & ")", rec) > 0) Then

            i = 1
            Do Until rec.EOF = True
                stCtrn = "pic_Album_" & i.ToString
                For Each con As Control In Form_Album.Panel1.Controls
                    If con.Name = stCtrn Then
                        piCtr = CType(con, PictureBox)
                        Exit For
                    End If
                Next

                If IsNothing(piCtr) Then
                    MsgBox("Album-Bildcontrol [" & stCtrn & "] konnte nicht gefunden werden")
                Else
                    Filename = rec.Fields("T41_Filename").Value.ToString
                    ' The string comparison with "" is true for any non-empty filename.
                    If Filename > "" Then
                        Try
                            ' The Tag keeps the record ID so DeletePicture can find the row, also
                            ' when the picture cannot be loaded.
                            piCtr.Tag = rec.Fields("T41_ID").Value.ToString
                            ' When loading fails, the Catch leaves the Tag set and shows
                            ' NotFound.png as the background. The title is still filled in and the
                            ' slot is still counted.
                            LoadPicture(piCtr, CLng(rec.Fields("T41_ID").Value))
                        Catch
                            MsgBox("Das Bild """ & Filename & """ wurde nicht im Album-Ordner gefunden oder konnte nicht geladen werden!",
                                   MsgBoxStyle.Exclamation, " # DATENBANK-FEHLER # ")
                            piCtr.BackgroundImage = System.Drawing.Image.FromFile(GraphicsPath & "NotFound.png")
                        End Try

                        stCtrn = "t_Bildtitel_" & i.ToString
                        For Each con As Control In Form_Album.Panel1.Controls
                            If con.Name = stCtrn Then
                                teCtr = CType(con, TextBox)
                                Exit For
                            End If
                        Next

                        If IsNothing(teCtr) Then
                            MsgBox("Bildtitel-Textcontrol [" & stCtrn & "] konnte nicht gefunden werden")
                        Else
                            teCtr.Text = rec.Fields("T41_Bezeichnung").Value.ToString
                            teCtr.Tag = rec.Fields("T41_ID").Value.ToString

                            ' Rows after the eighth filled slot are not shown. The check runs
                            ' right after slot 8 is filled, before the next row is looked at.
                            i = i + 1
                            If i > 8 Then
                                MsgBox("Mehr als 8 Bilder können nicht angezeigt werden!",
                                       MsgBoxStyle.Information, " * HINWEIS *")
                                Exit Do
                            End If

                        End If
                    Else
                        MsgBox("Filename ist LEER (beim Laden der Albumbilder)", MsgBoxStyle.Exclamation, " ! ! WARNUNG ! !")
                    End If
                End If
                ' MoveNext also runs after a missing control or an empty filename, so such a row
                ' is passed over without using up a slot.
                rec.MoveNext()
            Loop
        End If
        CloseDBCon()
    End Sub

    ''' <summary>
    ''' An ID of 0 returns before the window is touched. Recherche and Welt objects always get a
    ''' width of 1020. Other objects take their width from ProgramCategory, and a category not
    ''' listed keeps the current width.
    ''' </summary>
    Public Sub Show_Album(Bezeichnung As String, TX_Typ As en_TX_Typ, TX_ID As Long)
        If TX_ID = 0 Then Exit Sub

        Form_Album.Text = "Album von " & Bezeichnung

        Clear_ImageList()
        If (TX_Typ = en_TX_Typ.Recherche Or TX_Typ = en_TX_Typ.Welt) Then
            Form_Album.Width = 1020
        Else
            Select Case ProgramCategory
                Case ProgramVariant.Pen, ProgramVariant.Auth
                    Form_Album.Width = 692
                Case ProgramVariant.Pro
                    Form_Album.Width = 1020
                Case ProgramVariant.Premium
                    Form_Album.Width = 1360
            End Select
        End If

        ' Both values are stored as text, the enum as its number. Reload_Album, InsertPicture and
        ' DeletePicture read them back, so they must be set before Reload_Album runs.
        Form_Album.t_ObjTyp.Text = CStr(TX_Typ)
        Form_Album.t_ObjRef.Text = TX_ID.ToString
        Reload_Album()

        Form_Album.Cursor = Cursors.Arrow
        Form_Album.Show()

    End Sub

    ''' <summary>
    ''' Puts an image into PicBox and records it. The image comes from Filename, or, when that is
    ''' empty, from the clipboard. The user is asked for a title, then a new album row is created
    ''' and the image is saved as PNG under AlbumPath. Every early exit jumps to LB_LetsGo, so the
    ''' connection opened for writing is closed on each path.
    ''' </summary>
    Public Function InsertPicture(PicBox As PictureBox, Filename As String, Optional DragDrop As Boolean = False) As Boolean
        Dim rec As Recordset = New Recordset
        Dim teCtr As TextBox = Nothing
        Dim i As Integer = 1
        Dim con As Control
        Dim stCtrn As String
        Dim T37_ID As Long
        Dim pic As System.Drawing.Image = Nothing
        Dim NewTitel As String = ""

        Dim li_T41_ID As Long
        Dim li_PicTyp As Integer = CInt(Form_Album.t_ObjTyp.Text)

        'Abfrage der Anzahl der Bilder
        'Fest einprogrammierte Grenzwerte
        DB_OpenForWriting(False)
        ' li_T41_ID first holds the number of active pictures of this object, compared below
        ' against the licence limit. Later it receives the result of the select by ID.
        li_T41_ID = ACC_ExecSelect("Select * from T41_Album where (T41_Filter = 0) and " &
            "(T41_TX_Typ = " & Form_Album.t_ObjTyp.Text & ") and (T41_TX_Ref = " & Form_Album.t_ObjRef.Text &
            ")", rec)
        ' The limit is the row count at which inserting stops with a message. For example, a Pro
        ' licence with 6 active pictures on a non-Pinnwand object is refused. Pinnwand objects get
        ' 6 for Pen and Auth and 8 for Pro.
        If Not li_PicTyp = en_TX_Typ.Pinnwand Then
            Select Case ProgramCategory
                Case ProgramVariant.Pen, ProgramVariant.Auth
                    If li_T41_ID = 4 Then
                        MsgBox("Mehr als 4 Bilder sind mit dieser Lizenz leider nicht möglich.", MsgBoxStyle.Information, " ! ! WARNUNG ! !")
                        GoTo LB_LetsGo
                    End If
                Case ProgramVariant.Pro
                    If li_T41_ID = 6 Then
                        MsgBox("Mehr als 6 Bilder sind mit dieser Lizenz leider nicht möglich.", MsgBoxStyle.Information, " ! ! WARNUNG ! !")
                        GoTo LB_LetsGo
                    End If
                Case ProgramVariant.Premium
                    If li_T41_ID = 8 Then
                        MsgBox("Mehr als 8 Bilder sind mit dieser Lizenz leider nicht möglich.", MsgBoxStyle.Information, " ! ! WARNUNG ! !")
                        GoTo LB_LetsGo
                    End If
            End Select
        Else
            Select Case ProgramCategory
                Case ProgramVariant.Pen, ProgramVariant.Auth
                    If li_T41_ID = 6 Then
                        MsgBox("Mehr als 6 Bilder sind mit dieser Lizenz leider nicht möglich.", MsgBoxStyle.Information, " ! ! WARNUNG ! !")
                        GoTo LB_LetsGo
                    End If
                Case ProgramVariant.Pro
                    If li_T41_ID = 8 Then
                        MsgBox("Mehr als 8 Bilder sind mit dieser Lizenz leider nicht möglich.", MsgBoxStyle.Information, " ! ! WARNUNG ! !")
                        GoTo LB_LetsGo
                    End If
                Case ProgramVariant.Premium
                    GoTo LB_LetsGo
            End Select
        End If
        rec.Close()

        ' ImageLocation is set by PictureBox.Load, not by LoadPicture, which assigns Image. If the
        ' user answers No, the function ends with nothing changed.
        If PicBox.ImageLocation > "" Then
            If MsgBox("Dieser Platz enthält bereits ein Bild! Soll es überschrieben werden?",
             MsgBoxStyle.YesNo, "Sicherheitsnachfrage") = MsgBoxResult.No Then
                GoTo LB_LetsGo
            End If
        End If

        If DragDrop Then 'Bild aus dem FileManager in Picturebox ziehen und fallen lassen
            MsgBox("Drag&Drop ist noch nicht implementiert",
                               MsgBoxStyle.Information, " * HINWEIS *")
            GoTo LB_LetsGo
        Else
            If Filename = "" Then
                ' Image data on the clipboard takes precedence over a file list, and from a file
                ' list only the first path is loaded.
                If My.Computer.Clipboard.ContainsImage Then
                    pic = My.Computer.Clipboard.GetImage()
                    PicBox.Image = pic
                Else
                    If My.Computer.Clipboard.ContainsFileDropList() Then
                        'mehrere Pfade der Dateien aufgelistet
                        Dim fileNames As System.Collections.Specialized.StringCollection
                        'liste in ein stringcollection variable speichern
                        fileNames = My.Computer.Clipboard.GetFileDropList

                        Try
                            PicBox.Load(fileNames(0))
                        Catch
                            MsgBox("Die Daten aus der Zwischenablage können hier nicht importiert werden.",
                                   MsgBoxStyle.OkOnly, "Inkompatibles Datenformat")
                            GoTo LB_LetsGo
                        End Try
                    Else
                        MsgBox("Die Zwischenablage enthält weder ein Bild noch eine Bilddatei !",
                               MsgBoxStyle.Exclamation, " + INFORMATION + ")
                        GoTo LB_LetsGo
                    End If
                End If
            Else
                Try
                    PicBox.Load(Filename)
                Catch
                    MsgBox("Das Bild """ & Filename & """ konnte nicht geladen werden!",
                           MsgBoxStyle.OkOnly, "Inkompatibles Datenformat")
                    GoTo LB_LetsGo
                End Try
            End If


            'Den dazugehörigen Bildtitel abholen
            With Form_Texteingabe
                ' The title dialog opens offset from the album window, and ShowDialog blocks until
                ' it closes. An empty BildTitel ends the function before any row is created.
                .Left = Form_Album.Left + 330
                .Top = Form_Album.Top + 300
                .t_Eingabe.Text = ""
                .t_Eingabe.Focus()
                .ShowDialog()
                NewTitel = .BildTitel
            End With
            If NewTitel = "" Then GoTo LB_LetsGo

            'Den Namen der Bildbox holen
            i = CByte(Right(PicBox.Name, 1))

            'Den Namen der Titelbox holen
            stCtrn = "t_Bildtitel_" & i.ToString
            ' The slot number is the last character of the picture box name: pic_Album_3 leads to
            ' the title box t_Bildtitel_3. Names ending in a two-digit number would not match.
            For Each con In Form_Album.Panel1.Controls
                If con.Name = stCtrn Then
                    teCtr = CType(con, TextBox)
                    Exit For
                End If
            Next
            If teCtr Is Nothing Then
                GoTo LB_LetsGo
            Else
                ' The shown title is cut to 100 characters, the same length that is stored in
                ' T41_Bezeichnung.
                teCtr.Text = Left(NewTitel, 100)
            End If
        End If

        'Neuen Datensatz erzeugen und mit den Werten belegen
        T37_ID = CreateAlbumRec(0, 0, "", "", "")
        ' A positive ID means CreateAlbumRec made the row. It is then selected again by that ID so
        ' its fields can be filled and written with Update.
        If T37_ID > 0 Then
            li_T41_ID = ACC_ExecSelect("Select * from T41_Album where (T41_ID = " & T37_ID.ToString & ")", rec)
            rec.Fields("T41_TX_Typ").Value = CByte(Form_Album.t_ObjTyp.Text)
            rec.Fields("T41_TX_Ref").Value = CLng(Form_Album.t_ObjRef.Text)
            rec.Fields("T41_Bezeichnung").Value = Left(NewTitel, 100)

            'Dateinamen vorbereiten
            NewTitel = Clean_Filename(NewTitel)
            ' With row ID 57 and a cleaned title "Garten", the name is Bild_57_Garten.png. The
            ' cleaned title is cut to 36 characters first.
            Filename = "Bild_" & rec.Fields("T41_ID").Value.ToString & "_" & Left(NewTitel, 36) & ".png"
            rec.Fields("T41_Filename").Value = Filename
            rec.Fields("T41_Weblink").Value = ""

            ' The Tag carries the record ID, which DeletePicture reads back; the title box gets it
            ' too, so a title changed now is stored on closing.
            PicBox.Tag = CLng(rec.Fields("T41_ID").Value)
            If Not IsNothing(teCtr) Then teCtr.Tag = PicBox.Tag
            rec.Update()
            rec.Close()

            ' The record is updated before the file is written, so if Save fails, the record
            ' stays, a box says so, and Reload_Album later reports the picture as not found. (GDI+
            ' takes the name as it is: the separators are the system's own.)
            Try
                ' Whatever PicBox shows now, whether from the clipboard or from a file, is stored
                ' as PNG whatever its source format.
                PicBox.Image.Save(Replace(AlbumPath & Filename, "\", IO.Path.DirectorySeparatorChar), Imaging.ImageFormat.Png)
            Catch
                MsgBox("Das Bild konnte nicht im Album-Ordner gespeichert werden!", MsgBoxStyle.Exclamation, " # DATENBANK-FEHLER # ")
            End Try
        Else
            MsgBox("Es konnte kein neuer Album-Datensatz erzeugt werden!", MsgBoxStyle.Exclamation, " # DATENBANK-FEHLER # ")
        End If

LB_LetsGo:
        CloseDBCon()
    End Function

    ''' <summary>
    ''' Works from the slot's Tag, which holds the album row ID. A Tag of 0 shows "no picture" and
    ''' returns False. After the user confirms, the row is detached (T41_TX_Ref = 0), retitled
    ''' "Gelöscht", marked with Filter 1 and stamped with user and date, and its file is deleted.
    ''' True is also returned when the user answers No.
    ''' </summary>
    Public Function DeletePicture(PicBox As PictureBox, Optional DragDrop As Boolean = False) As Boolean
        Dim T41_ID As Long = 0
        Dim rec As New Recordset

        'Tag ist die ID-vom Bild in der Bildergalerie
        T41_ID = CLng(PicBox.Tag)
        If T41_ID > 0 Then
            If MsgBox("Soll dieses Bild wirklich gelöscht werden?", MsgBoxStyle.YesNo, "Sicherheitsnachfrage") = MsgBoxResult.Yes Then
                DB_OpenForWriting(False)
                ' A row is changed only when exactly one matches the ID. Otherwise nothing is
                ' written, but the album is still reloaded.
                If (ACC_ExecSelect("Select * from T41_Album where (T41_ID = " & T41_ID.ToString & ")", rec) = 1) Then
                    rec.Fields("T41_TX_Ref").Value = 0
                    rec.Fields("T41_Bezeichnung").Value = "Gelöscht"
                    Dim Filename As String = rec.Fields("T41_Filename").Value.ToString
                    Dim FILE_NAME As System.IO.FileInfo = New System.IO.FileInfo(AlbumPath & Filename)
                    ' A failed file delete only shows a message; the row is still marked as
                    ' deleted.
                    Try
                        FILE_NAME.Delete()
                    Catch
                        MsgBox("Datei im Album-Ordner konnte nicht gelöscht werden!")
                    End Try

                    rec.Fields("T41_Filter").Value = 1
                    rec.Fields("T41_ChangedBy").Value = LoginUserId
                    rec.Fields("T41_ChangedOn").Value = Today
                    rec.Update()
                End If

                rec.Close()

                ' The write connection is closed before Reload_Album, which opens its own
                ' connection for reading.
                CloseDBCon()
                Reload_Album()
            End If
        Else
            MsgBox("Dieser Platz enthält kein Bild!", MsgBoxStyle.Information, " + INFORMATION + ")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Marks every active picture of an object with Filter 1 and deletes its files. Returns journal
    ''' text: six spaces, then the titles separated by commas, or "keine" when no rows were found.
    ''' For titles Haus and Hof the result is "      Haus, Hof".
    ''' </summary>
    Public Function Delete_Album(TX_Typ As en_TX_Typ, TX_ID As Long) As String
        Dim rec As New Recordset
        Dim li_count As Integer = 0
        Dim lt_NewJournal As String = "      "
        Dim lb_ClosetDB As Boolean = False

        ' The connection is opened only when it is not already open for writing, and only a
        ' connection opened here is closed at the end. This lets the function run inside a
        ' caller's open write connection.
        If DBConIsOpen = TableLockOption.ForWrite Then
        Else
            DB_OpenForWriting(False)
            lb_ClosetDB = True
        End If

        'Tag ist die ID-vom Bild in der Bildergalerie
        If (ACC_ExecSelect("Select * from T41_Album where (T41_Filter = 0) and (T41_TX_Typ = " &
            CStr(TX_Typ) & ") and (T41_TX_Ref = " & TX_ID.ToString & ")", rec) > 0) Then

            Do Until rec.EOF = True
                rec.Fields("T41_Filter").Value = 1
                Dim Filename As String = rec.Fields("T41_Filename").Value.ToString
                Dim FILE_NAME As System.IO.FileInfo = New System.IO.FileInfo(AlbumPath & Filename)
                ' FileInfo.Delete does not throw for a missing file, so such rows are still
                ' listed. A title is added only when Delete returns without error, while Filter is
                ' set to 1 either way.
                Try
                    FILE_NAME.Delete()
                    If li_count > 0 Then lt_NewJournal = lt_NewJournal & ", "
                    lt_NewJournal = lt_NewJournal & rec.Fields("T41_Bezeichnung").Value.ToString
                    li_count = li_count + 1
                Catch
                    MsgBox("Datei im Album-Ordner konnte nicht gelöscht werden!")
                End Try
                rec.MoveNext()
            Loop
            ' The Filter changes made in the loop are written together by UpdateBatch after the
            ' last row.
            rec.UpdateBatch()
            rec.Close()
        Else
            lt_NewJournal = lt_NewJournal & "keine"
        End If

        If lb_ClosetDB = True Then CloseDBCon()

        Return lt_NewJournal
    End Function

End Module
