Imports System.Reflection

' The user in the tests: run by them as its own process (mono Seite1.Tests.exe), it starts Seite 1 as the program
' starts (its Main, in this process), answers every message box with its first button, and once the desk is up
' reports what it sees and closes it. All it sees goes to stdout: "BOX text" (line ends as |), "DESK title|visible",
' "CATEGORY n" (the program's licence category), "EXIT".
Module Driver
    Private WithEvents Ticker As New Timer With {.Interval = 100}
    Private Seite1 As Assembly
    Private Reported As Boolean

    Sub Main()
        Dim exe = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Seite1.exe")
        Seite1 = Assembly.LoadFrom(exe)
        Ticker.Start()
        AppDomain.CurrentDomain.ExecuteAssembly(exe)
        Console.WriteLine("EXIT")
    End Sub

    Private Sub Ticker_Tick(sender As Object, e As EventArgs) Handles Ticker.Tick
        Dim boxes = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToArray()
        For Each box In boxes.Where(Function(f) f.Visible AndAlso f.Tag Is Nothing)
            box.Tag = "answered"
            Dim text = CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(box))
            Console.WriteLine("BOX " & text.Replace(vbCrLf, "|").Replace(vbLf, "|"))
            box.Controls.OfType(Of Button)().First().PerformClick()
        Next
        Dim desk = Application.OpenForms("Form_Schreibtisch")
        If desk Is Nothing OrElse Not desk.Visible OrElse Reported OrElse boxes.Length > 0 Then Return

        Reported = True
        Console.WriteLine("DESK " & desk.Text & "|" & desk.Visible)
        Dim category = Seite1.GetType("Seite_1.S1_Definitions").GetField("ProgramCategory").GetValue(Nothing)
        Console.WriteLine("CATEGORY " & category.ToString())
        ' S1_DRIVER_JOB names a module of the tests whose Start(Seite1) plays the user on the open desk (outside
        ' this tick, so that message boxes it raises are answered).
        Dim job = Environment.GetEnvironmentVariable("S1_DRIVER_JOB")
        If job = "" Then desk.Close() : Return
        desk.BeginInvoke(Sub()
                             Type.GetType("Seite1.Tests." & job).GetMethod("Start").Invoke(Nothing, {Seite1})
                             desk.Close()
                         End Sub)
    End Sub
End Module
