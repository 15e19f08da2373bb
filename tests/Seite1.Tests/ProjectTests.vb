Imports System.Diagnostics
Imports System.Reflection
Imports Mono.Data.Sqlite

' The user at the desk for the project jobs (Driver.vb runs it with S1_DRIVER_JOB=ProjectJob). S1_Steps: "step=arg;..."
' done in order through the desk's buttons and dialogs; each dialog is answered when it shows. Prints "SEEN ...".
Public Module ProjectJob
    Private ReadOnly Flags As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static
    Private ReadOnly Seite1 As Assembly = Assembly.LoadFrom(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Seite1.exe"))
    Private WithEvents Watch As New Timer With {.Interval = 200}
    Private ReadOnly Pending As New Dictionary(Of String, Action(Of Form))

    Sub Run()
        Watch.Start()
        For Each st In Environment.GetEnvironmentVariable("S1_Steps").Split(";"c)
            Dim p = st.Split({"="c}, 2)
            Try
                [Step](p(0), If(p.Length > 1, p(1), ""))
            Catch ex As Exception
                Console.WriteLine("ERROR " & p(0) & " " & If(ex.InnerException, ex).ToString().Replace(vbLf, "|"))
            End Try
        Next
    End Sub

    Private Sub [Step](name As String, arg As String)
        Dim desk = F("Form_Schreibtisch"), a = arg.Split(">"c)
        Select Case name
            Case "new"          ' Neues Projekt: title, OK
                OnShow("Form_NeuesProjekt", Sub(d) Type(d, "t_Projekttitel", arg, "btn_SaveNewProjekt"))
                Click(C(desk, "pic_New_Projekt"))
            Case "open"         ' Projektauswahl: the row with this title, OK; the chapter manager opens
                OnShow("Form_Projektauswahl", Sub(d)
                    Handler(d, "dgv_Projektliste_CellMouseUp", New DataGridViewCellMouseEventArgs(1, Row(d, arg), 1, 1, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)))
                    Press(d, "btn_OK")
                End Sub)
                SeeChapterManager()
                Click(C(desk, "pic_Open_Projekt"))
            Case "last"         ' Letztes Projekt öffnen
                SeeChapterManager()
                CType(C(desk, "tsbtn_Open_LastProject"), ToolStripItem).PerformClick()
            Case "copy"         ' Projekt kopieren (source>title) with every part; the project list comes up after
                OnShow("Form_ProjektKopieren", Sub(d)
                    Handler(d, "dgv_Projektliste_RowEnter", New DataGridViewCellEventArgs(1, Row(d, a(0))))
                    For Each ch In {"ch_Charaktere", "ch_Orte", "ch_Dinge", "ch_Plotboards", "ch_Recherche"}
                        CType(C(d, ch), CheckBox).Checked = True
                    Next
                    Type(d, "t_Projekttitel", a(1), "btn_OK")
                    If d.Visible Then Press(d, "btn_Cancel")
                End Sub)
                OnShow("Form_Projektauswahl", Sub(d) Press(d, "btn_Cancel"))
                Click(C(desk, "pic_Copy_Projekt"))
            Case "close"
                Click(C(desk, "pic_Close_Projekt"))
            Case "delete"       ' Projekte > Projekt löschen (the open one)
                CType(C(desk, "menubtn_Delete_Project"), ToolStripItem).PerformClick()
            Case "move"         ' the user moves a folder away (from>to)
                Directory.Move(a(0), a(1))
            Case "Backup_Projekt"   ' S1_Sicherung as Form_Sicherung_Auswahl calls it: the open project to a folder
                Call_(name, Prj("T01_ID"), Prj("T01_Bezeichnung"), arg)
            Case Else           ' Restore_Projekt (zip), Backup_Complete (folder), Restore_Complete (zip; ends the program)
                Call_(name, arg)
        End Select
        Console.WriteLine("SEEN desk " & C(desk, "t_PRJ_ID").Text & "|" & Prj("T01_ID").ToString)
    End Sub

    Private Sub SeeChapterManager()
        OnShow("Form_Kapitelmanager", Sub(d)
            Console.WriteLine("SEEN chapters " & C(d, "t_Projekttitel").Text)
            d.Close()
        End Sub)
    End Sub

    Private Sub OnShow(formName As String, act As Action(Of Form))
        Pending(formName) = act
    End Sub

    ' Message boxes get their first button here too (the Driver's ticker waits for this job); a dialog's
    ' action runs after the tick, so a dialog it opens does not stop the timer.
    Private Sub Watch_Tick(sender As Object, e As EventArgs) Handles Watch.Tick
        Dim open = Application.OpenForms.Cast(Of Form).Where(Function(x) x.Visible).ToArray()
        For Each box In open.Where(Function(x) x.GetType().Name = "MessageBoxForm" AndAlso x.Tag Is Nothing)
            box.Tag = "answered"
            Console.WriteLine("BOX " & box.Text & ": " & CStr(box.GetType().GetField("msgbox_text", Flags).GetValue(box)).Replace(vbCrLf, "|").Replace(vbLf, "|"))
            box.BeginInvoke(New Action(AddressOf box.Controls.OfType(Of Button)().First().PerformClick))
        Next
        If open.Any(Function(x) x.GetType().Name = "MessageBoxForm") Then Return
        For Each w In open.Where(Function(x) Pending.ContainsKey(x.Name))
            Dim act = Pending(w.Name)
            Pending.Remove(w.Name)
            w.BeginInvoke(New Action(Sub()
                Try
                    act(w)
                Catch ex As Exception
                    Console.WriteLine("ERROR " & w.Name & " " & If(ex.InnerException, ex).ToString().Replace(vbLf, "|"))
                End Try
            End Sub))
        Next
    End Sub

    ' The program's default forms (My.Forms), their controls and handlers, S1_Sicherung and AKtPrjData.
    Private Function F(name As String) As Form
        Dim forms = Seite1.GetType("Seite_1.My.MyProject").GetProperty("Forms", Flags).GetValue(Nothing)
        Return CType(forms.GetType().GetProperty(name, Flags).GetValue(forms), Form)
    End Function

    Private Function C(owner As Object, name As String) As Object
        Return owner.GetType().GetProperty(name, Flags).GetValue(owner)
    End Function

    Private Function Row(d As Form, title As String) As Integer
        Return CType(C(d, "dgv_Projektliste"), DataGridView).Rows.Cast(Of DataGridViewRow).First(Function(x) CStr(x.Cells(1).Value) = title).Index
    End Function

    Private Sub Press(d As Form, button As String)
        CType(C(d, button), Button).PerformClick()
    End Sub

    Private Sub Type(d As Form, box As String, text As String, button As String)
        C(d, box).Text = text
        Press(d, button)
    End Sub

    Private Function Prj(name As String) As Object
        Dim d = Seite1.GetType("Seite_1.S1_Projekt").GetField("AKtPrjData", Flags).GetValue(Nothing)
        Return d.GetType().GetField(name, Flags).GetValue(d)
    End Function

    Private Sub Call_(name As String, ParamArray args() As Object)
        Seite1.GetType("Seite_1.S1_Sicherung").GetMethod(name, Flags).Invoke(Nothing, args)
    End Sub

    Private Sub Click(ctl As Control)
        GetType(Control).GetMethod("OnClick", Flags).Invoke(ctl, {EventArgs.Empty})
    End Sub

    Private Sub Handler(owner As Form, name As String, e As EventArgs)
        owner.GetType().GetMethod(name, Flags).Invoke(owner, {owner, e})
    End Sub
