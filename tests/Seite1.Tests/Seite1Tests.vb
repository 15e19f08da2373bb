Imports System.Diagnostics
Imports Mono.Data.Sqlite

' Seite 1 from its start (Driver.vb plays the user) in a fresh install folder (S1_InstallPath) under MONO_IOMAP=all.
Public Class Seite1Tests
    Implements IDisposable
    Private ReadOnly Install As String = Path.Combine(Path.GetTempPath(), "s1-desk-" & Guid.NewGuid().ToString("N")) & "/"

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Install, True)
    End Sub

    ' Runs the program from its start; returns what the user saw.
    Private Function RunSeite1() As String()
        Dim psi As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Seite1.Tests.exe") & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        psi.EnvironmentVariables("S1_InstallPath") = Install
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        Using p = Process.Start(psi)
            Dim output = p.StandardOutput.ReadToEndAsync()
            If Not p.WaitForExit(120000) Then p.Kill()
            Assert.Equal(0, p.ExitCode)
            Return output.Result.Split({ChrW(10)}, StringSplitOptions.RemoveEmptyEntries)
        End Using
    End Function

    <Fact>
    Public Sub FirstStart_CreatesFoldersAndDatabasesAndOpensTheDesk()
        Dim seen = RunSeite1()

        Assert.Equal({"BOX ACHTUNG: Verwendet eine ComponentPro-SFTP-Testversion !!",
                      "BOX Das Benutzer-Wörterbuch wurde neu angelegt.|" & Install & "Userdata\de_DE_MeinWöBu.txd"},
                     seen.Where(Function(l) l.StartsWith("BOX")).Take(2))
        Assert.Contains("DESK  |True", seen)
        Assert.Equal("EXIT", seen.Last())
        Assert.True(File.Exists(Install & "Userdata/Datenbank/Seite-1.ecc"))
        Assert.True(File.Exists(Install & "System/Help.ecc"))
        Assert.True(File.Exists(Install & "Userdata/de_DE_MeinWöBu.txd"))
        For Each d In {"Userdata/Albumbilder", "Userdata/Recherchen/PDF-Dokumente", "Userdata/Welt/PDF-Dokumente", "System/Graphics", "Export"}
            Assert.True(Directory.Exists(Install & d), d)
        Next
    End Sub

    ' The licence lock can't register this copy: a category stored in the database does not lift the trial.
    <Fact>
    Public Sub StoredLicenceCategory_WithoutRegisteredLock_StaysTrial()
        RunSeite1()
        Using con As New SqliteConnection("Data Source=" & Install & "Userdata/Datenbank/Seite-1.ecc")
            con.Open()
            Using cmd As New SqliteCommand("Update T00_System set T00_Category = 1", con)
                cmd.ExecuteNonQuery()
            End Using
        End Using

        Dim seen = RunSeite1()

        Assert.Contains("DESK  |True", seen)
        Assert.Contains("CATEGORY 0", seen)
    End Sub
End Class
