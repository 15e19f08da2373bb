Imports System.Diagnostics
Imports System.Drawing
Imports System.Reflection
Imports System.Text
Imports Mono.Data.Sqlite

' Spell check and user dictionary, the spell-check options, the thesaurus, word repetitions and filler
' words, each from the program's start (Driver.vb, with S1_DRIVER_JOB = ProofingJobs) in a fresh install folder.
Public Class ProofingTests
    Implements IDisposable
    Private ReadOnly Install As String = Path.Combine(Path.GetTempPath(), "s1-proofing-" & Guid.NewGuid().ToString("N")) & "/"
    Private Shared ReadOnly Repo As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../.."))

    Public Sub New()
        ' what README tells: the hyphenation list and the shipped word lists in the install folder
        Directory.CreateDirectory(Install & "System/Bin/HyphenationLists")
        File.Copy("/usr/share/hyphen/hyph_de_DE.dic", Install & "System/Bin/HyphenationLists/hyph_de_DE.dic")
        Directory.CreateDirectory(Install & "Userdata/Wortlisten")
        For Each f In Directory.GetFiles(Path.Combine(Repo, "004_Seite1/Userdata/Wortlisten"))
            File.Copy(f, Install & "Userdata/Wortlisten/" & Path.GetFileName(f))
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Install, True)
    End Sub

    Private Function Run(job As String, Optional text As String = "") As String()
        Dim psi As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Seite1.Tests.exe") & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .StandardOutputEncoding = Encoding.UTF8}
        psi.EnvironmentVariables("S1_InstallPath") = Install
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        psi.EnvironmentVariables("S1_DRIVER_JOB") = "ProofingJobs"
        psi.EnvironmentVariables("S1_JOB16") = job
        psi.EnvironmentVariables("S1_JOB16_TEXT") = text
        Using p = Process.Start(psi)
            Dim output = p.StandardOutput.ReadToEndAsync()
            If Not p.WaitForExit(120000) Then p.Kill()
            Assert.Equal(0, p.ExitCode)
            Return output.Result.Split({ChrW(10)}, StringSplitOptions.RemoveEmptyEntries).Where(Function(l) l.StartsWith("JOB") OrElse l.StartsWith("BOX")).ToArray()
        End Using
    End Function

    Private Function Marks(seen As String()) As String()
        Return seen.Where(Function(l) l.StartsWith("JOB MARK")).Select(Function(l) l.Substring(9)).ToArray()
    End Function

    <Fact>
    Public Sub SpellCheck_SwitchesOn_AndAWordAddedToTheUserDictionaryIsKeptInItsFileUntilRemoved()
        Dim seen = Run("spell")

        Assert.Equal({"JOB SPELLCHECK True", "JOB ADDED SET iso-8859-1|Wortt", "JOB REMOVED SET iso-8859-1", "JOB SPELLCHECK False"},
                     seen.Where(Function(l) l.StartsWith("JOB")))
    End Sub

    <Fact>
    Public Sub SpellCheckOptions_OwnDialogShowsTheProjectsOptions_AndSavesWhatItSets()
        Dim seen = Run("options")

        Assert.Contains("JOB FIRST Repeat=True Case=False WortEnde=3", seen)
        Assert.Contains("JOB AGAIN Repeat=False Case=True WortEnde=4", seen)
        Using con As New SqliteConnection("Data Source=" & Install & "Userdata/Datenbank/Seite-1.ecc")
            con.Open()
            Using cmd As New SqliteCommand("Select T01_MarkRepeatedWords, T01_IgnoreCase, T44_ZeichenAmWortende from T01_Projekt, T44_SilbentrennungsOptionen where T44_ProjektRef = T01_ID", con)
                Using r = cmd.ExecuteReader()
                    Assert.True(r.Read())
                    Assert.Equal({0L, 4L, 4L}, {CLng(r(0)), CLng(r(1)), CLng(r(2))})
                End Using
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Thesaurus_PutsTheChosenSynonymIntoTheText()
        Assert.Contains("JOB TEXT Das Eigenheim war alt.", Run("thesaurus", "Das Haus war alt."))
    End Sub

    ' Exact repeats grey, a capitalised word and its inflected form (CreateFlexion) in fuchsia/violet; the
    ' article "der" is left out by the word list, and "alten"/"alte" start in lower case, so no inflection.
    <Fact>
    Public Sub WordRepetitions_AreMarked_WithInflectedForms()
        Dim seen = Run("repeat", "Der Hund war alt. Der Hund bellte, des Hundes Ruf war alten alte.")

        Assert.Equal({"Hund Fuchsia", "war Gainsboro", "Hund Fuchsia", "Hundes Violet", "war Gainsboro"}, Marks(seen))
    End Sub

    ' A repetition counts within the next 30 words (tb_WordRange); words of the word lists don't count.
    <Fact>
    Public Sub WordRepetitions_CountOnlyWithinTheWordRange()
        Dim words = Function(w As String) String.Join(" ", Enumerable.Range(1, 29).Select(Function(i) w & i))
        Dim seen = Run("repeat", "kalt " & words("wort") & " und der kalt " & words("satz") & " x kalt ende.")

        Assert.Equal({"kalt Gainsboro", "kalt Gainsboro"}, Marks(seen))
    End Sub

    <Fact>
    Public Sub FillerWords_AreMarkedAndCounted()
        Dim seen = Run("filler", "Er war eigentlich halt müde." & vbCrLf & "Sie war eigentlich wach.")

        Assert.Contains("BOX 3 Füllwörter gefunden", seen)
        Assert.Equal({"eigentlich Orange", "halt Orange", "eigentlich Orange"}, Marks(seen))
    End Sub

    <Fact>
    Public Sub FillerWords_WithoutTheirList_AreReportedMissing()
        File.Delete(Install & "Userdata/Wortlisten/Füllwörter.txt")

        Dim seen = Run("filler", "Er war eigentlich müde.")

        Assert.Contains("BOX Die Füllwörter-Liste ist nicht vorhanden, bitte den Support benachrichtigen!", seen)
        Assert.Empty(Marks(seen))
    End Sub
