Imports System.Diagnostics
Imports System.Reflection
Imports System.Threading

' Chapters and the manuscript editor from the program's start. ManuscriptJobs plays the user (Driver.vb runs it
' with S1_DRIVER_JOB=ManuscriptJobs; S1_JOB picks the job): it clicks through the program's own forms on their
' UI thread and prints what it sees. Message boxes get their first button, or the one queued by Answer.
Module ManuscriptJobs
    Private S1 As Assembly, Desk As Form, Sync As Control
    Private ReadOnly Answers As New Queue(Of Integer)
    Const Flags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static
    Private ReadOnly Said As String = ChrW(&H201E) & "Guten Tag" & ChrW(&H201C) & ", sagte Jürgen. Die Straße war weiß."

    Sub Start(seite1 As Assembly)
        S1 = seite1
        ' The display is opened by a timer first, as the other drivers open it: opened by a control's theme first, Mono
        ' now and then fails to open it ("Could not open display", seen in about 1 of 40 starts).
        Call New Windows.Forms.Timer().Start()
        Sync = New Control()
        Sync.CreateControl()
        Call New Thread(AddressOf Script) With {.IsBackground = True}.Start()
    End Sub

    Private Sub Script()
        ' What this thread hands to the UI thread runs in its culture: the program's own (ProgrammStart).
        Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Wait("Form_Schreibtisch", Nothing)
        Desk = Fm("Form_Schreibtisch")
        For i = 1 To 20 : Go(Sub() Desk.Refresh()) : Next     ' the boxes that follow the desk
        Try
            GetType(ManuscriptJobs).GetMethod("Job" & Environment.GetEnvironmentVariable("S1_JOB"), Flags).Invoke(Nothing, Nothing)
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

    ' A user action on the UI thread; returns when it is done or the form waitFor has opened.
    Private Sub Go(a As Action, Optional waitFor As String = Nothing)
        Dim done As New ManualResetEvent(False)
        Sync.BeginInvoke(Sub()
                             Try : a() : Catch ex As Exception : Console.WriteLine("ERROR " & ex.ToString()) : End Try
                             done.Set()
                         End Sub)
        Wait(waitFor, done)
    End Sub

    Private Sub Wait(formName As String, done As WaitHandle)
        Dim until = Date.Now.AddSeconds(60)
        Do
            Thread.Sleep(150)
            Act(Sub()
                    For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso f.Visible AndAlso f.Tag Is Nothing).ToArray()
                        box.Tag = "answered"
                        Console.WriteLine("BOX " & CStr(M(box, "msgbox_text")).Replace(vbCrLf, "|"))
                        box.Controls.OfType(Of Button)().OrderBy(Function(b) b.Left).ElementAt(If(Answers.Count > 0, Answers.Dequeue(), 0)).PerformClick()
                    Next
                End Sub)
            If formName IsNot Nothing AndAlso Opened(formName) IsNot Nothing Then Return
            If done IsNot Nothing AndAlso done.WaitOne(0) Then Return
        Loop Until Date.Now > until
        Throw New TimeoutException(formName)
    End Sub

    ' An open form by its name or class name.
    Private Function Opened(name As String) As Form
        Return Ui(Function() Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso (f.Name = name OrElse f.GetType().Name = name)))
    End Function

    ' The program's default instance of a form (My.Forms); a member of an object or (by Type) of a module.
    Private Function Fm(name As String) As Form
        Return Ui(Function()
                      Dim forms = S1.GetType("Seite_1.My.MyProject").GetProperty("Forms", Flags).GetValue(Nothing)
                      Return forms.GetType().GetProperty(name).GetValue(forms)
                  End Function)
    End Function

    Private Function M(o As Object, name As String) As Object
        Dim t = If(TypeOf o Is Type, DirectCast(o, Type), o.GetType()), target = If(TypeOf o Is Type, Nothing, o)
        Dim p = t.GetProperty(name, Flags)
        Return If(p IsNot Nothing, p.GetValue(target), t.GetField(name, Flags).GetValue(target))
    End Function

    Private Function Run(o As Object, name As String, ParamArray args() As Object) As Object
        Return If(TypeOf o Is Type, DirectCast(o, Type), o.GetType()).GetMethod(name, Flags).Invoke(If(TypeOf o Is Type, Nothing, o), args)
    End Function

    ' A click: toolbar and menu items are clicked, controls raise their Click.
    Private Sub Click(form As Object, name As String, Optional waitFor As String = Nothing)
        Dim c = M(form, name)
        Go(Sub() If TypeOf c Is ToolStripItem Then DirectCast(c, ToolStripItem).PerformClick() Else Run(c, "OnClick", EventArgs.Empty), waitFor)
    End Sub

    Private Function Km() As Form
        Return Fm("Form_Kapitelmanager")
    End Function

    Private Function Ms() As Form
        Return Fm("Form_Manuskript")
    End Function

    Private Function Ed() As NorvoZo.TextControl
        Return M(Ms(), "ManEd")
    End Function

    Private Sub Tool(name As String, Optional waitFor As String = Nothing)
        Click(Ms(), name, waitFor)
    End Sub

    Private Sub P(what As String, f As Func(Of Object))
        Console.WriteLine(what & " " & CStr(Ui(f)))
    End Sub

    Private Sub Tab(i As Integer)
        Act(Sub() M(Ms(), "Tab_Kapitel").SelectedIndex = i)
    End Sub

    Private Function Grid(name As String) As DataGridView
        Return M(Ms(), name)
    End Function

    Private Function MouseUp(g As String, b As MouseButtons) As Action
        Return Sub() Run(Ms(), "dgv_CellMouseUp", Grid(g), New DataGridViewCellMouseEventArgs(1, 0, 1, 1, New MouseEventArgs(b, 1, 1, 1, 0)))
    End Function

    ' A new project, opened through Projektauswahl; leaves the chapter manager open with the chapters, and
    ' opens the rows given in the editor.
    Private Sub Project(chapters As String(), ParamArray open() As Integer)
        Click(Desk, "pic_New_Projekt", "Form_NeuesProjekt")
        Act(Sub() M(Fm("Form_NeuesProjekt"), "t_Projekttitel").Text = "Mein Roman")
        Click(Fm("Form_NeuesProjekt"), "btn_SaveNewProjekt")
        OpenProject()
        For Each t In chapters
            Click(Km(), "btn_New_Kapitel", "Form_Kapitel")
            Act(Sub() M(Fm("Form_Kapitel"), "t_KapitelTitel").Text = t)
            Click(Fm("Form_Kapitel"), "btn_Save_KapitelData")
        Next
        If open.Length = 0 Then Return
        SelectChapters(open)
        Click(Km(), "btn_Open_Kapitel")
    End Sub

    Private Sub OpenProject()
        Click(Desk, "pic_Open_Projekt", "Form_Projektauswahl")
        Go(Sub() Run(Fm("Form_Projektauswahl"), "dgv_Projektliste_CellMouseUp", Nothing, New DataGridViewCellMouseEventArgs(0, 0, 1, 1, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))))
        Click(Fm("Form_Projektauswahl"), "btn_OK", "Form_Kapitelmanager")
    End Sub

    Private Sub Chapters(what As String)
        P(what, Function() String.Join(";", CType(M(Km(), "dgv_Kapitelliste"), DataGridView).Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(1).Value & "|" & r.Cells(2).Value & "|" & r.Cells(3).Value)))
    End Sub

    Private Sub SelectChapters(rows() As Integer)
        Act(Sub()
                Dim g As DataGridView = M(Km(), "dgv_Kapitelliste")
                g.ClearSelection()
                For Each i In rows : g.Rows(i).Selected = True : Next
            End Sub)
    End Sub

    ' The user types at the caret, key by key, in the editor in front (focused, as after a click into it).
    Private Sub Type(text As String)
        Act(Sub()
                ' Without a window manager the X focus may not follow: then the focus event of that click.
                If Not Ed().Focus() Then Run(Ms(), "Texteditor_GotFocus", Ed(), EventArgs.Empty)
                For Each c In text : Ed().Selection.Text = c : Next
            End Sub)
    End Sub

    Private Sub Sel(word As String, Optional last As Boolean = False)
        Act(Sub()
                Ed().Selection.Start = If(last, Ed().Text.LastIndexOf(word), Ed().Text.IndexOf(word))
                Ed().Selection.Length = word.Length
            End Sub)
    End Sub

    Private Sub Tabs()
        P("TABS", Function() String.Join(";", CType(M(Ms(), "Tab_Kapitel"), TabControl).TabPages.Cast(Of TabPage)().Select(Function(t) t.Text.Trim())))
    End Sub

    Sub JobKapitel()
        Project({"Über die Brücke", "Zweites", "Drittes", "Viertes"})
        Click(Km(), "btn_New_Kapitel")
        SelectChapters({3})
        Click(Km(), "pan_UpKapitel")
        Chapters("MOVED")
        Go(Sub() Run(Km(), "dgv_Kapitelliste_CellDoubleClick", Nothing, New DataGridViewCellEventArgs(2, 1)), "Form_Kapitel")
        Act(Sub() M(Fm("Form_Kapitel"), "t_KapitelTitel").Text = "Die Brücke")
        Click(Fm("Form_Kapitel"), "btn_Save_KapitelData")
        SelectChapters({2})
        Answers.Enqueue(0)
        Click(Km(), "btn_Delete_Kapitel")
        Chapters("DELETED")
    End Sub

    Sub JobEditor()
        Project({"Über die Brücke", "Zweites"}, 1, 2)
        Type(Said)
        Sel("Jürgen")
        Tool("tsbtn_Fett")
        Tool("tsbtn_Save")
        Answers.Enqueue(0)
        Tool("tsbtn_SaveAsNewVersion", "Form_Kapitel")
        Click(Fm("Form_Kapitel"), "btn_Save_KapitelData")
        Tab(1)
        ' changed, and its record gone while it is open: the failed save keeps the tab
        Type("Neu")
        Db("update T02_Kapitel set T02_ID = T02_ID + 1000 where T02_Titel = 'Zweites'")
        Tool("cmItem_CloseKapitel")
        Tabs()
        Db("update T02_Kapitel set T02_ID = T02_ID - 1000 where T02_Titel = 'Zweites'")
        Tool("cmItem_CloseKapitel")
        Tabs()
    End Sub

    Sub JobReopen()
        OpenProject()
        Chapters("LIST")
        SelectChapters({1})
        Click(Km(), "btn_Open_Kapitel")
        P("TEXT", Function() Ed().Text)
        Sel("Jürgen")
        P("BOLD", Function() Ed().Selection.Bold)
        Sel("sagte")
        P("BOLD", Function() Ed().Selection.Bold)
    End Sub

    Sub JobFormat()
        Project({"Eins"}, 0, 1)
        Dim s = Function() Ed().Selection
        ' Font and size are offered in the front matter (Titelei), the first tab.
        Type("Mein Roman")
        Sel("Roman")
        Act(Sub()
                M(Ms(), "tscb_Font").SelectedIndex = 1
                M(Ms(), "tscb_FontSize").SelectedItem = "16"
            End Sub)
        P("font", Function() s().FontName & " " & s().FontSize)
        Tab(1)
        Type("Der Hund bellt laut.")
        Sel("Hund ")
        Tool("tsbtn_Cut")
        P("cut", Function() Ed().Text & "|" & Clipboard.GetText())
        Act(Sub() s().Start = Ed().Text.IndexOf("laut"))
        For Each t In {"Einfügen", "Undo", "Redo"}
            Tool("tsbtn_" & t)
            P(t, Function() Ed().Text)
        Next
        Sel("bellt")
        Tool("tsbtn_Kopieren")
        P("copy", Function() Clipboard.GetText())
        For Each t In {"Fett", "Kursiv", "Underline", "StrikeOut", "Align_Center", "AbsatzeinzugPlus", "Plus_Linespacing"}
            Tool("tsbtn_" & t)
        Next
        P("style", Function() String.Join(" ", s().Bold, s().Italic, s().Underline, s().Strikeout, s().ParagraphFormat.Alignment, s().ParagraphFormat.LeftIndent, s().ParagraphFormat.LineSpacing))
        For Each c In {"Zeichenfarbe|L2", "Hintergrundfarbe|L20"}
            Go(Sub() DirectCast(M(Ms(), "tsbtn_" & c.Split("|"c)(0)), ToolStripSplitButton).ShowDropDown(), "Form_Farbauswahl")
            Click(Fm("Form_Farbauswahl"), c.Split("|"c)(1))
        Next
        P("colour", Function() s().ForeColor.ToArgb().ToString("X") & " " & s().TextBackColor.ToArgb().ToString("X"))
        Act(Sub() s().Length = 0)
        Tool("tsbtn_NewPage")
        Tool("tsbtn_ControlChars")
        P("page", Function() Ed().Text.Contains(ChrW(12)) & " " & Ed().ControlChars)
        Tool("tsbtn_Fussnote")
        P("mode", Function() Ed().InsertionMode.ToString)
        Type(" Grüße")
        Sel("Grüße")
        Tool("tsbtn_Cut")
        Tool("tsbtn_Einfügen")
        P("paste", Function() Ed().Text.Contains("Grüße") & " " & Ed().InsertionMode.ToString)
    End Sub

    Private Function Db(sql As String) As String
        Using con As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Environment.GetEnvironmentVariable("S1_InstallPath") & "Userdata/Datenbank/Seite-1.ecc"), cmd As New Mono.Data.Sqlite.SqliteCommand(sql, con)
            con.Open()
            Using r = cmd.ExecuteReader()
                Dim rows As New List(Of String)
                While r.Read() : rows.Add(String.Join("|", Enumerable.Range(0, r.FieldCount).Select(Function(i) r(i)))) : End While
                Return String.Join(";", rows)
            End Using
        End Using
    End Function

    ' The user right-clicks note i (its text box).
    Private Sub RightClickNote(i As Integer)
        Act(Sub() Run(Ms(), "Handle_Notiz_MouseDown", M(Ms(), "pan_Notizen").Controls(i).Controls(0), New MouseEventArgs(MouseButtons.Right, 1, 1, 1, 0)))
    End Sub

    Private Sub Notes(what As String)
        P(what, Function() String.Join(",", Ed().SubTextParts.Cast(Of NorvoZo.SubTextPart)().Select(Function(n) n.Start & "+" & n.Length & ":" & n.Data.ToString())))
    End Sub

    Sub JobNotizen()
        Project({"Eins", "Zwei"}, 1, 2)
        Tool("tsm_NeueNotiz")
        Act(Sub() M(Ms(), "pan_Notizen").Controls(0).Controls(0).Text = "Jürgen prüfen")
        RightClickNote(0)
        Tool("tsm_Prio_Sehrhoch")
        Tool("tsm_Kopieren")
        Tab(1)
        Tool("tsm_NotizEinfügen")
        Tool("tsm_NeueNotiz")
        RightClickNote(1)
        Tool("tsm_AlleKapitel")
        RightClickNote(0)
        Answers.Enqueue(0)
        Tool("tsm_Löschen")
        Console.WriteLine("NOTES " & Db("select T09_KapitelRef, T09_Text, T09_Prio, T09_Filter from T09_Notiz order by T09_ID"))
        Tab(0)
        Type("Die Straße war weiß.")
        Sel("Straße")
        Tool("cmItem_NeueTextnotiz", "Form_Notiz")
        Act(Sub() M(Fm("Form_Notiz"), "t_Notiz").Text = "Welche Straße?")
        Click(Fm("Form_Notiz"), "btn_Save_Notiz")
        Notes("note")
        Act(Sub() Ed().Selection.Start = 0)
        Type("Heute: ")
        Notes("moved")
        Sel("Straße")
        P("marked", Function() Ed().Selection.TextBackColor.Name)
    End Sub

    Private Sub NewCard(word As String, item As String, form As String, save As String)
        Sel(word)
        Tool(item, form)
        Click(Fm(form), save)
    End Sub

    Private Sub Lists(what As String)
        P(what, Function() String.Join(" ", {"dgv_Charaktere", "dgv_Orte", "dgv_Objekte"}.Select(Function(g) String.Join(",", Grid(g).Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(1).Value)))))
    End Sub

    ' A right click on row 0 through the grid's own mouse handling.
    Private Sub RightClick(g As String)
        Act(Sub()
                Dim r = Grid(g).GetCellDisplayRectangle(1, 0, False)
                Dim a As New MouseEventArgs(MouseButtons.Right, 1, r.X + 2, r.Y + 2, 0)
                Run(Grid(g), "OnMouseDown", a)
                Run(Grid(g), "OnMouseUp", a)
            End Sub)
    End Sub

    Private Sub BackAt(what As String, word As String)
        Sel(word, True)
        P(what, Function() Ed().Selection.TextBackColor.ToArgb().ToString("X"))
    End Sub

    Sub JobKarten()
        Project({"Eins"}, 1)
        Type("Jürgen ging nach Köln. Dort fand Jürgen den Schlüssel.")
        NewCard("Jürgen", "cmItem_NeuePerson", "Form_Charaktere", "btn_Save_Charakter")
        NewCard("Köln", "cmItem_NeuerOrt", "Form_Orte", "btn_Save_Ort")
        NewCard("Schlüssel", "cmItem_NeuesObjekt", "Form_Objekte", "btn_Save_Objekt")
        Lists("lists")
        Go(MouseUp("dgv_Charaktere", MouseButtons.Right))
        BackAt("marked", "Jürgen")
        Tool("tsbtn_Delete_Karteimarkierungen")
        BackAt("unmarked", "Jürgen")
        Go(MouseUp("dgv_Orte", MouseButtons.Right))
        Tool("tsbtn_Clear_Markierungen")
        BackAt("cleared", "Köln")
        Tool("tsbtn_MarkAll")
        P("all", Function() Ed().Selection.Length = Ed().Text.Length)
        Act(Sub() Grid("dgv_Charaktere").Rows.Clear())
        Tool("btn_Update_Listen")
        Lists("update")
        Sel("Köln")
        Tool("cmItem_SearchAndOpen")
        P("open", Function() Fm("Form_Orte").Visible & " " & M(Fm("Form_Orte"), "t_Bezeichnung").Text)
        Act(Sub() Fm("Form_Orte").Hide())
        Sel("Dort")
        Tool("cmItem_SearchAndOpen")
        Tool("cmItem_NeuesEreignis", "Form_Ereignis")
        P("event", Function() Fm("Form_Ereignis").Text)
        P("eventname", Function() M(Fm("Form_Ereignis"), "t_Ereignis").Text)
        Act(Sub() Fm("Form_Ereignis").Close())
        Act(Sub() Grid("dgv_Objekte").ClearSelection())
        RightClick("dgv_Objekte")
        BackAt("rightclick", "Schlüssel")
        RightClick("dgv_Objekte")
        BackAt("rightclick", "Schlüssel")
    End Sub

    Sub JobSuchen()
        Project({"Eins", "Zwei"}, 1, 2)
        Tab(1)
        Type("Jörg schlief. Jörgs Hut.")
        Answers.Enqueue(0)
        Tool("cmItem_CloseKapitel")
        Tab(0)
        Type("Jürgen sah Jürgen. Der Jürgensohn lachte.")
        Act(Sub() Ed().Selection.Length = 0)
        Tool("tsbtn_Suchen")
        Dim su = Fm("Form_SuchenImText")
        Act(Sub()
                M(su, "t_Suchtext").Text = "Jürgen"
                M(su, "ch_WholeWords").Checked = True
            End Sub)
        Click(su, "btn_Suchen")
        P("found", Function() Ed().Selection.Start & "+" & Ed().Selection.Length & " " & Ed().Selection.TextBackColor.Name)
        Act(Sub()
                M(su, "ch_Replace").Checked = True
                M(su, "t_ErsetzenDurch").Text = "Jörg"
            End Sub)
        Click(su, "btn_Ersetzen")
        P("replaced", Function() Ed().Text)
        Act(Sub() M(su, "ch_ReplaceAll").Checked = True)
        Click(su, "btn_Ersetzen")
        P("all", Function() Ed().Text)
        Tool("tsbtn_Save")
        NewCard("Jörg", "cmItem_NeuePerson", "Form_Charaktere", "btn_Save_Charakter")
        Act(Sub() Grid("dgv_Charaktere").Rows(0).Selected = True)
        Go(MouseUp("dgv_Charaktere", MouseButtons.Left))
        Act(Sub() M(Fm("Form_Charaktere"), "t_Name").Text = "Georg")
        Answers.Enqueue(0)
        Click(Fm("Form_Charaktere"), "btn_Save_Charakter")
        P("renamed", Function() Ed().Text)
        Console.WriteLine("STORED " & Db("select T02_Text from T02_Kapitel where T02_Titel = 'Zwei'").Contains("Georg schlief. J\'f6rgs Hut."))
        P("unsaved", Function() CType(M(Ms(), "tsbtn_Save"), ToolStripItem).Enabled)
    End Sub

    ' The chapter is opened anew, so its editor never had the focus: the search dialog replaces, the close saves.
    Sub JobErsetzen()
        Project({"Eins"}, 1)
        Type("Der Himmel über Köln.")
        Tool("tsbtn_Save")
        Tool("cmItem_CloseKapitel")
        SelectChapters({1})
        Click(Km(), "btn_Open_Kapitel")
        Tool("tsbtn_Suchen")
        Dim su = Fm("Form_SuchenImText")
        Act(Sub()
                M(su, "ch_Replace").Checked = True
                M(su, "t_Suchtext").Text = "Himmel"
                M(su, "t_ErsetzenDurch").Text = "Meer"
            End Sub)
        Click(su, "btn_Ersetzen")
        Tool("cmItem_CloseKapitel")
        Console.WriteLine("STORED " & Db("select T02_Text from T02_Kapitel where T02_Titel = 'Eins'").Contains("Der Meer \'fcber K\'f6ln."))
    End Sub

    ' A chapter opened anew: right-clicked and closed unchanged it asks nothing; its first change, pasted from the
    ' right-click menu before any left click, marks it, and the close saves it.
    Sub JobErsteAenderung()
        Project({"Eins"}, 1)
        Type("Der Himmel.")
        Tool("tsbtn_Save")
        Act(Sub() Clipboard.SetText("X"))
        For Each paste In {False, True}
            Tool("cmItem_CloseKapitel")
            SelectChapters({1})
            Click(Km(), "btn_Open_Kapitel")
            Act(Sub()
                    Dim e As New MouseEventArgs(MouseButtons.Right, 1, 2, 2, 0)
                    Run(Ed(), "OnMouseDown", e)
                    Run(Ed(), "OnMouseUp", e)
                End Sub)
            If paste Then Click(Ms(), "cmItem_Paste2")
            Act(Sub() M(Ms(), "cm_Datenbank").Close())
        Next
        Tool("cmItem_CloseKapitel")
        Console.WriteLine("STORED " & Db("select T02_Text from T02_Kapitel where T02_Titel = 'Eins'").Contains("XDer Himmel."))
    End Sub

    ' Printed after a save, which takes the heading out of the text and puts it back.
    Sub JobDrucken()
        Project({"Über die Brücke"}, 1)
        Type(Said)
        Tool("tsbtn_Save")
        Dim print As ToolStripItem = M(Ms(), "tsbtn_Drucken")
        Go(Sub() Sync.BeginInvoke(Sub() print.PerformClick()), "DialogForm")
        Dim pd = Opened("DialogForm")
        P("printer", Function() pd.Controls(0).Controls.OfType(Of ComboBox)().First().Text)
        Act(Sub() pd.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick())
        Thread.Sleep(2000)
    End Sub
