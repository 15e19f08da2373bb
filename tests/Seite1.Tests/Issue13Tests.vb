Imports System.Reflection

' Issue 13's user (started by Driver.vb with S1_TestJob=Seite1.Tests.Issue13Jobs): on the open desk it creates a
' project, its characters and a calendar, then does the steps of the plan S1_TestPlan names, through the forms'
' own controls and handlers; a step runs only while no message box is open (Driver answers those). It reports
' "J13 ..." lines on stdout and ends the program after the last step.
Public Module Issue13Jobs
    Private WithEvents Steps As New Timer With {.Interval = 150}
    Private ReadOnly Todo As New Queue(Of Action)
    Private Busy As Boolean
    Private S1 As Assembly
    Private Const BF = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static

    Public Sub Run(seite1 As Assembly)
        S1 = seite1
        Dim desk = Frm("Form_Schreibtisch")
        ' "0" is the desk's "no project, no calendar" (the code tests for it); its designer leaves both boxes empty.
        C(desk, "t_PRJ_ID").Text = "0"
        C(desk, "t_CAL_ID").Text = "0"
        ' Projekte > Neues Projekt
        Todo.Enqueue(Sub() Raise(C(desk, "pic_New_Projekt"), "OnClick", EventArgs.Empty))
        Todo.Enqueue(Sub()
                         C(Frm("Form_NeuesProjekt"), "t_Projekttitel").Text = "Roman"
                         C(Frm("Form_NeuesProjekt"), "btn_SaveNewProjekt").PerformClick()
                     End Sub)
        ' Projektauswahl: the first project, OK, then the chapter manager's OK
        Todo.Enqueue(Sub() Raise(C(desk, "pic_Open_Projekt"), "OnClick", EventArgs.Empty))
        Todo.Enqueue(Sub()
                         Dim f = Frm("Form_Projektauswahl")
                         Raise(C(f, "dgv_Projektliste"), "OnCellMouseUp", New DataGridViewCellMouseEventArgs(1, 0, 5, 5, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)))
                         C(f, "btn_OK").PerformClick()
                     End Sub)
        Todo.Enqueue(Sub() C(Frm("Form_Kapitelmanager"), "btn_OK").PerformClick())
        ' two characters through the character card (desk "Charaktere" shows the list and its "Neu")
        Todo.Enqueue(Sub() Raise(C(desk, "btx_Charaktere"), "OnClick", EventArgs.Empty))
        For Each name In {"Anna Berg", "Bert Klee"}
            Todo.Enqueue(Sub() Raise(C(desk, "btn_Create_Charakter"), "OnClick", EventArgs.Empty))
            Todo.Enqueue(Sub()
                             C(Frm("Form_Charaktere"), "t_Name").Text = name
                             Raise(C(Frm("Form_Charaktere"), "btn_Save_Charakter"), "OnClick", EventArgs.Empty)
                         End Sub)
        Next
        Todo.Enqueue(Sub() Say("PROJECT " & C(desk, "t_PRJ_ID").Text))
        Dim plan = Environment.GetEnvironmentVariable("S1_TestPlan")
        GetType(Issue13Jobs).GetMethod(plan).Invoke(Nothing, Nothing)
        Steps.Start()
    End Sub

    ' ---- plans ----

    Public Sub Kalender()
        KalenderAnlegen()
        Todo.Enqueue(AddressOf Done)
    End Sub

    Sub KalenderAnlegen()
        Dim desk = Frm("Form_Schreibtisch")
        ' desk "Kalender": no calendar yet -> question (Yes) -> Form_Kalender
        Todo.Enqueue(Sub() Raise(C(desk, "pic_Kalender"), "OnClick", EventArgs.Empty))
        Todo.Enqueue(Sub()
                         Dim k = Frm("Form_Kalender")
                         C(k, "t_Name").Text = "Romanzeit"
                         C(k, "dt_Beginn").Value = New Date(1990, 1, 1)
                         C(k, "dt_Ende").Value = New Date(1995, 12, 31)
                         C(k, "btn_Save_Kalender").PerformClick()
                     End Sub)
        Todo.Enqueue(Sub() Say("CAL " & C(desk, "t_CAL_ID").Text))
    End Sub

    ' Year overview -> day 5.3.1990 -> day text saved -> click on 14:00 -> new event with both characters and chapter 0
    Sub EreignisAnlegen()
        Todo.Enqueue(Sub() Raise(Tagged(Frm("Form_Jahresübersicht"), New Date(1990, 3, 5)), "OnClick", EventArgs.Empty))
        Todo.Enqueue(Sub()
                         Dim t = Frm("Form_Terminkalender")
                         C(t, "t_Beschreibung").Text = "Regen in der Stadt"
                         Raise(C(t, "btn_Save_Kalendertag"), "OnClick", EventArgs.Empty)
                         Raise(Tagged(Frm("Form_Jahresübersicht"), New Date(1990, 3, 5)), "OnClick", EventArgs.Empty)
                     End Sub)
        Todo.Enqueue(Sub()
                         Say("TAG " & C(Frm("Form_Terminkalender"), "t_Beschreibung").Text)
                         Raise(C(Frm("Form_Terminkalender"), "pan_Uhrzeiten").Controls("ZR14"), "OnClick", EventArgs.Empty)
                     End Sub)
        Todo.Enqueue(Sub()
                         Dim f = Frm("Form_Ereignis")
                         C(f, "t_Ereignis").Text = "Treffen am Hafen"
                         For Each r As DataGridViewRow In C(f, "dgv_Charaktere").Rows : r.Selected = True : Next
                         For Each r As DataGridViewRow In C(f, "dgv_Kapitelliste").Rows : r.Selected = True : Next
                         Raise(C(f, "btn_Save_Ereignis"), "OnClick", EventArgs.Empty)
                     End Sub)
        Todo.Enqueue(Sub() Return) ' the editor's dialog loop ends
    End Sub

    Public Sub Ereignis()
        KalenderAnlegen()
        EreignisAnlegen()
        Todo.Enqueue(Sub() Say("BLOCK " & Block("Hafen").Text.Replace(vbCrLf, "|")))
        ' day view context "Neues Ereignis" on 10:00: weekly, ends after 5 times
        Todo.Enqueue(Sub() Menu(Frm("Form_Terminkalender"), "cm_Termine", C(Frm("Form_Terminkalender"), "pan_Uhrzeiten").Controls("ZR10"), "tsbtn_Create_Ereignis"))
        Todo.Enqueue(Sub()
                         Dim f = Frm("Form_Ereignis")
                         C(f, "t_Ereignis").Text = "Training"
                         C(f, "ch_Loop").Checked = True
                         C(f, "rb_wöchentlich").Checked = True
                         C(f, "rb_EndeNach").Checked = True
                         C(f, "nud_LoopCt").Value = 5
                         Raise(C(f, "btn_Save_Ereignis"), "OnClick", EventArgs.Empty)
                     End Sub)
        Todo.Enqueue(Sub() Return)
        ' the 14:00 event opened from its block: now multi-day to 7.3.
        Todo.Enqueue(Sub() Raise(Block("Hafen"), "OnClick", EventArgs.Empty))
        Todo.Enqueue(Sub()
                         Dim f = Frm("Form_Ereignis")
                         C(f, "rb_mehrtägig").Checked = True
                         C(f, "dt_EndDatum").Value = New Date(1990, 3, 7)
                         Raise(C(f, "btn_Save_Ereignis"), "OnClick", EventArgs.Empty)
                     End Sub)
        Todo.Enqueue(Sub() Return)
        Todo.Enqueue(Sub() Raise(Tagged(Frm("Form_Jahresübersicht"), New Date(1990, 3, 19)), "OnClick", EventArgs.Empty))
        ' context "Ereignis löschen" on the repetition of 19.3.: Yes = the event and all its repetitions
        Todo.Enqueue(Sub() Menu(Frm("Form_Terminkalender"), "cm_Termine", Block("Training"), "tsbtn_Delete_Ereignis"))
        Todo.Enqueue(Sub() Return)
        Todo.Enqueue(Sub() Say("AFTERDELETE " & (Block("Training") Is Nothing)))
        Todo.Enqueue(AddressOf Done)
    End Sub

    ' the calendar renamed and made longer through the year overview's "Bearbeiten", then deleted there
    Public Sub KalenderBearbeiten()
        KalenderAnlegen()
        EreignisAnlegen()
        Todo.Enqueue(Sub() Menu(Frm("Form_Terminkalender"), "cm_Termine", C(Frm("Form_Terminkalender"), "pan_Uhrzeiten").Controls("ZR10"), "tsbtn_Create_Ereignis"))
        Todo.Enqueue(Sub()
                         Dim f = Frm("Form_Ereignis")
                         C(f, "t_Ereignis").Text = "Training"
                         C(f, "ch_Loop").Checked = True
                         C(f, "rb_X_Tage").Checked = True
                         C(f, "nud_X_Tage").Value = 3
                         C(f, "rb_NoEnd").Checked = True
                         Raise(C(f, "btn_Save_Ereignis"), "OnClick", EventArgs.Empty)
                     End Sub)
        Todo.Enqueue(Sub() Return)
        Todo.Enqueue(Sub() Raise(C(Frm("Form_Jahresübersicht"), "btn_Open_Kalender"), "OnClick", EventArgs.Empty))
        Todo.Enqueue(Sub()
                         Dim k = Frm("Form_Kalender")
                         Say("EDIT " & C(k, "t_Name").Text & " " & CDate(C(k, "dt_Ende").Value).Year)
                         C(k, "t_Name").Text = "Romanzeit II"
                         C(k, "dt_Ende").Value = New Date(1996, 12, 31)
                         Raise(C(k, "btn_Save_Kalender"), "OnClick", EventArgs.Empty)
                     End Sub)
        Todo.Enqueue(Sub() Return)
        Todo.Enqueue(Sub()
                         Say("TITLE " & Frm("Form_Jahresübersicht").Text)
                         Raise(C(Frm("Form_Jahresübersicht"), "btn_Open_Kalender"), "OnClick", EventArgs.Empty)
                     End Sub)
        Todo.Enqueue(Sub() Raise(C(Frm("Form_Kalender"), "btn_Delete_Kalender"), "OnClick", EventArgs.Empty))
        Todo.Enqueue(Sub() Return)
        Todo.Enqueue(Sub() Say("AFTER " & Frm("Form_Jahresübersicht").Visible & " " & C(Frm("Form_Schreibtisch"), "t_CAL_ID").Text))
        Todo.Enqueue(AddressOf Done)
    End Sub

    ' the year overview after the event: its day marked; 1991 and back to 1990 through the year buttons
    Public Sub Jahr()
        KalenderAnlegen()
        EreignisAnlegen()
        Todo.Enqueue(Sub() YearButton("Jahr_1991"))
        Todo.Enqueue(Sub()
                         Say("YEAR " & Tip(New Date(1991, 3, 5)))
                         YearButton("Jahr_1990")
                     End Sub)
        Todo.Enqueue(Sub() Return)
        Todo.Enqueue(Sub() Say("YEAR " & Tip(New Date(1990, 3, 5)) & "/" & Tip(New Date(1990, 3, 6))))
        Todo.Enqueue(AddressOf Done)
    End Sub

    ' the timeline from the desk with the event's year; a character's storyline from its context item and from the card
    Public Sub Zeitstrahl()
        KalenderAnlegen()
        EreignisAnlegen()
        Todo.Enqueue(Sub() Raise(C(Frm("Form_Schreibtisch"), "pic_Zeitstrahl"), "OnClick", EventArgs.Empty))
        Todo.Enqueue(Sub()
                         Dim z = Frm("Form_Zeitstrahl")
                         Say("ZEITSTRAHL " & z.Visible & " " & z.Text)
                         Dim anna = Named(z, "Anna Berg")
                         Say("ANNA " & If(anna Is Nothing, "-", anna.Text))
                         Menu(z, "cms_Beteiligte", anna, "tsmItem_Handlungsstrang")
                     End Sub)
        Todo.Enqueue(Sub()
                         Say("HANDLUNGSSTRANG " & Frm("Form_Handlungsstrang").Visible & " " & Frm("Form_Handlungsstrang").Text)
                         Frm("Form_Handlungsstrang").Hide()
                         Menu(Frm("Form_Zeitstrahl"), "cms_Beteiligte", Named(Frm("Form_Zeitstrahl"), "Bert Klee"), "tsmItem_Karteikarte")
                     End Sub)
        Todo.Enqueue(Sub()
                         Say("KARTE " & Frm("Form_Charaktere").Visible & " " & C(Frm("Form_Charaktere"), "t_Name").Text)
                         Raise(C(Frm("Form_Charaktere"), "btn_Handlungsstrang"), "OnClick", EventArgs.Empty)
                     End Sub)
        Todo.Enqueue(Sub() Say("HANDLUNGSSTRANG " & Frm("Form_Handlungsstrang").Visible & " " & Frm("Form_Handlungsstrang").Text))
        Todo.Enqueue(AddressOf Done)
    End Sub

    ' series from the day view of 5.3.1990 (hour slot, title, interval, count; 0 = no end, up to the calendar's end), and
    ' an event whose end (15:00) lies before its start (16:00)
    Public Sub Serien()
        KalenderAnlegen()
        EreignisAnlegen()
        Serie(8, "Täglich", "rb_täglich", 3)
        Serie(9, "Monatlich", "rb_monatlich", 3)
        Serie(11, "Jährlich", "rb_jährlich", 0)
        Serie(12, "Alle 10 Tage", "rb_X_Tage", 3)
        Todo.Enqueue(Sub() Raise(C(Frm("Form_Terminkalender"), "pan_Uhrzeiten").Controls("ZR16"), "OnClick", EventArgs.Empty))
        Todo.Enqueue(Sub()
                         Dim f = Frm("Form_Ereignis")
                         C(f, "t_Ereignis").Text = "Verkehrt"
                         C(f, "cb_ZeitBis").SelectedIndex = 15
                         Raise(C(f, "btn_Save_Ereignis"), "OnClick", EventArgs.Empty)
                     End Sub)
        Todo.Enqueue(Sub() Return)
        Todo.Enqueue(Sub() Say("BLOCK " & Block("Verkehrt").Height & " " & Block("Verkehrt").Text.Replace(vbCrLf, "|")))
        Todo.Enqueue(AddressOf Done)
    End Sub

    Sub Serie(hour As Integer, title As String, interval As String, count As Integer)
        Todo.Enqueue(Sub() Raise(C(Frm("Form_Terminkalender"), "pan_Uhrzeiten").Controls("ZR" & hour), "OnClick", EventArgs.Empty))
        Todo.Enqueue(Sub()
                         Dim f = Frm("Form_Ereignis")
                         C(f, "t_Ereignis").Text = title
                         C(f, "ch_Loop").Checked = True
                         C(f, interval).Checked = True
                         C(f, "nud_X_Tage").Value = 10
                         C(f, If(count = 0, "rb_NoEnd", "rb_EndeNach")).Checked = True
                         C(f, "nud_LoopCt").Value = count
                         Raise(C(f, "btn_Save_Ereignis"), "OnClick", EventArgs.Empty)
                     End Sub)
        Todo.Enqueue(Sub() Return)
    End Sub

    ' ---- helpers ----

    Sub YearButton(name As String)
        Raise(CType(C(Frm("Form_Jahresübersicht"), "pan_Buttons"), Control).Controls(name), "OnClick", EventArgs.Empty)
    End Sub

    ' right click on ctl opens the form's context menu, then its item
    Sub Menu(f As Form, menuName As String, ctl As Control, item As String)
        Dim m As ContextMenuStrip = C(f, menuName)
        ' as Mono's right click does: the menu learns its source control, then shows
        m.GetType().GetMethod("SetSourceControl", BF).Invoke(m, {ctl})
        m.Show(ctl, 5, 5)
        Raise(C(f, item), "OnClick", EventArgs.Empty)
        m.Close()
    End Sub

    ' the day view's event block whose text holds text
    Function Block(text As String) As Control
        Return CType(C(Frm("Form_Terminkalender"), "pan_Uhrzeiten"), Control).Controls.Cast(Of Control)().FirstOrDefault(Function(x) TypeOf x Is Label AndAlso x.Text.Contains(text))
    End Function

    ' the year overview's tooltip (its event marks) on a day
    Function Tip(day As Date) As String
        Return CType(C(Frm("Form_Jahresübersicht"), "tt_Kalender"), ToolTip).GetToolTip(Tagged(Frm("Form_Jahresübersicht"), day)).Replace(vbCrLf, "|")
    End Function

    ' the label under root with this text
    Function Named(root As Control, text As String) As Control
        For Each x As Control In root.Controls
            If TypeOf x Is Label AndAlso x.Text = text Then Return x
            Dim inner = Named(x, text)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    ' the control under root whose Tag is tag
    Function Tagged(root As Control, tag As Object) As Control
        For Each c As Control In root.Controls
            If tag.Equals(c.Tag) Then Return c
            Dim inner = Tagged(c, tag)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function


    Private Sub Done()
        Say("END")
        Console.Out.Flush()
        Environment.Exit(0)
    End Sub

    Private Sub Steps_Tick(sender As Object, e As EventArgs) Handles Steps.Tick
        If Application.OpenForms.Cast(Of Form)().Any(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso f.Visible) Then Return
        If Todo.Count = 0 OrElse Busy Then Return
        Dim s = Todo.Dequeue()
        Busy = True
        ' Posted, not run inside the tick: a step that opens a dialog must leave this timer free for the next one.
        Frm("Form_Schreibtisch").BeginInvoke(Sub()
                                                 Try
                                                     ' a dialog the step opens lets the next step run once it is up
                                                     BeginInvokeDone()
                                                     s()
                                                 Catch ex As Exception
                                                     Say("ERR " & ex.ToString().Replace(vbLf, "|"))
                                                 End Try
                                             End Sub)
    End Sub

    ' Busy ends when the posted step has started and the message loop (the dialog's, if it opened one) idles again.
    Private Sub BeginInvokeDone()
        Dim h As EventHandler = Nothing
        h = Sub()
                RemoveHandler Application.Idle, h
                Busy = False
            End Sub
        AddHandler Application.Idle, h
    End Sub

    Function Frm(name As String) As Form
        Dim forms = S1.GetType("Seite_1.My.MyProject").GetProperty("Forms", BF).GetValue(Nothing)
        Return forms.GetType().GetProperty(name, BF).GetValue(forms)
    End Function

    Function C(owner As Object, name As String) As Object
        Return owner.GetType().GetProperty(name, BF).GetValue(owner)
    End Function

    Sub Raise(ctl As Object, method As String, arg As Object)
        ctl.GetType().GetMethod(method, BF, Nothing, {arg.GetType()}, Nothing).Invoke(ctl, {arg})
    End Sub

    Sub Say(text As String)
        Console.WriteLine("J13 " & text)
    End Sub