End Class

' The user's steps, called by Driver once the desk is up; program members are Friend, so they are reached by name.
Public Class ProofingJobs
    Private Shared Asm As Assembly
    Private Const All As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static

    Private Shared Function M(o As Object, name As String) As Object
        Dim t = If(TypeOf o Is Type, DirectCast(o, Type), o.GetType())
        Dim target = If(TypeOf o Is Type, Nothing, o)
        Dim f = t.GetField(name, All)
        If f IsNot Nothing Then Return f.GetValue(target)
        Return t.GetProperty(name, All).GetValue(target)
    End Function

    Private Shared Function Frm(name As String) As Object
        Return M(M(Asm.GetType("Seite_1.My.MyProject"), "Forms"), name)
    End Function

    Private Shared Function Cal(o As Object, name As String, ParamArray args As Object()) As Object
        Dim t = If(TypeOf o Is String, Asm.GetType("Seite_1." & CStr(o)), o.GetType())
        Return t.GetMethod(name, All).Invoke(If(TypeOf o Is String, Nothing, o), args)
    End Function

    ' Steps inside a modal dialog: on the UI thread, once the named dialog is up.
    Private Shared Sub Later(title As String, a As Action(Of Form))
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               Dim dlg = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Text = title AndAlso f.Visible)
                               If dlg Is Nothing Then Return
                               t.Stop()
                               a(dlg)
                           End Sub
        t.Start()
    End Sub

    ' Driver's ticker waits while these steps run inside it, so message boxes are answered here as Driver does.
    Private Shared WithEvents Boxes As New Timer With {.Interval = 100}

    Private Shared Sub Boxes_Tick(sender As Object, e As EventArgs) Handles Boxes.Tick
        For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso f.Visible AndAlso f.Tag Is Nothing).ToArray()
            box.Tag = "answered"
            Console.WriteLine("BOX " & CStr(M(box, "msgbox_text")).Replace(vbCrLf, "|").Replace(vbLf, "|"))
            box.Controls.OfType(Of Button)().First().PerformClick()
        Next
    End Sub

    Public Shared Sub Run()
        Asm = Assembly.Load("Seite1")
        Boxes.Start()
        Dim text = Environment.GetEnvironmentVariable("S1_JOB16_TEXT")

        ' Neues Projekt
        Cal("S1_Projekt", "ClearProjektMaske")
        Dim np = Frm("Form_NeuesProjekt")
        M(np, "t_Projekttitel").Text = "Probe"
        np.Show()
        M(np, "btn_SaveNewProjekt").PerformClick()

        ' a chapter's editor in the manuscript window, as Create_Editor sets it up
        Dim ms = Frm("Form_Manuskript")
        Dim spell = M(Frm("Form_Schreibtisch"), "TxSpellCheck")
        Dim te As New NorvoZo.TextControl With {.Name = "Texteditor1", .Dock = DockStyle.Fill, .SpellChecker = spell}
        Dim page As New TabPage("1. Kapitel")
        page.Controls.Add(te)
        M(ms, "Tab_Kapitel").TabPages.Add(page)
        M(ms, "Tab_Kapitel").SelectedTab = page
        ms.GetType().GetField("ManEd").SetValue(ms, te)
        te.CreateControl()
        te.Text = text

        Select Case Environment.GetEnvironmentVariable("S1_JOB16")
            Case "spell"
                M(ms, "tsbtn_SpellCheckOn").PerformClick()
                Console.WriteLine("JOB SPELLCHECK " & te.IsSpellCheckingEnabled)
                Later("Rechtschreibprüfung - Optionen",
                      Sub(dlg)
                          Dim btn = Function(s As String) dlg.Controls.OfType(Of Button).First(Function(b) b.Text = s)
                          dlg.Controls.OfType(Of TextBox).First().Text = "Wortt"
                          btn("Hinzufügen").PerformClick()
                          Console.WriteLine("JOB ADDED " & UserDic())
                          dlg.Controls.OfType(Of ListBox).First(Function(l) Not TypeOf l Is CheckedListBox).SelectedItem = "Wortt"
                          btn("Entfernen").PerformClick()
                          Console.WriteLine("JOB REMOVED " & UserDic())
                          btn("OK").PerformClick()
                      End Sub)
                M(ms, "tsbtn_Rechtschreiboptionen").PerformClick()
                M(ms, "tsbtn_SpellCheckOff").PerformClick()
                Console.WriteLine("JOB SPELLCHECK " & te.IsSpellCheckingEnabled)
            Case "options"
                Dim title = "Rechtschreibungs- und Silbentrennungs-Optionen"
                Later(title,
                      Sub(dlg)
                          Console.WriteLine("JOB FIRST " & Shown(dlg))
                          M(dlg, "ch_WortWiederholung").Checked = False
                          M(dlg, "ch_CaseSensitivity").Checked = True
                          M(dlg, "nud_ZeichenWortende").Value = 4
                          M(dlg, "btn_Save_Optionen").PerformClick()
                      End Sub)
                Cal("S1_RechtschreibungsOptionen", "OpenDialog_Rechtschreibung")
                Later(title,
                      Sub(dlg)
                          Console.WriteLine("JOB AGAIN " & Shown(dlg))
                          M(dlg, "btn_Cancel").PerformClick()
                      End Sub)
                Cal("S1_RechtschreibungsOptionen", "OpenDialog_Rechtschreibung")
            Case "thesaurus"
                te.Selection.Start = 4
                te.Selection.Length = 4
                ms.GetType().GetField("SelectedWord", All).SetValue(ms, "Haus")
                Later(CStr(Frm("Form_SpellCheck").Text),
                      Sub(sc)
                          Dim node = Nodes(M(sc, "tv_Synonyms").Nodes).First(Function(n) "Eigenheim".Equals(n.Tag))
                          Cal(sc, "tv_Synonyms_Alternativen_Click", sc, New TreeNodeMouseClickEventArgs(node, MouseButtons.Left, 1, 0, 0))
                      End Sub)
                M(ms, "cmItem_Thesaurus").PerformClick()
                Console.WriteLine("JOB TEXT " & te.Text)
                ' Under Mono a modal dialog that hides itself leaves the other windows disabled, and the desk
                ' no longer closes (reported): the run ends here.
                Environment.Exit(0)
            Case "repeat"
                M(ms, "tsbtn_Wortwiederholung").PerformClick()
                PrintMarks(te)
            Case "filler"
                M(ms, "tsbtn_Füllwörter").PerformClick()
                PrintMarks(te)
        End Select
    End Sub

    Private Shared Function UserDic() As String
        Dim p = CStr(M(Asm.GetType("Seite_1.S1_Definitions"), "UserDicPath"))
        Return File.ReadAllText(p, Encoding.GetEncoding(28591)).Trim().Replace(vbCrLf, "|")
    End Function

    Private Shared Function Shown(dlg As Form) As String
        Return "Repeat=" & M(dlg, "ch_WortWiederholung").Checked & " Case=" & M(dlg, "ch_CaseSensitivity").Checked &
               " WortEnde=" & M(dlg, "nud_ZeichenWortende").Value
    End Function

    Private Shared Iterator Function Nodes(c As TreeNodeCollection) As IEnumerable(Of TreeNode)
        For Each n As TreeNode In c
            Yield n
            For Each k In Nodes(n.Nodes)
                Yield k
            Next
        Next
    End Function

    ' Each marked word ("JOB MARK word Color"); the editor counts CR LF as one.
    Private Shared Sub PrintMarks(te As NorvoZo.TextControl)
        Dim t = te.Text
        Dim i = 0, crs = 0
        While i < t.Length
            If Char.IsLetter(t(i)) Then
                Dim j = i
                While j < t.Length AndAlso Char.IsLetter(t(j))
                    j += 1
                End While
                te.Selection.Start = i - crs
                te.Selection.Length = j - i
                Dim c As Color = te.Selection.TextBackColor
                If c.A <> 0 Then Console.WriteLine("JOB MARK " & t.Substring(i, j - i) & " " & c.Name)
                i = j
            Else
                If t(i) = vbCr Then crs += 1
                i += 1
            End If
        End While
    End Sub
End Class
