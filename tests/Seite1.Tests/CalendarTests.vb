Imports System.Reflection
Imports System.Diagnostics
Imports Mono.Data.Sqlite

' The user of the calendar jobs, started by Driver.vb (S1_DRIVER_JOB=CalendarJobs): on the open desk it creates a
' project, two characters and a calendar, then does the plan S1_TestPlan names through the forms' controls and
' handlers, reports "SEEN ..." lines and ends the program. Each step waits until the forms and controls it acts on are
' there, no message box is open (Driver answers those) and the steps before it have ended, but for one that waits in a
' dialog it opened.
Public Module CalendarJobs
    Private WithEvents Steps As New Timer With {.Interval = 150}
    Private ReadOnly Todo As New Queue(Of KeyValuePair(Of Func(Of Object), Action))
    Private Pending As Boolean
    Private Running As Integer
    Private S1 As Assembly
    Private Const BF = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static

    Public Function Run(seite1 As Assembly) As Boolean
        S1 = seite1
        Dim desk = Frm("Form_Schreibtisch")
        ' "0" is the desk's "no project, no calendar", which the code tests for; its designer leaves both boxes empty.
        C(desk, "t_PRJ_ID").Text = "0" : C(desk, "t_CAL_ID").Text = "0"
        Act("Form_Schreibtisch", Sub() Click(desk, "pic_New_Projekt"))
        Act("Form_NeuesProjekt", Sub()
            C(Frm("Form_NeuesProjekt"), "t_Projekttitel").Text = "Roman"
            Click(Frm("Form_NeuesProjekt"), "btn_SaveNewProjekt")
        End Sub)
        Act("!Form_NeuesProjekt", Sub() Click(desk, "pic_Open_Projekt"))
        Act("Form_Projektauswahl", Sub()
            Raise(C(Frm("Form_Projektauswahl"), "dgv_Projektliste"), "OnCellMouseUp", New DataGridViewCellMouseEventArgs(1, 0, 5, 5, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)))
            Click(Frm("Form_Projektauswahl"), "btn_OK")
        End Sub)
        Act("Form_Kapitelmanager", Sub() Click(Frm("Form_Kapitelmanager"), "btn_OK"))
        Act("!Form_Kapitelmanager", Sub() Click(desk, "btx_Charaktere"))
        For Each name In {"Anna Berg", "Bert Klee"}
            Act("Form_Schreibtisch", Sub() Click(desk, "btn_Create_Charakter"))
            Act("Form_Charaktere", Sub()
                C(Frm("Form_Charaktere"), "t_Name").Text = name
                Click(Frm("Form_Charaktere"), "btn_Save_Charakter")
            End Sub)
        Next
        ' desk "Kalender": no calendar yet, "Yes" to the question, Form_Kalender
        Act("Form_Schreibtisch", Sub() Click(desk, "pic_Kalender"))
        Act("Form_Kalender", Sub()
            Dim k = Frm("Form_Kalender")
            C(k, "t_Name").Text = "Romanzeit"
            C(k, "dt_Beginn").Value = New Date(1990, 1, 1) : C(k, "dt_Ende").Value = New Date(1995, 12, 31)
            Click(k, "btn_Save_Kalender")
        End Sub)
        Act("!Form_Kalender|Form_Jahresübersicht", Sub() Say("CAL " & C(desk, "t_CAL_ID").Text))
        ' year overview, day 5.3.1990: its text saved, the day opened again; a click on 14:00 opens the event editor
        Act("Form_Jahresübersicht", Sub() Day(5))
        Act("Form_Terminkalender", Sub()
            C(Frm("Form_Terminkalender"), "t_Beschreibung").Text = "Regen in der Stadt"
            Click(Frm("Form_Terminkalender"), "btn_Save_Kalendertag")
            Day(5)
        End Sub)
        Act("Form_Terminkalender", Sub() Say("TAG " & C(Frm("Form_Terminkalender"), "t_Beschreibung").Text))
        Edit(Function() Hour(14), Sub() Click(Hour(14)), "Treffen am Hafen", Sub(f)
            For Each r As DataGridViewRow In C(f, "dgv_Charaktere").Rows : r.Selected = True : Next
            For Each r As DataGridViewRow In C(f, "dgv_Kapitelliste").Rows : r.Selected = True : Next
        End Sub)
        GetType(CalendarJobs).GetMethod(Environment.GetEnvironmentVariable("S1_TestPlan")).Invoke(Nothing, Nothing)
        Act("", Sub()
            Say("END")
            Console.Out.Flush()
            Environment.Exit(0)
        End Sub)
        Steps.Start()
        Return True
    End Function

    ' a weekly series from the day view's context item, the first event made multi-day from its block, the series
    ' deleted through the context item on one of its dates
    Public Sub Ereignis()
        Act(Function() Block("Hafen"), Sub() Say("BLOCK " & Block("Hafen").Text.Replace(vbCrLf, "|")))
        Edit(Function() Hour(10), Sub() Menu("Form_Terminkalender", "cm_Termine", Hour(10), "tsbtn_Create_Ereignis"), "Training", Sub(f) Series(f, "rb_wöchentlich", 5))
        ' a place, chosen for the first event (which has links, but no place yet) as it is made multi-day
        Act("Form_Schreibtisch", Sub() Click(Frm("Form_Schreibtisch"), "btn_Create_Ort"))
        Act("Form_Orte", Sub()
            C(Frm("Form_Orte"), "t_Bezeichnung").Text = "Kai"
            Click(Frm("Form_Orte"), "btn_Save_Ort")
        End Sub)
        Edit(Function() If(Frm("Form_Orte").Visible, Nothing, Block("Hafen")), Sub() Click(Block("Hafen")), "Treffen am Hafen", Sub(f)
            C(f, "rb_mehrtägig").Checked = True
            C(f, "dt_EndDatum").Value = New Date(1990, 3, 7)
            Click(f, "btn_Select")
            CType(C(f, "dgv_Orte"), DataGridView).Rows(0).Selected = True
        End Sub)
        Act("Form_Terminkalender", Sub() Say("ALLDAY " & String.Join(",", CType(C(Frm("Form_Terminkalender"), "pan_GanztägigeTermine"), Control).Controls.Cast(Of Control)().Select(Function(p) p.Controls(1).Text))))
        Act("Form_Jahresübersicht", Sub() Day(19))
        Act(Function() Block("Training"), Sub() Menu("Form_Terminkalender", "cm_Termine", Block("Training"), "tsbtn_Delete_Ereignis"))
        Act("Form_Terminkalender", Sub() Say("AFTERDELETE " & (Block("Training") Is Nothing)))
        ' the year overview's marks (tooltips) after its buttons 1991 and 1990
        Act(Function() YearButton(1991), Sub() Click(YearButton(1991)))
        Act(Function() Marked() AndAlso YearButton(1990) IsNot Nothing, Sub()
            Say("YEAR " & Tip(New Date(1991, 3, 5)))
            Click(YearButton(1990))
        End Sub)
        Act(Function() Marked(), Sub() Say("YEAR " & Tip(New Date(1990, 3, 5)) & "/" & Tip(New Date(1990, 3, 6))))
        ' opened again at 1991 (the year last used): 1991 to 1995 are all in view, so the right arrow is an end
        Act(Function() YearButton(1991), Sub() Click(YearButton(1991)))
        Act("Form_Jahresübersicht", Sub() Click(Frm("Form_Schreibtisch"), "pic_Kalender"))
        Act(Function() YearButton(1991), Sub() Say("RIGHT " & CType(C(Frm("Form_Jahresübersicht"), "pic_ScrollRight"), Control).Tag.ToString()))
    End Sub

    ' the calendar (with a series every 10 days) renamed and made longer through the year overview, then deleted there
    Public Sub KalenderBearbeiten()
        Edit(Function() Hour(10), Sub() Click(Hour(10)), "Training", Sub(f) Series(f, "rb_X_Tage", 0))
        Act("Form_Jahresübersicht", Sub() Click(Frm("Form_Jahresübersicht"), "btn_Open_Kalender"))
        Act("Form_Kalender", Sub()
            Dim k = Frm("Form_Kalender")
            Say("EDIT " & C(k, "t_Name").Text & " " & CDate(C(k, "dt_Ende").Value).Year)
            C(k, "t_Name").Text = "Romanzeit II" : C(k, "dt_Ende").Value = New Date(1996, 12, 31)
            Click(k, "btn_Save_Kalender")
        End Sub)
        Act("!Form_Kalender|Form_Jahresübersicht", Sub()
            Say("TITLE " & Frm("Form_Jahresübersicht").Text)
            Click(Frm("Form_Jahresübersicht"), "btn_Open_Kalender")
        End Sub)
        Act("Form_Kalender", Sub() Click(Frm("Form_Kalender"), "btn_Delete_Kalender"))
        Act("!Form_Kalender", Sub() Say("AFTER " & Frm("Form_Jahresübersicht").Visible & " " & C(Frm("Form_Schreibtisch"), "t_CAL_ID").Text))
    End Sub

    ' the timeline from the desk; a character's storyline and card from its context items, the storyline from the card
    Public Sub Zeitstrahl()
        Act("Form_Schreibtisch", Sub() Click(Frm("Form_Schreibtisch"), "pic_Zeitstrahl"))
        Act(Function() If(Frm("Form_Zeitstrahl").Visible, Participant("Anna Berg"), Nothing), Sub()
            Say("ZEITSTRAHL " & Frm("Form_Zeitstrahl").Visible & " " & Frm("Form_Zeitstrahl").Text)
            Menu("Form_Zeitstrahl", "cms_Beteiligte", Participant("Anna Berg"), "tsmItem_Handlungsstrang")
        End Sub)
        Act("Form_Handlungsstrang", Sub()
            Say("HANDLUNGSSTRANG " & Frm("Form_Handlungsstrang").Visible & " " & Frm("Form_Handlungsstrang").Text)
            Frm("Form_Handlungsstrang").Hide()
            Menu("Form_Zeitstrahl", "cms_Beteiligte", Participant("Bert Klee"), "tsmItem_Karteikarte")
        End Sub)
        Act("Form_Charaktere", Sub()
            Say("KARTE " & Frm("Form_Charaktere").Visible & " " & C(Frm("Form_Charaktere"), "t_Name").Text)
            Click(Frm("Form_Charaktere"), "btn_Handlungsstrang")
        End Sub)
        Act("Form_Handlungsstrang", Sub() Say("HANDLUNGSSTRANG " & Frm("Form_Handlungsstrang").Visible & " " & Frm("Form_Handlungsstrang").Text))
    End Sub

    ' series (count 0: no end, up to the calendar's end), a series switched off again, and an event whose end (15:30)
    ' lies before its start (16:00)
    Public Sub Serien()
        Edit(Function() Hour(8), Sub() Click(Hour(8)), "Täglich", Sub(f) Series(f, "rb_täglich", 3))
        Edit(Function() Hour(9), Sub() Click(Hour(9)), "Monatlich", Sub(f) Series(f, "rb_monatlich", 3))
        Edit(Function() Hour(11), Sub() Click(Hour(11)), "Jährlich", Sub(f) Series(f, "rb_jährlich", 0))
        Edit(Function() Hour(12), Sub() Click(Hour(12)), "Alle 10 Tage", Sub(f) Series(f, "rb_X_Tage", 3))
        Edit(Function() Hour(13), Sub() Click(Hour(13)), "Einmal", Sub(f) Series(f, "rb_wöchentlich", 3))
        Edit(Function() Block("Einmal"), Sub() Click(Block("Einmal")), "Einmal", Sub(f) C(f, "ch_Loop").Checked = False)
        Edit(Function() Hour(16), Sub() Click(Hour(16)), "Verkehrt", Sub(f) C(f, "cb_ZeitBis").SelectedIndex = 15)
        Act(Function() Block("Verkehrt"), Sub() Say("BLOCK " & Block("Verkehrt").Height & " " & Block("Verkehrt").Text.Replace(vbCrLf, "|")))
    End Sub

    ' opens the event editor once the day view and the control to click (target) are there, names the event, sets it
    ' up and saves it ("OK"); the next step waits for the editor's dialog to end
    Private Sub Edit(target As Func(Of Control), open As Action, title As String, setup As Action(Of Form))
        Act(Function() Shown("Form_Terminkalender|!Form_Ereignis") AndAlso target() IsNot Nothing, open)
        Act("Form_Ereignis", Sub()
            C(Frm("Form_Ereignis"), "t_Ereignis").Text = title
            setup(Frm("Form_Ereignis"))
            Click(Frm("Form_Ereignis"), "btn_Save_Ereignis")
        End Sub)
        Act("!Form_Ereignis", Sub() Return)
    End Sub

    Private Sub Series(f As Form, interval As String, count As Integer)
        C(f, "ch_Loop").Checked = True
        C(f, interval).Checked = True
        C(f, "nud_X_Tage").Value = 10
        C(f, If(count = 0, "rb_NoEnd", "rb_EndeNach")).Checked = True
        C(f, "nud_LoopCt").Value = count
    End Sub

    Private Sub Day(d As Integer)
        Click(Find(Frm("Form_Jahresübersicht"), Function(x) New Date(1990, 3, d).Equals(x.Tag)))
    End Sub

    Private Function Hour(h As Integer) As Control
        Return CType(C(Frm("Form_Terminkalender"), "pan_Uhrzeiten"), Control).Controls("ZR" & h)
    End Function

    Private Function YearButton(year As Integer) As Control
        Return If(Frm("Form_Jahresübersicht").Visible, CType(C(Frm("Form_Jahresübersicht"), "pan_Buttons"), Control).Controls("Jahr_" & year), Nothing)
    End Function

    ' the year overview's marks are drawn (its timer marks the events of a year shortly after the year is shown)
    Private Function Marked() As Boolean
        Return Frm("Form_Jahresübersicht").Visible AndAlso Not CType(C(Frm("Form_Jahresübersicht"), "tim_MarkEvents"), Timer).Enabled
    End Function

    ' the timeline's label of a participant
    Private Function Participant(name As String) As Control
        Return Find(Frm("Form_Zeitstrahl"), Function(x) x.Text = name)
    End Function

    ' the day view's event block whose text holds text
    Private Function Block(text As String) As Control
        Return Find(C(Frm("Form_Terminkalender"), "pan_Uhrzeiten"), Function(x) TypeOf x Is Label AndAlso x.Text.Contains(text))
    End Function

    ' the year overview's tooltip (its event marks) on a day
    Private Function Tip(day As Date) As String
        Return CType(C(Frm("Form_Jahresübersicht"), "tt_Kalender"), ToolTip).GetToolTip(Find(Frm("Form_Jahresübersicht"), Function(x) day.Equals(x.Tag))).Replace(vbCrLf, "|")
    End Function

    Private Function Find(root As Control, test As Func(Of Control, Boolean)) As Control
        For Each x As Control In root.Controls
            If test(x) Then Return x
            Dim inner = Find(x, test)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    ' a right click on ctl (as Mono's: the menu learns its source control), then the menu's item
    Private Sub Menu(form As String, menuName As String, ctl As Control, item As String)
        Dim m As ContextMenuStrip = C(Frm(form), menuName)
        m.GetType().GetMethod("SetSourceControl", BF).Invoke(m, {ctl})
        m.Show(ctl, 5, 5)
        Click(C(Frm(form), item))
        m.Close()
    End Sub

    ' queues a step that runs once the forms named are shown ("!" before a name: not shown)
    Private Sub Act(forms As String, stp As Action)
        Act(Function() Shown(forms), stp)
    End Sub

    ' queues a step that runs once ready gives True or a control (once that control is there)
    Private Sub Act(ready As Func(Of Object), stp As Action)
        Todo.Enqueue(New KeyValuePair(Of Func(Of Object), Action)(ready, stp))
    End Sub

    Private Function Shown(forms As String) As Boolean
        Return forms.Split({"|"c}, StringSplitOptions.RemoveEmptyEntries).All(Function(w) w.StartsWith("!") <> Frm(w.TrimStart("!"c)).Visible)
    End Function

    Private Sub Steps_Tick(sender As Object, e As EventArgs) Handles Steps.Tick
        If Todo.Count = 0 OrElse Pending OrElse BoxOpen() Then Return
        ' A step still running waits in a dialog (the next step acts in it) or is between two of its message boxes.
        If Running > 0 AndAlso Not Application.OpenForms.Cast(Of Form)().Any(Function(f) f.Visible AndAlso f.Modal) Then Return
        Dim ready = Todo.Peek().Key.Invoke()
        If ready Is Nothing OrElse False.Equals(ready) Then Return
        Dim s = Todo.Dequeue().Value
        Pending = True
        ' Posted, not run in the tick: a step that opens a modal dialog leaves the timer free for the next steps.
        Frm("Form_Schreibtisch").BeginInvoke(New MethodInvoker(Sub()
            Pending = False
            Running += 1
            Try
                s()
            Catch ex As Exception
                Say("ERR " & ex.ToString().Replace(vbLf, "|"))
            Finally
                Running -= 1
            End Try
        End Sub))
    End Sub

    Private Function BoxOpen() As Boolean
        Return Application.OpenForms.Cast(Of Form)().Any(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso f.Visible)
    End Function

    Private Function Frm(name As String) As Form
        Dim forms = S1.GetType("Seite_1.My.MyProject").GetProperty("Forms", BF).GetValue(Nothing)
        Return forms.GetType().GetProperty(name, BF).GetValue(forms)
    End Function

    Private Function C(owner As Object, name As String) As Object
        Return owner.GetType().GetProperty(name, BF).GetValue(owner)
    End Function

    Private Sub Click(owner As Object, Optional name As String = Nothing)
        Raise(If(name Is Nothing, owner, C(owner, name)), "OnClick", EventArgs.Empty)
    End Sub

    Private Sub Raise(ctl As Object, method As String, arg As Object)
        ctl.GetType().GetMethod(method, BF, Nothing, {arg.GetType()}, Nothing).Invoke(ctl, {arg})
    End Sub

    Private Sub Say(text As String)
        Console.WriteLine("SEEN " & text)
    End Sub
