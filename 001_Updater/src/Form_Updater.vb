Imports System.IO
Imports System.Threading
Imports ComponentPro.Licensing.Common
Imports ComponentPro.Net

Public Class Form_Updater
    Private Program As String = ""               'Seite-1 oder Compass
    Private ProgDir As String = ""
    Private InstallDir As String = ""            'C:\Seite-1\, C:\Seite-1_TEST\, C:\DROPBOX\Seite-1_Test\
    Private SystemDir As String = ""             'C:\Seite-1\System, C:\Seite-1_TEST\System, C:\DROPBOX\Seite-1_Test\System
    Private BinPath As String = ""
    Private UpdatePath As String = ""            'Ablageverzeichnis für die neue Version
    Private BackupPath As String = ""            'Ablageverzeichnis für die alte Version
    Private DownloadPath As String = ""          'Ablageverzeichnis für Client-Version
    Private GraphicsPath As String = ""          'Graphics-Verzeichnis in C:\Seite-1\System , aktualisieren in Funktion FTP-Versionsabgleich nach downloads
    Private UserDataPath As String = ""          'UserData-Verzeichnis in C:\Seite-1\
    Private NewExeFilename As String = ""        'Seite-1.exe oder Compass.exe
    Private DB_Path As String                    'C:\Seite-1\Userdata\Datenbank
    Private UpdateDir As DirectoryInfo           'Pfadinfo für das Updateverzeichnis in C:\Seite-1\Update
    Private GraphicsDir As DirectoryInfo         'Pfadinfo für das Grafikverzeichnis in C:\Seite-1\System\Graphics
    Private BackupDir As DirectoryInfo           'Pfadinfo für das Backupverzeichnis in C:\Seite-1\System\Backup
    Private VersInfo As FileInfo                 'Datei-Info für Version Info im INSTALL.DIR
    Private ActInfo As FileInfo                  'Datei-Info für das aktuelle Programm im INSTALL.DIR
    Private NewExeInfo As FileInfo               'Datei-Info für das neue Programm im Update.DIR
    Private HelpInfo As FileInfo                 'Datei-Info für die aktuelle Hilfe-Datenbank
    Private FI_ReleaseNotes As FileInfo          'Datei-Info fürs Releasenotes im Updateverzeichnis
    Private VersionPath As String = ""           'Umgebungsvariable S1_VersionPath 
    Private ActVersion As String                 'Aktuell installierte Version, z.B. "2015.12.05-1"
    Private NewVersion As String                 'Neu zu installierende Version, z.B. "2016.01.13-1"

    Private ClientVersionPath As String          'Optionale Kopie der aktuellen Server-Version auf den lokalen PC
    Private FTP_DownloadPath As String           'Pfad zum Downloadverzeichnis mit Update auf dem Webserver
    Private WebDownloadFile As String            'Name der Datei, die laut Versionsinfo aktualisiert werden muss
    Private Releasenotes_Filter As CS_Tools.Forms.ScrollPanelMessageFilter

    Private Sub Form__Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dim Para_Nr As Integer=0
        Dim SR As System.IO.StreamReader
        Dim Filename_EXE As String = ""

        Dim Para_Name As String = ""
        Dim FTP_URI As String

Dim ISDebug As Boolean = false    'Debugging-Variable um die MsgBox-Anzeigen zum Testen einzuschalten (true) oder zu umgehen (false).
        
        
        LicenseManager.SetLicenseKey("YOUR-COMPONENTPRO-LICENSE-KEY")

        ' License OK
        If LicenseManager.IsTrial() = True Then
            MsgBox("ACHTUNG: Verwendet eine ComponentPro-SFTP-Testversion !!")
        Else
            if (ISDebug) Then MsgBox("SFTP-Licensing OK")
        End if

' Kommandozeilen-Parameter in einen string-Array einlesen
Dim cmdline As String() = System.Environment.GetCommandLineArgs()

