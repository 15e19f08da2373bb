Imports System.Diagnostics
Imports System.Drawing
Imports System.Reflection
Imports Mono.Data.Sqlite

' The user of the desk jobs (Driver.vb calls Run with S1_DRIVER_JOB=DeskJobs; S1_DeskPlan names the plan):
' it works through the desk's own menu items, handlers and modules and reports "SEEN ..." lines.
Public Module DeskJobs
    Private Const BF = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static
    Private S1 As Assembly = Assembly.LoadFrom(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Seite1.exe"))
    Private Desk As Form

    Private WithEvents Answer As New Timer With {.Interval = 100}
    Private KapDone As Boolean

    Public Sub Run()
        Desk = F("Form_Schreibtisch")
        Answer.Start()
        GetType(DeskJobs).GetMethod(Environment.GetEnvironmentVariable("S1_DeskPlan")).Invoke(Nothing, Nothing)
    End Sub

    ' Driver.vb's timer is busy while Run works: message boxes opened now are answered here, the same way.
    Private Sub Answer_Tick(sender As Object, e As EventArgs) Handles Answer.Tick
        For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso f.Visible AndAlso f.Tag Is Nothing).ToArray()
            box.Tag = "answered"
            Console.WriteLine("BOX " & CStr(box.GetType().GetField("msgbox_text", BF).GetValue(box)).Replace(vbCrLf, "|").Replace(vbLf, "|"))
            box.Controls.OfType(Of Button)().First().PerformClick()
        Next
        ' the chapter dialog of a new chapter: a title, then its OK
        Dim kap = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Name = "Form_Kapitel" AndAlso f.Visible)
        If kap IsNot Nothing AndAlso Not KapDone Then
            KapDone = True
            P(kap, "t_KapitelTitel").Text = "Der Anfang"
            P(kap, "btn_Save_KapitelData").PerformClick()
        End If
    End Sub

    Private Function F(name As String) As Form
        Dim forms = S1.GetType("Seite_1.My.MyProject").GetProperty("Forms", BF).GetValue(Nothing)
        Return forms.GetType().GetProperty(name, BF).GetValue(forms)
    End Function
    Private Function P(o As Object, name As String) As Object
        Dim pr = o.GetType().GetProperty(name, BF)
        Return If(pr IsNot Nothing, pr.GetValue(o), o.GetType().GetField(name, BF).GetValue(o))
    End Function
    Private Function Call1(o As Object, name As String, ParamArray args As Object()) As Object
        Dim t = If(TypeOf o Is String, S1.GetType("Seite_1." & CStr(o)), o.GetType())
        Return t.GetMethod(name, BF).Invoke(If(TypeOf o Is String, Nothing, o), args)
    End Function
    Private Sub Click(c As Object)
        If TypeOf c Is ToolStripItem Then CType(c, ToolStripItem).PerformClick() Else Call1(c, "OnClick", EventArgs.Empty)
        Application.DoEvents()
    End Sub
    Private Function Notes() As Panel()
        Return Desk.Controls.OfType(Of Panel)().Where(Function(c) c.Name = "Notiz" AndAlso Not c.IsDisposed).ToArray()
    End Function
    Private Sub Say(s As String)
        Console.WriteLine("SEEN " & s)
    End Sub
    Private Function Mouse(b As MouseButtons) As MouseEventArgs
        Return New MouseEventArgs(b, 1, 20, 5, 0)
    End Function

    ' New note, text, priority, more text, move, hide and show; a second note deleted.
    Public Sub NotesFirst()
        Click(P(Desk, "tsm_NeueNotiz"))
        Dim a = Notes().Last(), tb As TextBox = a.Controls("Notiztext")
        tb.Text = "Kapitel 3 umschreiben"
        Call1(Desk, "Handle_NotizPanel_MouseDown", a, Mouse(MouseButtons.Right))
        Click(P(Desk, "tsm_Prio_Hoch"))
        tb.AppendText("!")
        Desk.Cursor = Cursors.NoMove2D
        Call1(Desk, "Handle_VPanel_MouseDown", a, Mouse(MouseButtons.Left))
        Cursor.Position = Desk.PointToScreen(New Point(620, 305))
        Application.DoEvents()
        Call1(Desk, "Handle_NotizForm_MouseUp", P(Desk, "NotizForm"), Mouse(MouseButtons.Left))
        Click(P(Desk, "tsm_Ausblenden"))
        Say("HIDDEN " & a.Visible)
        Click(P(Desk, "tsm_Ausblenden"))
        Click(P(Desk, "tsm_NeueNotiz"))
        Dim b As TextBox = Notes().Last().Controls("Notiztext")
        b.Text = "weg damit"
        Call1(Desk, "Handle_Notiz_MouseDown", b, Mouse(MouseButtons.Right))
        Click(P(Desk, "tsm_Löschen"))
        Say("NOTES " & Notes().Where(Function(n) n.Visible).Count())
    End Sub

    ' After a restart: what the desk shows, then a second note, all notes deleted, notes hidden and shown again.
    Public Sub NotesAgain()
        Say("SHOWN " & String.Join("|", Notes().Select(Function(n) n.Controls("Notiztext").Text & "@" & n.Left & "," & n.Top & "#" & n.BackColor.Name)))
        Click(P(Desk, "tsm_NeueNotiz"))
        Click(P(Desk, "tsm_Delete_All"))
        Click(P(Desk, "tsm_Ausblenden"))
        Click(P(Desk, "tsm_Ausblenden"))
        Say("LEFT " & Notes().Count(Function(n) n.Visible))
    End Sub

    ' A project with a chapter (ticked in the chapter manager), a 7-day goal of 300 words, 13 words in the chapter, the
    ' manuscript saved; then the goal set anew.
    Public Sub Goal()
        Call1("S1_Projekt", "ClearProjektMaske")
        P(F("Form_NeuesProjekt"), "t_Projekttitel").Text = "Roman"
        Click(P(F("Form_NeuesProjekt"), "btn_SaveNewProjekt"))
        Call1("S1_Projekt", "Load_ProjektData", "1")
        Click(P(Desk, "pic_Schreibziel"))
        P(Desk, "nud_Woche").Value = 300D
        Click(P(Desk, "btn_OK"))
        ' the chapter manager, as the desk fills it: a new chapter, then chapter 1 opened
        Dim km = F("Form_Kapitelmanager"), dgv As DataGridView = P(km, "dgv_Kapitelliste")
        P(km, "t_PRJ_ID").Text = "1"
        Call1("S1_Kapitel", "Load_Kapitelliste", "1", dgv, CByte(0))
        Click(P(km, "btn_New_Kapitel"))
        ' chapter 1 ticked "Fertig" by a click in its cell, all ticked for export by a click on the "Export" header
        km.Show()
        Dim cell = dgv.GetCellDisplayRectangle(7, dgv.Rows.Cast(Of DataGridViewRow)().First(Function(r) CInt(r.Cells(1).Value) = 1).Index, False)
        MouseClick(dgv, cell.X + cell.Width \ 2, cell.Y + cell.Height \ 2)
        MouseClick(dgv, cell.Right + cell.Width \ 2, dgv.ColumnHeadersHeight \ 2)
        P(km, "rb_NurFertige").Checked = True
        Say("FERTIG " & P(km, "lbl_Ct_Kapitel").Text & "|" & String.Join(",", dgv.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CInt(r.Cells(7).Value) & "" & CInt(r.Cells(8).Value))))
        dgv.ClearSelection()
        dgv.Rows.Cast(Of DataGridViewRow)().First(Function(r) CInt(r.Cells(1).Value) = 1).Selected = True
        Click(P(km, "btn_Open_Kapitel"))
        Dim ms = F("Form_Manuskript")
        ' 13 words written in chapter 1 (its count as the chapter's save stores it), then the manuscript saved
        Call1("S1_Database", "SetDBTableValue1", "T02_Kapitel", 2L, "T02_AnzahlWorte", 13, False)
        Click(P(ms, "tsbtn_Save"))
        Say("GOAL " & P(Desk, "lbl_ZielWörter").Text & "|" & P(Desk, "lbl_Erreicht").Text & "|" & P(Desk, "lbl_HeuteErreicht").Text)
        ' the goal set again, counting anew from today (Yes): the 13 words are its start
        Click(P(Desk, "pic_Schreibziel"))
        Click(P(Desk, "btn_OK"))
        Say("GOAL " & P(Desk, "lbl_ZielWörter").Text & "|" & P(Desk, "lbl_Erreicht").Text & "|" & P(Desk, "lbl_HeuteErreicht").Text)
    End Sub

    Private Sub MouseClick(c As Control, x As Integer, y As Integer)
        Call1(c, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, x, y, 0))
        Call1(c, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, x, y, 0))
        Call1(c, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, x, y, 0))
        Application.DoEvents()
    End Sub

    ' Colour 3, then a picture of the user's, saved without a project; sidebars made see-through; desk moved.
    Public Sub Look()
        Click(P(Desk, "pic_Einstellungen"))
        Click(P(Desk, "pan_DBCol3"))
        Desk.GetType().GetField("HintergrundbildPfad").SetValue(Desk, Environment.GetEnvironmentVariable("S1_DeskPicture"))
        Click(P(Desk, "btn_Anwenden"))
        P(Desk, "tb_Sidebars").Value = 100
        Say("SIDEBAR " & P(Desk, "pan_DashboardLinks").BackColor.A)
        Desk.SetBounds(70, 40, 1300, 820)
    End Sub

    Public Sub LookAgain()
        Say("LOOK " & Desk.BackColor.ToArgb() & "|" & (Desk.BackgroundImage IsNot Nothing) & "|" & Desk.Width & "x" & Desk.Height)
    End Sub

    ' A character card zoomed one step up (the step Ctrl+PgUp takes), closed, opened again.
    Public Sub Zoom()
        Dim card = F("Form_Charaktere")
        card.Show()
        Dim w0 = card.Width
        Dim args As Object() = {card, P(card, "ZoomSteps"), 10.0F, 1}
        S1.GetType("Seite_1.S1_SystemFunctions").GetMethod("Form_Resize_DPI").Invoke(Nothing, args)
        card.GetType().GetField("ZoomSteps").SetValue(card, args(1))
        Say("ZOOM " & w0 & ">" & card.Width & " steps " & args(1).ToString())
        Click(P(card, "btn_Cancel"))
        card = F("Form_Charaktere")
        card.Show()
        Say("REOPENED " & card.Width)
        Click(P(card, "btn_Cancel"))
    End Sub
