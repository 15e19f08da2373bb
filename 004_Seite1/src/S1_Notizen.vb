' Shows sticky-note panels on two forms, stores them in table T09_Notiz, and writes or reads them
' in a text backup. Create_Notiz builds one panel: it adds a database row for a new note or reuses
' a loaded note's ID, then hands the panel to the desk form (type 1) or the manuscript notes panel
' (type 2). Load_Notizen resets the shared counter and calls Create_Notiz once per row. Save_Notiz
' and NotizpositionenAnpassen write panel state back using the IDs kept in the controls' Tag
' values. Backup_Notizen and Restore_Notizen use the same "## NOTIZ" block format, and the Mark,
' Unmark and FindAndShow routines work on the reference spans in the manuscript editor.
Imports System.IO
Imports ADODB

Module S1_Notizen
    ''' <summary>
    ''' Screen slot for the next new desk note (type 1). Create_Notiz places a new note here and
    ''' then moves the slot on.
    ''' </summary>
    Public AktAllgNotizPos As New Point(132, 600)
    ''' <summary>
    ''' Screen slot for the next new chapter note (type 2), moved on the same way as the desk slot.
    ''' </summary>
    Public AktKapNotizPos As New Point(10, 400)
    ''' <summary>
    ''' Number of note panels created since the last Load_Notizen, counted for both types together.
    ''' Create_Notiz refuses a note once it reaches 1000.
    ''' </summary>
    Public AnzahlNotizen As Integer = 0
    Public AnzahlKapitelNotizen As Integer = 0
    ''' <summary>
    ''' True only while Load_Notizen is building panels from the database, so other code can check
    ''' whether a panel is being loaded or created by the user.
    ''' </summary>
    Public LoadingNotizen As Boolean = False
    Public NotizDeleted As Boolean = False
    '********************************************************************************************
    '
    '       Prozedur:           Set_NotizPrioColor()
    '
    '       Beschreibung:       Setzt die Hintergrundfarbe der Notiz
    '
    '********************************************************************************************
    '
    Public Sub Set_NotizPrioColor(ByRef TB As TextBox, ByVal Prio As Byte)
        Dim HColor As Color

        ' Priority values 0 to 3 map to the four configured note colours, and any other value
        ' gives yellow. The colour goes on the parent panel, while the text box itself stays Snow.
        ' TB must already have a parent, or the Parent access fails.
        Select Case Prio
            Case 0
                HColor = Col_Notiz1
            Case 1
                HColor = Col_Notiz2
            Case 2
                HColor = Col_Notiz3
            Case 3
                HColor = Col_Notiz4
            Case Else
                HColor = Color.Yellow
        End Select
        TB.BackColor = Color.Snow
        TB.Parent.BackColor = HColor
    End Sub
    '********************************************************************************************
    '
    '       Prozedur:           Create_Notiz()
    '
    '       Beschreibung:       Erzeugt einen Notiz-Eintrag
    '
    '********************************************************************************************
    '
    Public Function Create_Notiz(Typ As Byte, Notiz_ID As Long, ByVal ProjektRef As Long, ByVal KapitelRef As Long, Optional ByVal NText As String = "", Optional ByVal NLeft As Integer = 132, Optional ByVal NTop As Integer = 200, Optional ByVal NWidth As Integer = 160, Optional ByVal NHeight As Integer = 170, Optional ByVal NPrio As en_Priorität = en_Priorität.Normal, Optional ByVal NStatus As en_WorkStatus = en_WorkStatus.Neu) As Long
        ' A zero Notiz_ID marks a new note. A new note gets a database row and the next slot
        ' position, while a loaded note keeps the ID and position it was given. Returns 1 on
        ' success and 0 when the limit is reached, and Load_Notizen treats 0 as False.
        Dim IsNewNotiz As Boolean = False
        Dim HPanel As New Panel
        Dim HNotizText As New TextBox
        Dim Notiz As New ty_Notiz()
        Dim NotizLimit As Integer = 1000
        Dim DefFName As String = ""
        Dim DefFSize As Byte = 10
        Dim DefFStyle As Byte = 10

        If Notiz_ID = 0 Then
            IsNewNotiz = True
        End If
        '** Sind mehr als 999 Notizen erlaubt ?
        If AnzahlNotizen = NotizLimit Then
            MsgBox("Mehr als " & NotizLimit.ToString & " Notizen sind nicht möglich !",
                   MsgBoxStyle.Information, "Datengrenze erreicht")
            Return 0
        End If
        AnzahlNotizen += 1

        '** Notiz erfassen
        If Notiz_ID = 0 Then            'Neu ?
            ' Only new notes touch the database here, and the ID returned by CreateNotizRec
            ' becomes the note's identity for later saves.
            DB_OpenForWriting(False)
            Notiz.Notiz_ID = CreateNotizRec(ProjektRef, KapitelRef, NText, NLeft,
                                        NTop, NWidth, NHeight, NPrio, NStatus)
            CloseDBCon()
        Else
            Notiz.Notiz_ID = Notiz_ID
        End If
        Notiz.Notiz_Changed = False
        Notiz.Notiz_Prio = NPrio
        Notiz.Notiz_KapitelRef = KapitelRef
        Notiz.Notiz_ProjektRef = ProjektRef
        Notiz.Notiz_Status = NStatus

        '** Notiz erzeugen und einfügen
        HNotizText.Tag = Notiz
        HNotizText.Name = "Notiztext"
        HNotizText.Text = NText
        ' The parent must be set before Set_NotizPrioColor runs further down, because that call
        ' colours TB.Parent.
        HNotizText.Parent = HPanel
        With HPanel
            .Tag = Notiz.Notiz_ID
            ' NotizpositionenAnpassen finds desk notes by this name prefix.
            .Name = "Notiz"
            .AutoSize = False
            .BorderStyle = BorderStyle.FixedSingle
            .ForeColor = Color.LightGray
            ' A new note ignores NLeft and NTop and takes the current slot of its type. A type
            ' other than 1 or 2 keeps the default location.
            If IsNewNotiz Then
                If Typ = 1 Then
                    .Left = AktAllgNotizPos.X
                    .Top = AktAllgNotizPos.Y
                End If
                If Typ = 2 Then
                    .Left = AktKapNotizPos.X
                    .Top = AktKapNotizPos.Y
                End If
            Else
                .Left = NLeft
                .Top = NTop
            End If
            .Width = NWidth
            .Height = NHeight
            ' The text box fills the panel inside this padding. This leaves a 30-pixel band at the
            ' top, and 10 pixels on the other sides, where the mouse events reach the panel
            ' handlers instead of the text box.
            .Padding = New System.Windows.Forms.Padding(10, 30, 10, 10)
            Set_NotizPrioColor(HNotizText, NPrio)
        End With
        With HNotizText
            .Multiline = True
            .Dock = DockStyle.Fill
            .BorderStyle = BorderStyle.None
            ' Font size and style are read from row 1 of T00_System on every call. Both are stored
            ' in Byte variables, and the style value is cast straight to FontStyle.
            DB_OpenForReading(False, False)
            DefFName = "Segoe UI"
            DefFSize = GetDBTableValue("T00_System", 1, "T00_Notiz_FontSize")
            DefFStyle = GetDBTableValue("T00_System", 1, "T00_Notiz_FontStyle")
            CloseDBCon()
            .Font = New Font(DefFName, DefFSize, CType(DefFStyle, FontStyle))
            .ScrollBars = System.Windows.Forms.ScrollBars.Vertical
            ' Only type 1 gets the desk menu. Every other type, including values other than 2,
            ' gets the manuscript text menu.
            If Typ = 1 Then
                .ContextMenuStrip = Form_Schreibtisch.cm_Notiz
            Else
                .ContextMenuStrip = Form_Manuskript.cm_Notiztext
            End If
            .WordWrap = True
            .SelectionLength = 0
            .TabStop = False
            ' Type 1 panels go straight onto the desk form. Their text boxes also get a MouseEnter
            ' handler, and the panel's MouseDown gets two handlers, which run in the order they
            ' are attached.
            If Typ = 1 Then
                HPanel.ContextMenuStrip = Form_Schreibtisch.cm_NotizPanel
                AddHandler HNotizText.MouseDown, AddressOf Form_Schreibtisch.Handle_Notiz_MouseDown
                AddHandler HNotizText.MouseEnter, AddressOf Form_Schreibtisch.Handle_NotizPanel_MouseEnter
                AddHandler HNotizText.MouseLeave, AddressOf Form_Schreibtisch.Handle_Notiz_MouseLeave
                AddHandler HNotizText.TextChanged, AddressOf Form_Schreibtisch.Handle_Notiz_TextChanged
                HPanel.Controls.Add(HNotizText)
                Form_Schreibtisch.Controls.Add(HPanel)
                Form_Schreibtisch.ActiveControl = HPanel
                AddHandler HPanel.MouseDown, AddressOf Form_Schreibtisch.Handle_NotizPanel_MouseDown
                AddHandler HPanel.MouseUp, AddressOf Form_Schreibtisch.Handle_NotizPanel_MouseUp
                AddHandler HPanel.MouseMove, AddressOf Form_Schreibtisch.Handle_NotizPanel_MouseMove
                AddHandler HPanel.MouseEnter, AddressOf Form_Schreibtisch.Handle_NotizPanel_MouseEnter
                AddHandler HPanel.MouseLeave, AddressOf Form_Schreibtisch.Handle_NotizPanel_MouseLeave
                AddHandler HPanel.MouseDown, AddressOf Form_Schreibtisch.Handle_VPanel_MouseDown
            End If
            ' Type 2 panels go into the manuscript form's pan_Notizen container instead of onto
            ' the form. A type outside 1 and 2 is never added to any form.
            If Typ = 2 Then
                HPanel.ContextMenuStrip = Form_Manuskript.cm_NotizPanel
                AddHandler HNotizText.MouseDown, AddressOf Form_Manuskript.Handle_Notiz_MouseDown
                AddHandler HNotizText.MouseLeave, AddressOf Form_Manuskript.Handle_Notiz_MouseLeave
                AddHandler HNotizText.TextChanged, AddressOf Form_Manuskript.Handle_Notiz_TextChanged
                HPanel.Controls.Add(HNotizText)
                Form_Manuskript.pan_Notizen.Controls.Add(HPanel)
                Form_Manuskript.ActiveControl = HPanel
                AddHandler HPanel.MouseDown, AddressOf Form_Manuskript.Handle_NotizPanel_MouseDown
                AddHandler HPanel.MouseUp, AddressOf Form_Manuskript.Handle_NotizPanel_MouseUp
                AddHandler HPanel.MouseMove, AddressOf Form_Manuskript.Handle_NotizPanel_MouseMove
                AddHandler HPanel.MouseLeave, AddressOf Form_Manuskript.Handle_NotizPanel_MouseLeave
            End If

        End With
        HPanel.Show()
        ' Only the local reference is cleared here. The panel stays alive as a child of the form
        ' it was added to.
        HPanel = Nothing
        '------------------------------------------------------------------
        ' Neue Position festlegen
        '------------------------------------------------------------------
        If IsNewNotiz Then
            ' New desktop notes advance 170 px across until X reaches 1200, then move down 50.
            ' From (132,600) X goes 132, 302, ..., 1152, 1322; the next note moves to (23,650),
            ' and the row after that starts at X 36. Later rows keep alternating between X 23 and 36.
            If Typ = 1 Then
                If AktAllgNotizPos.X < 1200 Then
                    AktAllgNotizPos.X += 170
                Else
                    AktAllgNotizPos.Y += 50
                    Select Case AktAllgNotizPos.Y
                        Case 650
                            AktAllgNotizPos.X = 23
                        Case 700
                            AktAllgNotizPos.X = 36
                        Case Else
                            ' For example, Y 750 gives 750 \ 50 = 15, which is odd, so X becomes
                            ' 23. Y 800 gives 16, which is even, so X becomes 36.
                            AktAllgNotizPos.X = If((AktAllgNotizPos.Y \ 50) Mod 2 = 1, 23, 36)
                    End Select
                End If
            End If
            ' From (10,400) chapter slots run (180,400), (36,450), (206,450), (23,500), (193,500)
            ' and so on. Y only grows from 400, so the case 400 branch is never reached from the
            ' starting value.
            If Typ = 2 Then
                If AktKapNotizPos.X < 150 Then
                    AktKapNotizPos.X += 170
                Else
                    AktKapNotizPos.Y += 50
                    Select Case AktKapNotizPos.Y
                        Case 400
                            AktKapNotizPos.X = 23
                        Case 450
                            AktKapNotizPos.X = 36
                        Case Else
                            ' Here the parity is reversed. For example, Y 500 gives 10, which is
                            ' even, so X becomes 23, and Y 550 gives 11, which is odd, so X
                            ' becomes 36.
                            AktKapNotizPos.X = If((AktKapNotizPos.Y \ 50) Mod 2 = 1, 36, 23)
                    End Select
                End If
            End If
        End If
        ' Reached for every note that passed the limit check, whatever its type.
        Return 1
    End Function
    '********************************************************************************************
    '
    '       Prozedur:           Load_Notiz()
    '
    '       Beschreibung:       Lädt die Notiz-Einträge
    '
    '********************************************************************************************
    '
    Public Sub Load_Notizen(ByVal PrjRef As Long, ByVal KapRef As Long)
        ' KapRef 0 loads the desk notes onto Form_Schreibtisch. Any other value loads the
        ' chapter's notes into the manuscript panel.
        Dim SQL As String = ""
        Dim NotizRec As New Recordset
        Dim Notiz_ID As New Long

        'Table: T09_Notiz
        '===================================================================
        'Felder:    T09_ID                  Primaerschluessel
        '           T09_Text                Text der Notiz
        '           T09_PosX                Positionierung der Notiz
        '           T09_PosY
        '           T09_SizeX               Groesse der Notiz
        '           T09_SizeY
        '           T09_Prio                Wichtigkeit der Notiz
        '           T09_Status              Status der Notiz
        '           T09_Filter              Filterkennzeichen
        '           T09_ProjektRef          Fremdschluessel zum Projekt/Kapitel, zu dem die Notiz gehört
        '           T09_KapitelRef          (Nicht in independent DB enthalten)
        '===================================================================
        '
        Dim Text As String = ""
        Dim BoxLeft, BoxTop, BoxW, BoxH As Integer
        Dim Prio As en_Priorität
        Dim NStatus As en_WorkStatus
        Dim ProjektRef, KapitelRef As Long

        ' Resets the limit counter so that each load counts only the panels it creates.
        AnzahlNotizen = 0
        LoadingNotizen = True
        ' Only the manuscript container is emptied before loading. Desk panels already on
        ' Form_Schreibtisch are not removed here.
        If KapRef > 0 Then
            Form_Manuskript.pan_Notizen.Controls.Clear()
        End If
        DB_OpenForWriting(False)
        '** Notizen lesen
        If KapRef = 0 Then
            ' Desk notes are those with KapitelRef 0, and this query does not filter by project.
            SQL = "Select * from T09_Notiz where (T09_Filter = 0) and (T09_KapitelRef = 0)"
        Else
            ' For a chapter this takes the project's notes that belong to that chapter or have
            ' KapitelRef -1, and loads both kinds into the same panel. Filter 0 is required in
            ' both queries.
            SQL = "Select * from T09_Notiz where (T09_Filter = 0) and (T09_ProjektRef = " & PrjRef.ToString & ") And ((T09_KapitelRef = " & KapRef.ToString & ") or (T09_KapitelRef = -1))"
        End If

        ' Each row is handed to Create_Notiz with its stored ID, so no new rows are created during
        ' loading.
        If ACC_ExecSelect(SQL, NotizRec) > 0 Then
            '** Notizdaten lesen
            Do While NotizRec.EOF = False
                Notiz_ID = NotizRec.Fields("T09_ID").Value
                Text = NotizRec.Fields("T09_Text").Value.ToString
                BoxLeft = NotizRec.Fields("T09_PosX").Value
                BoxTop = NotizRec.Fields("T09_PosY").Value
                BoxW = NotizRec.Fields("T09_SizeX").Value
                BoxH = NotizRec.Fields("T09_SizeY").Value
                Prio = NotizRec.Fields("T09_Prio").Value
                NStatus = NotizRec.Fields("T09_Status").Value
                ProjektRef = NotizRec.Fields("T09_ProjektRef").Value
                KapitelRef = NotizRec.Fields("T09_KapitelRef").Value
                ' A zero return (limit reached) leaves the loop early. The recordset is still
                ' closed after the loop.
                If KapRef = 0 Then
                    If Create_Notiz(1, Notiz_ID, ProjektRef, 0, Text, BoxLeft, BoxTop, BoxW, BoxH, Prio, NStatus) Then        '** Notizbox erzeugen & einfügen
                    Else
                        Exit Do
                    End If
                Else
                    If Create_Notiz(2, Notiz_ID, ProjektRef, KapitelRef, Text, BoxLeft, BoxTop, BoxW, BoxH, Prio, NStatus) Then        '** Notizbox erzeugen & einfügen
                    Else
                        Exit Do
                    End If
                End If
                NotizRec.MoveNext()
            Loop
            NotizRec.Close()
        End If
        CloseDBCon()
        ' After a desk load, every desk panel is fitted to the current form size and its position
        ' is written back.
        If KapRef = 0 Then
            NotizpositionenAnpassen()
        End If
        ' Cleared only at the end, so panels created during loading are seen with the flag set to
        ' True.
        LoadingNotizen = False
    End Sub
    '********************************************************************************************
    '
    '       Prozedur:           Save_Notiz()
    '
    '       Beschreibung:       Speichert die Position und Größe der Notiz-Box
    '
    '********************************************************************************************
    '
    Public Function Save_Notiz(Prio As Byte, Status As Byte, ByVal KapitelRef As Long, ByVal ProjektRef As Long) As Boolean
        ' Saves the note whose text box is the form's AktTB. KapitelRef 0 selects the desk form,
        ' and anything else selects the manuscript form. The panel's current bounds and the given
        ' priority, status and references overwrite the row found by the note's ID.
        Dim NotizRec As New Recordset
        Dim NText As TextBox
        Dim Notiz As ty_Notiz
        Dim HPanel As Panel

        '** Notiz ermitteln
        If KapitelRef = 0 Then
            NText = Form_Schreibtisch.AktTB
            HPanel = Form_Schreibtisch.AktTB.Parent
        Else
            NText = Form_Manuskript.AktTB
            HPanel = Form_Manuskript.AktTB.Parent
        End If
        ' Relies on Create_Notiz having stored a ty_Notiz record in the text box Tag.
        Notiz = NText.Tag

        '** Notizdaten schreiben
        DB_OpenForWriting(False)
        ' The row is written only when exactly one row matches the ID.
        If ACC_ExecSelect("Select * from T09_Notiz where T09_ID = " & Notiz.Notiz_ID.ToString, NotizRec) = 1 Then
            NotizRec.Fields("T09_Text").Value = NText.Text
            NotizRec.Fields("T09_PosX").Value = HPanel.Left
            NotizRec.Fields("T09_PosY").Value = HPanel.Top
            NotizRec.Fields("T09_SizeX").Value = HPanel.Width
            NotizRec.Fields("T09_SizeY").Value = HPanel.Height
            NotizRec.Fields("T09_Prio").Value = Prio
            NotizRec.Fields("T09_Status").Value = Status
            ' Filter is set to 0, which is the value the load and backup queries require, so a
            ' saved note is always included in them.
            NotizRec.Fields("T09_Filter").Value = 0
            NotizRec.Fields("T09_KapitelRef").Value = KapitelRef
            NotizRec.Fields("T09_ProjektRef").Value = ProjektRef
            NotizRec.Fields("T09_ChangedBy").Value = LoginUserId
            NotizRec.Fields("T09_ChangedOn").Value = Today()
            NotizRec.Update()
            NotizRec.Close()
        End If
        CloseDBCon()
        ' Returns True even when no row matched and nothing was written.
        Return True
    End Function
    '********************************************************************************************
    '
    '       Prozedur:           Mark_Notizen()
    '
    '       Beschreibung:       Haupttextfeld durchsuchen und alle dort befindlichen Notiz-
    '                           Verweise markieren
    '
    '********************************************************************************************
    '
    Public Sub Mark_Notizen()
        ' Highlights every reference span in the manuscript editor by selecting it and setting its
        ' background. This moves the editor's selection.
        Dim STP As NorvoZo.SubTextPart
        Dim enumObj As NorvoZo.SubTextPartCollection.SubTextPartEnumerator
        Dim HBColor = Color.Cyan

        ' Each span's Start and Length are used as a selection range in ManEd, so each span must
        ' lie within the current text.
        enumObj = Form_Manuskript.ManEd.SubTextParts.GetEnumerator()
        While enumObj.MoveNext()
            STP = DirectCast(enumObj.Current, NorvoZo.SubTextPart)
            Form_Manuskript.ManEd.Selection.Start = STP.Start
            Form_Manuskript.ManEd.Selection.Length = STP.Length
            Form_Manuskript.ManEd.Selection.TextBackColor = HBColor
        End While
        ' Collapses the selection, which leaves the caret at the start of the last span marked.
        Form_Manuskript.ManEd.Selection.Length = 0
        ' ManEd.Tag is 1 while the spans are highlighted, and Unmark_Notizen sets it back to 0.
        Form_Manuskript.ManEd.Tag = 1
    End Sub
    '********************************************************************************************
    '
    '       Prozedur:           Unmark_Notizen()
    '
    '       Beschreibung:       Haupttextfeld durchsuchen und alle dort befindlichen Notiz-
    '                           Verweise demarkieren
    '
    '********************************************************************************************
    '
    Public Sub Unmark_Notizen()
        ' Does the same walk as Mark_Notizen but sets each span to Transparent. This also moves
        ' the selection to the last span.
        Dim STP As NorvoZo.SubTextPart
        Dim enumObj As NorvoZo.SubTextPartCollection.SubTextPartEnumerator
        Dim HBColor = Color.Transparent

        enumObj = Form_Manuskript.ManEd.SubTextParts.GetEnumerator()
        While enumObj.MoveNext()
            STP = DirectCast(enumObj.Current, NorvoZo.SubTextPart)
            Form_Manuskript.ManEd.Selection.Start = STP.Start
            Form_Manuskript.ManEd.Selection.Length = STP.Length
            Form_Manuskript.ManEd.Selection.TextBackColor = HBColor
        End While
        Form_Manuskript.ManEd.Selection.Length = 0
        ' Sets the marked state back to 0 to match Mark_Notizen.
        Form_Manuskript.ManEd.Tag = 0
    End Sub
    '********************************************************************************************
    '
    '       Prozedur:           FindAndShow_Notiz()
    '
    '       Beschreibung:       Sucht den Text nach einer aktuellen Notiz ab, wenn man eine
    '                           Notizbox anwählt und zeigt diese an
    '
    '********************************************************************************************
    '
    Public Function FindAndShow_Notiz() As Boolean
        ' Finds the reference span that starts at the editor's current selection start. It shows
        ' that span's data in Form_Notiz as a modal dialog, with saving disabled, and returns
        ' True. Returns False when no span matches.
        Dim STP As NorvoZo.SubTextPart
        Dim enumObj As NorvoZo.SubTextPartCollection.SubTextPartEnumerator

        '** Suche die Notiz-Box im Text
        enumObj = Form_Manuskript.ManEd.SubTextParts.GetEnumerator()
        While enumObj.MoveNext()
            STP = DirectCast(enumObj.Current, NorvoZo.SubTextPart)
            ' Only an exact match on the start position counts, and the first matching span wins.
            ' A caret placed inside a span does not match.
            If Form_Manuskript.ManEd.Selection.Start = STP.Start Then
                Form_Notiz.t_Notiz.Text = STP.Data.ToString
                Form_Notiz.btn_Save_Notiz.Enabled = False
                ' The span's start position goes into the dialog as text, so the dialog can tell
                ' which span it came from.
                Form_Notiz.t_StartPos.Text = STP.Start.ToString
                ' ShowDialog blocks until Form_Notiz closes, and the function returns True after
                ' that.
                Form_Notiz.ShowDialog()
                Return True
            End If
        End While
        ' Reached only when no span matched.
        Form_Manuskript.ManEd.Selection.Length = 0
        Return False
    End Function
    '********************************************************************************************
    '
    '       Prozedur:           NotizpositionenAnpassen()
    '
    '       Beschreibung:       Gerade benutzte Größe des Schreibtisch-Panels auf bereits bestehende
    '                           Text-Boxen anwenden, vor allem, wenn dieses verkleinert wurde
    '
    '********************************************************************************************
    '
    Public Sub NotizpositionenAnpassen()
        ' Fits every desk note panel inside the current Form_Schreibtisch bounds and saves the
        ' size and position of each panel, whether it moved or not.
        Dim VPanel As Control
        Dim NPanel As Panel

        ' One connection is opened for all the SetDBTableValues calls in the loop.
        DB_OpenForWriting(False)
        For Each VPanel In Form_Schreibtisch.Controls
            ' Matches any control whose name begins with "Notiz". Such a control is treated as a
            ' Panel, and its Tag as a note ID.
            If Left(VPanel.Name, 5) = "Notiz" Then
                NPanel = VPanel
                ' Linksposition kontrollieren - links zuweit ?
                If NPanel.Left < 140 Then
                    NPanel.Left = 140
                End If
                ' Linksposition kontrollieren - oben zuweit ?
                If NPanel.Top < 0 Then
                    ' A negative top is not moved to 0 but reset to 200.
                    NPanel.Top = 200
                End If
                ' Linksposition kontrollieren- rechte Kante passt nicht mehr !
                If NPanel.Left + NPanel.Width > Form_Schreibtisch.Width - 130 Then
                    ' The checks run in order, so this one can undo the left clamp. For example,
                    ' with a form width of 1000 and a panel width of 160 at left 800, 960 > 870,
                    ' so left becomes 690. With a form width of 400 the panel first moves to 140,
                    ' then 300 > 270, so left becomes 90.
                    NPanel.Left = Form_Schreibtisch.Width - 150 - NPanel.Width
                End If
                ' Obere Kante - stimmt noch ?
                If NPanel.Top + NPanel.Height > (Form_Schreibtisch.Height - 40) Then
                    ' For example, with a form height of 800, a panel height of 170 and top 700:
                    ' 870 > 760, so top becomes 800 - FormTitleHeight - 170 - 10.
                    NPanel.Top = Form_Schreibtisch.Height - FormTitleHeight - NPanel.Height - 10
                End If
                ' Neue Größe & Lage abspeichern !
                SetDBTableValues("T09_Notiz", CLng(NPanel.Tag), "T09_SizeX", NPanel.Width, "T09_SizeY", NPanel.Height)
                SetDBTableValues("T09_Notiz", CLng(NPanel.Tag), "T09_PosX", NPanel.Left, "T09_PosY", NPanel.Top)
                ' Keeps each note panel above the other controls on the desk form.
                NPanel.BringToFront()
            End If
        Next
        CloseDBCon()
    End Sub
    '********************************************************************************************
    '
    '       Prozedur:           Backup_Notizen()
    '
    '       Beschreibung:       Notiz-Items backupen
    '
    '********************************************************************************************
    '
    Public Sub Backup_Notizen(ByVal PRJ_ID As String, ByVal KAP_ID As String, ByRef TF As StreamWriter)
        ' Writes one "## NOTIZ" block for each note of the given project and chapter that has
        ' Filter 0. IDs arrive as strings and are converted with Val, so text that is not a number
        ' becomes 0.
        Dim NtzRec As New Recordset
        Dim NtzRec1 As New Recordset

        '** Eigenschaften aus der Tabelle T09 lesen
        '------------------------------------------------------------
        DB_OpenForReading(False, False)
        ' Only the text, position, size, priority and status are written. The ID and the
        ' references are left out, and Restore_Notizen assigns new ones.
        If ACC_ExecSelect("Select * from T09_Notiz where (T09_ProjektRef = " & CLng(Val(PRJ_ID)).ToString &
                          ") and (T09_KapitelRef = " & CLng(Val(KAP_ID)).ToString & ") and (T09_Filter = 0)", NtzRec) > 0 Then
            Do While NtzRec.EOF = False
                TF.WriteLine("## NOTIZ")
                ' The text goes through MaskString so that it fits on one key=value line.
                ' Restore_Notizen reverses this with UnMaskString.
                TF.WriteLine("T09_Text=" & MaskString(NtzRec.Fields("T09_Text").Value.ToString))
                TF.WriteLine("T09_PosX=" & NtzRec.Fields("T09_PosX").Value.ToString)
                TF.WriteLine("T09_PosY=" & NtzRec.Fields("T09_PosY").Value.ToString)
                TF.WriteLine("T09_SizeX=" & NtzRec.Fields("T09_SizeX").Value.ToString)
                TF.WriteLine("T09_SizeY=" & NtzRec.Fields("T09_SizeY").Value.ToString)
                TF.WriteLine("T09_Prio=" & NtzRec.Fields("T09_Prio").Value.ToString)
                TF.WriteLine("T09_Status=" & NtzRec.Fields("T09_Status").Value.ToString)
                TF.WriteLine("## NOTIZ ENDE")
                NtzRec.MoveNext()
            Loop
        End If
        CloseDBCon()
    End Sub
    '********************************************************************************************
    '
    '       Prozedur:           Restore_Notizen()
    '
    '       Beschreibung:       Notiz-Items restoren
    '
    '********************************************************************************************
    '
    Public Sub Restore_Notizen(ByVal NewPRJ_ID As String, ByVal NewKAP_ID As String, ByRef TF As StreamReader)
        ' Reads until the end of the stream or until a "## KAPITEL ENDE" line. Each "## NOTIZ"
        ' block becomes a new row under the new project and chapter IDs. This routine opens no
        ' connection of its own, so the database state is up to the caller.
        Dim NtzRec As New Recordset
        Dim Notiz_ID As Long
        Dim ThisLine As String

        '** Charactere von der Datei lesen (Buffer)
        '-------------------------------------------------------
        Do While TF.EndOfStream = False
            ' Lines outside a note block are read and skipped, except for the chapter end marker.
            ThisLine = TF.ReadLine()
            If ThisLine = "## NOTIZ" Then
                ' Creates a row with default values first, then fetches it by its new ID and
                ' overwrites the defaults with the backed-up values.
                Notiz_ID = CreateNotizRec(0, 0, "", 20, 200, 160, 170, en_Priorität.Normal, en_WorkStatus.Neu)
                If ACC_ExecSelect("Select * from T09_Notiz where (T09_ID = " & Notiz_ID.ToString & ")", NtzRec) = 1 Then
                    NtzRec.Fields("T09_ProjektRef").Value = NewPRJ_ID
                    NtzRec.Fields("T09_KapitelRef").Value = NewKAP_ID
                    ' The TFRead calls take their values from TF after the marker, using the same
                    ' keys in the same order that Backup_Notizen writes them. When a value is not
                    ' found, 0 or an empty string is used.
                    NtzRec.Fields("T09_Text").Value = UnMaskString(S1_GlobalFunctions.TFRead_String("T09_Text", TF, ""))
                    NtzRec.Fields("T09_PosX").Value = S1_GlobalFunctions.TFRead_Integer("T09_PosX", TF, 0)
                    NtzRec.Fields("T09_PosY").Value = S1_GlobalFunctions.TFRead_Integer("T09_PosY", TF, 0)
                    NtzRec.Fields("T09_SizeX").Value = S1_GlobalFunctions.TFRead_Integer("T09_SizeX", TF, 0)
                    NtzRec.Fields("T09_SizeY").Value = S1_GlobalFunctions.TFRead_Integer("T09_SizeY", TF, 0)
                    NtzRec.Fields("T09_Prio").Value = S1_GlobalFunctions.TFRead_Byte("T09_Prio", TF, 0)
                    NtzRec.Fields("T09_Status").Value = S1_GlobalFunctions.TFRead_Byte("T09_Status", TF, 0)
                    NtzRec.UpdateBatch()
                    NtzRec.Close()
                End If
            End If

            If ThisLine = "## NOTIZ ENDE" Then
            End If
            ' Stops at the chapter end marker, so the caller can go on reading the rest of the
            ' backup from the same stream.
            If ThisLine = "## KAPITEL ENDE" Then
                Exit Sub
            End If
        Loop
    End Sub
End Module
