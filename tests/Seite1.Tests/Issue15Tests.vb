Imports System.Diagnostics
Imports System.Reflection
Imports System.Threading

' Chapters and the manuscript editor, from the program's start. The user is Issue15Jobs (run by Driver.vb
' with S1_DRIVER_JOB=Issue15Jobs in its own process): it clicks through the program's own forms on their
' UI thread and prints what it sees; S1_JOB picks the job. Message boxes are answered with their first
' button, or with the answers queued by Answer().
Module Issue15Jobs
    Private S1 As Assembly, Desk As Form, Sync As Control
    Private ReadOnly Answers As New Queue(Of Integer)
    Const Flags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static

    Sub Start(seite1 As Assembly)
        S1 = seite1
        Sync = New Control()
        Sync.CreateControl()
        Dim t As New Thread(AddressOf Script) With {.IsBackground = True}
        t.Start()
    End Sub

    Private Sub Script()
        ' What this thread hands to the UI thread runs in its culture: the program's own (ProgrammStart).
        Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Wait(60000, "Form_Schreibtisch")
        Desk = Application.OpenForms("Form_Schreibtisch")
        Wait(3000)
        Try
            CallByName(GetType(Issue15Jobs).GetMethod("Job" & Environment.GetEnvironmentVariable("S1_JOB"), Flags), "Invoke", CallType.Method, Nothing, Nothing)
        Catch ex As Exception
            Console.WriteLine("FAIL " & ex.ToString())
        End Try
        Console.WriteLine("DONE")
        Go(Sub() Environment.Exit(0))
    End Sub

    Private Function Ui(f As Func(Of Object)) As Object
        Return Sync.Invoke(f)
    End Function

    Private Sub Act(a As Action)
        Sync.Invoke(a)
    End Sub

    ' Starts a user action on the UI thread; waits (answering message boxes) until it is done or a form opens.
    Private Sub Go(a As Action, Optional waitFor As String = Nothing)
        Dim done As New ManualResetEvent(False)
        Sync.BeginInvoke(Sub()
                             Try : a() : Catch ex As Exception : Console.WriteLine("ERROR " & ex.ToString()) : End Try
                             done.Set()
                         End Sub)
        Wait(30000, waitFor, done)
    End Sub

    Private Sub Wait(ms As Integer, Optional formName As String = Nothing, Optional done As WaitHandle = Nothing)
        Dim until = Date.Now.AddMilliseconds(ms)
        Do
            Thread.Sleep(150)
            Ui(Function()
                   For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso f.Visible AndAlso f.Tag Is Nothing).ToArray()
                       box.Tag = "answered"
                       Console.WriteLine("BOX " & CStr(box.GetType().GetField("msgbox_text", Flags).GetValue(box)).Replace(vbCrLf, "|"))
                       box.Controls.OfType(Of Button)().OrderBy(Function(b) b.Left).ElementAt(If(Answers.Count > 0, Answers.Dequeue(), 0)).PerformClick()
                   Next
                   Return Nothing
               End Function)
            If formName IsNot Nothing Then
                If Opened(formName) IsNot Nothing Then Return
            End If
            If done IsNot Nothing AndAlso done.WaitOne(0) Then Return
        Loop Until Date.Now > until
        If formName IsNot Nothing OrElse done IsNot Nothing Then Throw New TimeoutException(formName)
    End Sub

    ' An open form by its name or its class name.
    Private Function Opened(name As String) As Form
        Return Ui(Function() Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso (f.Name = name OrElse f.GetType().Name = name)))
    End Function

    ' Answers for the next message boxes: the index of the button, from the left.
    Private Sub Answer(ParamArray results() As Integer)
        For Each r In results : Answers.Enqueue(r) : Next
    End Sub

    ' The program's default instance of a form (My.Forms), a member of it, a module's member.
    Private Function Frm(name As String) As Form
        Return Ui(Function()
                      Dim forms = S1.GetType("Seite_1.My.MyProject").GetProperty("Forms", Flags).GetValue(Nothing)
                      Return forms.GetType().GetProperty(name).GetValue(forms)
                  End Function)
    End Function

    Private Function Mem(o As Object, name As String) As Object
        Dim t = If(TypeOf o Is Type, DirectCast(o, Type), o.GetType())
        Dim target = If(TypeOf o Is Type, Nothing, o)
        Dim p = t.GetProperty(name, Flags)
        Return If(p IsNot Nothing, p.GetValue(target), t.GetField(name, Flags).GetValue(target))
    End Function

    Private Function Run(o As Object, name As String, ParamArray args() As Object) As Object
        Dim t = If(TypeOf o Is Type, DirectCast(o, Type), o.GetType())
        Return t.GetMethod(name, Flags).Invoke(If(TypeOf o Is Type, Nothing, o), args)
    End Function

    Private Function Mdl(name As String) As Type
        Return S1.GetType("Seite_1." & name)
    End Function

    ' A click as the user makes it: toolbar and menu items are clicked, controls raise their Click.
    Private Sub Click(form As Object, name As String, Optional waitFor As String = Nothing)
        Dim c = Mem(form, name)
        Go(Sub() If TypeOf c Is ToolStripItem Then DirectCast(c, ToolStripItem).PerformClick() Else Run(c, "OnClick", EventArgs.Empty), waitFor)
    End Sub

    Private Sub Shot(name As String)
        Dim prefix = Environment.GetEnvironmentVariable("S1_SHOTS")
        If prefix > "" Then Process.Start("import", "-window root " & prefix & name & ".png").WaitForExit()
    End Sub

    ' New project, opened through Projektauswahl: leaves the chapter manager open (modal).
    Private Sub OpenNewProject()
        Click(Desk, "pic_New_Projekt", "Form_NeuesProjekt")
        Dim np = Frm("Form_NeuesProjekt")
        Act(Sub() Mem(np, "t_Projekttitel").Text = "Mein Roman")
        Click(np, "btn_SaveNewProjekt")
        ' For printing, margins of 2: the text control takes the project's page values in its PageUnit (cm).
        If Environment.GetEnvironmentVariable("S1_JOB") = "Drucken" Then
            For Each f In {"T01_Rand_links", "T01_Rand_rechts", "T01_Rand_oben", "T01_Rand_unten"}
                Act(Sub() Run(Mdl("S1_Database"), "SetDBTableValue1", "T01_Projekt", 1, f, 2, False))
            Next
        End If
        OpenProject()
    End Sub

    Private Sub OpenProject()
        Click(Desk, "pic_Open_Projekt", "Form_Projektauswahl")
        Dim pa = Frm("Form_Projektauswahl")
        Go(Sub() Run(pa, "dgv_Projektliste_CellMouseUp", Nothing, New DataGridViewCellMouseEventArgs(0, 0, 1, 1, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))))
        Click(pa, "btn_OK", "Form_Kapitelmanager")
    End Sub

    Private Function Km() As Form
        Return Frm("Form_Kapitelmanager")
    End Function

    Private Sub NewChapter(title As String)
        Click(Km(), "btn_New_Kapitel", "Form_Kapitel")
        Dim k = Frm("Form_Kapitel")
        Act(Sub() Mem(k, "t_KapitelTitel").Text = title)
        Click(k, "btn_Save_KapitelData")
    End Sub

    Private Sub PrintChapters()
        Ui(Function()
               For Each r As DataGridViewRow In Mem(Km(), "dgv_Kapitelliste").Rows
                   Console.WriteLine("KAP " & r.Cells(1).Value & "|" & r.Cells(2).Value & If(r.Selected, "|selected", ""))
               Next
               Return Nothing
           End Function)
    End Sub

    Private Sub SelectChapters(ParamArray rows() As Integer)
        Ui(Function()
               Dim g As DataGridView = Mem(Km(), "dgv_Kapitelliste")
               g.ClearSelection()
               For Each i In rows : g.Rows(i).Selected = True : Next
               Return Nothing
           End Function)
    End Sub

    Private Function Ed() As NorvoZo.TextControl
        Return Mem(Frm("Form_Manuskript"), "ManEd")
    End Function

    ' The user types at the caret of the chapter in front (the editor has the focus, as after a click into
    ' it), key by key.
    Private Sub Type(text As String)
        Act(Sub()
                ' Without a window manager the X focus may not follow: then the focus event the click gives.
                If Not Ed().Focus() Then Run(Frm("Form_Manuskript"), "Texteditor_GotFocus", Ed(), EventArgs.Empty)
                For Each c In text : Ed().Selection.Text = c : Next
            End Sub)
    End Sub

    Private Sub SelectText(word As String)
        Act(Sub()
                Ed().Selection.Start = Ed().Text.IndexOf(word)
                Ed().Selection.Length = word.Length
            End Sub)
    End Sub

    Private Sub PrintTabs()
        Ui(Function()
               For Each t As TabPage In Mem(Frm("Form_Manuskript"), "Tab_Kapitel").TabPages
                   Console.WriteLine("TAB " & t.Text)
               Next
               Return Nothing
           End Function)
    End Sub

    Private ReadOnly Said As String = ChrW(&H201E) & "Guten Tag" & ChrW(&H201C) & ", sagte Jürgen. Die Straße war weiß."

    Sub JobEditor()
        OpenNewProject()
        NewChapter("Über die Brücke")
        NewChapter("Zweites")
        SelectChapters(1, 2)
        Click(Km(), "btn_Open_Kapitel")
        Type(Said)
        SelectText("Jürgen")
        Click(Frm("Form_Manuskript"), "tsbtn_Fett")
        PrintTabs()
        Click(Frm("Form_Manuskript"), "tsbtn_Save")
        PrintTabs()
        Shot("editor-1")
        Answer(0)
        Click(Frm("Form_Manuskript"), "tsbtn_SaveAsNewVersion", "Form_Kapitel")
        Click(Frm("Form_Kapitel"), "btn_Save_KapitelData")
        Act(Sub() Mem(Frm("Form_Manuskript"), "Tab_Kapitel").SelectedIndex = 1)
        Click(Frm("Form_Manuskript"), "cmItem_CloseKapitel")
        PrintTabs()
    End Sub

    Private Sub Tool(name As String, Optional waitFor As String = Nothing)
        Click(Frm("Form_Manuskript"), name, waitFor)
    End Sub

    Private Sub Show(what As String, f As Func(Of Object))
        Console.WriteLine("FMT " & what & " " & CStr(Ui(f)))
    End Sub

    Private Sub PickColour(button As String, swatch As String)
        Go(Sub() DirectCast(Mem(Frm("Form_Manuskript"), button), ToolStripSplitButton).ShowDropDown(), "Form_Farbauswahl")
        Click(Frm("Form_Farbauswahl"), swatch)
    End Sub

    Sub JobFormat()
        OpenNewProject()
        NewChapter("Eins")
        SelectChapters(0, 1)
        Click(Km(), "btn_Open_Kapitel")
        Dim sel = Function() Ed().Selection
        ' Font and size are offered in the front matter (Titelei), the first tab.
        Type("Mein Roman")
        SelectText("Roman")
        Act(Sub()
                Mem(Frm("Form_Manuskript"), "tscb_Font").SelectedIndex = 1
                Mem(Frm("Form_Manuskript"), "tscb_FontSize").SelectedItem = "16"
            End Sub)
        Show("font", Function() sel().FontName & " " & sel().FontSize)
        Act(Sub() Mem(Frm("Form_Manuskript"), "Tab_Kapitel").SelectedIndex = 1)
        Type("Der Hund bellt laut.")
        SelectText("Hund ")
        Tool("tsbtn_Cut")
        Show("cut", Function() Ed().Text & "|" & Clipboard.GetText())
        Act(Sub() sel().Start = Ed().Text.IndexOf("laut"))
        Tool("tsbtn_Einfügen")
        Show("paste", Function() Ed().Text)
        Tool("tsbtn_Undo")
        Show("undo", Function() Ed().Text)
        Tool("tsbtn_Redo")
        Show("redo", Function() Ed().Text)
        SelectText("bellt")
        Tool("tsbtn_Kopieren")
        Show("copy", Function() Clipboard.GetText())
        For Each t In {"tsbtn_Fett", "tsbtn_Kursiv", "tsbtn_Underline", "tsbtn_StrikeOut", "tsbtn_Align_Center", "tsbtn_AbsatzeinzugPlus", "tsbtn_Plus_Linespacing"}
            Tool(t)
        Next
        Show("style", Function() sel().Bold & " " & sel().Italic & " " & sel().Underline.ToString() & " " & sel().Strikeout & " " & sel().ParagraphFormat.Alignment.ToString() & " " & sel().ParagraphFormat.LeftIndent & " " & sel().ParagraphFormat.LineSpacing)
        PickColour("tsbtn_Zeichenfarbe", "L2")
        PickColour("tsbtn_Hintergrundfarbe", "L20")
        Show("colour", Function() sel().ForeColor.ToArgb().ToString("X") & " " & sel().TextBackColor.ToArgb().ToString("X"))
        Act(Sub() sel().Length = 0)
        Tool("tsbtn_NewPage")
        Show("page", Function() Ed().Text.Contains(ChrW(12)))
        Tool("tsbtn_ControlChars")
        Show("ctrl", Function() Ed().ControlChars)
        Tool("tsbtn_Fussnote")
        Tool("tsbtn_Save")
        Shot("format")
    End Sub

    Private Function Db(sql As String) As String
        Using con As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Environment.GetEnvironmentVariable("S1_InstallPath") & "Userdata/Datenbank/Seite-1.ecc"), cmd As New Mono.Data.Sqlite.SqliteCommand(sql, con)
            con.Open()
            Using r = cmd.ExecuteReader()
                Dim rows As New List(Of String)
                While r.Read() : rows.Add(String.Join("|", Enumerable.Range(0, r.FieldCount).Select(Function(i) r(i).ToString()))) : End While
                Return String.Join(";", rows)
            End Using
        End Using
    End Function

    ' The note the user right-clicks (its text box), as the note's own mouse handler sees it.
    Private Sub RightClickNote(i As Integer)
        Act(Sub()
                Dim tb = Mem(Frm("Form_Manuskript"), "pan_Notizen").Controls(i).Controls(0)
                Run(Frm("Form_Manuskript"), "Handle_Notiz_MouseDown", tb, New MouseEventArgs(MouseButtons.Right, 1, 1, 1, 0))
            End Sub)
    End Sub

    Private Sub Stp(what As String)
        Show(what, Function() String.Join(",", Ed().SubTextParts.Cast(Of NorvoZo.SubTextPart)().Select(Function(p) p.Start & "+" & p.Length & ":" & p.Data.ToString())))
    End Sub

    Sub JobNotizen()
        OpenNewProject()
        NewChapter("Eins")
        NewChapter("Zwei")
        SelectChapters(1, 2)
        Click(Km(), "btn_Open_Kapitel")
        Dim ms = Frm("Form_Manuskript")
        Click(ms, "tsm_NeueNotiz")
        Act(Sub() Mem(ms, "pan_Notizen").Controls(0).Controls(0).Text = "Jürgen prüfen")
        RightClickNote(0)
        Click(ms, "tsm_Prio_Sehrhoch")
        Click(ms, "tsm_Kopieren")
        Act(Sub() Mem(ms, "Tab_Kapitel").SelectedIndex = 1)
        Click(ms, "tsm_NotizEinfügen")
        Console.WriteLine("NOTES " & Db("select T09_KapitelRef, T09_Text, T09_Prio, T09_Filter from T09_Notiz order by T09_ID"))
        Click(ms, "tsm_NeueNotiz")
        RightClickNote(1)
        Click(ms, "tsm_AlleKapitel")
        RightClickNote(0)
        Answer(0)
        Click(ms, "tsm_Löschen")
        Console.WriteLine("NOTES " & Db("select T09_KapitelRef, T09_Text, T09_Prio, T09_Filter from T09_Notiz order by T09_ID"))
        ' A text note on a passage, then text typed before it.
        Act(Sub() Mem(ms, "Tab_Kapitel").SelectedIndex = 0)
        Type("Die Straße war weiß.")
        SelectText("Straße")
        Click(ms, "cmItem_NeueTextnotiz", "Form_Notiz")
        Act(Sub() Mem(Frm("Form_Notiz"), "t_Notiz").Text = "Welche Straße?")
        Click(Frm("Form_Notiz"), "btn_Save_Notiz")
        Stp("note")
        Act(Sub()
                Ed().Selection.Start = 0
                Ed().Selection.Length = 0
            End Sub)
        Type("Heute: ")
        Stp("moved")
        PrintTabs()
        SelectText("Straße")
        Show("marked", Function() Ed().Selection.TextBackColor.Name)
        Tool("tsbtn_Save")
        Shot("notes")
    End Sub

    Private Sub NewCard(word As String, item As String, form As String, save As String)
        SelectText(word)
        Click(Frm("Form_Manuskript"), item, form)
        Click(Frm(form), save)
    End Sub

    Private Sub PrintLists(what As String)
        Show(what, Function() String.Join(" ", {"dgv_Charaktere", "dgv_Orte", "dgv_Objekte"}.Select(Function(g) String.Join(",", CType(Mem(Frm("Form_Manuskript"), g), DataGridView).Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(1).Value)))))
    End Sub

    Private Sub BackAt(what As String, word As String)
        Show(what, Function()
                       Dim p = Ed().Text.LastIndexOf(word)
                       Ed().Selection.Start = p : Ed().Selection.Length = word.Length
                       Return Ed().Selection.TextBackColor.ToArgb().ToString("X")
                   End Function)
    End Sub

    Sub JobKarten()
        OpenNewProject()
        NewChapter("Eins")
        SelectChapters(1)
        Click(Km(), "btn_Open_Kapitel")
        Dim ms = Frm("Form_Manuskript")
        Type("Jürgen ging nach Köln. Dort fand Jürgen den Schlüssel.")
        NewCard("Jürgen", "cmItem_NeuePerson", "Form_Charaktere", "btn_Save_Charakter")
        NewCard("Köln", "cmItem_NeuerOrt", "Form_Orte", "btn_Save_Ort")
        NewCard("Schlüssel", "cmItem_NeuesObjekt", "Form_Objekte", "btn_Save_Objekt")
        PrintLists("lists")
        Go(Sub() Run(ms, "dgv_CellMouseUp", Mem(ms, "dgv_Charaktere"), New DataGridViewCellMouseEventArgs(1, 0, 1, 1, New MouseEventArgs(MouseButtons.Right, 1, 1, 1, 0))))
        BackAt("marked", "Jürgen")
        Tool("tsbtn_Delete_Karteimarkierungen")
        BackAt("unmarked", "Jürgen")
        Go(Sub() Run(ms, "dgv_CellMouseUp", Mem(ms, "dgv_Orte"), New DataGridViewCellMouseEventArgs(1, 0, 1, 1, New MouseEventArgs(MouseButtons.Right, 1, 1, 1, 0))))
        Tool("tsbtn_Clear_Markierungen")
        BackAt("cleared", "Köln")
        Tool("tsbtn_MarkAll")
        Show("all", Function() Ed().Selection.Length = Ed().Text.Length)
        Act(Sub() Ed().Selection.Start = Ed().Text.Length)
        Type(" Maria kam.")
        Act(Sub() Mem(ms, "dgv_Charaktere").Rows.Clear())
        Click(ms, "btn_Update_Listen")
        PrintLists("update")
        SelectText("Köln")
        Click(ms, "cmItem_SearchAndOpen")
        Show("open", Function() Frm("Form_Orte").Visible & " " & Mem(Frm("Form_Orte"), "t_Bezeichnung").Text)
        Act(Sub() Frm("Form_Orte").Hide())
        SelectText("Maria")
        Click(ms, "cmItem_SearchAndOpen")
        SelectText("Maria")
        Click(ms, "cmItem_NeuesEreignis", "Form_Ereignis")
        Show("event", Function() Frm("Form_Ereignis").Text)
        Act(Sub() Frm("Form_Ereignis").Hide())
        Shot("karten")
    End Sub

    Sub JobSuchen()
        OpenNewProject()
        NewChapter("Eins")
        NewChapter("Zwei")
        SelectChapters(1, 2)
        Click(Km(), "btn_Open_Kapitel")
        Dim ms = Frm("Form_Manuskript")
        Act(Sub() Mem(ms, "Tab_Kapitel").SelectedIndex = 1)
        Type("Jörg schlief. Jörgs Hut.")
        Answer(0)
        Click(ms, "cmItem_CloseKapitel")
        Act(Sub() Mem(ms, "Tab_Kapitel").SelectedIndex = 0)
        Type("Jürgen sah Jürgen. Der Jürgensohn lachte.")
        Act(Sub() Ed().Selection.Length = 0)
        Tool("tsbtn_Suchen")
        Dim su = Frm("Form_SuchenImText")
        Act(Sub()
                Mem(su, "t_Suchtext").Text = "Jürgen"
                Mem(su, "ch_WholeWords").Checked = True
            End Sub)
        Click(su, "btn_Suchen")
        Show("found", Function() Ed().Selection.Start & "+" & Ed().Selection.Length & " " & Ed().Selection.TextBackColor.Name)
        Act(Sub()
                Mem(su, "ch_Replace").Checked = True
                Mem(su, "t_ErsetzenDurch").Text = "Jörg"
            End Sub)
        Click(su, "btn_Ersetzen")
        Show("replaced", Function() Ed().Text)
        Act(Sub() Mem(su, "ch_ReplaceAll").Checked = True)
        Click(su, "btn_Ersetzen")
        Show("all", Function() Ed().Text)
        Act(Sub() su.Hide())
        NewCard("Jörg", "cmItem_NeuePerson", "Form_Charaktere", "btn_Save_Charakter")
        Act(Sub() Mem(ms, "dgv_Charaktere").Rows(0).Selected = True)
        Go(Sub() Run(ms, "dgv_CellMouseUp", Mem(ms, "dgv_Charaktere"), New DataGridViewCellMouseEventArgs(1, 0, 1, 1, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))))
        Act(Sub() Mem(Frm("Form_Charaktere"), "t_Name").Text = "Georg")
        Answer(0)
        Click(Frm("Form_Charaktere"), "btn_Save_Charakter")
        Show("renamed", Function() Ed().Text)
        Console.WriteLine("STORED " & Db("select T02_Text from T02_Kapitel where T02_Titel = 'Zwei'").Contains("Georg schlief. J\'f6rgs Hut."))
    End Sub

    Sub JobDrucken()
        OpenNewProject()
        NewChapter("Über die Brücke")
        SelectChapters(1)
        Click(Km(), "btn_Open_Kapitel")
        Type(Said)
        Dim ms = Frm("Form_Manuskript")
        Dim done As New ManualResetEvent(False)
        Sync.BeginInvoke(Sub()
                             Try : DirectCast(Mem(ms, "tsbtn_Drucken"), ToolStripItem).PerformClick() : Catch ex As Exception : Console.WriteLine("ERROR " & ex.ToString()) : End Try
                             done.Set()
                         End Sub)
        Wait(30000, "DialogForm")
        Dim pd = Opened("DialogForm")
        Shot("print")
        Show("printer", Function() CType(pd.Controls(0).Controls.OfType(Of ComboBox)().First(), ComboBox).Text)
        Act(Sub() pd.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick())
        Wait(30000, Nothing, done)
    End Sub

    Sub JobReopen()
        OpenProject()
        PrintChapters()
        SelectChapters(1)
        Click(Km(), "btn_Open_Kapitel")
        PrintTabs()
        Ui(Function()
               Console.WriteLine("TEXT " & Ed().Text)
               SelectText("Jürgen")
               Console.WriteLine("BOLD " & Ed().Selection.Bold)
               SelectText("sagte")
               Console.WriteLine("BOLD " & Ed().Selection.Bold)
               Return Nothing
           End Function)
    End Sub

    Sub JobKapitel()
        OpenNewProject()
        For Each t In {"Über die Brücke", "Zweites", "Drittes", "Viertes"}
            NewChapter(t)
        Next
        Click(Km(), "btn_New_Kapitel")
        Shot("kapitel-1")
        PrintChapters()
        Console.WriteLine("MOVE")
        SelectChapters(3)
        Click(Km(), "pan_UpKapitel")
        PrintChapters()
        Console.WriteLine("RENAME")
        Go(Sub() Run(Km(), "dgv_Kapitelliste_CellDoubleClick", Nothing, New DataGridViewCellEventArgs(2, 1)), "Form_Kapitel")
        Dim k = Frm("Form_Kapitel")
        Act(Sub() Mem(k, "t_KapitelTitel").Text = "Die Brücke")
        Click(k, "btn_Save_KapitelData")
        Console.WriteLine("DELETE")
        SelectChapters(2)
        Answer(0)
        Click(Km(), "btn_Delete_Kapitel")
        PrintChapters()
        Shot("kapitel-2")
    End Sub