End Module

' The project jobs from the program's start, in a fresh install folder each.
Public Class ProjectTests
    Implements IDisposable
    Private ReadOnly Install As String = Path.Combine(Path.GetTempPath(), "s1-prj-" & Guid.NewGuid().ToString("N")) & "/"
    Private ReadOnly Saved As String = Directory.CreateDirectory(Install & "Sicherung").FullName
    Private Const Source As String = "Holm,Berg/Hafen/Schlüssel/Schiffe/wohnt am/Akt 1/Ankunft"

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Install, True)
    End Sub

    Private Function Run(steps As String) As String()
        Dim psi As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Seite1.Tests.exe") & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        psi.EnvironmentVariables("S1_InstallPath") = Install
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        psi.EnvironmentVariables("S1_DRIVER_JOB") = "ProjectJob"
        psi.EnvironmentVariables("S1_Steps") = steps
        Using p = Process.Start(psi)
            Dim output = p.StandardOutput.ReadToEndAsync()
            If Not p.WaitForExit(120000) Then p.Kill()
            Dim seen = output.Result.Split({ChrW(10)}, StringSplitOptions.RemoveEmptyEntries)
            Assert.DoesNotContain(seen, Function(l) l.StartsWith("ERROR"))
            Return seen
        End Using
    End Function

    Private Function Sql(query As String) As String
        Using con As New SqliteConnection("Data Source=" & Install & "Userdata/Datenbank/Seite-1.ecc"), cmd As New SqliteCommand(query, con)
            con.Open()
            Return String.Join(";", cmd.ExecuteScalar())
        End Using
    End Function

    ' Project 1 "Quelle": two characters, a place, an object, a relationship, a plot board and a research note.
    Private Sub MakeSource()
        Run("new=Quelle")
        File.WriteAllText(Install & "Userdata/Recherchen/Schiffe.rtf", "{\rtf1 Schiffe}")
        Sql("insert into T10_Person (T10_ProjektRef, T10_Name) values (1, 'Holm'), (1, 'Berg'); insert into T20_Ort (T20_ProjektRef, T20_Bezeichnung) values (1, 'Hafen');" &
            "insert into T30_Objekt (T30_ProjektRef, T30_Bezeichnung) values (1, 'Schlüssel'); insert into T07_Beziehung (T07_FromRef, T07_ToTyp, T07_ToRef, T07_Beschreibung) values (2, 1, 1, 'wohnt am');" &
            "insert into T45_Plotboard (T45_ProjektRef, T45_Bezeichnung) values (1, 'Akt 1'); insert into T46_Plotspalte (T46_BoardRef) values (1); insert into T47_Plotkarte (T47_SpalteRef, T47_Bezeichnung) values (1, 'Ankunft');" &
            "insert into T35_Recherche (T35_ProjektRef, T35_Bezeichnung, T35_Recherchen) values (1, 'Schiffe', '" & Install & "Userdata/Recherchen/Schiffe.rtf')")
    End Sub

    ' What a project holds; the relationship must join its own character and place.
    Private Function Contents(prj As Integer) As String
        Return Sql("select (select group_concat(T10_Name) from T10_Person where T10_Filter = 0 and T10_ProjektRef = " & prj & ") || '/' || T20_Bezeichnung || '/' || T30_Bezeichnung || '/' || T35_Bezeichnung || '/' ||
            (select T07_Beschreibung from T07_Beziehung, T10_Person where T07_FromRef = T10_ID and T10_Name = 'Berg' and T10_ProjektRef = T20_ProjektRef and T07_ToRef = T20_ID) || '/' ||
            (select T45_Bezeichnung || '/' || T47_Bezeichnung from T45_Plotboard, T46_Plotspalte, T47_Plotkarte where T46_BoardRef = T45_ID and T47_SpalteRef = T46_ID and T45_ProjektRef = T20_ProjektRef)
            from T20_Ort, T30_Objekt, T35_Recherche where T20_ProjektRef = " & prj & " and T30_ProjektRef = " & prj & " and T35_ProjektRef = " & prj)
    End Function

    <Fact>
    Public Sub NewProject_IsSaved_OpensWithItsChapterManager_AndTheTrialAllowsNoThird()
        Dim seen = Run("new=Roman;open=Roman;new=Zweites;new=Drittes")

        Assert.Contains("SEEN chapters Roman", seen)
        Assert.Contains("SEEN desk 1|1", seen)
        Assert.Contains("BOX TESTVERSION-Limitierung: In der Testversion kann nur mit EINEM eigenen Projekt gearbeitet werden!", seen)
        Assert.Equal("1Roman,2Zweites", Sql("select group_concat(T01_ID || T01_Bezeichnung) from T01_Projekt"))
    End Sub

    <Fact>
    Public Sub LastProject_OpensAtStartAndFromItsButton()
        Run("new=Roman")
        Sql("update T00_System set T00_LastProjekt = 1")

        Assert.Equal({"SEEN chapters Roman", "SEEN desk 1|1"}, Run("last").Where(Function(l) l.StartsWith("SEEN")))
    End Sub

    <Fact>
    Public Sub CopyProject_TakesEverything_ButNotWithoutATitle()
        MakeSource()

        Dim seen = Run("copy=Quelle>Kopie;copy=Quelle>")

        Assert.Contains("BOX  + INFORMATION +: Du musst zuerst einen neuen Projekttitel eintragen", seen)
        Assert.Equal("1Quelle,2Kopie", Sql("select group_concat(T01_ID || T01_Bezeichnung) from T01_Projekt"))
        Assert.Equal(Source, Contents(2))
    End Sub

    <Fact>
    Public Sub CloseAndDeleteProject()
        MakeSource()

        Dim seen = Run("open=Quelle;close;open=Quelle;delete")

        Assert.Equal({"SEEN desk 1|1", "SEEN desk 0|0", "SEEN desk 1|1", "SEEN desk 0|0"}, seen.Where(Function(l) l.StartsWith("SEEN desk")))
        Assert.Equal("1|1|1|1|1|1", Sql("select T01_Filter || '|' || T10_Filter || '|' || T20_Filter || '|' || T30_Filter || '|' || T35_Filter || '|' || T07_Filter from T01_Projekt, T10_Person, T20_Ort, T30_Objekt, T35_Recherche, T07_Beziehung where T10_Name = 'Berg'"))
    End Sub

    <Fact>
    Public Sub ProjectBackup_RestoresAsANewProject_AndRefusesAFileThatIsNoBackup()
        MakeSource()
        File.WriteAllText(Saved & "/kaputt.zip", "kein Zip")

        Dim seen = Run("open=Quelle;Backup_Projekt=" & Saved & ";Restore_Projekt=" & Saved & "/S1_Projektbackup_" & Today.ToString("dd.MM.yyyy") & "_Quelle.zip;Restore_Projekt=" & Saved & "/kaputt.zip")

        Assert.Contains("BOX Backup von Projekt: Quelle: Projektbackup erfolgreich abgeschlossen", seen)
        Assert.Contains(seen, Function(l) l.EndsWith(": Entpacken der Projektdatei ist fehlgeschlagen"))
        Assert.Equal("1Quelle,2Quelle", Sql("select group_concat(T01_ID || T01_Bezeichnung) from T01_Projekt"))
        Assert.Equal(Source, Contents(2))
    End Sub

    ' Two versions of one chapter keep their own texts, a card its text of two lines; an object whose picture file is
    ' gone and research notes without a text file leave the entries after them whole.
    <Fact>
    Public Sub ProjectBackup_KeepsVersions_CardLines_AndTheEntriesAfterAMissingFile()
        MakeSource()
        Sql("insert into T02_Kapitel (T02_ProjektRef, T02_KapitelNr, T02_Version, T02_Text) values (1, 1, 'A', 'Text A'), (1, 1, 'B', 'Text B');" &
            "update T47_Plotkarte set T47_Text = 'Zeile 1' || char(13, 10) || 'Zeile 2';" &
            "insert into T30_Objekt (T30_ProjektRef, T30_Bezeichnung) values (1, 'Seil'); insert into T41_Album (T41_TX_Typ, T41_TX_Ref, T41_Filename) values (30, 1, 'fehlt.png');" &
            "insert into T35_Recherche (T35_ProjektRef, T35_Bezeichnung, T35_Recherchen) values (1, 'Notizen', ''), (1, 'Zoll', '')")

        Run("open=Quelle;Backup_Projekt=" & Saved & ";Restore_Projekt=" & Saved & "/S1_Projektbackup_" & Today.ToString("dd.MM.yyyy") & "_Quelle.zip")

        Assert.Equal("Text A|Text B", Sql("select group_concat(T02_Text, '|') from (select T02_Text from T02_Kapitel where T02_ProjektRef = 2 and T02_KapitelNr = 1 order by T02_Version)"))
        Assert.Equal("Zeile 1" & vbCrLf & "Zeile 2", Sql("select T47_Text from T47_Plotkarte, T46_Plotspalte, T45_Plotboard where T47_SpalteRef = T46_ID and T46_BoardRef = T45_ID and T45_ProjektRef = 2"))
        Assert.Equal("Schlüssel,Seil", Sql("select group_concat(T30_Bezeichnung) from (select T30_Bezeichnung from T30_Objekt where T30_ProjektRef = 2 order by 1)"))
        Assert.Equal("Notizen,Schiffe,Zoll", Sql("select group_concat(T35_Bezeichnung) from (select T35_Bezeichnung from T35_Recherche where T35_ProjektRef = 2 order by 1)"))
    End Sub

    <Fact>
    Public Sub CompleteBackup_RestoresTheUserData_OnlyWhereNoneIs()
        MakeSource()
        Run("Backup_Complete=" & Saved)
        Dim zip = Directory.GetFiles(Saved, "Seite1_Backup_*.zip").Single()

        Dim seen = Run("Restore_Complete=" & zip & ";move=" & Install & "Userdata>" & Install & "Alt;Restore_Complete=" & zip)

        Assert.Contains("BOX Restore abgebrochen: Das Verzeichnis <" & Install & "Userdata> existiert bereits!| Bitte vor dem Restore umbenennen, verschieben oder löschen.", seen)
        Assert.Equal(Source, Contents(1))
        Assert.True(File.Exists(Install & "Userdata/Recherchen/Schiffe.rtf"))
    End Sub
End Class
