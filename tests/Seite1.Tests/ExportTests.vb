Imports System.Diagnostics
Imports System.Reflection
Imports Mono.Data.Sqlite

' The user of the script manager, export and print jobs (Driver.vb with S1_DRIVER_JOB=ExportJobs): on the open desk
' it creates a project with three chapters (Neues Projekt, Projektauswahl, Kapitel-Manager, typing in the Manuskript-Direktor), then
' runs the plan S1_TestPlan names. A step waits for its windows and for no open message box (Driver answers
' those with their first button). Lines "SEEN ..." go to stdout; the program ends after the last step.
Public Module ExportJobs
    Private WithEvents Steps As New Timer With {.Interval = 150}
    Private ReadOnly Todo As New Queue(Of KeyValuePair(Of String, Action))
    Private S1 As Assembly
    Private Pending As Boolean
    Private Const BF = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static
    Private ReadOnly Texte As String() = {"Anna sagte: ""Guten Morgen."" Der Tag begann.", "Bert lief durch den Wald.", "Am Ende schlief Anna ein."}

    Public Function Run(seite1 As Assembly) As Boolean
        S1 = seite1
        Act("Form_Schreibtisch", Sub() Raise(C(Frm("Form_Schreibtisch"), "pic_New_Projekt"), "OnClick", EventArgs.Empty))
        Act("Form_NeuesProjekt", Sub()
                                     C(Frm("Form_NeuesProjekt"), "t_Projekttitel").Text = "Der Roman"
                                     Click("Form_NeuesProjekt", "btn_SaveNewProjekt")
                                 End Sub)
        Act("Form_Schreibtisch", Sub() Raise(C(Frm("Form_Schreibtisch"), "pic_Open_Projekt"), "OnClick", EventArgs.Empty))
        Act("Form_Projektauswahl", Sub()
                                       CellUp("Form_Projektauswahl", "dgv_Projektliste", 1, 0)
                                       Click("Form_Projektauswahl", "btn_OK")
                                   End Sub)
        For Each titel In {"Der Anfang", "Die Mitte", "Das Ende"}
            Act("Form_Kapitelmanager|!Form_Kapitel", Sub() Click("Form_Kapitelmanager", "btn_New_Kapitel"))
            Act("Form_Kapitel", Sub()
                                    C(Frm("Form_Kapitel"), "t_KapitelTitel").Text = titel
                                    Click("Form_Kapitel", "btn_Save_KapitelData")
                                End Sub)
        Next
        Act("Form_Kapitelmanager|!Form_Kapitel", Sub()
                                                     Dim grid As DataGridView = C(Frm("Form_Kapitelmanager"), "dgv_Kapitelliste")
                                                     For r = 1 To 3 : grid.Rows(r).Selected = True : Next
                                                     CellUp("Form_Kapitelmanager", "dgv_Kapitelliste", 2, 3)
                                                     Click("Form_Kapitelmanager", "btn_Open_Kapitel")
                                                 End Sub)
        For k = 0 To 2
            Dim kap = k
            Act("Form_Manuskript", Sub()
                                       Dim te = Editor(kap, True)
                                       C(te, "Selection").Text = Texte(kap) & vbCrLf
                                       C(te, "Selection").Text = "Absatz zwei von Kapitel " & (kap + 1) & "."
                                   End Sub)
        Next
        Act("Form_Manuskript", Sub() Click("Form_Manuskript", "tsbtn_Save"))
        GetType(ExportJobs).GetMethod(Environment.GetEnvironmentVariable("S1_TestPlan")).Invoke(Nothing, Nothing)
        Act("", Sub()
                    Say("END")
                    Environment.Exit(0)
                End Sub)
        Steps.Start()
        Return True
    End Function

    ' Skriptmanager: left margin, mirroring, chevrons, centred title, weekly goal; applied to the open chapters.
    Public Sub Skript()
        Act("Form_Manuskript", Sub() Click("Form_Manuskript", "bty_Projektmanager"))
        Act("Form_Projekt", Sub()
                                Dim f = Frm("Form_Projekt")
                                C(f, "nud_links").Value = 35D
                                C(f, "ch_Spiegeln").Checked = True
                                C(f, "rb_Chevrons").Checked = True
                                Raise(C(f, "pic_Align_Center"), "OnClick", EventArgs.Empty)
                                C(f, "t_Wochenziel").Text = "7000"
                                Say("MONAT " & C(f, "t_Monatsziel").Text)
                                Shot("skript")
                                Click("Form_Projekt", "btn_ExecuteChanges")
                            End Sub)
        Act("Form_Manuskript", Sub()
                                   Say("TEXT1 " & Editor(0, False).Text.Replace(vbCr, "").Replace(vbLf, "|"))
                                   Say("TITLE " & CType(Editor(0, False), NorvoZo.TextControl).Sections(1).HeadersAndFooters.GetItem(NorvoZo.HeaderFooterType.Header).Selection.ParagraphFormat.Alignment.ToString)
                                   ' A straight quote typed inside a quotation, where only a closing « follows the caret.
                                   Dim te As NorvoZo.TextControl = CObj(Frm("Form_Manuskript")).ManEd
                                   te.Selection.Start = 0
                                   te.Selection.Text = "»Hallo Welt« "
                                   te.Selection.Start = 7
                                   Raise(te, "OnKeyPress", New KeyPressEventArgs(""""c))
                                   Say("QUOTE " & te.Text.Substring(0, 13))
                               End Sub)
    End Sub

    ' Export manager: low-high quotes saved for the project; chapters 0, 1, 3 ticked, preview on the standard page, then each format.
    Public Sub Export()
        Act("Form_Manuskript", Sub() Click("Form_Manuskript", "bty_Projektmanager"))
        Act("Form_Projekt", Sub()
                                C(Frm("Form_Projekt"), "rb_ObenUnten").Checked = True
                                Click("Form_Projekt", "btn_OK_Projekt")
                            End Sub)
        Act("Form_Manuskript|!Form_Projekt", Sub() Frm("Form_Manuskript").Close())
        Act("Form_Schreibtisch", Sub() Raise(C(Frm("Form_Schreibtisch"), "btx_Manuskript"), "OnClick", EventArgs.Empty))
        Act("Form_Kapitelmanager", Sub()
                                       For Each r In {0, 1, 3} : CellUp("Form_Kapitelmanager", "dgv_Kapitelliste", 8, r) : Next
                                       Click("Form_Kapitelmanager", "btn_Export")
                                   End Sub)
        Act("Form_Export", Sub()
                               C(Frm("Form_Export"), "ch_Autor").Checked = True
                               C(Frm("Form_Export"), "t_Autor").Text = "Erika Muster"
                               Click("Form_Export", "btn_Vorschau")
                               Click("Form_Export", "btn_Normseite")
                               Shot("vorschau")
                           End Sub)
        For Each rb In {"rb_PlainText", "rb_PDF", "rb_HTML", "rb_RichText", "rb_Word", "rb_ebook"}
            Dim name = rb
            Act("Form_Export", Sub()
                                   C(Frm("Form_Export"), name).Checked = True
                                   Click("Form_Export", "btn_Exportieren")
                               End Sub)
        Next
    End Sub

    ' Print: the preview goes to the default printer through the print dialog's OK.
    Public Sub Drucken()
        Export()
        Act("Form_Export", Sub() Click("Form_Export", "btn_Print"))
    End Sub

    Private Sub Steps_Tick(sender As Object, e As EventArgs) Handles Steps.Tick
        Dim open = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible).ToArray()
        If open.Any(Function(f) f.GetType().Name = "MessageBoxForm") Then Return
        ' Mono's print dialog: a CommonDialog form; its OK button
        Dim pd = open.FirstOrDefault(Function(f) f.GetType().Name = "DialogForm")
        If pd IsNot Nothing Then
            Shot("druckdialog")
            Dim ok = Buttons(pd).First(Function(b) b.Text = "OK")
            Say("PRINT " & ok.Text)
            ok.PerformClick()
            Return
        End If
        If Todo.Count = 0 OrElse Pending Then Return
        For Each w In Todo.Peek().Key.Split({"|"c}, StringSplitOptions.RemoveEmptyEntries)
            If w.StartsWith("!") = Frm(w.TrimStart("!"c)).Visible Then Return
        Next
        ' posted, not run here: a step that opens a modal dialog must not hold up the next ticks
        Dim stp = Todo.Dequeue().Value
        Pending = True
        Frm("Form_Schreibtisch").BeginInvoke(New MethodInvoker(Sub()
                                                                   Pending = False
                                                                   Try
                                                                       stp()
                                                                   Catch ex As Exception
                                                                       Say("ERR " & ex.ToString().Replace(vbLf, "|"))
                                                                   End Try
                                                               End Sub))
    End Sub

    ' queues a step that runs once the windows named are shown ("!" before a name: hidden)
    Private Sub Act(form As String, stp As Action)
        Todo.Enqueue(New KeyValuePair(Of String, Action)(form, stp))
    End Sub

    Private Sub Click(form As String, button As String)
        Dim o = C(Frm(form), button)
        If TypeOf o Is ToolStripItem Then CType(o, ToolStripItem).PerformClick() Else CType(o, Button).PerformClick()
    End Sub

    Private Sub CellUp(form As String, grid As String, col As Integer, row As Integer)
        Raise(C(Frm(form), grid), "OnCellMouseUp", New DataGridViewCellMouseEventArgs(col, row, 5, 5, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)))
    End Sub

    Private Function Buttons(c As Control) As IEnumerable(Of Button)
        Return c.Controls.OfType(Of Button)().Concat(c.Controls.Cast(Of Control)().SelectMany(Function(x) Buttons(x)))
    End Function

    ' the text editor on the chapter tab (selected and focused, as a user clicks into it)
    Private Function Editor(tab As Integer, focus As Boolean) As Control
        Dim tabs As TabControl = C(Frm("Form_Manuskript"), "Tab_Kapitel")
        If focus Then tabs.SelectedIndex = tab
        Dim te = tabs.TabPages(tab).Controls.Cast(Of Control)().First(Function(x) x.Name.StartsWith("Texteditor"))
        If focus Then te.Focus()
        Return te
    End Function

    Private Function Frm(name As String) As Form
        Dim forms = S1.GetType("Seite_1.My.MyProject").GetProperty("Forms", BF).GetValue(Nothing)
        Return forms.GetType().GetProperty(name, BF).GetValue(forms)
    End Function

    Private Function C(owner As Object, name As String) As Object
        Return owner.GetType().GetProperty(name, BF).GetValue(owner)
    End Function

    Private Sub Raise(ctl As Object, method As String, arg As Object)
        ctl.GetType().GetMethod(method, BF, Nothing, {arg.GetType()}, Nothing).Invoke(ctl, {arg})
    End Sub

    Private Sub Say(text As String)
        Console.WriteLine("SEEN " & text)
        Console.Out.Flush()
    End Sub

    Private Sub Shot(name As String)
        If Environment.GetEnvironmentVariable("S1_Shots") Is Nothing Then Return
        Application.DoEvents()
        Process.Start("import", "-window root " & Environment.GetEnvironmentVariable("S1_Shots") & "export-" & name & ".png").WaitForExit()
    End Sub
End Module

' The script manager, export and print jobs from the program's start: the script manager, the export manager, printing.
Public Class ExportTests
    Implements IDisposable
    Private ReadOnly Install As String = Path.Combine(Path.GetTempPath(), "s1-export-" & Guid.NewGuid().ToString("N")) & "/"

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Install, True)
    End Sub

    Private Function RunJob(plan As String) As String()
        Directory.CreateDirectory(Install & "System/Bin/HyphenationLists")
        File.Copy("/usr/share/hyphen/hyph_de_DE.dic", Install & "System/Bin/HyphenationLists/hyph_de_DE.dic")
        Dim psi As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Seite1.Tests.exe") & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        psi.EnvironmentVariables("S1_InstallPath") = Install
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        psi.EnvironmentVariables("S1_DRIVER_JOB") = "ExportJobs"
        psi.EnvironmentVariables("S1_TestPlan") = plan
        Using p = Process.Start(psi)
            Dim output = p.StandardOutput.ReadToEndAsync()
            If Not p.WaitForExit(240000) Then p.Kill()
            Dim seen = output.Result.Split({ChrW(10)}, StringSplitOptions.RemoveEmptyEntries)
            Assert.DoesNotContain(seen, Function(l) l.StartsWith("SEEN ERR"))
            Assert.True(seen.Contains("SEEN END"), String.Join(vbLf, seen))
            Return seen
        End Using
    End Function

    Private Function Db(sql As String) As String
        Using con As New SqliteConnection("Data Source=" & Install & "Userdata/Datenbank/Seite-1.ecc"), cmd As New SqliteCommand(sql, con)
            con.Open()
            Return cmd.ExecuteScalar().ToString()
        End Using
    End Function

    Private Shared Function PdfText(file As String) As String
        Using p = Process.Start(New ProcessStartInfo("pdftotext", """" & file & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Return p.StandardOutput.ReadToEnd()
        End Using
    End Function

    ' The text of a PDF the CUPS queue FilePrinter (cups-pdf, default printer) wrote to ~/PDF since a time, the one that holds
    ' mark once it is there (waits up to 30 s).
    Friend Shared Function PrintedText(since As Date, mark As String) As String
        Dim pdfs = New DirectoryInfo(Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")), text = ""
        For i = 1 To 60
            Threading.Thread.Sleep(500)
            pdfs.Refresh()
            For Each pdf In If(pdfs.Exists, pdfs.GetFiles().Where(Function(f) f.LastWriteTime > since), {})
                text = PdfText(pdf.FullName)
                If text.Contains(mark) Then Return text
            Next
        Next
        Return text
    End Function

    ' Margins, mirroring, title alignment and chevrons are saved and applied to the open chapters
    ' (straight quotes become » «, also one typed inside a quotation); the monthly goal follows the weekly one (7000 / 7 * 30).
    <Fact>
    Public Sub ScriptManager_SavesAndAppliesToAllChapters()
        Dim seen = RunJob("Skript")

        Assert.Contains("SEEN MONAT 30000", seen)
        Assert.Contains("SEEN TEXT1 Anna sagte: »Guten Morgen.« Der Tag begann.|Absatz zwei von Kapitel 1.", seen)
        Assert.Equal("35", Db("Select T01_Rand_links from T01_Projekt"))
        Assert.Equal("1", Db("Select T01_ReLi_spiegeln from T01_Projekt"))
        Assert.Equal("2", Db("Select T01_Anfuehrungszeichen from T01_Projekt"))
        Assert.Equal("1", Db("Select T01_HL_Align from T01_Projekt"))
        Assert.Contains("SEEN TITLE Center", seen)
        Assert.Contains("SEEN QUOTE »Hallo «Welt«", seen)
        Assert.Contains("\'bbGuten Morgen.\'ab", Db("Select T02_Text from T02_Kapitel where T02_Titel = 'Der Anfang'"))
    End Sub

    ' Chapters 0, 1 and 3 ticked for export ("Die Mitte" left out, which the check only asks about);
    ' the project's low-high quotes turn the straight ones into low-high ones. Each written file holds the chapters;
    ' RTF and Word have the standard page's margins (45/30 mm), not the preview's.
    <Fact>
    Public Sub Export_WritesEachFormat_WithTheTickedChapters()
        Dim seen = RunJob("Export")

        Assert.Contains(seen, Function(l) l.Contains("Kapitel Nr. 2 wurde GAR NICHT ausgewählt"))
        Assert.Equal(6, seen.Count(Function(l) l = "BOX Export abgeschlossen"))
        Dim ex = Install & "Export/Der Roman"
        Dim texts = {File.ReadAllText(ex & ".txt"), File.ReadAllText(ex & ".html"), File.ReadAllText(ex & ".rtf"), File.ReadAllText(ex & ".doc"), PdfText(ex & ".pdf"),
                     File.ReadAllText(Install & "Export/HTML-Temp/Der_Anfang.html") & File.ReadAllText(Install & "Export/HTML-Temp/Das_Ende.html")}
        For Each t In texts
            Assert.Contains("Am Ende schlief", t)
            Assert.Contains("Absatz zwei von Kapitel", t)
            Assert.DoesNotContain("Bert lief", t)
        Next
        Assert.Contains("Anna sagte: " & ChrW(8222) & "Guten Morgen." & ChrW(8220) & " Der Tag begann.", texts(0))
        Assert.Contains("\u8222\'84Guten Morgen.\u8220\'93", texts(2))
        For Each rtf In {texts(2), texts(3)}
            Assert.Contains("\margl1701\margr1701\margt2551\margb2551", rtf)
            Assert.DoesNotContain("sxn", rtf)
        Next
        Assert.Contains("Erika Muster: ""Der", texts(4))
        Assert.False(File.Exists(Install & "Export/HTML-Temp/Die_Mitte.html"))
        Dim opf = File.ReadAllText(ex & ".opf")
        Assert.Contains("<dc:title>Der Roman</dc:title>", opf)
        Assert.Contains("<itemref idref=""kap1""/>" & vbCrLf & "    <itemref idref=""kap3""/>", opf.Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf))
        ' The new project keeps the preset user-defined paper size, not the designer's 100 x 100 of the size fields.
        Assert.Equal("0 200x300", Db("Select T01_PapierformatRef || ' ' || T01_Papierbreite || 'x' || T01_Papierhoehe from T01_Projekt"))
    End Sub

    <Fact>
    Public Sub Print_ToTheFilePrinter()
        Dim since = Date.Now
        Assert.Contains("SEEN PRINT OK", RunJob("Drucken"))
        Dim text = PrintedText(since, "Am Ende schlief")
        Assert.Contains("Der Tag begann.", text)
        Assert.Contains("Am Ende schlief", text)
    End Sub
End Class
