Imports System.Reflection

' Each test starts the program with its windows on one display: they run one after another.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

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
        ' S1_DRIVER_JOB names a class or module of these tests that plays the user: its Start(Seite1) instead of this
        ' driver, or else its Run (with or without Seite1) once the desk is up.
        Dim start = Job()?.GetMethod("Start")
        If start IsNot Nothing Then start.Invoke(Nothing, {Seite1}) Else Ticker.Start()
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
        ' A job's Run that returns True goes on by itself on the open desk.
        Dim run = Job()?.GetMethod("Run")
        Dim goesOn = run IsNot Nothing AndAlso True.Equals(run.Invoke(Nothing, If(run.GetParameters().Length = 1, {Seite1}, Nothing)))
        Console.WriteLine("DESK " & desk.Text & "|" & desk.Visible)
        Dim category = Seite1.GetType("Seite_1.S1_Definitions").GetField("ProgramCategory").GetValue(Nothing)
        Console.WriteLine("CATEGORY " & category.ToString())
        If Not goesOn Then desk.Close()
    End Sub

    Private Function Job() As Type
        Dim name = Environment.GetEnvironmentVariable("S1_DRIVER_JOB")
        Return If(name > "", GetType(Driver).Assembly.GetType("Seite1.Tests." & name), Nothing)
    End Function
End Module
