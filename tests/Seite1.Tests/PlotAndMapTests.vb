Imports System.Diagnostics
Imports System.Drawing
Imports System.Reflection
Imports Mono.Data.Sqlite

' The user of the plot and map jobs (Driver.vb runs it at the desk with S1_DRIVER_JOB=PlotAndMapJobs,
' S1_PlotOrMap=Plot|Karte): a new project is made and opened through its dialogs, then the plot designer or the maps
' are used through the forms' own controls and handlers; it reports on stdout.
Public Module PlotAndMapJobs
    Private WithEvents Dialogs As New Timer With {.Interval = 100}
    Private Const BF = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static
    Private ReadOnly S1 As Assembly = AppDomain.CurrentDomain.GetAssemblies().First(Function(a) a.GetName().Name = "Seite1")

    Public Sub Run()
        Dialogs.Start()
        Dim desk = Frm("Form_Schreibtisch")
        C(desk, "t_PRJ_ID").Text = "0"   ' what "Projekt schließen" leaves; the designer leaves it empty
        Raise(C(desk, "pic_New_Projekt"), "OnClick", EventArgs.Empty)
        Raise(C(desk, "pic_Open_Projekt"), "OnClick", EventArgs.Empty)
        Try
            GetType(PlotAndMapJobs).GetMethod(Environment.GetEnvironmentVariable("S1_PlotOrMap"), BF).Invoke(Nothing, {desk})
        Catch ex As TargetInvocationException
            Say("ERR " & ex.InnerException.Message)
        End Try
        ' Under Mono the desk stays disabled after "Projektauswahl" and the chapter manager (not this issue's), and a
        ' disabled form ignores Close: enabled again, it is closed once Driver's Close has come and gone.
        desk.Enabled = True
        Later(AddressOf desk.Close)
    End Sub

    Private Sub Plot(desk As Form)
        Raise(C(desk, "pic_Plotmaker"), "OnClick", EventArgs.Empty)
        Dim pm = Frm("Form_Plotmaker")
        Say("TABS " & C(pm, "Tab_Plotboards").TabPages.Count)
        C(pm, "btn_Create_Plotkarte").PerformClick()
        Dim tab As TabPage = C(pm, "Tab_Plotboards").TabPages(0)
        Dim card = tab.Controls("Karte-1"), title = card.Controls(0)
        Dim bg As Panel = tab.Controls("pan_BGScroll1")
        ' drag by the title into the third column: the mouse goes where Get_SpaltenPanel sees that column
        Dim drag = Sub(t As Control)
                       Go(pm, "Handle_KartenTitel_MouseEnter", t, EventArgs.Empty)
                       Go(pm, "Handle_KartenTitel_MouseDown", t, Mouse(MouseButtons.Left))
                       Cursor.Position = New Point(pm.Left + 8 + 250 + bg.Controls("Spaltenpanel-3").Left + 125, pm.Top + 30 + 36 + 150)
                       Go(pm, "Handle_KartenTitel_MouseMove", t, Mouse(MouseButtons.Left))
                       Go(pm, "Handle_KartenTitel_MouseUp", t, Mouse(MouseButtons.Left))
                   End Sub
        drag(title)
        Say("MOVED " & card.Parent.Name)
        ' title (context menu), colour 3, text, column title, save
        Go(pm, "Handle_KartenTitel_MouseDown", title, Mouse(MouseButtons.Right))
        C(pm, "tsmItem_TitelÄndern").PerformClick()
        C(pm, "t_Kartentitel").Text = "Mentor"
        Raise(C(pm, "t_Kartentitel"), "OnKeyPress", New KeyPressEventArgs(ChrW(13)))
        C(pm, "tsmItem_Color3").PerformClick()
        card.Controls(1).Text = "Held trifft Mentor"
        bg.Controls("Spaltenpanel-3").Controls("Spaltentitel-3").Text = "Akt Drei"
        C(pm, "btn_SavePlotboards").PerformClick()
        C(pm, "btn_OK").PerformClick()
        ' reopened
        Raise(C(desk, "pic_Plotmaker"), "OnClick", EventArgs.Empty)
        pm = Frm("Form_Plotmaker")
        bg = C(pm, "Tab_Plotboards").TabPages(0).Controls("pan_BGScroll1")
        For Each k In bg.Controls.Find("Karte1", True)
            Say("CARD " & k.Parent.Parent.Controls(1).Text & "|" & k.Controls(0).Text & "|" & k.Controls(1).Text & "|" &
                (k.Controls(0).BackColor.ToArgb() = S1.GetType("Seite_1.S1_Definitions").GetField("Col_Plot3").GetValue(Nothing).ToArgb()))
        Next
        ' trial version: no second board, no column beyond ten
        Say("CREATE " & C(pm, "tsm_Item_Create").Enabled)
        pm.GetType().GetMethod("tsm_Item_Create_Click", BF).Invoke(pm, {Nothing, EventArgs.Empty})
        Go(pm, "Handle_SpaltenPanel_MouseDown", bg.Controls("Spaltenpanel-5"), Mouse(MouseButtons.Right))
        C(pm, "tms_Create_Spalte").PerformClick()
        C(pm, "cms_Spalte").Close()
        Say("BOARDS " & C(pm, "Tab_Plotboards").TabPages.Count & " COLUMNS " & bg.Controls.Count)
        ' a long column: four new cards dragged under the first; a click on the lowest card leaves it where it is
        For i = 1 To 4
            C(pm, "btn_Create_Plotkarte").PerformClick()
            drag(C(pm, "Tab_Plotboards").TabPages(0).Controls("Karte-1").Controls(0))
        Next
        Dim low As Control = bg.Controls("Spaltenpanel-3").Controls("Scrollpanel-3").Controls.Cast(Of Control)().OrderBy(Function(k) k.Top).Last()
        Dim lowTop = low.Top
        Go(pm, "Handle_KartenPanel_MouseDown", low, Mouse(MouseButtons.Left, New Point(100, 60)))
        Go(pm, "Handle_KartenPanel_MouseUp", low, Mouse(MouseButtons.Left, New Point(100, 60)))
        Say("CLICKED " & lowTop & " " & low.Top)
        C(pm, "btn_OK").PerformClick()
    End Sub

    Private Sub Karte(desk As Form)
        Raise(C(desk, "pic_Plans"), "OnClick", EventArgs.Empty)
        Dim fk = Frm("Form_Karte")
        C(fk, "tsmItem_New_MapMarker").PerformClick()
        C(fk, "tsmItem_New_Plan").PerformClick()
        C(fk, "tsmItem_New_Plan").PerformClick()   ' the second picture dialog is cancelled
        Dim pan As Panel = C(fk, "tab_Karten").TabPages(0).Controls("pan_Karte0")
        C(fk, "tsmItem_New_MapMarker").PerformClick()
        Dim mm As Panel = pan.Controls("MMPanel_1")
        Go(fk, "Handle_MapMarkerText_MouseUp", mm.Controls("Textlabel"), Mouse(MouseButtons.Left))
        Dim tb = mm.Controls.OfType(Of TextBox)().First()
        tb.Text = "Hafen"
        Raise(tb, "OnKeyUp", New KeyEventArgs(Keys.Escape))
        Go(fk, "Handle_MMPanel_MouseDown", mm, Mouse(MouseButtons.Right))
        C(fk, "BGItem_Pergament").PerformClick()
        ' a distance line (2 clicks) and a route (3 clicks), whose start becomes an arrow
        C(fk, "tsmItem_New_Distanz").PerformClick()
        For Each p In {New Point(100, 100), New Point(400, 150)} : Go(fk, "Handle_KartenPanel_MouseUp", pan, Mouse(MouseButtons.Left, p)) : Next
        C(fk, "tsmItem_New_Wegstrecke").PerformClick()
        For Each p In {New Point(500, 300), New Point(600, 350), New Point(700, 300)} : Go(fk, "Handle_KartenPanel_MouseUp", pan, Mouse(MouseButtons.Left, p)) : Next
        C(fk, "tsmItem_New_Wegstrecke").PerformClick()
        Go(fk, "Handle_KartenPanel_MouseUp", pan, Mouse(MouseButtons.Right, New Point(502, 301)))
        C(fk, "PfeilToolStripMenuItem").PerformClick()
        C(fk, "btn_Save_Karte").PerformClick()
        ' the marker is picked up in its middle and dropped at (600, 300) of the map, then saved
        Cursor.Position = mm.PointToScreen(New Point(80, 30))
        Go(fk, "Handle_MMPanel_MouseMove", mm, Mouse(MouseButtons.None))
        Go(fk, "Handle_MMPanel_MouseDown", mm, Mouse(MouseButtons.Left, New Point(20, 20)))
        Cursor.Position = pan.PointToScreen(New Point(620, 320))
        Go(fk, "Handle_MMForm_MouseUp", C(fk, "MMForm"), Mouse(MouseButtons.Left))
        C(fk, "btn_Save_Karte").PerformClick()
        C(fk, "btn_Save_Karte").PerformClick()   ' saved once more: lines and points are kept, not made anew
        C(fk, "btn_OK").PerformClick()
        ' reopened, then the plan deleted
        Raise(C(desk, "pic_Plans"), "OnClick", EventArgs.Empty)
        fk = Frm("Form_Karte")
        mm = C(fk, "tab_Karten").TabPages(0).Controls("pan_Karte0").Controls("MMPanel_1")
        Say("MARKER " & mm.Controls("Textlabel").Text & "|" & mm.Left & "|" & mm.Top & "|" & mm.BackgroundImage?.Tag?.ToString())
        ' the only marker deleted and a new one made; the map panned down and a route ended with Escape
        pan = C(fk, "tab_Karten").TabPages(0).Controls("pan_Karte0")
        Go(fk, "Handle_MMPanel_MouseDown", mm, Mouse(MouseButtons.Right))
        C(fk, "tsmItem_Löschen").PerformClick()
        C(fk, "tsmItem_New_MapMarker").PerformClick()
        Say("MARKERS " & String.Join(",", pan.Controls.OfType(Of Panel)().Select(Function(m) m.Controls("Textlabel").Text)))
        fk.Cursor = Cursors.NoMoveVert
        Go(fk, "Handle_KartenPanel_MouseDown", pan, Mouse(MouseButtons.Left, New Point(300, 300)))
        Go(fk, "Handle_KartenPanel_MouseMove", pan, Mouse(MouseButtons.Left, New Point(300, 200)))
        Go(fk, "Handle_KartenPanel_MouseUp", pan, Mouse(MouseButtons.Left, New Point(300, 200)))
        Dim plan = C(fk, "tab_Karten").TabPages(0).Tag
        Say("OFFSET " & plan.GetType().GetField("MapOfsY").GetValue(plan).ToString())
        C(fk, "tsmItem_New_Wegstrecke").PerformClick()
        For Each p In {New Point(500, 300), New Point(600, 350)} : Go(fk, "Handle_KartenPanel_MouseUp", pan, Mouse(MouseButtons.Left, p)) : Next
        Go(fk, "Form_KeyPress", fk, New KeyPressEventArgs(ChrW(27)))
        ' a second plan, deleted: the first one's changes are saved on the way
        C(fk, "tsmItem_New_Plan").PerformClick()
        C(fk, "tab_Karten").SelectedIndex = 1
        C(fk, "btn_Delete_Plan").PerformClick()
        Say("PLANS " & C(fk, "tab_Karten").TabPages.Count)
        C(fk, "tab_Karten").SelectedIndex = 0
        C(fk, "btn_Delete_Plan").PerformClick()
        Say("PLANS " & C(fk, "tab_Karten").TabPages.Count)
        C(fk, "btn_OK").PerformClick()
    End Sub

    ' the program's own dialogs and message boxes (first button), answered as the user would, each from a timer of
    ' its own: a timer waits while its dialog runs
    Private ReadOnly Answered As New HashSet(Of Form)
    Private Pictures As Integer
    Private Sub Dialogs_Tick(sender As Object, e As EventArgs) Handles Dialogs.Tick
        Answered.RemoveWhere(Function(f) Not f.Visible)
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Visible AndAlso Not Answered.Contains(x)).ToArray()
            If {"MessageBoxForm", "Form_NeuesProjekt", "Form_Projektauswahl", "Form_Kapitelmanager", "Form_PlotmakerHinweise", "DialogForm"}.Contains(f.GetType().Name) Then Answered.Add(f) : Later(Sub() Answer(f))
        Next
    End Sub

    Private Sub Answer(f As Form)
        Select Case f.GetType().Name
            Case "MessageBoxForm"
                If f.Tag IsNot Nothing Then Return
                f.Tag = "answered" : Say("BOX " & C(f, "msgbox_text").ToString()) : f.Controls.OfType(Of Button)().First().PerformClick()
            Case "Form_NeuesProjekt"
                C(f, "t_Projekttitel").Text = "Roman" : C(f, "btn_SaveNewProjekt").PerformClick()
            Case "Form_Projektauswahl"
                Raise(C(f, "dgv_Projektliste"), "OnCellMouseUp", New DataGridViewCellMouseEventArgs(1, 0, 5, 5, Mouse(MouseButtons.Left)))
                C(f, "btn_OK").PerformClick()
            Case "DialogForm"
                Dim ofd = C(Frm("Form_Karte"), "ofd_Karte")
                Pictures += 1
                If Pictures = 2 Then C(ofd, "cancelButton").PerformClick() : Return
                C(ofd, "fileNameComboBox").Text = Environment.GetEnvironmentVariable("S1_MapPicture")
                C(ofd, "openSaveButton").PerformClick()
                Answered.Remove(f)   ' the same dialog comes again for the next plan
            Case Else
                Say("DIALOG " & f.Name) : C(f, "btn_OK").PerformClick()
        End Select
    End Sub

    Private Sub Later(a As Action)
        Dim once As New Timer With {.Interval = 50}
        AddHandler once.Tick, Sub()
                                  once.Stop()
                                  a()
                              End Sub
        once.Start()
    End Sub

    Private Function Mouse(b As MouseButtons, Optional p As Point = Nothing) As MouseEventArgs
        Return New MouseEventArgs(b, 1, p.X, p.Y, 0)
    End Function

    Private Sub Go(f As Object, handler As String, ParamArray args() As Object)
        f.GetType().GetMethod(handler, BF).Invoke(f, args)
    End Sub

    Private Sub Raise(ctl As Object, onEvent As String, e As EventArgs)
        ctl.GetType().GetMethod(onEvent, BF, Nothing, {e.GetType()}, Nothing).Invoke(ctl, {e})
    End Sub

    Private Sub Say(s As String)
        Console.WriteLine(s.Replace(vbCrLf, "|").Replace(vbLf, "|"))
    End Sub

    Private Function Frm(name As String) As Form
        Dim forms = S1.GetType("Seite_1.My.MyProject").GetProperty("Forms", BF).GetValue(Nothing)
        Return forms.GetType().GetProperty(name, BF).GetValue(forms)
    End Function

    Private Function C(owner As Object, name As String) As Object
        Dim t = owner.GetType()
        Dim p = t.GetProperty(name, BF)
        If p IsNot Nothing Then Return p.GetValue(owner)
        While t.GetField(name, BF) Is Nothing
            t = t.BaseType
        End While
        Return t.GetField(name, BF).GetValue(owner)
    End Function