For Each CMD_Para As String In cmdline
    Para_Name = CMD_Para
    If Para_Nr > 0 Then
        Program = Para_Name.ToUpper

        Select Case Para_Name
            Case "COMPASS", "SEITE1"
                If (ISDebug) Then MsgBox("Programmname aus Parameter setzen: " & Program)

                If Para_Name = "COMPASS" Then
                    Program = "COMPASS"
                Else
                    If Para_Name = "SEITE1" Then
                        Program = "SEITE 1"
                    End If
                End If

            Case Else
                Program = ""
                Exit For
        End Select

    Else
        Filename_EXE = Para_Name.ToString

        Dim fi_temp As System.IO.FileInfo
        fi_temp = New System.IO.FileInfo(Filename_EXE)

        If fi_temp.Exists Then
            BinPath = fi_temp.DirectoryName
        End If
        Para_Name = ""
    End If
Para_Nr += 1
Next CMD_Para

If (Program = "") Then
    If (ISDebug) Then MsgBox("Ungültiger Parameter (" & Para_Name & ") für Programmaufruf. Erlaubt sind nur " & vbCrLf & _
           "'COMPASS' und 'SEITE1'.", MsgBoxStyle.Exclamation, "ABBRUCH")
    Program = "SEITE 1"
End If

If (ISDebug) Then MsgBox("Update für Programm " & Program)

    lbl_ProgramName.Text = Program

   Select Case Program
        Case "COMPASS"

        Case "SEITE 1"

                 if (ISDebug) Then MsgBox(Program & "Pfadinitialisierungen...")        'Pfadinitialisierungen 

                InstallDir = System.Environment.GetEnvironmentVariable("S1_InstallPath")
                If InstallDir Is Nothing OrElse InstallDir.Trim = "" Then InstallDir = "C:\Seite-1\"
                If Not (InstallDir.EndsWith("\") Or InstallDir.EndsWith("/")) Then InstallDir &= "/"
                SystemDir = InstallDir & "System\"

                ProgDir = SystemDir & "Bin\"
                GraphicsPath = SystemDir & "Graphics\"
                UserDataPath = InstallDir & "Userdata\"

                NewExeFilename = "Seite-1_NEU.exe"

                if (ISDebug) Then MsgBox("InstallDir: " & InstallDir)

                'FTP-Einstellungen für Zugriff per Windows-Schaltfläche    <<<<<<<<<<<<<<<<<<<<<<<<<<<<  WICHTIG
                CS_WebAccess.ServerPath = "sftp.updates.example"
                CS_WebAccess.FTP_USER = "<SFTP_USER>"
                CS_WebAccess.ServerFingerprint = "<SERVER_FINGERPRINT>"
                CS_WebAccess.FTP_PW = "<SFTP_PASSWORD>"
                CS_WebAccess.FTP_LIC_URI = "Seite1/Seite1_License/"

                    if (ISDebug) Then MsgBox("Downloadpfade setzen...")              'Downloadpfade setzen

                    FTP_DownloadPath = "Seite1/Seite1_Update/"                     'Downloadsverzeichnis des aktuellen Programms

                    CS_WebAccess.FTP_Update_URI = FTP_DownloadPath & "UpdatedMachines/"          'Aktuelle Programme
                    CS_WebAccess.FTP_Update_GRAPHICS = FTP_DownloadPath &  "Graphics/"  'Aktualisierte Grafiken
                    CS_WebAccess.FTP_Update_USERDATA = FTP_DownloadPath & "Userdata/"   'Aktualisierte UserData

                    ActInfo = New FileInfo(ProgDir & "Seite-1.exe")
                    HelpInfo = New FileInfo(SystemDir & "Help.ecc")
                    DB_Path = InstallDir & "Userdata\Datenbank\"      'nicht nötig???

                    lbl_Betriebsart.Visible = False

                    'Status-Flag für eine TEST-Version
                    VersionPath = System.Environment.GetEnvironmentVariable("S1_VersionPath")
                    if (VersionPath Is Nothing) Then
                        VersInfo = New FileInfo(InstallDir & "Version.txt")
                        WebDownloadFile = FTP_DownloadPath & "Version.txt" 'Name der Datei auf dem Webserver
                        lbl_CurrentVersion.Text = "Installierte Version"
                        if (ISDebug) Then MsgBox("Produktiv-Version")
                    Else
                        VersInfo = New FileInfo(InstallDir & "Testversion.txt")
                        WebDownloadFile = FTP_DownloadPath & "Testversion.txt" 'Name der Datei auf dem Webserver
                        lbl_CurrentVersion.Text = "Installierte TEST-Version"
                        if (ISDebug) Then MsgBox("Test-Version")
                    End If

   Case Else
          MsgBox("Keine gültige Programmauswahl (Program=" & Program & "), Update wird abgebrochen", MsgBoxStyle.Exclamation, MsgBoxResult.Abort)
          End
   End Select
   
'Pfade nur bei gültiger Programmauswahl setzen
UpdatePath = InstallDir & "Update\"
BackupPath = SystemDir & "Backup\"
DownloadPath = SystemDir & "Download\"
If (ISDebug) Then MsgBox("UpdatePath: " & UpdatePath & vbCrLf & _
       "BackupPath: " & BackupPath & vbCrLf & _
        "DownloadPath: " & DownloadPath)

UpdateDir = New DirectoryInfo(UpdatePath)      ' Seite-1 Verzeichnis mit dem aktuellen Update der Windows-Exe.

'Anzeige der Schaltfläche und des Protokollfelds
btn_Start.Enabled = True   '"Update starten"
lbox_Protokoll.Items.Clear()
rtf_Releasenotes.Text = ""

'SCROLL-EVENT-FILTER für rtf_Releasenotes auf das Form-Level registrieren
'Das Form empfängt danach Nachrichten aller Kinds-Controlls des Forms
Releasenotes_Filter = new CS_Tools.Forms.ScrollPanelMessageFilter(rtf_Releasenotes)
'global als IMessageFilter auf Application installieren
Application.AddMessageFilter(Releasenotes_Filter)


    If UpdateDir.Exists = True Then
        'Version der neuesten Exe-Datei einlesen
        lbox_Protokoll.Items.Add(" > Installierte (Test-)Version ermitteln ...")
        If VersInfo.Exists Then
            SR = VersInfo.OpenText
            If SR IsNot Nothing Then
                If Not SR.EndOfStream Then
                    ActVersion = SR.ReadLine
                    lb_ActVersion.Text = ActVersion
                Else
                    lbox_Protokoll.Items.Add(" > Die installierte Version konnte nicht ermittelt werden !")
                    lbox_Protokoll.Items.Add(" > Das Update wird ohne die Versions-Information durchgeführt.")
                    ActVersion = "XXX"
                End If
                SR.Close()
            End If
            SR = Nothing
        Else
            MsgBox("Versionsdatei (installierte Version) konnte nicht gelesen werden !", MsgBoxStyle.OkCancel, "Prüfung auf neue Version")
            lbox_Protokoll.Items.Add(" > Versionsdatei (installierte Version) konnte nicht gelesen werden !")
        End If

        'Optional: Versionsdatei vom Webserver auf den lokalen PC in den Download-Ordner kopieren
        ClientVersionPath = DownloadPath & "ActVersion.txt"

        lbox_Protokoll.Items.Add(" > Aktuelle Version vom Webserver abrufen ...")

        If CS_WebAccess.FTP_DownloadFile(ClientVersionPath, WebDownloadFile, ComponentPro.IO.FileTransferType.Ascii) Then  'FTP-Übertragung als Ascii-Text ('LocalFile ist auf dem PC, WebExeFile auf dem Webserver)
            Dim NewVersionSR As New StreamReader(ClientVersionPath)
            NewVersion = NewVersionSR.ReadToEnd.Trim()
            lb_NewVersion.Text = NewVersion
            NewVersionSR.Close()

            'NEU AB DEZ. 2020: Prüfung ob die neueste Version schon installiert ist (gkeiche Version):
            If (NewVersion = ActVersion) Then
                MsgBox("Die neueste Version ist bereits installiert!", MsgBoxStyle.OkCancel, "Kein Update notwendig")
                btn_Start.Enabled = False   '"Update starten"nicht ausführen, Schaltfläche wieder deaktivieren
            End If
        Else
            MsgBox("Kein Internetzugang? Die aktuelle Version konnte nicht überprüft werden:" & vbCrLf & WebDownloadFile, MsgBoxStyle.Information, "Warnung")
            btn_Start.Enabled = False   '"Update starten"nicht ausführen, Schaltfläche wieder deaktivieren
        End If


'Die Release-Notes vom Webserver abholen und in das Richtext-Feld 'rtf_Releasenotes' einlesen.
        FI_ReleaseNotes = new FileInfo(UpdatePath & "Releasenotes.rtf")

        If FI_ReleaseNotes.Exists Then
            FI_ReleaseNotes.Delete
        End If

' Releasenotes vom Server anfordern ...
        lbox_Protokoll.Items.Add(" > Releasenotes herunterladen ...")

        WebDownloadFile = FTP_DownloadPath & "Releasenotes.rtf"
        ClientVersionPath = UpdatePath & "Releasenotes.rtf"

        If CS_WebAccess.FTP_DownloadFile(ClientVersionPath, WebDownloadFile, ComponentPro.IO.FileTransferType.Ascii) Then   'FTP-Übertragung als Ascii-Text ('LocalFile ist auf dem PC, WebExeFile auf dem Webserver)
            Dim rtfNotesSR = New StreamReader(ClientVersionPath)
            rtf_Releasenotes.Rtf = rtfNotesSR.ReadToEnd()
            rtfNotesSR.Close()
        Else
            MsgBox("Kein Internetzugang? Releasenotes konnten nicht gelesen werden." & vbCrLf & WebDownloadFile, MsgBoxStyle.Information, "Warnung")
            btn_Start.Enabled = False   '"Update starten"nicht ausführen, Schaltfläche wieder deaktivieren
        End If
    Else
        MsgBox("Updateverzeichnis ist nicht vorhanden !" & vbCrLf & UpdatePath, MsgBoxStyle.OkCancel, "Installationsproblem")
        End
    End If