End Module

' The calendar jobs from the program's start; each plan runs once, in its own fresh install folder.
Public Class CalendarTests
    Implements IClassFixture(Of CalendarTests.Folders)
    Public Class Folders
        Implements IDisposable
        Public Shared ReadOnly Runs As New Dictionary(Of String, String())
        Public Sub Dispose() Implements IDisposable.Dispose
            For Each plan In Runs.Keys : Directory.Delete(Install(plan), True) : Next
        End Sub
    End Class

    Private Shared Function Install(plan As String) As String
        Return Path.Combine(Path.GetTempPath(), "s1-calendar-" & plan & "-" & Process.GetCurrentProcess().Id) & "/"
    End Function

    Private Shared Function Run(plan As String) As String()
        SyncLock Folders.Runs
            If Not Folders.Runs.ContainsKey(plan) Then
                Dim psi As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Seite1.Tests.exe") & """") With {
                    .UseShellExecute = False, .RedirectStandardOutput = True}
                psi.EnvironmentVariables("S1_InstallPath") = Install(plan)
                psi.EnvironmentVariables("MONO_IOMAP") = "all"
                psi.EnvironmentVariables("S1_DRIVER_JOB") = "CalendarJobs"
                psi.EnvironmentVariables("S1_TestPlan") = plan
                Using p = Process.Start(psi)
                    Dim output = p.StandardOutput.ReadToEndAsync()
                    If Not p.WaitForExit(180000) Then p.Kill()
                    Folders.Runs(plan) = output.Result.Split({ChrW(10)}, StringSplitOptions.RemoveEmptyEntries)
                End Using
            End If
            Return Folders.Runs(plan)
        End SyncLock
    End Function

    ' the rows of a query on the plan's database, each as "a|b|c"
    Private Shared Function Rows(plan As String, sql As String) As String()
        Using con As New SqliteConnection("Data Source=" & Install(plan) & "Userdata/Datenbank/Seite-1.ecc")
            con.Open()
            Using cmd As New SqliteCommand(sql, con), r = cmd.ExecuteReader()
                Dim result As New List(Of String)
                While r.Read()
                    result.Add(String.Join("|", Enumerable.Range(0, r.FieldCount).Select(Function(i) If(TypeOf r(i) Is Date, CDate(r(i)).ToString("yyyy-MM-dd HH:mm"), r(i).ToString()))))
                End While
                Return result.ToArray()
            End Using
        End Using
    End Function

    <Fact>
    Public Sub Calendar_CreatedEditedAndDeleted()
        Dim seen = Run("KalenderBearbeiten")
        Assert.Contains("SEEN CAL 1", seen)
        Assert.Contains("SEEN EDIT Romanzeit 1995", seen)
        Assert.Contains("SEEN TITLE Jahresübersicht des Kalenders 'Romanzeit II'", seen)
        Assert.Contains(seen, Function(l) l.StartsWith("BOX Der Kalender 'Romanzeit II' mit:||   2 Ereignis(sen)|"))
        Assert.Contains("SEEN AFTER False 1", seen)
        Assert.Equal({"1|1|1"}, Rows("KalenderBearbeiten", "select distinct T04_Filter, T05_Filter, (select min(T06_Filter) from T06_Wiederholung) from T04_Kalender, T05_Ereignis"))
    End Sub

    <Fact>
    Public Sub YearOverview_MarksTheEventsDays_InItsYearOnly()
        Assert.Equal({"SEEN YEAR ", "SEEN YEAR Mehrtägig: Treffen am Hafen, 1. Tag|/Mehrtägig: Treffen am Hafen, 2. Tag|"}, Run("Ereignis").Where(Function(l) l.StartsWith("SEEN YEAR")))
        Assert.Contains("SEEN RIGHT 0", Run("Ereignis"))
    End Sub

    <Fact>
    Public Sub DayView_SavesItsText_AndShowsTheDaysEvent()
        Dim seen = Run("Ereignis")
        Assert.Contains("SEEN TAG Regen in der Stadt", seen)
        Assert.Contains("SEEN BLOCK 14:00  -  14:30|Treffen am Hafen|Beteiligte: Anna Berg, Bert Klee, 0 Titelei (Vorschaltseiten)", seen)
        Assert.Equal({"1990-03-05 00:00|Regen in der Stadt"}, Rows("Ereignis", "select T43_Datum, T43_BeschreibungNeu from T43_Kalendertag"))
    End Sub

    <Fact>
    Public Sub EventEditor_CreatesEditsAndDeletes_WithParticipantsAndChapters()
        Dim seen = Run("Ereignis")
        Assert.DoesNotContain(seen, Function(l) l.StartsWith("SEEN ERR"))
        ' made multi-day, it begins with its first day, where the day view lists it
        Assert.Contains("SEEN ALLDAY Treffen am Hafen", seen)
        Assert.Equal({"Treffen am Hafen|3|1990-03-05 00:00|1990-03-07 14:30|0", "Training|1|1990-03-05 10:00|1990-03-05 10:30|1"},
                     Rows("Ereignis", "select T05_Beschreibung, T05_Dauer, T05_DatumVon, T05_DatumBis, T05_Filter from T05_Ereignis"))
        Assert.Equal({"1|1", "1|2", "2|1", "3|1"}, Rows("Ereignis", "select T48_Tabelle, T48_ReferenzID from T48_CrossRefEreignis where T48_EreignisRef = 1 order by 1, 2"))
        Assert.Equal({"1990-03-12 10:00|1", "1990-03-19 10:00|1", "1990-03-26 10:00|1", "1990-04-02 10:00|1"},
                     Rows("Ereignis", "select T06_Datum, T06_Filter from T06_Wiederholung where T06_EreignisRef = 2"))
        Assert.Contains(seen, Function(l) l.StartsWith("BOX Möchtest Du das Ursprungs-Ereignis und ALLE Wiederholungen löschen"))
        Assert.Contains("SEEN AFTERDELETE True", seen)
    End Sub

    <Fact>
    Public Sub Timeline_ListsTheParticipants_AndOpensTheirStorylineAndCard()
        Dim seen = Run("Zeitstrahl")
        Assert.Contains("SEEN ZEITSTRAHL True Zeitstrahl des Kalenders 'Romanzeit'", seen)
        Assert.Equal(2, seen.Count(Function(l) l = "SEEN HANDLUNGSSTRANG True Handlungsstrang"))
        Assert.Contains("SEEN KARTE True Bert Klee", seen)
    End Sub

    ' daily, monthly, every 10 days ending after 3 dates; yearly without end up to the calendar's last year; none left of
    ' a series switched off
    <Fact>
    Public Sub Series_FollowTheirInterval_AndEndAfterNDatesOrAtTheCalendarsEnd()
        Run("Serien")
        Assert.Equal({"1|3|1990-03-06,1990-03-07", "3|3|1990-04-05,1990-05-05", "4|-1|1991-03-05,1992-03-05,1993-03-05,1994-03-05,1995-03-05", "20|3|1990-03-15,1990-03-25"},
                     Rows("Serien", "select T05_Interval, T05_LoopCount, group_concat(substr(T06_Datum, 1, 10)) from T05_Ereignis, T06_Wiederholung where T06_EreignisRef = T05_ID group by T05_ID"))
        Assert.Empty(Rows("Serien", "select T06_ID from T06_Wiederholung where T06_Filter = 0 and T06_Datum like '1990-03-12%'"))
    End Sub

    ' stored as entered; the day view draws it from its start with the least height
    <Fact>
    Public Sub EventEndingBeforeItsStart_IsShownAsAShortBlock()
        Assert.Contains("SEEN BLOCK 15 16:00  -  15:30|Verkehrt", Run("Serien"))
        Assert.Equal({"1990-03-05 16:00|1990-03-05 15:30"}, Rows("Serien", "select T05_DatumVon, T05_DatumBis from T05_Ereignis where T05_Beschreibung = 'Verkehrt'"))
    End Sub
End Class