End Module

Public Class Issue15Tests
    Implements IDisposable
    Private ReadOnly Install As String = Path.Combine(Path.GetTempPath(), "s1-i15-" & Guid.NewGuid().ToString("N")) & "/"

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Install, True)
    End Sub

    Private Function RunJob(job As String) As String()
        Dim psi As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Seite1.Tests.exe") & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        Directory.CreateDirectory(Install & "System/Bin/HyphenationLists")
        File.Copy("/usr/share/hyphen/hyph_de_DE.dic", Install & "System/Bin/HyphenationLists/hyph_de_DE.dic", True)
        ' The editor's word counter button shows an installed graphic (the update server delivers them).
        Directory.CreateDirectory(Install & "System/Graphics")
        Using b As New Drawing.Bitmap(24, 24) : b.Save(Install & "System/Graphics/Update.png") : End Using
        psi.EnvironmentVariables("S1_InstallPath") = Install
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        psi.EnvironmentVariables("S1_DRIVER_JOB") = "Issue15Jobs"
        psi.EnvironmentVariables("S1_JOB") = job
        Using p = Process.Start(psi)
            Dim output = p.StandardOutput.ReadToEndAsync()
            If Not p.WaitForExit(180000) Then p.Kill()
            Dim lines = output.Result.Split({ChrW(10)}, StringSplitOptions.RemoveEmptyEntries)
            Assert.DoesNotContain(lines, Function(l) l.StartsWith("FAIL") OrElse l.StartsWith("ERROR"))
            Assert.Contains("DONE", lines)
            Return lines
        End Using
    End Function

    Private Shared Function After(seen As String(), marker As String) As String()
        Return seen.SkipWhile(Function(l) l <> marker).SkipWhile(Function(l) Not l.StartsWith("KAP")).TakeWhile(Function(l) l.StartsWith("KAP")).ToArray()
    End Function

    <Fact>
    Public Sub ChapterManager_CreatesMovesRenamesDeletes_WithTrialLimit()
        Dim seen = RunJob("Kapitel")
        Assert.Contains("BOX In der Testversion sind nicht mehr als 5 Kapitel möglich!", seen)
        Assert.Equal({"KAP 0|Titelei (Vorschaltseiten)", "KAP 1|Über die Brücke", "KAP 2|Drittes|selected", "KAP 3|Zweites", "KAP 4|Viertes"}, After(seen, "MOVE"))
        Assert.Equal({"KAP 0|Titelei (Vorschaltseiten)", "KAP 1|Die Brücke", "KAP 2|Zweites", "KAP 3|Viertes"}, After(seen, "DELETE"))
    End Sub

    ' Write, bold, save, save as a new version, close a tab; after a new start the text and its bold word are back
    ' (the project's quote style 1 turns „ “ into straight quotes as the chapter loads).
    <Fact>
    Public Sub Editor_SavesTextAndFormat_VersionAndClose_SameAfterRestart()
        Dim seen = RunJob("Editor")
        Assert.Contains("BOX Kapitel wurde als neue Version gespeichert.", seen)
        Assert.Equal({"TAB 1. Über die Brücke      ", "TAB      +     "}, seen.Where(Function(l) l.StartsWith("TAB")).Skip(6))
        seen = RunJob("Reopen")
        Assert.Equal(2, seen.Count(Function(l) l = "KAP 1|Über die Brücke"))
        Assert.Contains("TEXT ""Guten Tag"", sagte Jürgen. Die Straße war weiß.", seen)
        Assert.Equal({"BOLD True", "BOLD False"}, seen.Where(Function(l) l.StartsWith("BOLD")))
    End Sub

    <Fact>
    Public Sub FormattingCommands_ChangeTheSelection()
        Dim seen = RunJob("Format")
        Assert.Equal({"FMT font DejaVu Serif 320", "FMT cut Der bellt laut.|Hund ", "FMT paste Der bellt Hund laut.", "FMT undo Der bellt laut.",
                      "FMT redo Der bellt Hund laut.", "FMT copy bellt", "FMT style True True Single True Center 170 152",
                      "FMT colour FFFF0000 FFFFFF00", "FMT page True", "FMT ctrl True"}, seen.Where(Function(l) l.StartsWith("FMT")))
        Assert.Contains("BOX Die Funktion|>> Fußnote einfügen << | ist noch nicht implementiert", seen)
    End Sub

    ' Chapter notes: new, priority, copy and paste into chapter 2, for all chapters (-1), delete; a text note keeps
    ' its passage when text is typed before it.
    <Fact>
    Public Sub Notes_ChapterNotesAndTextNoteOnItsPassage()
        Dim seen = RunJob("Notizen")
        Assert.Contains("NOTES 2|Jürgen prüfen|3|0;3|Jürgen prüfen|3|1;-1||1|0", seen)
        Assert.Equal({"FMT note 4+6:Welche Straße?", "FMT moved 11+6:Welche Straße?", "FMT marked Cyan"}, seen.Where(Function(l) l.StartsWith("FMT")))
    End Sub

    <Fact>
    Public Sub Cards_FromSelectedWords_MarkedInTheText_FoundAndOpened()
        Dim seen = RunJob("Karten")
        Assert.Equal({"FMT lists Jürgen Köln Schlüssel", "FMT marked FF5EA4C9", "FMT unmarked FFFFFF", "FMT cleared FFFFFF", "FMT all True",
                      "FMT update Jürgen Köln Schlüssel", "FMT open True Köln", "FMT event Neues Ereignis anlegen"}, seen.Where(Function(l) l.StartsWith("FMT")))
        Assert.Contains("BOX ""Maria"" ist keine Karteikarte dieses Projekts.", seen)
    End Sub

    ' Whole words only: "Jürgensohn" and "Jörgs" stay; the rename counts the open chapter and the stored one.
    <Fact>
    Public Sub FindReplace_AndRenameAcrossChapters_CountWholeWords()
        Dim seen = RunJob("Suchen")
        Assert.Contains("FMT found 0+6 Magenta", seen)
        Assert.Contains("BOX ""Jürgen"" wurde 1-mal ersetzt.", seen)
        Assert.Contains("FMT all Jörg sah Jörg. Der Jürgensohn lachte.", seen)
        Assert.Contains("BOX Der Name ""Jörg"" wurde im Manuskript 3-mal durch ""Georg"" ersetzt.", seen)
        Assert.Contains("FMT renamed Georg sah Georg. Der Jürgensohn lachte.", seen)
        Assert.Contains("STORED True", seen)
    End Sub

    ' Needs the CUPS queue FilePrinter (cups-pdf, the default printer), which writes PDFs to ~/PDF.
    <Fact>
    Public Sub Print_ChapterGoesToTheFilePrinter()
        Dim pdfs = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        Dim before = If(Directory.Exists(pdfs), Directory.GetFiles(pdfs).Length, 0)
        Assert.Contains("FMT printer FilePrinter", RunJob("Drucken"))
        Dim text = ""
        For i = 1 To 60
            Threading.Thread.Sleep(500)
            Dim newest = If(Directory.Exists(pdfs), New DirectoryInfo(pdfs).GetFiles().OrderBy(Function(f) f.LastWriteTime).LastOrDefault(), Nothing)
            If newest Is Nothing OrElse Directory.GetFiles(pdfs).Length = before Then Continue For
            Using p = Process.Start(New ProcessStartInfo("pdftotext", """" & newest.FullName & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                text = p.StandardOutput.ReadToEnd()
            End Using
            If text.Contains("Jürgen") Then Exit For
        Next
        Assert.Contains("sagte Jürgen. Die Straße war weiß.", text)
    End Sub
End Class
