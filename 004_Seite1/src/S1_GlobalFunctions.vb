Imports System.IO
Imports System.IO.Compression
Imports Seite_1.S1_Definitions
Imports Seite_1.S1_Database
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports ADODB
Imports Seite_1.S1_Projekt
Imports TXSpell

Module S1_GlobalFunctions
    ''' <summary>
    ''' Moves every control whose name starts with "Monat" and whose top is at or below Grenzwert by
    ''' YDiff. A negative YDiff moves them up.
    ''' </summary>
    Public Sub Adjust_MonatPanelPosition(Byval ScrollPanel as Panel, Byval YDiff as Integer, Grenzwert as Integer)
        Dim Ctrl As Control
        Dim ExObj As Control

        For Each Ctrl In ScrollPanel.Controls
            If Ctrl.Top >= Grenzwert Then
                If Left(Ctrl.Name, 5) = "Monat" Then
                    ExObj = Ctrl
                    ExObj.Top += YDiff
                End If
            End If
            ' Controls named "VLine..." grow by YDiff regardless of their position relative to
            ' Grenzwert.
            If Left(Ctrl.Name, 5) = "VLine" Then
                ExObj = Ctrl
                ExObj.Height += YDiff
            End If
        Next

    End Sub
    
    ''' <summary>
    ''' Anzeigen einer Meldung für noch nicht implementierten Code
    ''' </summary>
    ''' <param name="FuncName">
    ''' Name der Funktion (optional)
    ''' </param>
    Public Sub NotImplemented(Optional Byval FuncName As String = "")
        Dim Msg As String
        Dim WhatPart As String

        WhatPart = " ist noch nicht implementiert"
        Msg = "" 

        If FuncName = "" Then
            Msg = "Funktion ist" & WhatPart
        Else
            Msg = "Die Funktion" & vbCrLf & ">> " & FuncName & " << " & vbCrLf & WhatPart
        End If

        MsgBox(Msg, MsgBoxStyle.Information, "Seite 1  Development-Info")
    End Sub

    ''' <summary>
    ''' Entfernen verbotener Zeichen aus Dateinamen
    ''' </summary>
    ''' <param name="RawName">Bezeichnung im Rohzustand</param>
    ''' <returns></returns>
    Public Function Clean_Filename(ByVal RawName As String) As String

        ' Only these four characters are changed, in this order, so My "Book": Part\1 becomes
        ' My_Book__Part-1. All other characters pass through unchanged.
        RawName = RawName.Replace("""","")
        RawName = RawName.Replace("\","-")
        RawName = RawName.Replace(" ","_")
        RawName = RawName.Replace(":","_")

        Return RawName

    End Function

    ''' <summary>
    ''' Überprüfung eines Double-Strings 
    ''' </summary>
    ''' <param name="TestVal">zu prüfender Wert</param>
    ''' <param name="Errors">zusammengesammelte Fehlertexte (ref)</param>
    ''' <param name="Warnings">zusammengesammelte Warnungen (ref)</param>
    ''' <param name="ValName">Name des Wertes (für Fehlertext)</param>
    Public Sub CheckDoubleValue(Byval TestVal as String, ByRef Errors As String, ByRef Warnings As String, Byval ValName As String)
        Dim DummyVal As Double

        If TestVal = "" Then
            Errors += ValName & " ist nicht ausgefüllt" & vbCrLf
        Else
            Try
                ' The converted value is discarded; only whether CDbl throws matters. CDbl parses
                ' with the current culture.
                DummyVal = CDbl(TestVal)
            Catch ex As Exception
                Errors += ValName & " ist nicht numerisch" & vbCrLf
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Überprüfung eines Long-Strings 
    ''' </summary>
    ''' <param name="TestVal">zu prüfender Wert</param>
    ''' <param name="ErrText">zusammengesammelte Fehlertexte</param>
    ''' <param name="ValName">Name des Wertes (für Fehlertext)</param>
    Public Sub CheckIntValue(Byval TestVal as String, Byref ErrText as String, ValName As String)
        Dim DummyVal As Long

        If TestVal = "" Then
            ErrText += ValName & " ist nicht ausgefüllt" & vbCrLf
        Else
            Try
                ' CInt rounds fractional input instead of failing, so "2,5" passes in a culture
                ' with a decimal comma. Only text that cannot be converted, or a value outside
                ' Integer range, adds the message.
                DummyVal = CInt(TestVal)
            Catch ex As Exception
                ErrText += ValName & " ist nicht ganzzahlig numerisch" & vbCrLf
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Überprüfung eines Textwertes
    ''' </summary>
    ''' <param name="TestVal">zu prüfender Wert</param>
    ''' <param name="ErrText">zusammengesammelte Fehlertexte</param>
    ''' <param name="ValName">Name des Wertes (für Fehlertext)</param>
    ''' <param name="MaxLen">mögliche max. Länge in Zeichen</param>
    Public Sub CheckTextValue(Byval TestVal as String, Byref ErrText as String, ValName as String, MaxLen as Short)
        If TestVal = "" Then
            ErrText += ValName & " ist nicht ausgefüllt" & vbCrLf
        End If

        If Len(TestVal) > MaxLen Then
            ErrText += ValName & " ist zu lang, bitte kürzen (max. " & CStr(MaxLen) & " Zeichen)" & vbCrLf
        End If
    End Sub

    ''' <summary>
    ''' Überprüfung eines Date-Strings 
    ''' </summary>
    ''' <param name="TestVal">zu prüfender Wert</param>
    ''' <param name="Errors">zusammengesammelte Fehlertexte (ref)</param>
    ''' <param name="Warnings">zusammengesammelte Warnungen (ref)</param>
    ''' <param name="ValName">Name des Wertes (für Fehlertext)</param>
    Public Sub CheckDateValue(Byval TestVal as String, ByRef Errors As String, ByRef Warnings As String, Byval ValName As String)
        Dim DummyVal As Date

        ' Unlike the numeric checks, an empty date only adds a warning.
        If TestVal = "" Then
            Warnings += ValName & " ist nicht ausgefüllt" & vbCrLf
        Else
            Try
                ' CDate parses with the current culture. The example in the message uses
                ' day.month.year.
                DummyVal = CDate(TestVal)
            Catch ex As Exception
                Errors += ValName & " ist ein  ungültiges Datumsformat (Format wie ""10.03.1977"" erforderlich)" & vbcrlf
            End Try
        End If

    End Sub


    ''' <summary>
    ''' Funktion liefert die vergebene, max. Kapitelnummer für ein bestimmtes Projekt
    ''' </summary>
    ''' <param name="PRJ_ID">ID des Projektes</param>
    ''' <returns>max. Kapitelnummer</returns>
    Public Function GetMaxKapitelNr(byval PRJ_ID As String) As Byte
        Dim R As Long
        Dim T02RS as new Recordset
        dim SQL as string
        Dim RetVal As Byte = 0
        Dim PrjNr As Long

        ' An empty or non-numeric ID returns 0 before any database access. Parsing to Long means
        ' only a number reaches the SQL text.
        If PRJ_ID = "" Then
            Return 0
        End If

        If Not Long.TryParse(PRJ_ID, PrjNr) Then
            Return 0
        End If

        DB_OpenForReading(False, False)

        R = ACC_ExecSelect("Select * from T02_Kapitel where T02_ProjektRef = " & PrjNr.ToString, T02RS)
        If R > 0 Then
            Do While T02RS.EOF = false

                ' CByte throws OverflowException for chapter numbers above 255, which the Byte
                ' return type cannot hold.
                If CByte(T02RS.Fields("T02_KapitelNr").Value) > RetVal Then
                    RetVal = CByte(T02RS.Fields("T02_KapitelNr").Value)
                End If
                T02RS.MoveNext
            loop
        else
            ' Without any chapter rows the result is 1, so 0 only comes back for an empty or
            ' non-numeric project ID.
            RetVal = 1
        End If

        T02RS.Close
        CloseDBCon

        Return RetVal
    End Function

    ''' <summary>
    ''' Laden der Aliasnamenliste (INSERT-TYP)
    ''' </summary>
    ''' <param name="DGV">betroffenes DataGridView</param>
    Public Sub Load_AliasnamenListe(ByVal DGV As DataGridView, Byval AliasTyp as en_TX_Typ, Byval AliasRef as Long)
        Dim SQL As String = ""

        DB_OpenForReading(False, False)

        SQL = "Select T08_ID, T08_Bezeichnung, T08_DataTyp, T08_DataRef, T08_Filter "
        Select Case AliasTyp
            Case en_TX_Typ.Charakter
                SQL += " from T08_Aliasname where (T08_DataTyp = " & CByte(en_TX_Typ.Charakter) & ") And (T08_DataRef = " & AliasRef.ToString & ")"
            Case en_TX_Typ.Ort
                SQL += " from T08_Aliasname where (T08_DataTyp = " & CByte(en_TX_Typ.Ort) & ") and (T08_DataRef = " & AliasRef.ToString & ")"
            Case en_TX_Typ.Ding
                SQL += " from T08_Aliasname where (T08_DataTyp = " & CByte(en_TX_Typ.Ding) & ") and (T08_DataRef = " & AliasRef.ToString & ")"
            Case Else
                SQL = ""
        End Select

        If SQL > "" Then
            ' Only active aliases (T08_Filter = 0) are listed, because Delete_Aliasnamen hides
            ' rows by setting the flag to 1.
            SQL += " and (T08_Filter = 0) order by T08_Bezeichnung"
            ACC_ExecSelect(SQL, DGV, Nothing)
        Else
            MsgBox("Unbekanter Aliasnamen-Typ!", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly,  " ! ! WARNUNG ! !")
        End If

        CloseDBCon
    End Sub

    ''' <summary>
    ''' Testen, ob die Aliasnamen-Liste einen bestimmten Text enthält
    ''' </summary>
    Public Function AliasnamenListeContains(ByVal SearchStr As String, Byval AliasTyp as en_TX_Typ, Byval AliasRef as Long) As Boolean
        Dim Tst As Long
        Dim AliasRS As New Recordset
        Dim SQL As String = ""

        DB_OpenForReading(False, False)

        SQL = "Select T08_ID, T08_Bezeichnung, T08_DataTyp, T08_DataRef, T08_Filter "
        Select Case AliasTyp
            Case en_TX_Typ.Charakter
                SQL += " from T08_Aliasname where T08_DataTyp = " & CByte(en_TX_Typ.Charakter)
            Case en_TX_Typ.Ort
                SQL += " from T08_Aliasname where T08_DataTyp = " & CByte(en_TX_Typ.Ort)
            Case en_TX_Typ.Ding
                SQL += " from T08_Aliasname where T08_DataTyp = " & CByte(en_TX_Typ.Ding)
            Case Else
                MsgBox("Unbekanter Aliasnamen-Typ!", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly,  " ! ! WARNUNG ! !")
                CloseDBCon
                Return False
        End Select

        ' Single quotes in SearchStr are doubled so the term stays inside the SQL literal. The
        ' term matches anywhere in the name, e.g. "Ann" finds "Johanna".
        SQL += " and (T08_Bezeichnung like '%" & Replace(SearchStr, "'", "''") & "%' and (T08_DataRef = " & AliasRef.ToString & ") and (T08_Filter = 0))"

        Tst = ACC_ExecSelect(SQL, AliasRS)

        CloseDBCon

        ' Any positive result from ACC_ExecSelect counts as a match.
        Return Tst > 0
    End Function

    ''' <summary>
    ''' Icon aus Datei laden
    ''' </summary>
    ''' <param name="PicControl">Bildsteuerlement</param>
    ''' <param name="Path">Pfad zur Datei</param>
    ''' <param name="Status">übertragener Status, der als TAG-Wert abgelegt wird</param>
    ''' <remarks></remarks>
    Public Sub Load_Icon(ByRef PicControl as PictureBox, ByVal Path As String, Byval Status As Byte)
        ' If the file is missing, only a message is shown, and the control and its Tag stay as
        ' they were.
        Dim Fi As New FileInfo(Path)

        If  Fi.Exists Then
            ' The old foreground image is disposed and cleared, and the new picture goes into
            ' BackgroundImage. Afterwards the control shows only the background image.
            If Not IsNothing(PicControl.Image) Then
                PicControl.Image.Dispose
                PicControl.Image = Nothing
            End If

            Dim ImgObj As System.Drawing.Image

            Using ImgStream As New FileStream(Path, FileMode.Open)
                Using SrcImg As System.Drawing.Image = System.Drawing.Bitmap.FromStream(ImgStream)
                    ImgObj = New System.Drawing.Bitmap(SrcImg)
                End Using
            End Using

            PicControl.BackgroundImage = ImgObj
            PicControl.Tag = Status
        Else
            MsgBox("Das Icon im Pfad " & vbCrLf & _
                Path & vbCrLf & _
                " konnte nicht geladen werden!" _
                , MsgBoxStyle.Information Or MsgBoxStyle.OkOnly , " + INFORMATION + ")
        End If
    End Sub

    ''' <summary>
    ''' Bild aus Datei laden und in Bildvariable bereitstellen
    ''' </summary>
    ''' <param name="TheIcon">Bildobjekt zum Laden</param>
    ''' <param name="Path">Pfad zur Datei</param>
    Public Sub Load_Icon(ByRef TheIcon As Image, ByVal Path As String)
        ' TheIcon is passed ByRef, so the caller's variable receives the new image. If the file is
        ' missing, it keeps its previous value.
        Dim Fi As New FileInfo(Path)

        If  Fi.Exists Then
            Using ImgStream As New FileStream(Path, FileMode.Open)
                Using SrcImg As System.Drawing.Image = System.Drawing.Bitmap.FromStream(ImgStream)
                    TheIcon = New System.Drawing.Bitmap(SrcImg)
                End Using
            End Using
        Else
            MsgBox("Die Grafik im Pfad " & vbCrLf & _
                Path & vbCrLf & _
                " konnte nicht geladen werden!" _
                , MsgBoxStyle.Information Or MsgBoxStyle.OkOnly , " + INFORMATION + ")
        End If
    End Sub

    ''' <summary>
    ''' Grafik aus Datei laden
    ''' </summary>
    ''' <param name="PicControl">Bildsteuerlement</param>
    ''' <param name="Path">Pfad zur Datei</param>
    ''' <param name="Status">übertragener Status, der als TAG-Wert abgelegt wird</param>
    ''' <remarks></remarks>
    Public Sub Load_Grafik(ByRef PicControl as PictureBox, ByVal Path As String, Byval Status As Byte)
        Dim Fi As New FileInfo(Path)

        If  Fi.Exists Then
            ' Clearing first means that after an unreadable file the box stays empty rather than
            ' showing the previous picture.
            PicControl.Image = Nothing
            Dim ImgStream As New FileStream(Path, FileMode.Open)
            Try
                Dim ImgObj As System.Drawing.Image = System.Drawing.Bitmap.FromStream(ImgStream)
                PicControl.Image = New System.Drawing.Bitmap(ImgObj)
                ImgObj.Dispose
            Catch ex As Exception
                MsgBox("Ungültiges Dateiformat", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly , " + INFORMATION + ")
            End Try
            ImgStream.Close

            ' Tag is set even when the file format was rejected.
            PicControl.Tag = Status
        Else
            MsgBox("Die Grafik im Pfad " & vbCrLf & _
                Path & vbCrLf & _
                " konnte nicht geladen werden!" _
                , MsgBoxStyle.Information Or MsgBoxStyle.OkOnly , " + INFORMATION + ")
        End If
    End Sub

    ''' <summary>
    ''' Hintergrundgrafik aus Datei laden
    ''' </summary>
    ''' <param name="BGI">Variable für das Bild</param>
    ''' <param name="Path">Pfad zur Datei</param>
    ''' <remarks></remarks>
    Public Sub Load_BGImage(ByRef BGI as System.Drawing.Image, ByVal Path As String)
        Dim Fi As New FileInfo(Path)

        If  Fi.Exists Then
            ' As in Load_Grafik, the caller's variable is Nothing after a failed decode.
            BGI = Nothing
            Dim ImgStream As New FileStream(Path, FileMode.Open)
            Try
                Dim ImgObj As System.Drawing.Image = System.Drawing.Bitmap.FromStream(ImgStream)
                BGI = New System.Drawing.Bitmap(ImgObj)
                ImgObj.Dispose
            Catch ex As Exception
                MsgBox("Ungültiges Dateiformat", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly , " + INFORMATION + ")
            End Try
            ImgStream.Close
        Else
            MsgBox("Die Grafik im Pfad " & vbCrLf & _
                Path & vbCrLf & _
                " konnte nicht als Hintergrund geladen werden!" _
                , MsgBoxStyle.Information Or MsgBoxStyle.OkOnly , " + INFORMATION + ")
        End If
    End Sub

    ''' <summary>
    ''' Aliasnamen löschen
    ''' </summary>
    ''' <param name="AliasTyp">Datentyp des Aliasnamens (Charakter, Ort,Ding)</param>
    ''' <param name="AliasRef">Referenz auf die Datensatz-ID dieses Typs</param>
    ''' <returns>Liste gelöschter Aliasnamen (für Protokoll...)</returns>
    Public Function Delete_Aliasnamen(ByVal AliasTyp as en_TX_Typ, ByVal AliasRef as Long) As String
        Dim SQL As String = ""
        Dim RS As New Recordset
        Dim RetVal As String = ""
        Dim First As Boolean = True
        Dim NeedsClosing As Boolean = False

        ' Unless DBConIsOpen is 2, a writing connection is opened here and closed again at the
        ' end. When it is 2, the caller's connection is used and left open.
        If DBConIsOpen <> 2 Then
            DB_OpenForWriting(False)
            NeedsClosing = true
        End If


        SQL = "Select T08_ID, T08_Bezeichnung, T08_DataTyp, T08_DataRef, T08_Filter"

        Select Case AliasTyp
            Case en_TX_Typ.Charakter
                SQL += " from T08_Aliasname where (T08_DataTyp = " & CByte(en_TX_Typ.Charakter) & ") And (T08_DataRef = " & AliasRef.ToString & ")"
            Case en_TX_Typ.Ort
                SQL += " from T08_Aliasname where (T08_DataTyp = " & CByte(en_TX_Typ.Ort) & ") and (T08_DataRef = " & AliasRef.ToString & ")"
            Case en_TX_Typ.Ding
                SQL += " from T08_Aliasname where (T08_DataTyp = " & CByte(en_TX_Typ.Ding) & ") and (T08_DataRef = " & AliasRef.ToString & ")"
            Case Else
                SQL = ""
        End Select

        If SQL > "" Then
            SQL += " and (T08_Filter = 0)"
            If ACC_ExecSelect(SQL, RS) > 0 Then
                Do While RS.EOF = False
                    ' Aliases are not removed from the table. Setting T08_Filter to 1 hides them
                    ' from every query in this module that filters on T08_Filter = 0. UpdateBatch
                    ' after the loop writes all the changes together.
                    RS.Fields("T08_Filter").Value = 1
                    If First Then
                        First = False
                    Else
                        RetVal += ", "
                    End If
                    RetVal += RS.Fields("T08_Bezeichnung").Value.ToString
                    RS.MoveNext
                loop
                RS.UpdateBatch
                RS.Close
            else
                ' "keine" is returned when no active alias matched. Otherwise the names are joined
                ' with ", ", e.g. "Anna, Tom".
                RetVal += "keine"
                If RS.State = ObjectStateEnum.adStateOpen Then RS.Close
            End if
        Else
            MsgBox("Unbekanter Aliasnamen-Typ!", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly,  "Fehler in Funktion <Delete_AliasnamenListe>")
        End If

        if NeedsClosing then
            CloseDBCon
        End If

        Return RetVal
    End Function

    Public Sub SelectComboboxEntry(Byval CBox as combobox, Byval Idx as long)
        If Not IsNothing(CBox.Tag) Then
            Dim LongVals() as Long
            Dim i as integer

            ' Tag has to hold a Long array parallel to Items, where LongVals(i) is the ID of item
            ' i. The array needs at least Items.Count entries. If no ID matches, the selection is
            ' left unchanged.
            LongVals = CBox.Tag
            For i = 0 To CBox.Items.Count - 1
                If LongVals(i) = Idx Then
                    CBox.SelectedIndex = i
                    Exit Sub
                End If
            Next
        Else
            ' Index 0 requires at least one item, since an empty ComboBox throws
            ' ArgumentOutOfRangeException here.
            CBox.SelectedIndex = 0
            MsgBox("Auswahlliste ist nicht initialisiert")
        End If
    End Sub

    ''' <summary>
    ''' Suche nach einem Schrift-Typ
    ''' </summary>
    ''' <param name="CBox">Schriftartenliste</param>
    ''' <param name="FName">Schriftname</param>
    Public Sub Find_Font(Byval CBox as ComboBox, Byval FName as String)
        Dim i As Integer = 0

        ' The item text has to match exactly. If nothing matches, the current selection stays.
        For i = 0 To CBox.Items.Count - 1
            If CBox.Items.Item(i).ToString = FName Then
                CBox.SelectedIndex = i
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Farbinhalt als Bytewerte in Farbinstanzdeklaration umsetzen
    ''' </summary>
    ''' <param name="R">Rotanteil (0-255)</param>
    ''' <param name="G">Grünanteil (0-255)</param>
    ''' <param name="B">Blauanteil (0-255)</param>
    ''' <returns>Color-Instanz</returns>
    Public Function Get_RGB_Color(Byval R As UInteger, Byval G As UInteger, Byval B As UInteger) As Color
        ' The literal &HFF000000 is the Integer -16777216, which sets alpha to 255 and keeps the
        ' sum inside Integer range. Example: R=255, G=128, B=0 gives -16777216 + 16711680 + 32768
        ' = -32768, which is &HFFFF8000. Each component must stay within 0 to 255, because a
        ' larger value carries into the next channel. For instance, R=256 clears the alpha byte.
        Return Color.FromArgb(&HFF000000 + R * 65536 + G * 256 + B)
    End Function

    ''' <summary>
    ''' Einstellen der Schaltflächen-Darstellung gemäß Globaleinstellung
    ''' </summary>
    ''' <param name="Btn">Button-Instanz</param>
    Public Sub Set_ButtonStyle(ByRef Btn as button)
        ' Values other than 0, 1 and 2 leave the button unchanged. Each case sets only its own
        ' properties, so a Transparent BackColor from style 2 stays when the style is later set to
        ' 0 or 1.
        Select Case S1_ButtonStyle
            Case 0  'Standard
                Btn.FlatStyle = FlatStyle.Standard
                Btn.FlatAppearance.BorderSize = 1
            Case 1  'Flach
                Btn.FlatStyle = FlatStyle.Flat
                Btn.FlatAppearance.BorderSize = 1
                Btn.FlatAppearance.MouseOverBackColor = Color.PaleGoldenrod
            Case 2  'Flach, ohne Rahmen
                Btn.FlatStyle = FlatStyle.Flat
                Btn.BackColor = Color.Transparent
                Btn.FlatAppearance.BorderSize = 0
                Btn.FlatAppearance.MouseOverBackColor = Color.DimGray
        End Select
    End Sub

    ''' <summary>
    ''' Umrechnung von Zentimeter zu Twips (RichTextBox)
    ''' </summary>
    ''' <param name="Wert">zu wandelnder Wert x cm</param>
    ''' <returns>Wert in Twips (1/1440 Zoll)</returns>
    Public Function HF_cm(ByVal Wert As Single) As Integer
        ' 1 cm is 1440 / 2.54 ≈ 566.93 twips, rounded to 567. For example, 2.5 cm gives 1417.5,
        ' which CInt rounds to the even 1418.
        Return CInt(Wert * 567)
    End Function
    ''' <summary>
    ''' Umrechnung von Zentimeter zu Twips (RichTextBox)
    ''' </summary>
    ''' <param name="Wert">zu wandelnder Wert x cm</param>
    ''' <returns>Wert in Twips (1/1440 Zoll)</returns>
    Public Function CmToTwips(ByVal Wert As Single) As Integer
        Return CInt(Wert * 567)
    End Function

    ''' <summary>
    ''' Umrechnung von Millimeter zu Twips (RichTextBox)
    ''' </summary>
    ''' <param name="Wert">zu wandelnder Wert xy mm</param>
    ''' <returns>Wert in Twips (1/1440 Zoll)</returns>
    Public Function MmToTwips(ByVal Wert As Single) As Integer
        ' At 56.7 twips per mm, 10 mm gives 567, the same as 1 cm in CmToTwips.
        Return CInt(Wert * 56.7)
    End Function



    ''' <summary>
    ''' Zentimeter to Printers Measure
    ''' </summary>
    ''' <param name="Wert">Wert x cm</param>
    ''' <returns>Wert in Printers Measure (1/100 Inch)</returns>
    Public Function PM_cm(ByVal Wert As Double) As Integer
        ' For example, an A4 width of 21 cm gives 21 / 2.54 * 100 ≈ 826.77, rounded to 827
        ' hundredths of an inch.
        Return CInt(Wert / 2.54 * 100)
    End Function

    ''' <summary>
    ''' Laden der Liste der unterstützten Papierformate
    ''' nur die, die hier gelistet sind, werden als Dokumentenformat unterstützt!
    ''' </summary>
    Public Sub Load_Papierformate()
        Dim RS as new Recordset
        Dim Anz As Integer = 0
        Dim NeedsClosing as Boolean
        Dim i as Integer = 0

        ' A connection is opened, and later closed, only when none is open. Any other state is
        ' reused as it is. When the query returns no rows, PaperSizes keeps its previous contents.
        If DBConIsOpen = 0 Then
            DB_OpenForReading(False, False)
            NeedsClosing = True
        End If

        Anz = ACC_ExecSelect("Select * from T42_Papierformat where T42_Filter = 0 order by T42_Breite, T42_Laenge", RS)

        If Anz > 0 Then
            ' The upper bound is Anz, so the array has Anz + 1 slots. Slot 0 holds the custom
            ' format, and slots 1 to Anz hold the table rows ordered by width, then length.
            PaperSizes = new S1_Definitions.ty_PaperSize(Anz) {}

            'Eintrag 0 --> Benutzerdefiniertes PaperFormat
            PaperSizes(i).T42_ID = 0
            ' The custom entry has ID 0 and a preset size of 200 by 300 in the units of T42_Breite
            ' and T42_Laenge.
            PaperSizes(i).T42_Breite = 200
            PaperSizes(i).T42_Laenge = 300
            PaperSizes(i).T42_Bezeichnung = "Benutzerdefiniert"

            i += 1

            Do While RS.EOF = false
                PaperSizes(i).T42_ID = RS.Fields("T42_ID").Value
                PaperSizes(i).T42_Breite = RS.Fields("T42_Breite").Value
                PaperSizes(i).T42_Laenge = RS.Fields("T42_Laenge").Value
                PaperSizes(i).T42_Bezeichnung = RS.Fields("T42_Bezeichnung").Value.ToString

                i += 1
                RS.MoveNext
            loop

            RS.Close
        ElseIf RS.State = ObjectStateEnum.adStateOpen Then
            RS.Close
        End If

        If NeedsClosing Then
            CloseDBCon
        End If

    End Sub

    Private Declare Function GetDC Lib "user32" (Byval hWnd As Long) As Long 
    Private Declare Function GetDeviceCaps Lib "gdi32" (Byval hdc As Long, Byval nIndex As Long) As Long 
    Private Declare Function ReleaseDC Lib "user32" (Byval hWnd As Long, Byval hdc As Long) As Long 

    ''' <summary>
    ''' These are the GetDeviceCaps indices for pixels per logical inch, horizontally and
    ''' vertically.
    ''' </summary>
    Private Const LOGPIXELSX As Long = 88 
    Private Const LOGPIXELSY As Long = 90

    Private Function GetPPI() As Long
        Dim lngretpointer As Long
        Dim lngDC As Long
        Dim lngXPixels As Long

        lngDC = 0
        lngXPixels = 0
        ' Handle 0 asks for the device context of the whole screen, which is released again after
        ' the query.
        lngretpointer = GetDC(0)
        If Not IsNothing(lngretpointer) Then
            lngXPixels = GetDeviceCaps(lngretpointer, LOGPIXELSX)
            lngDC = ReleaseDC(0, lngretpointer)
        End If
        Return lngXPixels
    End Function

    ''' <summary>
    ''' Ermittlung der verfügbaren Bildschirme
    ''' </summary>
    Public Sub Get_ScreenInformations()
        Dim i as integer = 0
        Dim AnzScreens As Integer
        Dim RecArea As Rectangle
        Dim InfoBox As String

        InfoBox = "Info zu angeschlossenen Bildschirmen" & vbCrLf
        InfoBox += "====================================" & vbCrLf

        Screens = Screen.AllScreens
        ' UBound returns the highest index, so the loop includes the last screen.
        AnzScreens = UBound(Screens)
        For i = 0 To AnzScreens
            Dim Dev As Screen = Screens(i)
            
            InfoBox +="Device-Name    :" & Dev.DeviceName & vbCrLf

            If Dev.Primary Then
                InfoBox +="Primärer Screen: JA" & vbCrLf
            Else
                InfoBox +="Primärer Screen: NEIN" & vbCrLf
            End If
            RecArea = Dev.Bounds
            InfoBox += "Absolute Breite: " & RecArea.Width & vbCrLf
            InfoBox += "Absolute Höhe  : " & RecArea.Height & vbCrLf & vbCrLF

            RecArea = Dev.WorkingArea
            InfoBox += "Nutzbare Breite: " & RecArea.Width & vbCrLf
            InfoBox += "Nutzbare Höhe  : " & RecArea.Height & vbCrLf
            InfoBox += "====================================" & vbCrLf & vbCrLf

            Dev = Nothing
        Next
        
    End Sub

    ''' <summary>
    ''' Schriftfarbe in Buttons hervorheben, wenn es entweder direkte  oder indirekte Verbindungen gibt (Karten-Übersicht)
    ''' </summary>
    ''' <param name="Anz">Anzahl der Verbindungen</param>
    ''' <returns>Color-Instanz</returns>
    Public Function SetBeziehungButtonColor(Byval Anz as Integer) As Color
        If Anz = 0 Then
            Return Color.Gray
        Else
            Return Color.Black
        End If     
    End Function

    ''' <summary>
    ''' Setzen des Texte des Abbrechen-Knopfes in Popup-Forms als "Schließen" wenn keine Änderungen zum Speichern bereitstehen.
    ''' </summary>
    ''' <param name="CancelButton">Sender des Signals</param>
    ''' <param name="SaveButton">Betroffener Form</param>
    Public Sub SetCancelButtonText(Byval CancelButton as Button, Byval SaveButton as Button)
        ' A Tag of 1 marks unsaved changes. A Tag of Nothing converts to 0 and gives "Schließen".
        If CByte(SaveButton.Tag) = 1 Then
            CancelButton.Text = "Abbrechen"
        Else
            CancelButton.Text = "Schließen" 
        End If
    End Sub

    ''' <summary>
    ''' Maskieren des String (Wagenrückläufe im String für Anzeige als String in Memofeldern) zur Speicherung
    ''' </summary>
    ''' <param name="Input">Eingabewert mit Zeilenumbrüchen</param>
    ''' <returns>Ausgabewert mit maskiertem Zeilenumbniuch (§§§=)</returns>
    Public Function MaskString(Byval Input as string) As String
        ' Only the pair vbCrLf is masked, so a lone CR or LF stays as it is. Text that already
        ' contains "§§§=" turns into a line break when unmasked.
        Return Input.Replace(vbCrLf, "§§§=")
    End Function 

    ''' <summary>
    ''' Demaskieren des String (Wagenrückläufe im String für Anzeige als String in Memofeldern) nach Ladevorgang in DB
    ''' </summary>
    ''' <param name="Input">Eingabewert mit maskiertem Zeilenumbruch (§§§=)</param>
    ''' <returns>Ausgabewert mit Zeilenumbniuchen</returns>
    Public Function UnMaskString(Byval Input as string) As String
        Return Input.Replace("§§§=", vbCrLf)
    End Function 

    ''' <summary>
    ''' Lesen eines Strings aus einer TreeView-Datei
    ''' </summary>
    ''' <param name="Feld">Name des Feldes, das gelesen werden soll</param>
    ''' <param name="TF">Treeview-File</param>
    ''' <param name="Defaultwert">Defaultwert</param>
    ''' <returns>Wert des Feldes oder Defaultkonstante bei nicht-Existenz des Feldes</returns>
    Public Function TFRead_String(ByVal Feld As String, Byval TF as StreamReader, optional Byval Defaultwert as String = "") As String
        Dim RetVal As String = ""
        Dim CurzeileString As String

        ' Each call consumes exactly one line, whether or not the name matches, so fields have to
        ' be read in the order they were written. A non-matching line is skipped for good and the
        ' default is returned. At the end of the stream ReadLine returns Nothing, Left turns that
        ' into an empty string, and the default applies.
        CurzeileString = TF.ReadLine
        If Left(CurzeileString, len(Feld)) = Feld Then
            ' The value starts one character after the field name, which skips a single separator.
            ' For Feld "Nr" and the line "Nr=12" the result is "12".
            RetVal = Right(CurzeileString, Len(CurzeileString) - Len(Feld) - 1)
        Else
            RetVal = Defaultwert
        End If

        Return RetVal
    End Function

     ''' <summary>
    ''' Lesen eines Long-Wertes aus einer TreeView-Datei
    ''' </summary>
    ''' <param name="Feld">Name des Feldes, das gelesen werden soll</param>
    ''' <param name="TF">Treeview-File</param>
    ''' <param name="Defaultwert">Defaultwert</param>
    ''' <returns>Wert des Feldes oder Defaultkonstante bei nicht-Existenz des Feldes</returns>
    Public Function TFRead_Long(ByVal Feld As String, Byval TF as StreamReader, optional Byval Defaultwert as Long = 0) As Long
        Dim RetVal As Long = 0
        Dim CurzeileString As String
        Dim NumString As String = ""

        CurzeileString = TF.ReadLine
        If Left(CurzeileString, len(Feld)) = Feld Then
            Try
                NumString = Right(CurzeileString, Len(CurzeileString) - Len(Feld) - 1)
                ' If the value cannot be converted, a message is shown and 0 is returned, not
                ' Defaultwert. Defaultwert only applies when the field name does not match.
                RetVal = CLng(NumString)
            Catch ex As Exception
                MsgBox("Ungültiger Wert für " & Feld & " für LONG [" & NumString & "]!", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "* SYSTEMFEHLER * (" & ex.Message & ")")
            End Try
        Else
            RetVal = Defaultwert
        End If

        Return RetVal
    End Function

    ''' <summary>
    ''' Lesen eines Integer-Wertes aus einer TreeView-Datei
    ''' </summary>
    ''' <param name="Feld">Name des Feldes, das gelesen werden soll</param>
    ''' <param name="TF">Treeview-File</param>
    ''' <param name="Defaultwert">Defaultwert</param>
    ''' <returns>Wert des Feldes oder Defaultkonstante bei nicht-Existenz des Feldes</returns>
    Public Function TFRead_Integer(ByVal Feld As String, Byval TF as StreamReader, optional Byval Defaultwert as Integer = 0) As Integer
        Dim RetVal As Integer = 0
        Dim CurzeileString As String
        Dim NumString As String = ""

        CurzeileString = TF.ReadLine
        If Left(CurzeileString, len(Feld)) = Feld Then
            Try
                NumString = Right(CurzeileString, Len(CurzeileString) - Len(Feld) - 1)
                ' As in TFRead_Long, a failed conversion returns 0 rather than Defaultwert.
                RetVal = CInt(NumString)
            Catch ex As Exception
                MsgBox("Ungültiger Wert für " & Feld & " für INTEGER [" & NumString & "]!", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "* SYSTEMFEHLER * (" & ex.Message & ")")
            End Try
        Else
           RetVal = Defaultwert
        End If

        Return RetVal
    End Function

    ''' <summary>
    ''' Lesen eines Byte-Wertes aus einer TreeView-Datei
    ''' </summary>
    ''' <param name="Feld">Name des Feldes, das gelesen werden soll</param>
    ''' <param name="TF">Treeview-File</param>
    ''' <param name="Defaultwert">Defaultwert</param>
    ''' <returns>Wert des Feldes oder Defaultkonstante bei nicht-Existenz des Feldes</returns>
    Public Function TFRead_Byte(ByVal Feld As String, Byval TF as StreamReader, optional Byval Defaultwert as Byte = 0) As Byte
        Dim RetVal As Byte = 0
        Dim CurzeileString As String
        Dim NumString As String = ""

        CurzeileString = TF.ReadLine
        If Left(CurzeileString, len(Feld)) = Feld Then
            Try
                NumString = Right(CurzeileString, Len(CurzeileString) - Len(Feld) - 1)
                ' CByte accepts only 0 to 255. Anything else ends in the message and a result of
                ' 0.
                RetVal = CByte(NumString)
            Catch ex As Exception
                MsgBox("Ungültiger Wert für " & Feld & " für BYTE [" & NumString & "]!", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "* SYSTEMFEHLER * (" & ex.Message & ")")
            End Try
        Else
            RetVal = Defaultwert
        End If

        Return RetVal
    End Function

    ''' <summary>
    ''' Lesen eines Boolean-Wertes aus einer TreeView-Datei
    ''' </summary>
    ''' <param name="Feld">Name des Feldes, das gelesen werden soll</param>
    ''' <param name="TF">Treeview-File</param>
    ''' <param name="Defaultwert">Defaultwert</param>
    ''' <returns>Wert des Feldes oder Defaultkonstante bei nicht-Existenz des Feldes</returns>
    Public Function TFRead_Bool(ByVal Feld As String, Byval TF as StreamReader, optional Byval Defaultwert as boolean = false) As Boolean
        Dim RetVal As Boolean = false
        Dim CurzeileString As String
        Dim NumString As String = ""

        CurzeileString = TF.ReadLine
        If Left(CurzeileString, len(Feld)) = Feld Then
            Try
                NumString = Right(CurzeileString, Len(CurzeileString) - Len(Feld) - 1)
                ' CBool accepts "True" and "False" as well as numbers, where any non-zero value is
                ' True. A failed conversion returns False.
                RetVal = CBool(NumString)
            Catch ex As Exception
                MsgBox("Ungültiger Wert für " & Feld & " für BOOLEAN [" & NumString & "]!", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "* SYSTEMFEHLER * (" & ex.Message & ")")
            End Try
        Else
            RetVal = Defaultwert
        End If

        Return RetVal
    End Function

    ''' <summary>
    ''' Lesen eines Datums-Wertes aus einer TreeView-Datei
    ''' </summary>
    ''' <param name="Feld">Name des Feldes, das gelesen werden soll</param>
    ''' <param name="TF">Treeview-File</param>
    ''' <returns>Wert des Feldes oder Defaultkonstante bei nicht-Existenz des Feldes</returns>
    Public Function TFRead_Date(ByVal Feld As String, Byval TF as StreamReader) As Date
        Dim RetVal As Date = Today
        Dim CurzeileString As String
        Dim CmpStr As String = ""

        CurzeileString = TF.ReadLine
        If Left(CurzeileString, len(Feld)) = Feld Then
            Try
                CmpStr = Right(CurzeileString, Len(CurzeileString) - Len(Feld) - 1)
                ' An empty value yields 01.01.1900, a string that reads the same in day-first and
                ' month-first cultures.
                If CmpStr = "" Then
                    RetVal = CDate("01.01.1900")
                Else
                    RetVal = CDate(CmpStr)
                End If
            Catch ex As Exception
                MsgBox("Ungültiger Wert für " & Feld & " für DATE [" & CmpStr & "]!", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "* SYSTEMFEHLER * (" & ex.Message & ")")
            End Try
        Else
            ' A missing field and a failed conversion both leave the result at today's date.
            RetVal = Today
        End If

        Return RetVal
    End Function

    ''' <summary>
    ''' Lesen eines Double-Wertes aus einer TreeView-Datei
    ''' </summary>
    ''' <param name="Feld">Name des Feldes, das gelesen werden soll</param>
    ''' <param name="TF">Treeview-File</param>
    ''' <param name="Defaultwert">Defaultwert</param>
    ''' <returns>Wert des Feldes oder Defaultkonstante bei nicht-Existenz des Feldes</returns>
    Public Function TFRead_Double(ByVal Feld As String, Byval TF as StreamReader, optional Byval Defaultwert as double = 0) As Double
        Dim RetVal As Double = 0
        Dim CurzeileString As String
        Dim NumString As String = ""

        CurzeileString = TF.ReadLine
        If Left(CurzeileString, len(Feld)) = Feld Then
            Try
                NumString = Right(CurzeileString, Len(CurzeileString) - Len(Feld) - 1)
                ' CDbl parses with the current culture, so the decimal separator in the file has
                ' to match it. A failed conversion returns 0.
                RetVal = CDbl(NumString)
            Catch ex As Exception
                MsgBox("Ungültiger Wert für " & Feld & " für DOUBLE [" & NumString & "]!", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "* SYSTEMFEHLER * (" & ex.Message & ")")
            End Try
        Else
            RetVal = Defaultwert
        End If

        Return RetVal
    End Function

    ''' <summary>
    ''' Extrahieren des Dateinamen aus dem Pfad (inkl. Dateiendung)
    ''' </summary>
    ''' <param name="Path">Pfad (absolut oder relativ)</param>
    ''' <returns>Dateiname (leerer String bei ungültigem Pfad)</returns>
    Public Function Get_FilenameFromPath(Byval Path as String) As String
        Dim RetVal As String = ""

        Try
            ' FileInfo does not need the file to exist. Only an invalid path, such as an empty
            ' string, ends in the message and an empty result.
            RetVal = New FileInfo(Path).Name
        Catch ex As Exception
                MsgBox("Datei " & Path & " konnte nicht geöffnet werden!", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, " ! FEHLER DOKUMENTEN-ARCHIV !")
        End Try

        Return RetVal
    End Function

    ''' <summary>
    ''' Extrahieren der Dateiendung aus dem Pfad (inkl. Dateiendung)
    ''' </summary>
    ''' <param name="Path">Pfad (absolut oder relativ)</param>
    ''' <returns>Extension (leerer String bei ungültigem Pfad)</returns>
    Public Function Get_ExtensionFromPath(Byval Path as String) As String
        Dim FI As FileInfo
        Dim RetVal As String = ""

        Try
            FI = New FileInfo(Path)
            ' Extension includes the leading dot, e.g. ".docx", and is empty for a name without
            ' one.
            RetVal = FI.Extension
        Catch ex As Exception
            MsgBox("Datei " & Path & " konnte nicht geöffnet werden!", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, " ! FEHLER DOKUMENTEN-ARCHIV !")
        End Try

        Return RetVal
    End Function

    ''' <summary>
    ''' Extrahieren des Pfades (inkl. Dateiendung)
    ''' </summary>
    ''' <param name="Path">Pfad (absolut oder relativ)</param>
    ''' <returns>Verzeichnisname (leerer String bei ungültigem Pfad)</returns>
    Public Function Get_PathFromFullName(Byval Path as String) As String
        Dim FI As FileInfo
        Dim RetVal As String = ""

        Try
            FI = New FileInfo(Path)
            ' For "C:\Daten\Buch.txt" this gives "C:\Daten".
            RetVal = FI.DirectoryName
        Catch ex As Exception
            MsgBox("Datei " & Path & " konnte nicht geöffnet werden!", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, " ! FEHLER DOKUMENTEN-ARCHIV !")
        End Try

        Return RetVal
    End Function

    ''' <summary>
    ''' Allgemeine Ereignisbehandlung für Zeichenvorgang von Register-Stripes in allen Formen
    ''' </summary>
    ''' <param name="sender">Sender des Signals</param>
    ''' <param name="e">Argumente</param>
    Public Sub Tab_Control_DrawItem(ByRef sender As Object, ByRef e As System.Windows.Forms.DrawItemEventArgs)

        ' The DrawItem event only reaches this handler for a TabControl whose DrawMode is set to
        ' an owner-draw mode.
        Try
            Dim _TabControl As TabControl = CType(sender, TabControl)
            Dim _Font As Font
            Dim _BrushBack As Brush
            Dim _BrushBackText As Brush
            Dim _TabName As String = _TabControl.TabPages(e.Index).Text
            Dim _StringFlags As New StringFormat()

            Dim _TabBounds As Rectangle = e.Bounds 
            ' The text area starts one pixel higher and is two pixels taller than the tab. For
            ' example, bounds Y=2, Height=20 give Y=1, Height=22. The background still fills only
            ' e.Bounds.
            Dim _Rectangle2 As New Rectangle(_TabBounds.X, _TabBounds.Y - 1, _TabBounds.Width, _TabBounds.Height + 2) 

            _StringFlags.Alignment = StringAlignment.Center 
            _StringFlags.LineAlignment = StringAlignment.Center 

            ' The selected tab is drawn light with regular black text, and all others dark with
            ' bold light text.
            If e.Index = _TabControl.SelectedIndex Then
                _BrushBack = System.Drawing.Brushes.Gainsboro
                _BrushBackText = System.Drawing.Brushes.Black
                _Font = New Font("Calibri", 11, FontStyle.Regular)
            Else
                _BrushBack = System.Drawing.Brushes.DarkGray
                _BrushBackText = System.Drawing.Brushes.Snow
                _Font = New Font("Calibri", 11, FontStyle.Bold)
            End If

            e.Graphics.FillRectangle(_BrushBack, e.Bounds)
            e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAliasGridFit

            e.Graphics.DrawString(_TabName, _Font, _BrushBackText, _Rectangle2, _StringFlags) 
            _Font.Dispose
            _StringFlags.Dispose
        Catch ex As Exception 
            System.Windows.Forms.MessageBox.Show(ex.Message.ToString(), "Fehler bei der Anzeige eines Registertitels", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
        End Try

    End Sub
End Module