End Module

' Issue 13's jobs from the program's start (Issue13Jobs plays the user); each plan runs once in a fresh install folder.
Public Class Issue13Tests
    Private Shared ReadOnly Runs As New Dictionary(Of String, String())
    Private Shared ReadOnly Folders As New Dictionary(Of String, String)

    Private Shared Function Run(plan As String) As String()
        SyncLock Runs
            If Not Runs.ContainsKey(plan) Then
                Dim install = Path.Combine(Path.GetTempPath(), "s1-i13-" & Guid.NewGuid().ToString("N")) & "/"
                Dim psi As New Diagnostics.ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Seite1.Tests.exe") & """") With {
                    .UseShellExecute = False, .RedirectStandardOutput = True}
                psi.EnvironmentVariables("S1_InstallPath") = install
                psi.EnvironmentVariables("MONO_IOMAP") = "all"
                psi.EnvironmentVariables("S1_TestJob") = "Seite1.Tests.Issue13Jobs"
                psi.EnvironmentVariables("S1_TestPlan") = plan
                Using p = Diagnostics.Process.Start(psi)
                    Dim output = p.StandardOutput.ReadToEndAsync()
                    If Not p.WaitForExit(180000) Then p.Kill()
                    Runs(plan) = output.Result.Split({ChrW(10)}, StringSplitOptions.RemoveEmptyEntries)
                End Using
                Folders(plan) = install
            End If
            Return Runs(plan)
        End SyncLock
    End Function

    ' rows of a query on the plan's database, each as "a|b|c"
    Private Shared Function Rows(plan As String, sql As String) As String()
        Using con As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Folders(plan) & "Userdata/Datenbank/Seite-1.ecc")
            con.Open()
            Using cmd As New Mono.Data.Sqlite.SqliteCommand(sql, con), r = cmd.ExecuteReader()
                Dim result As New List(Of String)
                While r.Read()
                    result.Add(String.Join("|", Enumerable.Range(0, r.FieldCount).Select(Function(i) If(TypeOf r.GetValue(i) Is Date, CDate(r.GetValue(i)).ToString("yyyy-MM-dd HH:mm:ss"), r.GetValue(i).ToString()))))
                End While
                Return result.ToArray()
            End Using
        End Using
    End Function

    <Fact>
    Public Sub Calendar_CreatedEditedAndDeleted()
        Dim seen = Run("KalenderBearbeiten")
        Assert.Contains("J13 CAL 1", seen)
        Assert.Contains("J13 EDIT Romanzeit 1995", seen)
        Assert.Contains("J13 TITLE Jahresübersicht des Kalenders 'Romanzeit II'", seen)
        Assert.Contains(seen, Function(l) l.StartsWith("BOX Der Kalender 'Romanzeit II' mit:||   2 Ereignis(sen)|"))
        Assert.Contains("J13 AFTER False 1", seen)
        Assert.Equal({"1"}, Rows("KalenderBearbeiten", "select T04_Filter from T04_Kalender"))
        Assert.Equal({"1|1"}, Rows("KalenderBearbeiten", "select distinct T05_Filter, (select min(T06_Filter) from T06_Wiederholung) from T05_Ereignis"))
    End Sub

    <Fact>
    Public Sub YearOverview_MarksTheEventsDays_InEachYear()
        Dim seen = Run("Jahr")
        Assert.Equal({"J13 YEAR ", "J13 YEAR 14:00-14:30  Treffen am Hafen|/"}, seen.Where(Function(l) l.StartsWith("J13 YEAR")))
    End Sub

    <Fact>
    Public Sub DayView_SavesItsText_AndShowsTheDaysEvent()
        Dim seen = Run("Ereignis")
        Assert.Contains("J13 TAG Regen in der Stadt", seen)
        Assert.Contains("J13 BLOCK 14:00  -  14:30|Treffen am Hafen|Beteiligte: Anna Berg, Bert Klee, 0 Titelei (Vorschaltseiten)", seen)
        Assert.Equal({"1990-03-05 00:00:00|Regen in der Stadt"}, Rows("Ereignis", "select T43_Datum, T43_BeschreibungNeu from T43_Kalendertag"))
    End Sub

    <Fact>
    Public Sub EventEditor_CreatesEditsAndDeletes_WithParticipantsAndChapters()
        Dim seen = Run("Ereignis")
        Assert.DoesNotContain(seen, Function(l) l.StartsWith("J13 ERR"))
        Assert.Equal({"1|Treffen am Hafen|3|1990-03-05 14:00:00|1990-03-07 14:30:00|0", "2|Training|1|1990-03-05 10:00:00|1990-03-05 10:30:00|1"},
                     Rows("Ereignis", "select T05_ID, T05_Beschreibung, T05_Dauer, T05_DatumVon, T05_DatumBis, T05_Filter from T05_Ereignis"))
        Assert.Equal({"1|1", "1|2", "3|1"}, Rows("Ereignis", "select T48_Tabelle, T48_ReferenzID from T48_CrossRefEreignis where T48_EreignisRef = 1 order by 1, 2"))
        Assert.Equal({"1990-03-12 10:00:00|1", "1990-03-19 10:00:00|1", "1990-03-26 10:00:00|1", "1990-04-02 10:00:00|1"},
                     Rows("Ereignis", "select T06_Datum, T06_Filter from T06_Wiederholung where T06_EreignisRef = 2"))
        Assert.Contains("BOX Möchtest Du das Ursprungs-Ereignis und ALLE Wiederholungen löschen (=JA) oder|nur DIESE eine Terminwiederholung (=Nein) ?", seen)
        Assert.Contains("J13 AFTERDELETE True", seen)
    End Sub

    <Fact>
    Public Sub Timeline_ListsTheParticipants_AndOpensTheirStorylineAndCard()
        Dim seen = Run("Zeitstrahl")
        Assert.Contains("J13 ZEITSTRAHL True Zeitstrahl des Kalenders 'Romanzeit'", seen)
        Assert.Contains("J13 ANNA Anna Berg", seen)
        Assert.Equal(2, seen.Count(Function(l) l = "J13 HANDLUNGSSTRANG True Handlungsstrang"))
        Assert.Contains("J13 KARTE True Bert Klee", seen)
    End Sub

    ' daily, monthly, every 10 days ending after 3 dates; yearly without end up to the calendar's last year
    <Fact>
    Public Sub Series_DatesFollowTheirInterval_AndEndAfterNTimesOrAtTheCalendarsEnd()
        Run("Serien")
        Assert.Equal({"2|1990-03-06,1990-03-07", "3|1990-04-05,1990-05-05", "4|1991-03-05,1992-03-05,1993-03-05,1994-03-05,1995-03-05", "5|1990-03-15,1990-03-25"},
                     Rows("Serien", "select T06_EreignisRef, group_concat(substr(T06_Datum, 1, 10)) from T06_Wiederholung group by 1"))
        Assert.Equal({"1|3", "3|3", "4|-1", "20|3"}, Rows("Serien", "select T05_Interval, T05_LoopCount from T05_Ereignis where T05_Looped = 1"))
    End Sub

    ' stored as entered; the day view draws it with the least height from its start
    <Fact>
    Public Sub EventEndingBeforeItsStart_IsShownAsAShortBlock()
        Dim seen = Run("Serien")
        Assert.Contains("J13 BLOCK 15 16:00  -  15:30|Verkehrt", seen)
        Assert.Equal({"1990-03-05 16:00:00|1990-03-05 15:30:00"}, Rows("Serien", "select T05_DatumVon, T05_DatumBis from T05_Ereignis where T05_Beschreibung = 'Verkehrt'"))
    End Sub
End Class