End Module

Public Class DeskTests
    Implements IDisposable
    Private ReadOnly Install As String = Path.Combine(Path.GetTempPath(), "s1-deskjobs-" & Guid.NewGuid().ToString("N")) & "/"
    Private ReadOnly Sftp As String = Install.TrimEnd("/"c) & "-sftp"
    Private UpdaterStarted As Integer
    Private Shared ReadOnly Repo As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../"))

    Public Sub Dispose() Implements IDisposable.Dispose
        Process.Start("bash", Repo & "tests/sftp/stop-sftp.sh " & Sftp).WaitForExit()
        Directory.Delete(Install, True)
    End Sub

    Private Function Run(plan As String, Optional env As Dictionary(Of String, String) = Nothing) As String()
        Dim psi As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Seite1.Tests.exe") & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        psi.EnvironmentVariables("S1_InstallPath") = Install
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        psi.EnvironmentVariables("S1_ServerPath") = "127.0.0.1"
        psi.EnvironmentVariables("S1_ServerPort") = "1"
        psi.EnvironmentVariables("S1_DRIVER_JOB") = If(plan = "", "", "DeskJobs")
        psi.EnvironmentVariables("S1_DeskPlan") = plan
        For Each kv In If(env, New Dictionary(Of String, String))
            psi.EnvironmentVariables(kv.Key) = kv.Value
        Next
        Using p = Process.Start(psi)
            Dim output = p.StandardOutput.ReadToEndAsync()
            If Not p.WaitForExit(180000) Then p.Kill()
            ' an Updater started by the program holds the output open: it is ended here, and counted
            Dim updater = Directory.GetDirectories("/proc").Where(Function(d) IO.Path.GetFileName(d).All(AddressOf Char.IsDigit) AndAlso
                Safe(Function() File.ReadAllText(d & "/cmdline")).Replace(ChrW(0), " ").Contains(Install & "System/Bin/Updater.exe SEITE1")).ToArray()
            For Each u In updater
                Process.GetProcessById(CInt(IO.Path.GetFileName(u))).Kill()
            Next
            UpdaterStarted = updater.Length
            Return output.Result.Split({ChrW(10)}, StringSplitOptions.RemoveEmptyEntries)
        End Using
    End Function

    Private Shared Function Safe(Of T)(f As Func(Of T)) As T
        Try
            Return f()
        Catch
            Return CType(CObj(""), T)
        End Try
    End Function

    Private Function Rows(sql As String) As String()
        Using con As New SqliteConnection("Data Source=" & Install & "Userdata/Datenbank/Seite-1.ecc"), cmd As New SqliteCommand(sql, con)
            con.Open()
            Dim l As New List(Of String)
            Using r = cmd.ExecuteReader()
                While r.Read()
                    l.Add(String.Join("|", Enumerable.Range(0, r.FieldCount).Select(Function(i) r(i).ToString())))
                End While
            End Using
            Return l.ToArray()
        End Using
    End Function

    <Fact>
    Public Sub StickyNotes_KeepTextPriorityAndPlace_AcrossARestart_ThenAllAreDeleted()
        Dim seen = Run("NotesFirst")
        Assert.Contains("SEEN HIDDEN False", seen)
        Assert.Contains("SEEN NOTES 1", seen)
        Assert.Equal({"Kapitel 3 umschreiben!|2|0|600|300", "weg damit|1|1"},
                     Rows("select T09_Text, T09_Prio, T09_Filter" & ", T09_PosX, T09_PosY from T09_Notiz").Select(Function(r) If(r.StartsWith("weg"), String.Join("|", r.Split("|"c).Take(3)), r)))

        seen = Run("NotesAgain")
        Assert.Contains("SEEN SHOWN Kapitel 3 umschreiben!@600,300#LightPink", seen)
        Assert.Contains(seen, Function(l) l.StartsWith("BOX Es wurden 2 Notizen gelöscht"))
        Assert.Contains("SEEN LEFT 0", seen)
        Assert.Equal({"1", "1", "1"}, Rows("select T09_Filter from T09_Notiz"))
    End Sub

    <Fact>
    Public Sub WritingGoal_ShowsTheWordsOfTheChaptersSinceTheGoalWasSet()
        Directory.CreateDirectory(Install & "System/Bin/HyphenationLists")
        File.Copy("/usr/share/hyphen/hyph_de_DE.dic", Install & "System/Bin/HyphenationLists/hyph_de_DE.dic")
        Dim seen = Run("Goal")
        Assert.Contains("SEEN GOAL 300 Wörter|Bisher erreicht: 13 Wörter|13 Wörter", seen)
        Assert.Contains("SEEN GOAL 300 Wörter|Bisher erreicht: 0 Wörter|13 Wörter", seen)
        ' chapter manager: 1 finished chapter, its cells hold 0/1 as the code writes them
        Assert.Contains("SEEN FERTIG 1|01,11", seen)
        Assert.Equal({"0|0|1", "1|1|1"}, Rows("select T02_KapitelNr, T02_Fertig, T02_Export from T02_Kapitel order by 1"))
        ' the start row holds the words when the goal was set anew; yesterday's row the count when it was first set
        Assert.Equal({"1900-01-01 00:00:00|13", Today.AddDays(-1).ToString("yyyy-MM-dd") & " 00:00:00|0", Today.ToString("yyyy-MM-dd") & " 00:00:00|13"},
                     Rows("select strftime('%Y-%m-%d %H:%M:%S', T49_Datum), T49_Zählerstand from T49_Schreibziel order by T49_ID"))
    End Sub

    <Fact>
    Public Sub DeskLook_ColourPictureSizeAndPlace_AreKeptAcrossARestart()
        Dim pic = Path.Combine(Path.GetTempPath(), "i12-" & Guid.NewGuid().ToString("N") & ".png")
        Using b As New Bitmap(70, 40)
            b.Save(pic)
        End Using
        Dim seen = Run("Look", New Dictionary(Of String, String) From {{"S1_DeskPicture", pic}})
        File.Delete(pic)
        Assert.Contains("SEEN SIDEBAR 100", seen)
        Assert.True(File.Exists(Install & "Userdata/Hintergrundbilder/" & Path.GetFileName(pic)))
        Assert.Equal({"1300|820|70|40|" & Color.FromArgb(59, 126, 154).ToArgb()}, Rows("select T00_DeskSizeX, T00_DeskSizeY, T00_DeskPosX, T00_DeskPosY, T00_DashBoardFarbe from T00_System"))
        ' the picture wins over the colour: the desk is black behind it
        Assert.Contains("SEEN LOOK " & Color.Black.ToArgb() & "|True|1300x820", Run("LookAgain"))
    End Sub

    <Fact>
    Public Sub CardZoom_IsKeptWhenTheCardOpensAgain()
        Dim seen = Run("Zoom")
        Dim zoom = seen.Single(Function(l) l.StartsWith("SEEN ZOOM")).Split(" "c)(2).Split(">"c)
        Assert.Equal(CInt(CInt(zoom(0)) * 1.05), CInt(zoom(1)))
        Assert.Contains("SEEN REOPENED " & zoom(1), seen)
        Assert.Equal({"1"}, Rows("select T00_ZoomStep_Charaktere from T00_System"))
    End Sub

    ' The update check: a newer version on the update server hands over to the Updater (argument SEITE1) and ends
    ' the program before its desk; without a reachable server the program starts normally.
    <Fact>
    Public Sub UpdateCheck_NewerVersionStartsTheUpdater_NoServerStartsTheDesk()
        Directory.CreateDirectory(Install & "System/Download")
        File.WriteAllText(Install & "Version.txt", "2025.01.01-1" & vbCrLf)
        Assert.Contains(Run(""), Function(l) l.StartsWith("DESK"))

        Dim env As New Dictionary(Of String, String)
        Dim psi As New ProcessStartInfo("bash", Repo & "tests/sftp/start-sftp.sh " & Sftp) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        psi.EnvironmentVariables("S1_ServerPort") = (22000 + New Random().Next(3000)).ToString()
        Using p = Process.Start(psi)
            For Each l In p.StandardOutput.ReadToEnd().Split({ChrW(10)}, StringSplitOptions.RemoveEmptyEntries)
                env(l.Substring(7).Split("="c)(0)) = l.Substring(7).Split("="c)(1)
            Next
        End Using
        ' the Updater (001_Updater's build) in its place, System/Bin
        For Each f In Directory.GetFiles(Repo & "001_Updater/src/bin/Debug/net48")
            File.Copy(f, Install & "System/Bin/" & Path.GetFileName(f))
        Next
        Dim seen = Run("", env)
        Assert.Contains("BOX Es gibt eine neue Version von Seite-1 (2025.06.17-1).|Installiert ist die Version 2025.01.01-1.||Soll die neue Version jetzt installiert werden?", seen)
        Assert.DoesNotContain(seen, Function(l) l.StartsWith("DESK"))
        Assert.Equal(1, UpdaterStarted)
    End Sub
End Class
