Imports System.Diagnostics
Imports System.Reflection
Imports Mono.Data.Sqlite

' Administration, licence and system data, problem report, help. Each test runs Seite 1 from its start
' (Driver.vb); S1_DRIVER_JOB names the module below that then plays the user on the open desk.
Public Class AdminAndHelpTests
    Implements IDisposable
    Private ReadOnly Install As String = Path.Combine(Path.GetTempPath(), "s1-admin-" & Guid.NewGuid().ToString("N")) & "/"

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Install, True)
    End Sub

    Private Function RunSeite1(job As String, Optional args As String = "") As String()
        Dim psi As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Seite1.Tests.exe") & """ " & args) With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        psi.EnvironmentVariables("S1_InstallPath") = Install
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        psi.EnvironmentVariables("S1_DRIVER_JOB") = job
        psi.EnvironmentVariables("S1_HostLog") = Install & "hostprograms.log"
        psi.EnvironmentVariables("PATH") = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../stubs/HostPrograms")) & ":" & Environment.GetEnvironmentVariable("PATH")
        Using p = Process.Start(psi)
            Dim output = p.StandardOutput.ReadToEndAsync()
            If Not p.WaitForExit(120000) Then p.Kill()
            Assert.Equal(0, p.ExitCode)
            Return output.Result.Split({ChrW(10)}, StringSplitOptions.RemoveEmptyEntries)
        End Using
    End Function

    Private Function Sql(text As String, Optional db As String = "Userdata/Datenbank/Seite-1.ecc") As Object
        Using con As New SqliteConnection("Data Source=" & Install & db)
            con.Open()
            Using cmd As New SqliteCommand(text, con)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ' Admin mode: table list and its fields' places, one record saved and loaded again, manual SQL (and one that fails);
    ' a table whose record 1 was deleted shows its first record.
    <Fact>
    Public Sub Administration_TableList_RecordSaveLoad_ManualSQL()
        RunSeite1("")
        Sql("Delete from T42_Papierformat where T42_ID = 1")
        Dim seen = RunSeite1("AdminJob", "ADMIN")

        Assert.Contains(seen, Function(l) l.StartsWith("TABLES ") AndAlso l.Contains("T00_System") AndAlso l.Contains("T01_Projekt"))
        Assert.Contains("ROWS 10", seen)     ' five columns of ten fields
        Assert.Equal("Erika Muster", Sql("Select T00_Besitzer from T00_System where T00_ID = 1"))
        Assert.Contains("LOADED Erika Muster", seen)
        Assert.Contains("SQL 1", seen)
        Assert.Contains(seen, Function(l) l.StartsWith("BOX Die Datenbankabfrage ist fehlgeschlagen") AndAlso l.Contains("T99_Nichts"))
        Assert.Contains("BOX Ergebnismenge der Abfrage ist leer!", seen)
        Assert.Contains("FIRST 2", seen)
        ' a date field is saved; a text that is no number is refused, and the program goes on
        Assert.Contains(seen, Function(l) l.StartsWith("BOX Eingabe passt nicht zum Datentyp des Feldes"))
        Assert.StartsWith("2024-06-05", Sql("Select T42_ChangedOn || '|' || T42_Laenge from T42_Papierformat where T42_ID = 10").ToString())
        Assert.EndsWith("|297", Sql("Select T42_ChangedOn || '|' || T42_Laenge from T42_Papierformat where T42_ID = 10").ToString())
    End Sub

    ' A database of version 30 is brought to 31 at start; the log shows in Form_UpdateDB.
    <Fact>
    Public Sub OlderDatabase_IsUpdatedAtStart()
        RunSeite1("")
        Sql("Update T00_System set T00_DB_Version = 30")
        Sql("Alter Table T01_Projekt drop column T01_Papierbreite")
        Sql("Alter Table T01_Projekt drop column T01_Papierhoehe")

        Dim seen = RunSeite1("AdminJob", "ADMIN")

        Assert.Contains(seen, Function(l) l.StartsWith("UPDATELOG Datenbank-Version 30 wird auf Version 31 gebracht"))
        Assert.Equal(31L, Sql("Select T00_DB_Version from T00_System"))
        Assert.Equal(0L, Sql("Select count(T01_Papierbreite) + count(T01_Papierhoehe) from T01_Projekt"))
    End Sub
    ' Licence and system data: the owner data are shown and saved; a licence key can't be confirmed (no licence
    ' server), so the program stays a trial.
    <Fact>
    Public Sub SystemData_OwnerSaved_LicenceKeyNotConfirmed()
        RunSeite1("")
        Sql("Update T00_System set T00_Besitzer = 'Erika Muster'")

        Dim seen = RunSeite1("SystemDataJob")

        Assert.Contains("OWNER Erika Muster", seen)
        Assert.Equal("Hamburg", Sql("Select T00_Ort from T00_System"))
        Assert.Contains("LERNMODUS False", seen)
        Assert.Contains("CATEGORY 0 ABCDE-12345-ABCDE-12345", seen)
        Assert.Equal(0L, Sql("Select T00_Category from T00_System"))
    End Sub
    ' Problem report: the mail built from the text, the owner and the system data goes to the mail program (the
    ' stand-in stubs/HostPrograms/xdg-open records it).
    <Fact>
    Public Sub ProblemReport_MailGoesToTheMailProgram()
        RunSeite1("")
        Sql("Update T00_System set T00_Besitzer = 'Erika Muster'")

        RunSeite1("ProblemReportJob")

        Dim mail = File.ReadAllText(Install & "hostprograms.log")
        Assert.StartsWith("xdg-open mailto:support@contact.example?subject=Fehlermeldung&body=Fehlerbeschreibung:%0DAbsturz 100%25 %26 mehr%0D", mail)
        Assert.Contains("Erika Muster", mail)
        Assert.Contains("Lizenz-Typ: TESTVERSION%0D", mail)
        Assert.Contains("Systeminformationen:%0D", mail)
        Assert.Contains("&CC=support@helpdesk.example", mail)
        Assert.Contains("xdg-open mailto:feedback@contact.example?subject=Wunsch&body=Anregung/Wunsch:%0DMehr Farben%0D", mail)
    End Sub
    ' Help editor (admin) and help: a page made in the editor is what the help shows; a page that does not exist
    ' is reported; one bookmark per page; the search finds the page; the graphics check
    ' reports a missing graphic.
    <Fact>
    Public Sub HelpPage_MadeInEditor_ShownAndFound()
        Dim seen = RunSeite1("HelpJob", "ADMIN")

        Assert.Contains("BOX Hilfeseite mit ID= 1 nicht gefunden !", seen)
        Assert.Contains("SAVED 1", seen)
        Assert.Contains("SHOWN 1 Erste Schritte", seen)
        Assert.Contains("LINK Roman:00000", seen)
        Assert.Contains("NUMBERED   2.  Zwei", seen)
        Assert.Contains("BOX Diese Seite ist bereits als Lesezeichen gesetzt!", seen)
        Assert.Contains("BOOKMARKS Erste Schritte", seen)
        Assert.Contains("FOUND 1", seen)
        Assert.Contains("GRAPHIC 1,/nirgends/Bild.png,Grafikdatei fehlt", seen)
    End Sub
    ' F1 in the problem report opens its page (74) from the help database; a link there, then back to it.
    <Fact>
    Public Sub F1_OpensTheFormsHelpPage_Back()
        RunSeite1("")
        Sql("Insert into T01_Helptext (T01_ID, T01_Title, T01_Text, T01_Parent) values (74, 'Problem melden', 'Siehe {00075:Kontakt}', 0), (75, 'Kontakt', 'Support', 0)", "System/Help.ecc")

        Dim seen = RunSeite1("F1HelpJob")

        Assert.Contains("F1 74 Problem melden", seen)
        Assert.Contains("LINK 75 Kontakt", seen)
        Assert.Contains("BACK 74 Problem melden", seen)
    End Sub
End Class

Module AdminJob
    Function Find(f As Form, name As String) As Control
        Return f.Controls.Find(name, True).First()
    End Function

    Sub Click(f As Form, handler As String)
        f.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f, EventArgs.Empty})
    End Sub

    Public Function Run(Seite1 As Assembly) As Boolean
        Return PlayAfterTick(Sub() Play(Seite1))
    End Function

    Private Sub Play(Seite1 As Assembly)
        Dim upd = Application.OpenForms("Form_UpdateDB")
        If upd IsNot Nothing Then Console.WriteLine("UPDATELOG " & String.Join("|", CType(Find(upd, "lb_CmdList"), ListBox).Items.Cast(Of Object)()))
        Click(Application.OpenForms("Form_Schreibtisch"), "lbl_Admin_Click")
        Dim f = Application.OpenForms("Form_SystemSupport")
        Dim tables = CType(Find(f, "cb_Tabelle"), ComboBox)
        Console.WriteLine("TABLES " & String.Join(",", tables.Items.Cast(Of String)()))
        tables.SelectedItem = "T00_System"
        Dim labels = CType(f.GetType().GetField("LabelArray").GetValue(f), Label())
        Console.WriteLine("ROWS " & labels.Where(Function(l) l IsNot Nothing).Select(Function(l) l.Top).Distinct().Count())
        Dim index = Array.FindIndex(labels, Function(l) l IsNot Nothing AndAlso l.Text = "T00_Besitzer")
        Dim owner = CType(f.GetType().GetField("TextBoxArray").GetValue(f), TextBox())(index)
        owner.Text = "Erika Muster"
        Click(f, "btn_SaveDBSet_Click")
        owner.Text = ""
        Click(f, "btn_LoadDBSet_Click")
        Console.WriteLine("LOADED " & owner.Text)
        Find(f, "t_SQL_Check").Text = "Select * from T00_System, T42_Papierformat where T42_ID = 10"
        Click(f, "btn_ManualSQL_Click")
        Console.WriteLine("SQL " & Find(f, "lbl_RecsFound").Text)
        Find(f, "t_SQL_Check").Text = "Select * from T99_Nichts"
        Click(f, "btn_ManualSQL_Click")
        tables.SelectedItem = "T42_Papierformat"
        Console.WriteLine("FIRST " & Find(f, "t_DB_ID").Text)
        labels = CType(f.GetType().GetField("LabelArray").GetValue(f), Label())
        Dim boxes = CType(f.GetType().GetField("TextBoxArray").GetValue(f), TextBox())
        Find(f, "t_DB_ID").Text = "10"
        Click(f, "btn_LoadDBSet_Click")
        boxes(Array.FindIndex(labels, Function(l) l IsNot Nothing AndAlso l.Text = "T42_ChangedOn")).Text = "05.06.2024"
        Dim laenge = boxes(Array.FindIndex(labels, Function(l) l IsNot Nothing AndAlso l.Text = "T42_Laenge"))
        laenge.Text = "lang"
        Click(f, "btn_SaveDBSet_Click")
        laenge.Text = "297"
        Click(f, "btn_SaveDBSet_Click")
        f.Close()
    End Sub
