Imports System.Reflection

' The user in the tests: run by them as its own process (mono Updater.Tests.exe, no arguments), it starts the
' Updater as the program starts (its Main, in this process), answers every message box (OK, or "No" where asked),
' and once the window is up reports what it shows and clicks the button named in S1TEST_CLICK (none: closes the
' window). All it sees goes to stdout: "BOX text" (line ends as |; Mono's message box keeps its text in the private
' field msgbox_text), "WINDOW name|installed|available|start enabled", "NOTES first line", "LOG line".
Module Driver
    Private WithEvents Ticker As New Timer With {.Interval = 100}
    Private WithEvents MainForm As Form
    Private Shown As Boolean, Acted As Boolean

    Sub Main()
        Ticker.Start()
        AppDomain.CurrentDomain.ExecuteAssembly(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Updater.exe"))
        Console.WriteLine("EXIT")
    End Sub

    Private Sub MainForm_Shown(sender As Object, e As EventArgs) Handles MainForm.Shown
        Shown = True
    End Sub

    Private Sub Ticker_Tick(sender As Object, e As EventArgs) Handles Ticker.Tick
        Dim boxes = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Name <> "Form_Updater").ToArray()
        For Each box In boxes.Where(Function(f) f.Visible AndAlso f.Tag Is Nothing)
            box.Tag = "answered"
            Dim text = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(box))
            Console.WriteLine("BOX " & text.Replace(vbCrLf, "|"))
            Dim buttons = box.Controls.OfType(Of Button)()
            Dim answer = If(buttons.FirstOrDefault(Function(b) b.Text = "No"), buttons.First())
            answer.PerformClick()
        Next
        If MainForm Is Nothing Then MainForm = Application.OpenForms("Form_Updater")
        If MainForm Is Nothing OrElse Not Shown OrElse Acted OrElse boxes.Length > 0 Then Return

        Acted = True
        Dim c = Function(name As String) MainForm.Controls(name)
        Console.WriteLine("WINDOW " & c("lbl_ProgramName").Text & "|" & c("lb_ActVersion").Text & "|" & c("lb_NewVersion").Text & "|" & c("btn_Start").Enabled)
        Console.WriteLine("NOTES " & c("rtf_Releasenotes").Text.Split(ChrW(10))(0))
        Dim log = CType(c("lbox_Protokoll"), ListBox)
        Dim printLog = Sub() Console.WriteLine(String.Join(vbLf, log.Items.Cast(Of Object)().Select(Function(l) "LOG " & l)))
        printLog()
        Dim click = Environment.GetEnvironmentVariable("S1TEST_CLICK")
        If String.IsNullOrEmpty(click) Then
            MainForm.Close()
        Else
            Console.WriteLine("CLICK " & click)
            'clicked from the message loop, not inside this tick: the timer does not tick again while its tick runs
            MainForm.BeginInvoke(Sub()
                                     CType(c(click), Button).PerformClick()
                                     printLog()
                                 End Sub)
        End If
    End Sub
End Module