End Module

Public Class ManuscriptTests
    Implements IDisposable
    Private ReadOnly Install As String = Path.Combine(Path.GetTempPath(), "s1-manuscript-" & Guid.NewGuid().ToString("N")) & "/"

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
        For Each v In {"S1_InstallPath=" & Install, "MONO_IOMAP=all", "S1_DRIVER_JOB=ManuscriptJobs", "S1_JOB=" & job}
            psi.EnvironmentVariables(v.Split("="c)(0)) = v.Split("="c)(1)
        Next
        Using p = Process.Start(psi)
            Dim output = p.StandardOutput.ReadToEndAsync()
            If Not p.WaitForExit(180000) Then p.Kill()
            Dim lines = output.Result.Split({ChrW(10)}, StringSplitOptions.RemoveEmptyEntries)
            Assert.DoesNotContain(lines, Function(l) l.StartsWith("FAIL") OrElse l.StartsWith("ERROR"))
            Assert.Contains("DONE", lines)
            Return lines
        End Using
    End Function

    <Fact>
    Public Sub ChapterManager_TrialLimit_Move_Rename_DeleteRenumbers()
        Dim seen = RunJob("Kapitel")
        Assert.Contains("BOX In der Testversion sind nicht mehr als 5 Kapitel möglich!", seen)
        Assert.Contains("MOVED 0|Titelei (Vorschaltseiten)|;1|Über die Brücke|;2|Drittes|;3|Zweites|;4|Viertes|", seen)
        Assert.Contains("DELETED 0|Titelei (Vorschaltseiten)|;1|Die Brücke|;2|Zweites|;3|Viertes|", seen)
    End Sub

    ' Text and bold word are back after a new start (the project's quote style 1 makes „ “ straight on loading).
    <Fact>
    Public Sub Editor_Save_NewVersion_Close_SameAfterRestart()
        Dim seen = RunJob("Editor")
        Assert.Contains("BOX Kapitel wurde als neue Version gespeichert.", seen)
        Assert.Contains("BOX Speichern des Kapiteltextes ist fehlgeschlagen!", seen)
        Assert.Contains(seen, Function(l) l.StartsWith("TABS 1. Über die Brücke;2. Zweites"))
        Assert.Contains("TABS 1. Über die Brücke;+", seen)
        seen = RunJob("Reopen")
        Assert.Contains("LIST 0|Titelei (Vorschaltseiten)|;1|Über die Brücke|;1|Über die Brücke|Variante 1;2|Zweites|", seen)
        Assert.Contains("TEXT ""Guten Tag"", sagte Jürgen. Die Straße war weiß.", seen)
        Assert.Equal({"BOLD True", "BOLD False"}, seen.Where(Function(l) l.StartsWith("BOLD")))
    End Sub

    <Fact>
    Public Sub FormattingCommands()
        Dim seen = RunJob("Format")
        Assert.Equal({"font DejaVu Serif 320", "cut Der bellt laut.|Hund ", "Einfügen Der bellt Hund laut.", "Undo Der bellt laut.",
                      "Redo Der bellt Hund laut.", "copy bellt", "style True True Single True Center 170 152", "colour FFFF0000 FFFFFF00",
                      "page True True", "BOX Die Funktion|>> Fußnote einfügen << | ist noch nicht implementiert"}, seen.SkipWhile(Function(l) Not l.StartsWith("font")).Take(10))
        ' A page break and a paste leave the editor inserting; the program's own cut text keeps its umlauts.
        Assert.Contains("mode InsertText", seen)
        Assert.Contains("paste True InsertText", seen)
    End Sub

    ' Chapter notes: new, priority, copy and paste into chapter 2 (ID 3), for all chapters (-1), delete (filter 1).
    ' A text note keeps its passage when text is typed before it.
    <Fact>
    Public Sub Notes_ChapterNotes_TextNoteKeepsItsPassage()
        Dim seen = RunJob("Notizen")
        Assert.Contains("NOTES 2|Jürgen prüfen|3|0;3|Jürgen prüfen|3|1;-1||1|0", seen)
        Assert.Equal({"note 4+6:Welche Straße?", "moved 11+6:Welche Straße?", "marked Cyan"}, seen.SkipWhile(Function(l) Not l.StartsWith("note")).Take(3))
    End Sub

    <Fact>
    Public Sub Cards_FromSelectedWords_Marked_FoundAndOpened()
        Dim seen = RunJob("Karten")
        Assert.Equal({"lists Jürgen Köln Schlüssel", "marked FF5EA4C9", "unmarked FFFFFF", "cleared FFFFFF", "all True", "update Jürgen Köln Schlüssel",
                      "open True Köln", "BOX ""Dort"" ist keine Karteikarte dieses Projekts.", "event Neues Ereignis anlegen"}, seen.SkipWhile(Function(l) Not l.StartsWith("lists")).Take(9))
        Assert.Contains("eventname Dort", seen)
        ' Mono's grid selects the row already on the right press: the click marks, a second one unmarks.
        Assert.Equal({"rightclick FFDF8A55", "rightclick FFFFFF"}, seen.Where(Function(l) l.StartsWith("rightclick")))
    End Sub

    ' Whole words only ("Jürgensohn", "Jörgs" stay); the rename counts the open chapter and the stored one.
    <Fact>
    Public Sub FindReplace_AndRenameInAllChapters()
        Dim seen = RunJob("Suchen")
        Assert.Equal({"found 0+6 Magenta", "replaced Jörg sah Jürgen. Der Jürgensohn lachte.", "BOX ""Jürgen"" wurde 1-mal ersetzt.",
                      "all Jörg sah Jörg. Der Jürgensohn lachte.", "BOX Möchtest Du den Namen im gesamten Text ändern?",
                      "BOX Der Name ""Jörg"" wurde im Manuskript 3-mal durch ""Georg"" ersetzt.", "renamed Georg sah Georg. Der Jürgensohn lachte.",
                      "STORED True"}, seen.SkipWhile(Function(l) Not l.StartsWith("found")).Take(8))
        Assert.Contains("unsaved True", seen)
    End Sub

    <Fact>
    Public Sub FindReplace_InAReopenedChapter_IsSavedOnClose()
        Dim seen = RunJob("Ersetzen")
        Assert.Contains("BOX Der Text in diesem Kapitel wurde geändert. Soll er gespeichert werden?", seen)
        Assert.Contains("STORED True", seen)
    End Sub

    <Fact>
    Public Sub FirstEditAfterOpening_IsSaved_UnchangedChapterAsksNothing()
        Dim seen = RunJob("ErsteAenderung")
        Assert.Single(seen, "BOX Der Text in diesem Kapitel wurde geändert. Soll er gespeichert werden?")
        Assert.Contains("STORED True", seen)
    End Sub

    <Fact>
    Public Sub Print_AfterASave_WithTheChapterHeading()
        Dim since = Date.Now
        Assert.Contains("printer FilePrinter", RunJob("Drucken"))
        Dim text = ExportTests.PrintedText(since, "Jürgen")
        Assert.Contains("sagte Jürgen. Die Straße war weiß.", text)
        Assert.Contains("Über die Brücke", text)
    End Sub
End Class