End Module

Module SystemDataJob
    Public Function Run(Seite1 As Assembly) As Boolean
        Return PlayAfterTick(Sub() Play(Seite1))
    End Function

    Private Sub Play(Seite1 As Assembly)
        Dim desk = Application.OpenForms("Form_Schreibtisch")
        desk.BeginInvoke(Sub()
                             Dim f = Application.OpenForms("Form_System")
                             Console.WriteLine("OWNER " & Find(f, "t_ED_Besitzer").Text)
                             Find(f, "t_ED_Wohnort").Text = "Hamburg"
                             CType(Find(f, "ch_Lernmodus"), CheckBox).Checked = True
                             CType(Find(f, "ch_Lernmodus"), CheckBox).Checked = False
                             Click(f, "btn_Save_System_Click")
                         End Sub)
        Click(desk, "tsbtn_System_Click")
        Console.WriteLine("LERNMODUS " & Seite1.GetType("Seite_1.S1_Definitions").GetField("Lernmodus").GetValue(Nothing).ToString())
        desk.BeginInvoke(Sub()
                             Dim f = Application.OpenForms("Form_System")
                             Find(f, "t_LicenseKey").Text = "ABCDE-12345-ABCDE-12345"
                             Click(f, "btn_Register_Click")
                             Console.WriteLine("CATEGORY " & Seite1.GetType("Seite_1.S1_Definitions").GetField("ProgramCategory").GetValue(Nothing).ToString() & " " & Find(f, "t_LicenseKey").Text)
                             f.Close()
                         End Sub)
        Click(desk, "tsbtn_System_Click")
    End Sub