End Module

' The jobs run from the program's start in a fresh install folder; each test reads what the user saw and the database.
Public Class PlotAndMapTests
    Implements IDisposable
    Private ReadOnly Install As String = Path.Combine(Path.GetTempPath(), "s1-plotmap-" & Guid.NewGuid().ToString("N")) & "/"

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Install, True)
    End Sub

    Private Function RunJob(job As String) As String()
        Dim psi As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Seite1.Tests.exe") & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        For Each v In {"S1_InstallPath=" & Install, "MONO_IOMAP=all", "S1_DRIVER_JOB=PlotAndMapJobs", "S1_PlotOrMap=" & job, "S1_MapPicture=" & Install & "Insel.png"}
            psi.EnvironmentVariables(v.Split("="c)(0)) = v.Substring(v.IndexOf("="c) + 1)
        Next
        ' the graphics the Updater brings, and the user's map picture
        Directory.CreateDirectory(Install & "System/Graphics")
        For Each f In {"Parkplatz", "Anfasser", "Logo_komplett_trans", "../../Insel"}
            Using b As New Bitmap(400, 300)
                b.Save(Install & "System/Graphics/" & f & ".png")
            End Using
        Next
        Using p = Process.Start(psi)
            Dim output = p.StandardOutput.ReadToEndAsync()
            If Not p.WaitForExit(180000) Then p.Kill()
            Return output.Result.Split({ChrW(10)}, StringSplitOptions.RemoveEmptyEntries)
        End Using
    End Function

    Private Function Rows(sql As String) As List(Of String)
        Dim r As New List(Of String)
        Using con As New SqliteConnection("Data Source=" & Install & "Userdata/Datenbank/Seite-1.ecc"), cmd As New SqliteCommand(sql, con)
            con.Open()
            Using rd = cmd.ExecuteReader()
                While rd.Read()
                    r.Add(String.Join("|", Enumerable.Range(0, rd.FieldCount).Select(Function(i) rd.GetValue(i).ToString())))
                End While
            End Using
        End Using
        Return r
    End Function

    <Fact>
    Public Sub PlotDesigner_CardMovedTitledColouredSaved_IsFoundAgain_AndTrialLimitsHold()
        Dim seen = RunJob("Plot")

        Assert.Contains("BOX Es wurden 3 Plotboards mit jeweils 12 Spalten angelegt", seen)
        Assert.Contains("DIALOG Form_PlotmakerHinweise", seen)
        Assert.Contains("MOVED Scrollpanel-3", seen)
        Assert.Contains("CARD Akt Drei|  Mentor|Held trifft Mentor|True", seen)
        Assert.Equal({"Akt Drei|  Mentor|Held trifft Mentor", "Akt Drei|  NEUE KARTE|", "Akt Drei|  NEUE KARTE|", "Akt Drei|  NEUE KARTE|", "Akt Drei|  NEUE KARTE|"}, Rows("Select T46_Bezeichnung, T47_Bezeichnung, T47_Text from T47_Plotkarte join T46_Plotspalte on T46_ID = T47_SpalteRef"))
        ' trial: "add board" is off and refuses, the eleven columns a board starts with admit no more
        Assert.Contains("CREATE False", seen)
        Assert.Contains("BOX Mehr als ein Plot-Board ist mit der Testversion nicht möglich!", seen)
        Assert.Contains("BOX Mehr als 10 Plot-Spalten sind mit der Testversion nicht möglich!", seen)
        Assert.Contains("BOARDS 3 COLUMNS 11", seen)
        Assert.Contains("CLICKED 510 510", seen)
        Assert.Equal("EXIT", seen.Last())
    End Sub

    <Fact>
    Public Sub Map_PictureMarkerLines_SavedReopenedAndDeleted_MovedMarkerKeepsPlaceAndTexture()
        Dim seen = RunJob("Karte")

        Assert.Contains("BOX Es wurde noch kein Kartenbild hinterlegt!", seen)
        Assert.Equal({"Insel|00001_Insel.png|1", "Insel|00002_Insel.png|1"}, Rows("Select T51_Mapname, T51_Filename, T51_Filter from T51_Map"))
        Assert.True(File.Exists(Install & "Userdata/Karten/00001_Insel.png"))
        ' distance line: straight start; route: ring start, turned into an arrow; both end in an arrow
        Assert.Equal({"0|1|2", "1|1|3", "3|1|2"}, Rows("Select T53_StartTyp, T53_EndTyp, count(T54_ID) from T53_MapLine join T54_MapLinePoint on T54_MapLineRef = T53_ID where T53_Filter = 0 group by T53_ID"))
        Assert.Contains("MARKER Hafen|600|300|Pergament", seen)
        ' after the only marker was deleted a new one is made; on the map panned by 100, the new marker and the route
        ' ended with Escape keep their places on the map; deleting the second plan saved them first
        Assert.Contains("MARKERS Textfeld", seen)
        Assert.Contains("OFFSET -100", seen)
        Assert.Equal({"Hafen|600|300|Pergament|1", "Textfeld|20|40||0"}, Rows("Select T52_Text, T52_PosX, T52_PosY, T52_Filename, T52_Filter from T52_MapMarker"))
        Assert.Equal({"500|400", "600|450"}, Rows("Select T54_PosX, T54_PosY from T54_MapLinePoint where T54_MapLineRef = 3"))
        Assert.Contains("BOX Du hast die Daten mindestens eines Plans verändert. Sollen diese Änderungen gespeichert werden ?", seen)
        Assert.Contains("PLANS 1", seen)
        Assert.Contains("BOX Möchtest Du den aktiven Plan wirklich löschen?", seen)
        Assert.Contains("PLANS 0", seen)
        Assert.Equal("EXIT", seen.Last())
    End Sub
End Class
