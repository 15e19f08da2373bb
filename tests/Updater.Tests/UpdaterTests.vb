Imports System.Diagnostics
Imports System.Net
Imports System.Net.Sockets

' Starts the local SFTP update server (tests/sftp/start-sftp.sh, Debian's openssh-server) on a free port for the
' tests and stops it afterwards; Settings holds what the script prints (S1_ServerPath, S1_ServerPort, ...).
Public Class SftpServer
    Implements IDisposable
    Public ReadOnly Settings As New Dictionary(Of String, String)
    Private ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "s1-sftp-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly Scripts As String

    Public Sub New()
        Dim d = New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        While Not File.Exists(Path.Combine(d.FullName, "tests/sftp/start-sftp.sh"))
            d = d.Parent
        End While
        Scripts = Path.Combine(d.FullName, "tests/sftp")
        Dim psi As New ProcessStartInfo("bash", """" & Scripts & "/start-sftp.sh"" """ & Dir & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        psi.EnvironmentVariables("S1_ServerPort") = FreePort().ToString()
        Using p = Process.Start(psi)
            For Each line In p.StandardOutput.ReadToEnd().Split({ChrW(10)}, StringSplitOptions.RemoveEmptyEntries)
                Dim kv = line.Substring("export ".Length).Split({"="c}, 2)
                Settings(kv(0)) = kv(1)
            Next
            p.WaitForExit()
            Assert.Equal(0, p.ExitCode)
        End Using
    End Sub

    Public Shared Function FreePort() As Integer
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        FreePort = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Process.Start("bash", """" & Scripts & "/stop-sftp.sh"" """ & Dir & """").WaitForExit()
        Directory.Delete(Dir, True)
    End Sub
End Class

' The Updater's jobs, each from the program's start (Driver.vb plays the user) against the local SFTP server,
' on an installed Seite 1 in a temporary folder.
Public Class UpdaterTests
    Implements IClassFixture(Of SftpServer), IDisposable
    Private ReadOnly Server As SftpServer
    Private ReadOnly Install As String = Path.Combine(Path.GetTempPath(), "s1-install-" & Guid.NewGuid().ToString("N")) & "/"

    Public Sub New(server As SftpServer)
        Me.Server = server
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Install, True)
    End Sub

    ' An installed Seite 1 of the given version, then the Updater run from its start; returns what the user saw.
    Private Function RunUpdater(installed As String, click As String, Optional settings As Dictionary(Of String, String) = Nothing) As String()
        For Each d In {"Update", "System/Bin", "System/Download", "System/Graphics", "Userdata/Wortlisten", "Userdata/Vorlagen"}
            Directory.CreateDirectory(Install & d)
        Next
        File.WriteAllText(Install & "Version.txt", installed & vbCrLf)
        File.WriteAllText(Install & "System/Bin/Seite-1.exe", "Seite 1 " & installed)
        File.WriteAllText(Install & "System/Help.ecc", "Hilfe alt")
        File.WriteAllText(Install & "System/Graphics/Hilfe_Start.png", "alt")
        File.WriteAllText(Install & "Userdata/Wortlisten/Wortliste.txt", "Meine eigene Wortliste")

        Dim psi As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Updater.Tests.exe") & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        psi.EnvironmentVariables("S1_InstallPath") = Install
        For Each kv In If(settings, Server.Settings)
            psi.EnvironmentVariables(kv.Key) = kv.Value
        Next
        psi.EnvironmentVariables.Remove("S1_VersionPath")
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        psi.EnvironmentVariables("S1TEST_CLICK") = click
        Using p = Process.Start(psi)
            Dim output = p.StandardOutput.ReadToEndAsync()
            If Not p.WaitForExit(120000) Then p.Kill() : p.WaitForExit()
            Assert.Equal(0, p.ExitCode)
            Return output.Result.Split({ChrW(10)}, StringSplitOptions.RemoveEmptyEntries)
        End Using
    End Function

    ' The install folder set without its trailing "/", as Seite 1 takes it too.
    <Fact>
    Public Sub Start_ShowsInstalledAndAvailableVersionAndReleaseNotes()
        Dim settings As New Dictionary(Of String, String)(Server.Settings) From {{"S1_InstallPath", Install.TrimEnd("/"c)}}
        Dim seen = RunUpdater("2025.01.01-1", "", settings)

        Assert.Equal("BOX ACHTUNG: Verwendet eine ComponentPro-SFTP-Testversion !!", seen(0))
        Assert.Contains("WINDOW SEITE 1|2025.01.01-1|2025.06.17-1|True", seen)
        Assert.Contains("NOTES Seite 1 - Version 2025.06.17-1", seen)
        Assert.Equal({"LOG  > Installierte (Test-)Version ermitteln ...", "LOG  > Aktuelle Version vom Webserver abrufen ...",
                      "LOG  > Releasenotes herunterladen ..."}, seen.Where(Function(l) l.StartsWith("LOG")))
        Assert.Equal(1, seen.Count(Function(l) l.StartsWith("BOX")))
    End Sub

    <Fact>
    Public Sub UpdateStarten_InstallsNewVersionKeepsOldOneAndOffersToStartIt()
        Dim seen = RunUpdater("2025.01.01-1", "btn_Start")

        Assert.Equal("Seite 1, Version 2025.06.17-1 (test file)" & vbLf & New String("."c, 3000000), File.ReadAllText(Install & "System/Bin/Seite-1.exe"))
        Assert.Equal("Seite 1 2025.01.01-1", File.ReadAllText(Install & "System/Backup/Seite-1_2025.01.01-1.exe"))
        Assert.False(File.Exists(Install & "Update/Seite-1_NEU.exe"))
        Assert.Equal("Hilfe-Datenbank 2025.06.17-1 (test file)" & vbLf, File.ReadAllText(Install & "System/Help.ecc"))
        Assert.Equal({"Hilfe_Manuskript.png", "Hilfe_Start.png"}, Directory.GetFiles(Install & "System/Graphics").Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
        Assert.NotEqual("alt", File.ReadAllText(Install & "System/Graphics/Hilfe_Start.png"))
        Assert.Equal("Meine eigene Wortliste", File.ReadAllText(Install & "Userdata/Wortlisten/Wortliste.txt"))
        Assert.Equal("Vorlage Kapitel" & vbLf, File.ReadAllText(Install & "Userdata/Vorlagen/Kapitel.txt"))
        Assert.Equal("Cloud-Ordner" & vbLf, File.ReadAllText(Install & "Userdata/CloudFiles/Liesmich.txt"))
        Assert.Equal({"CloudFiles", "Vorlagen", "Wortlisten"}, Directory.GetDirectories(Install & "Userdata").Select(Function(d) Path.GetFileName(d)).OrderBy(Function(d) d))
        Assert.True(Directory.Exists(Install & "Userdata/Vorlagen/Unterordner"))     'in its folder, which was there already
        Assert.Equal("2025.06.17-1", File.ReadAllLines(Install & "Version.txt").Single())
        Assert.Contains("LOG  > +++++ Update erfolgreich abgeschlossen. +++++", seen)
        Assert.Equal({"BOX Backup-Verzeichnis für alte Programmversionen wurde neu angelegt", "BOX Update wurde erfolgreich durchgeführt!",
                      "BOX Soll die neue Version gleich gestartet werden?"}, seen.Where(Function(l) l.StartsWith("BOX")).Skip(1))
    End Sub

    <Fact>
    Public Sub UpdateAbbrechen_EndsWithoutChangingTheInstallation()
        Dim seen = RunUpdater("2025.01.01-1", "btn_Exit")

        Assert.Equal("CLICK btn_Exit", seen.Last())
        Assert.Equal("2025.01.01-1", File.ReadAllLines(Install & "Version.txt").Single())
        Assert.Equal("Seite 1 2025.01.01-1", File.ReadAllText(Install & "System/Bin/Seite-1.exe"))
        Assert.False(Directory.Exists(Install & "System/Backup"))
    End Sub

    <Fact>
    Public Sub SameVersionInstalled_SaysSoAndDisablesStart()
        Dim seen = RunUpdater("2025.06.17-1", "")

        Assert.Contains("BOX Die neueste Version ist bereits installiert!", seen)
        Assert.Contains("WINDOW SEITE 1|2025.06.17-1|2025.06.17-1|False", seen)
    End Sub

    ' No server on the port, or a server whose host key is not the one set: both are "no connection".
    <Theory>
    <InlineData("S1_ServerPort")>
    <InlineData("S1_ServerFingerprint")>
    Public Sub ServerNotReachable_SaysSoAndDisablesStart(wrongSetting As String)
        Dim settings As New Dictionary(Of String, String)(Server.Settings)
        settings(wrongSetting) = If(wrongSetting = "S1_ServerPort", SftpServer.FreePort().ToString(), "SHA256:AAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAAA")
        Dim seen = RunUpdater("2025.01.01-1", "", settings)

        Assert.Equal({"BOX Kein Internetzugang? Die aktuelle Version konnte nicht überprüft werden:|Seite1/Seite1_Update/Version.txt",
                      "BOX Kein Internetzugang? Releasenotes konnten nicht gelesen werden.|Seite1/Seite1_Update/Releasenotes.rtf"},
                     seen.Where(Function(l) l.StartsWith("BOX")).Skip(1))
        Assert.Contains("WINDOW SEITE 1|2025.01.01-1|....|False", seen)
    End Sub
End Class