End Module

Module ProblemReportJob
    Public Function Run(Seite1 As Assembly) As Boolean
        Return PlayAfterTick(Sub() Play(Seite1))
    End Function

    Private Sub Play(Seite1 As Assembly)
        Click(Application.OpenForms("Form_Schreibtisch"), "tsbtn_Problem_Click")
        Dim f = Application.OpenForms("Form_Problem")
        f.GetType().GetMethod("btn_Feedback_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {Find(f, "btn_Problem"), EventArgs.Empty})
        Find(f, "t_Problembeschreibung").Text = "Absturz 100% & mehr"
        Click(f, "btn_SendMessage_Click")
        Threading.Thread.Sleep(1000)
        f.GetType().GetMethod("btn_Feedback_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {Find(f, "btn_Wunschzettel"), EventArgs.Empty})
        Find(f, "t_Problembeschreibung").Text = "Mehr Farben"
        Click(f, "btn_SendMessage_Click")
        Threading.Thread.Sleep(1000)
        f.Close()
    End Sub
End Module

Module HelpJob
    Public Function Run(Seite1 As Assembly) As Boolean
        Return PlayAfterTick(Sub() Play(Seite1))
    End Function

    Private Sub Play(Seite1 As Assembly)
        Dim desk = Application.OpenForms("Form_Schreibtisch")
        Click(desk, "tsbtn_Hilfe_Click")
        Click(desk, "lbl_Admin_Click")
        Dim f = Application.OpenForms("Form_SystemSupport")
        Click(f, "btn_New_HelpPage_Click")
        Find(f, "t_Help_Title").Text = "Erste Schritte"
        Dim text = CType(Find(f, "t_Help_Text"), TextBox)
        text.Text = "Ein Roman beginnt mit der Idee." & vbLf & "<l#>Eins <b+>fett<b-> Ende" & vbLf & "Zwei<l=>"
        text.Select(4, 5)
        Click(f, "btn_Insert_Link_Click")
        Click(f, "btn_Save_HelpPage_Click")
        Console.WriteLine("SAVED " & Find(f, "t_Help_ID").Text)
        Click(desk, "tsbtn_Hilfe_Click")
        Dim h = Application.OpenForms("Form_Hilfe")
        Console.WriteLine("SHOWN " & Find(h, "t_Help_ID").Text & " " & Find(h, "lbl_Seitentitel").Text)
        Console.WriteLine("LINK " & String.Join(",", Find(h, "pan_Hilfe").Controls.OfType(Of Label)().Where(Function(l) l.Tag IsNot Nothing).Select(Function(l) l.Text & ":" & l.Tag.ToString())))
        Console.WriteLine("NUMBERED " & Find(h, "pan_Hilfe").Controls.OfType(Of Label)().First(Function(l) l.Text.EndsWith("Zwei")).Text)
        Click(h, "SetBookmark_Click")
        Click(h, "SetBookmark_Click")
        Console.WriteLine("BOOKMARKS " & String.Join(",", Find(h, "pan_Lesezeichen").Controls.Cast(Of Control)().Select(Function(b) b.Text)))
        Find(h, "t_Help_Search").Text = "Idee"
        Click(h, "pic_Search_Click")
        Dim grid = CType(Find(Application.OpenForms("Form_Suchergebnis"), "dgv_Suchergebnis"), DataGridView)
        Console.WriteLine("FOUND " & grid.Rows.Count)
        text.Text &= "$/nirgends/Bild.png,_PosX_,PosY,Scale%$" & vbLf & "Preis: 5 $"
        Click(f, "btn_Save_HelpPage_Click")
        Click(f, "btn_CheckGraphics_Click")
        Console.WriteLine("GRAPHIC " & String.Join(",", grid.Rows(0).Cells.Cast(Of DataGridViewCell)().Select(Function(c) c.Value)))
    End Sub
End Module

Module F1HelpJob
    Public Function Run(Seite1 As Assembly) As Boolean
        Return PlayAfterTick(Sub() Play(Seite1))
    End Function

    Private Sub Play(Seite1 As Assembly)
        Click(Application.OpenForms("Form_Schreibtisch"), "tsbtn_Problem_Click")
        Dim f = Application.OpenForms("Form_Problem")
        ' The key F1 as the program's message filter gets it, in the description box (SendKeys reaches no window here).
        Dim filter = CType(Activator.CreateInstance(Seite1.GetType("Seite_1.S1_Programmstart+F1HelpFilter"), True), IMessageFilter)
        filter.PreFilterMessage(Message.Create(Find(f, "t_Problembeschreibung").Handle, &H100, New IntPtr(Keys.F1), IntPtr.Zero))
        Dim h = Application.OpenForms("Form_Hilfe")
        Console.WriteLine("F1 " & Find(h, "t_Help_ID").Text & " " & Find(h, "lbl_Seitentitel").Text)
        Dim link = Find(h, "pan_Hilfe").Controls.OfType(Of Label)().First(Function(l) l.Tag IsNot Nothing)
        Seite1.GetType("Seite_1.EC_Hilfe").GetMethod("LinkLabel_Click", BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, {link, EventArgs.Empty})
        Console.WriteLine("LINK " & Find(h, "t_Help_ID").Text & " " & Find(h, "lbl_Seitentitel").Text)
        Click(h, "pic_BackToLastPage_Click")
        Console.WriteLine("BACK " & Find(h, "t_Help_ID").Text & " " & Find(h, "lbl_Seitentitel").Text)
        f.Close()
    End Sub
End Module

Module PlayOnDesk
    ' Driver.vb calls a job's Run inside its timer tick; these jobs play the user after that tick, so that the message
    ' boxes they raise are answered, and then close the desk.
    Function PlayAfterTick(play As Action) As Boolean
        Dim desk = Application.OpenForms("Form_Schreibtisch")
        desk.BeginInvoke(Sub()
                             play()
                             desk.Close()
                         End Sub)
        Return True
    End Function
End Module