SR = Nothing
'Updater immer im Vordergrund starten
Me.BringToFront()

End Sub

Private Sub Form_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
  Application.RemoveMessageFilter(Releasenotes_Filter)
End Sub

Private Sub btn_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Exit.Click
    Me.Hide()
    End
End Sub

Private Sub btn_ShowFTPValues_Click(sender As Object, e As EventArgs) Handles btn_ShowFTPValues.Click
End Sub

    Private Sub AddLogLine(ByVal LogLine As String)
        lbox_Protokoll.Items.Add(LogLine)
        lbox_Protokoll.Refresh()
        lbox_Protokoll.SelectedIndex = lbox_Protokoll.Items.Count - 1
    End Sub

Private Sub btn_Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Start.Click

    Dim ExeFilename As String = ""          'Filename der aktuellen EXE

    BackupDir = New DirectoryInfo(BackupPath)      ' für das Backup-Verzeichnis in C:\Seite-1\System
    If BackupDir.Exists = False Then
        BackupDir.Create()
        MsgBox("Backup-Verzeichnis für alte Programmversionen wurde neu angelegt", MsgBoxStyle.Information, "System-Info-Meldung")
    End If

    If Not UpdateDir.Exists Then
        lbox_Protokoll.Items.Add(" > Das Updateverzeichnis konnte nicht gefunden werden !")
        MsgBox("Das Updateverzeichnis konnte nicht gefunden werden !", MsgBoxStyle.OkCancel, "Updatverzeichnis in der Dropbox")
        End
    End If

    WebDownloadFile = FTP_DownloadPath & NewExeFilename                     'Downloadsverzeichnis der neuesten Version
    ClientVersionPath = UpdatePath & NewExeFilename                     'Downloadsverzeichnis der neuesten Version

    NewExeInfo = New FileInfo(UpdatePath & NewExeFilename)
    If NewExeInfo.Exists Then
        NewExeInfo.Delete()
    End If

    'Versuchen, die neueste EXE aus dem Web zu holen
    AddLogLine(" > Neue Version wird heruntergeladen...")

    '(1) EXE mit Compass- oder Seite-1 EXE vom Webserver abholen
    If CS_WebAccess.FTP_DownloadFile(ClientVersionPath, WebDownloadFile, ComponentPro.IO.FileTransferType.Binary) Then
        NewExeInfo = New FileInfo(UpdatePath & NewExeFilename)
        '(2) Prüfen, ob der Download erfolgreich war       
        If NewExeInfo.Exists Then 'New-Version prüfen
            AddLogLine(" > Neue Version wurde erfolgreich heruntergeladen.")
            Thread.Sleep(200)

            '(3) Wenn OK die aktuell installierte EXE als Bak austagen
            If ActInfo.Exists Then
                AddLogLine(" > Alte Version im Backup-Verzeichnis sichern...")
                Try
                    Select Case Program
                        Case "COMPASS"
                            ExeFilename = BackupPath & "Compass_" & ActVersion & ".exe"
                        Case "SEITE 1"
                            ExeFilename = BackupPath & "Seite-1_" & ActVersion & ".exe"
                    End Select

                        ' austragen und als Backup sichern
                        ActInfo.MoveTo(ExeFilename) 'Backup aktualisieren
                Catch
                    AddLogLine(" > Diese Version existiert bereits im Backup-Verzeichnis,")
                    AddLogLine(" > ist nicht vorhanden oder die Rechte sind nicht ausreichend")
                    Try
                        ActInfo.Delete()
                    Catch
                        AddLogLine(" > Alternatives Löschen der alte EXE ist fehlgeschlagen")
                        MsgBox("Update abgebrochen", MsgBoxStyle.Exclamation, "Löschen der alte EXE ist fehlgeschlagen")
                        End
                    End Try
                End Try
            Else
                AddLogLine(" > Die aktuelle Version existiert bereits nicht mehr:")
                AddLogLine(ActInfo.FullName)
            End If

            '(4) Neue EXE umbenennen und ins ProgDir verschieben
            AddLogLine(" > Neue Version umbenennen und verschieben...")
            
            Thread.Sleep(200)
            Try
                Select Case Program
                    Case "COMPASS"
                        NewExeInfo.MoveTo(ProgDir & Program & ".exe")   ' Aktuelle Version überschreibt die Alte
                    Case "SEITE 1"
                        NewExeInfo.MoveTo(ProgDir & "Seite-1.exe")   ' Aktuelle Version überschreibt die Alte und wird zu "Seite-1.exe"
                End Select
            Catch ex As Exception
                AddLogLine(" > Umbenennen der neuen Version ist fehlgeschlagen !")
                MsgBox("Update abgebrochen:" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Fehler beim Umbenennen der neuen Version")
                End
            End Try

        End If
        lbox_Protokoll.Items.RemoveAt(lbox_Protokoll.Items.Count - 1)
        AddLogLine(" > Neue Version umbenennen... erfolgreich")
        Thread.Sleep(200)

        VersInfo.Delete()
        VersInfo = Nothing
        '(5) Versionsdatei lokal im Installationsverzeichnis aktualisieren und damit auf dem neuesten Stand bringen
        Dim VersFilePath As String = ""
        VersionPath = System.Environment.GetEnvironmentVariable("S1_VersionPath")
        If VersionPath Is Nothing Then
            VersFilePath = InstallDir & "Version.txt"
        Else
            VersFilePath = InstallDir & "Testversion.txt"
        End If

        Dim VersSW As StreamWriter = New StreamWriter(VersFilePath)
        VersSW.WriteLine(NewVersion)
        VersSW.Close()
        AddLogLine(" > Versions-Info wurde aktualisiert")
        Thread.Sleep(200)

        '(6) Lokale Hilfe-Ecc Datei im \System-Verzeichnis aktualisieren
        WebDownloadFile = FTP_DownloadPath & "Help.ecc"
        ClientVersionPath = SystemDir & "Help.ecc"

        AddLogLine(" > Neue Hilfe-Datenbank wird heruntergeladen...")
        '(7) Datei direkt vom Webserver in das lokale System-Verzeichnis kopieren
        If CS_WebAccess.FTP_DownloadFile(ClientVersionPath, WebDownloadFile, ComponentPro.IO.FileTransferType.Binary) Then
            Dim FTP_UpdateList(1) As String   'Stringliste der Dateinamen für die komprimierten Programme in der FTP-DB
            Dim currFile As String
            Dim localFile As String
            Dim SFTP As Sftp = New Sftp()     'Neues ComponentPro.Net.Sftp Objekt für mehrere FTP-Downloads anlegen

            AddLogLine(" > Hilfe-Datenbank wurde aktualisiert")
            
            '(8) Sicherheitsabgleich: Läuft irgendetwas aus dem Ruder, prüfen wir, ob alle Medien in der Hilfe-DB 
            'auch auf dem lokalen Speicher in C:\Seite-1\System\Graphics vorhanden sind.
            ' Ablauf: 1) inhalt des FTP-Verzeichnisse \Update\Graphics ermitteln
            'Sinnvollerweise mit einem Listenfeld an die Hilfs-Klasse zurückgeben.

            AddLogLine(" > Inhalt des Hilfe-Grafikverzeichnisses wird heruntergeladen... ")

            If CS_WebAccess.SFTP_GetDirectoryContent(CS_WebAccess.FTP_Update_GRAPHICS, FTP_UpdateList) Then
                'Das Grafikverzeichnis wurde im FTP-Ordner auf dem Webgefunden und liegt als Listenfeld mit den geänderten Dateinamen vor
                'Die Hilfecc-Datenbank wurde im System-Ordner bereits aktualisiert
                lbox_Protokoll.Items.RemoveAt(lbox_Protokoll.Items.Count - 1)

                If CS_WebAccess.ConnectToServer(SFTP, ComponentPro.IO.FileTransferType.Binary) Then

                    For Each currFile In FTP_UpdateList
                        localFile = GraphicsPath & currFile

                        If (New FileInfo(localFile)).Exists Then
                        ' Image in das Grafik-Verzeichnis vom Server kopieren, wenn bereits vorhanden aktualisieren:

                            If CS_WebAccess.FTP_DownloadFile(SFTP, localFile, CS_WebAccess.FTP_Update_GRAPHICS & "/" & currFile) Then   'FTP-Übertragung des Hilfe_Graphic_file vom Webserver in das lokale Seite-1\System\Graphics-Verzeichnis
                                AddLogLine(" > Datei " & currFile & " wurde aktualisiert")
                            Else
                                AddLogLine(" > Download von " & currFile & " fehlgeschlagen")
                            End If
                        Else
                        ' neues Graphic-File hochladen (wird fehlen, wenn eine neue Hilfegrafik in der Hilfe-DB neu eingetragen wurde)
                            If CS_WebAccess.FTP_DownloadFile(SFTP, GraphicsPath & currFile, CS_WebAccess.FTP_Update_GRAPHICS & "/" & currFile) Then   'FTP-Übertragung des Hilfe_Graphic_file vom Webserver in das lokale Seite-1\System\Graphics-Verzeichnis
                                AddLogLine(" > Download von " & currFile & " ... OK")
                            Else
                                AddLogLine(" > Download von " & currFile & " ... Fehler")
                            End If
                        End If
                    Next

                    SFTP.Disconnect()
                    AddLogLine(" > Abgleich der Hilfe-Grafiken abgeschlossen... ")
                    Thread.Sleep(500)
                Else
                    AddLogLine(" > Abgleich der Hilfe-Grafiken fehlgeschlagen, keine Serververbindung.")
                End If

            End If
        Else
            MsgBox("Die neue Hilfe-Datenbank konnte nicht vom Webserver geladen werden. Bitte Support kontaktieren!", MsgBoxStyle.Exclamation, "Information")
        End If

        '(9) Prüfen auf neue UserData-Unterverzeichnisse, nur wenn Program= Seite-1
        '    anschliessend alle Unterverzeichnisse ermitteln und erzeugen, falls nicht vorhanden.

        If (Program = "SEITE 1") Then
            Dim FTP_UpdateList_USERDATA(1) As String   'Stringliste der Dateinamen für die komprimierten Programme in der FTP-DB
            Dim FTP_UpdateList_SUBDIR(1) As String   'Stringliste der Dateinamen für die komprimierten Programme in der FTP-DB

            Dim curr_Userdir As String
            Dim curr_Userfile As String
            Dim old_Userdir As String=""
            Dim SFTP As Sftp = New Sftp()     'Neues ComponentPro.Net.Sftp Objekt für die UserData-Downloads anlegen

            Dim wordlistDefault As String = UserDataPath & "Wortlisten"

            AddLogLine("---------------------------------------------------")
            AddLogLine(" > Prüfung auf neue UserData-Verzeichnisse... ")
            ' Wortlisten ist die wichtigste Datei, die gleich nach Updates überschrieben wird.

            If CS_WebAccess.SFTP_GetDirectoryContent(CS_WebAccess.FTP_Update_USERDATA, FTP_UpdateList_USERDATA) Then

                'Die Userdata-Verzeichnisliste im FTP-Ordner auf dem Webserver wurde aktualisiert und liegt als Listenfeld mit den Namen vor
                    If CS_WebAccess.ConnectToServer(SFTP, ComponentPro.IO.FileTransferType.Binary) Then

                        Dim di_temp As DirectoryInfo
                        Dim fi_temp As FileInfo

                        For Each curr_Userdir In FTP_UpdateList_USERDATA
                        'Verzeichnisse anlegen
                            di_temp = New DirectoryInfo(UserDataPath & curr_Userdir)
                            If Not di_temp.Exists Then
                                AddLogLine(" > Verzeichnis " & UserDataPath & curr_Userdir & " wird erzeugt... ")
                                di_temp.Create()
                                old_Userdir = curr_Userdir
                            End If

                        ' Dateien in die Userdata-Unterverzeichnisse kopieren (die Default-Userdata-Unterordner wie CloudFiles etc gibt es sicher noch nicht)
                        ' User-Dateieien überschreiben nicht erlaubt!
                            If CS_WebAccess.SFTP_GetDirectoryContent(CS_WebAccess.FTP_Update_USERDATA & curr_Userdir, FTP_UpdateList_SUBDIR) Then
                                For Each curr_Userfile In FTP_UpdateList_SUBDIR
                                    Dim ext As String = ""
                                    Try
                                        fi_temp = New FileInfo(curr_Userfile)
                                        ext = fi_temp.Extension
                                        Catch
                                    End Try
                                    If (ext = "") Then
                                        di_temp = New DirectoryInfo(UserDataPath & curr_Userdir & "/" & curr_Userfile)                                    
                                        If Not di_temp.Exists Then
                                            AddLogLine(" > Unterverzeichnis " & curr_Userfile & " von " & curr_Userdir & " wird erzeugt... ")
                                            di_temp.Create()
                                        End If 
                                    Else
                                    ' Dateien richtig einordnen, überschreiben nicht zulassen.
                                        fi_temp = New fileInfo(UserDataPath & curr_Userdir & "\" & curr_Userfile)                                    
                                        If Not fi_temp.Exists Then
                                            If CS_WebAccess.FTP_DownloadFile(SFTP, UserDataPath & curr_Userdir & "\" & curr_Userfile, CS_WebAccess.FTP_Update_USERDATA & curr_Userdir & "/" & curr_Userfile) Then   '(LocalFile ist auf dem PC, WebExeFile auf dem Webserver)
                                                AddLogLine(" > Download von " & curr_Userfile & " ... OK")
                                            End If
                                        End If
                                    End If
                                Next
                            End If

                        Next

                        SFTP.Disconnect()
                        AddLogLine(" > Abgleich der UserData-Verzeichnisse abgeschlossen... ")
                        Thread.Sleep(500)
                    Else
                        AddLogLine(" > Abgleich der UserData-Verzeichnisse fehlgeschlagen, keine Serververbindung.")
                    End If
            End If
        End If


        AddLogLine(" > +++++ Update erfolgreich abgeschlossen. +++++")
        MsgBox("Update wurde erfolgreich durchgeführt!", MsgBoxStyle.OkCancel, "UPDATE auf Version " & NewVersion)
    Else
        MsgBox("Kein Internetzugang? Neue Version konnte nicht heruntergeladen werden!", MsgBoxStyle.Information, "Warnung")
        End 'Programmabbruch Updater
    End If

    'Updatetes Programm starten
    If MsgBox("Soll die neue Version gleich gestartet werden?", MsgBoxStyle.YesNo, "Update erfolgreich abgeschlossen") = MsgBoxResult.Yes Then
        Try
            Select Case Program
                Case "COMPASS"
                    Process.Start(ProgDir & "Compass.exe")
                Case "SEITE 1"
                    Process.Start(Replace(ProgDir & "Seite-1.exe", "\", IO.Path.DirectorySeparatorChar))
            End Select
        Catch
            MsgBox("Das Starten von " & Program & " ist fehlgeschlagen", MsgBoxStyle.Exclamation, "Systemfehler")
        End Try
    End If
    Me.Hide()
    Application.Exit()

End Sub

End Class
