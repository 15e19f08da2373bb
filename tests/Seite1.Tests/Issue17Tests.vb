Imports System.Diagnostics
Imports System.Reflection
Imports Mono.Data.Sqlite

' Issue 17's user (Driver.vb with S1_TestJob=Seite1.Tests.Issue17Jobs): on the open desk it creates a project
' with three chapters through the forms (Neues Projekt, Projektauswahl, Kapitel-Manager, Manuskript-Direktor,
' typing into each chapter's editor), then runs the plan S1_TestPlan names. Steps run while no message box is
' open (Driver answers those with their first button). Lines "J17 ..." go to stdout; the program ends after them.
Public Module Issue17Jobs
    Private WithEvents Steps As New Timer With {.Interval = 150}
    Private ReadOnly Todo As New Queue(Of KeyValuePair(Of String, Action))
    Private S1 As Assembly
    Private Const BF = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static
    Public ReadOnly Texte As String() = {"Anna sagte: ""Guten Morgen."" Der Tag begann.", "Bert lief durch den Wald.", "Am Ende schlief Anna ein."}

    Public Sub Run(seite1 As Assembly)
        S1 = seite1
        Act("Form_Schreibtisch", Sub() Raise(C(Frm("Form_Schreibtisch"), "pic_New_Projekt"), "OnClick", EventArgs.Empty))
        Act("Form_NeuesProjekt", Sub()
                                     C(Frm("Form_NeuesProjekt"), "t_Projekttitel").Text = "Der Roman"
                                     Click("Form_NeuesProjekt", "btn_SaveNewProjekt")
                                 End Sub)
        Act("Form_Schreibtisch", Sub() Raise(C(Frm("Form_Schreibtisch"), "pic_Open_Projekt"), "OnClick", EventArgs.Empty))
        Act("Form_Projektauswahl", Sub()
                                       Raise(C(Frm("Form_Projektauswahl"), "dgv_Projektliste"), "OnCellMouseUp", New DataGridViewCellMouseEventArgs(1, 0, 5, 5, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)))
                                       Click("Form_Projektauswahl", "btn_OK")
                                   End Sub)
        For Each titel In {"Der Anfang", "Die Mitte", "Das Ende"}
            Act("Form_Kapitelmanager|!Form_Kapitel", Sub() Click("Form_Kapitelmanager", "btn_New_Kapitel"))
            Act("Form_Kapitel", Sub()
                                    C(Frm("Form_Kapitel"), "t_KapitelTitel").Text = titel
                                    Click("Form_Kapitel", "btn_Save_KapitelData")
                                End Sub)
        Next
        ' open chapters 1-3 in the manuscript editor and type a text into each
        Act("Form_Kapitelmanager|!Form_Kapitel", Sub()
                                       Dim grid As DataGridView = C(Frm("Form_Kapitelmanager"), "dgv_Kapitelliste")
                                       grid.ClearSelection()
                                       For r = 1 To 3 : grid.Rows(r).Selected = True : Next
                                       Raise(grid, "OnCellMouseUp", New DataGridViewCellMouseEventArgs(2, 3, 5, 5, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)))
                                       Click("Form_Kapitelmanager", "btn_Open_Kapitel")
                                   End Sub)
        For k = 0 To 2
            Dim kap = k
            Act("Form_Manuskript", Sub()
                                       Dim tabs As TabControl = C(Frm("Form_Manuskript"), "Tab_Kapitel")
                                       tabs.SelectedIndex = kap
                                       Dim te As Control = Editor(tabs.SelectedTab)
                                       te.Focus()
                                       C(te, "Selection").Text = Texte(kap) & vbCrLf
                                       C(te, "Selection").Text = "Absatz zwei von Kapitel " & (kap + 1) & "."
                                   End Sub)
        Next
        Act("Form_Manuskript", Sub() Click("Form_Manuskript", "tsbtn_Save"))
        GetType(Issue17Jobs).GetMethod(Environment.GetEnvironmentVariable("S1_TestPlan")).Invoke(Nothing, Nothing)
        Act("", Sub()
                    Say("END")
                    Console.Out.Flush()
                    Environment.Exit(0)
                End Sub)
        Steps.Start()
    End Sub

    ' Skriptmanager: margins, mirroring, chevrons, centred title, weekly goal; applied to the chapters.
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
                                   Dim tabs As TabControl = C(Frm("Form_Manuskript"), "Tab_Kapitel")
                                   Say("TEXT1 " & Editor(tabs.TabPages(0)).Text.Replace(vbCr, "").Replace(vbLf, "|"))
                               End Sub)
    End Sub

    ' Export manager: all chapters but "Die Mitte" (unticked in the chapter manager), preview, then each format.
    Public Sub Export()
        Act("Form_Manuskript", Sub() Frm("Form_Manuskript").Close())
        Act("Form_Schreibtisch", Sub() Raise(C(Frm("Form_Schreibtisch"), "btx_Manuskript"), "OnClick", EventArgs.Empty))
        Act("Form_Kapitelmanager", Sub()
                                       Dim grid As DataGridView = C(Frm("Form_Kapitelmanager"), "dgv_Kapitelliste")
                                       For Each r In {0, 1, 3}
                                           Raise(grid, "OnCellMouseUp", New DataGridViewCellMouseEventArgs(8, r, 5, 5, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)))
                                       Next
                                       Click("Form_Kapitelmanager", "btn_Export")
                                   End Sub)
        Act("Form_Export", Sub()
                               Dim f = Frm("Form_Export")
                               C(f, "ch_Autor").Checked = True
                               C(f, "t_Autor").Text = "Erika Muster"
                               Click("Form_Export", "btn_Vorschau")
                               Say("FILE " & C(f, "t_Exportdatei").Text)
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
        Dim open = Application.OpenForms.Cast(Of Form)().ToArray()
        If open.Any(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso f.Visible) Then Return
        Dim pd = open.FirstOrDefault(Function(f) f.Visible AndAlso f.GetType().Name = "PrintDialogForm")
        If pd IsNot Nothing Then
            Shot("druckdialog")
            pd.AcceptButton.PerformClick()
            Return
        End If
        If Todo.Count = 0 Then Return
        ' a step waits for the window it works in; it is posted, not run here: a step that opens a modal
        ' dialog must not hold up the next ticks
        For Each w In Todo.Peek().Key.Split({"|"c}, StringSplitOptions.RemoveEmptyEntries)
            If w.StartsWith("!") = Frm(w.TrimStart("!"c)).Visible Then Return
        Next
        Dim stp = Todo.Dequeue().Value
        Frm("Form_Schreibtisch").BeginInvoke(New MethodInvoker(Sub()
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

    Private Function Editor(page As TabPage) As Control
        Return page.Controls.Cast(Of Control)().First(Function(x) x.Name.StartsWith("Texteditor"))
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
        Console.WriteLine("J17 " & text)
    End Sub

    Private Sub Shot(name As String)
        Dim dir = Environment.GetEnvironmentVariable("S1_Shots")
        If dir Is Nothing Then Return
        Application.DoEvents()
        Process.Start("import", "-window root " & dir & "issue17-" & name & ".png").WaitForExit()
    End Sub
End Module
