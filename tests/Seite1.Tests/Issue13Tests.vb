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
                         Shot("kalender")
                         C(k, "btn_Save_Kalender").PerformClick()
                     End Sub)
        Todo.Enqueue(Sub()
                         Say("CAL " & C(desk, "t_CAL_ID").Text)
                         Shot("jahr")
                     End Sub)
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
                         Shot("ereignis-neu")
                         Raise(C(f, "btn_Save_Ereignis"), "OnClick", EventArgs.Empty)
                     End Sub)
        Todo.Enqueue(Sub() Return) ' the editor's dialog loop ends
    End Sub

    Public Sub Ereignis()
        KalenderAnlegen()
        EreignisAnlegen()
        ' day view context "Neues Ereignis" on 10:00: weekly, ends after 5 times
        Todo.Enqueue(Sub() Menu(Frm("Form_Terminkalender"), "cm_Termine", C(Frm("Form_Terminkalender"), "pan_Uhrzeiten").Controls("ZR10"), "tsbtn_Create_Ereignis"))
        Todo.Enqueue(Sub()
                         Dim f = Frm("Form_Ereignis")
                         C(f, "t_Ereignis").Text = "Training"
                         C(f, "ch_Loop").Checked = True
                         C(f, "rb_wöchentlich").Checked = True
                         C(f, "rb_EndeNach").Checked = True
                         C(f, "nud_LoopCt").Value = 5
                         Shot("ereignis-loop")
                         Raise(C(f, "btn_Save_Ereignis"), "OnClick", EventArgs.Empty)
                     End Sub)
        Todo.Enqueue(Sub() Return)
        ' the 14:00 event opened from its block: now multi-day to 7.3.
        Todo.Enqueue(Sub() Raise(Block("Hafen"), "OnClick", EventArgs.Empty))
        Todo.Enqueue(Sub()
                         Dim f = Frm("Form_Ereignis")
                         C(f, "rb_mehrtägig").Checked = True
                         C(f, "dt_EndDatum").Value = New Date(1990, 3, 7)
                         Shot("ereignis-edit")
                         Raise(C(f, "btn_Save_Ereignis"), "OnClick", EventArgs.Empty)
                     End Sub)
        Todo.Enqueue(Sub() Return)
        Todo.Enqueue(Sub()
                         Shot("tag")
                         Raise(Tagged(Frm("Form_Jahresübersicht"), New Date(1990, 3, 19)), "OnClick", EventArgs.Empty)
                     End Sub)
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
                         Shot("jahr-1991")
                         YearButton("Jahr_1990")
                     End Sub)
        Todo.Enqueue(Sub() Return)
        Todo.Enqueue(Sub()
                         Say("YEAR " & Tip(New Date(1990, 3, 5)) & "/" & Tip(New Date(1990, 3, 6)))
                         Shot("jahr-1990")
                     End Sub)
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
                         Shot("zeitstrahl")
                         Dim anna = Named(z, "Anna Berg")
                         Say("ANNA " & If(anna Is Nothing, "-", anna.Text))
                         Menu(z, "cms_Beteiligte", anna, "tsmItem_Handlungsstrang")
                     End Sub)
        Todo.Enqueue(Sub()
                         Say("HANDLUNGSSTRANG " & Frm("Form_Handlungsstrang").Visible & " " & Frm("Form_Handlungsstrang").Text)
                         Shot("handlungsstrang")
                         Frm("Form_Handlungsstrang").Hide()
                         Menu(Frm("Form_Zeitstrahl"), "cms_Beteiligte", Named(Frm("Form_Zeitstrahl"), "Bert Klee"), "tsmItem_Karteikarte")
                     End Sub)
        Todo.Enqueue(Sub()
                         Say("KARTE " & Frm("Form_Charaktere").Visible & " " & C(Frm("Form_Charaktere"), "t_Name").Text)
                         Raise(C(Frm("Form_Charaktere"), "btn_Handlungsstrang"), "OnClick", EventArgs.Empty)
                     End Sub)
        Todo.Enqueue(Sub()
                         Say("HANDLUNGSSTRANG " & Frm("Form_Handlungsstrang").Visible & " " & Frm("Form_Handlungsstrang").Text)
                         Shot("handlungsstrang2")
                     End Sub)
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

    Function Call1(moduleName As String, method As String, ParamArray args() As Object) As Object
        Return S1.GetType("Seite_1." & moduleName).GetMethods(BF).First(Function(m) m.Name = method AndAlso m.GetParameters().Length = args.Length).Invoke(Nothing, args)
    End Function

    Sub Raise(ctl As Object, method As String, arg As Object)
        ctl.GetType().GetMethod(method, BF, Nothing, {arg.GetType()}, Nothing).Invoke(ctl, {arg})
    End Sub

    Sub Say(text As String)
        Console.WriteLine("J13 " & text)
    End Sub

    Sub Shot(name As String)
        Dim dir = Environment.GetEnvironmentVariable("S1_Shots")
        If dir Is Nothing Then Return
        Application.DoEvents()
        Process.Start("import", "-window root " & dir & "issue13-" & name & ".png").WaitForExit()
    End Sub
End Module
