Imports ComponentPro.IO
Imports ComponentPro.Net

'Zugriff auf den SFTP-Webserver (Lizenz- und Update-Server) über ComponentPro.Net.Sftp, wie im Updater (CS_WebAccess).
'Die Umgebungsvariablen S1_ServerPath, S1_ServerPort, S1_FTP_USER, S1_FTP_PW, S1_FTP_KeyFile und S1_ServerFingerprint
'gehen den Werten hier vor (z.B. für einen Test-Server auf diesem Rechner).
Module S1_WebAccess
    Public ServerPath As String = "sftp.updates.example"          'Name des SFTP-Servers
    Public FTP_USER As String = "<SFTP_USER>"                     'Benutzer auf dem SFTP-Server
    Public FTP_PW As String = "<SFTP_PASSWORD>"                   'Passwort des Benutzers
    Public ServerFingerprint As String = "<SERVER_FINGERPRINT>"   'Fingerprint des Server-Schlüssels

    Public FTP_LIC_URI As String = "Seite1/Seite1_License/"                   'Lizenz-Verzeichnis
    Public FTP_DownloadPath As String = "Seite1/Seite1_Update/"               'Download-Verzeichnis des aktuellen Programms
    Public FTP_Update_URI As String = FTP_DownloadPath & "UpdatedMachines/"   'Rückmeldungen der aktualisierten Rechner
    Public FTP_Update_GRAPHICS As String = FTP_DownloadPath & "Graphics/"     'Aktualisierte Grafiken

    'Wert aus der Umgebungsvariablen, sonst den Wert des Programms
    Private Function Setting(ByVal Name As String, ByVal Value As String) As String
        Dim EnvValue As String = System.Environment.GetEnvironmentVariable(Name)
        If EnvValue Is Nothing Then Return Value
        Return EnvValue
    End Function

    'SFTP-Verbindung aufbauen und anmelden (Port 22, wenn nichts anderes eingestellt ist).
    'SFTP kennt keinen Ascii-Modus: beide Übertragungsarten übertragen die Dateien unverändert.
    Private Function ConnectToServer(ByVal SFTP As Sftp) As Boolean
        Try
            SFTP.Connect(Setting("S1_ServerPath", ServerPath), CInt(Setting("S1_ServerPort", "22")),
                         Setting("S1_FTP_USER", FTP_USER), Setting("S1_FTP_PW", FTP_PW),
                         Setting("S1_FTP_KeyFile", ""), Setting("S1_ServerFingerprint", ServerFingerprint))
            Return True
        Catch
            Return False
        End Try
    End Function

    'Eine Datei vom Webserver holen (LocalFile ist auf dem PC, RemoteFile auf dem Webserver)
    Public Function SFTP_DownloadFile(ByVal LocalFile As String, ByVal RemoteFile As String, ByVal TransferType As FileTransferType) As Boolean
        Dim SFTP As New Sftp()
        If Not ConnectToServer(SFTP) Then Return False
        Try
            SFTP.DownloadFile(RemoteFile, LocalFile)
            Return True
        Catch
            Return False
        Finally
            SFTP.Disconnect()
        End Try
    End Function

    'Eine Datei auf den Webserver übertragen
    Public Function SFTP_UploadFile(ByVal LocalFile As String, ByVal RemoteFile As String, ByVal TransferType As FileTransferType) As Boolean
        Dim SFTP As New Sftp()
        If Not ConnectToServer(SFTP) Then Return False
        Try
            SFTP.UploadFile(LocalFile, RemoteFile)
            Return True
        Catch
            Return False
        Finally
            SFTP.Disconnect()
        End Try
    End Function

    'Namen der Dateien und Unterverzeichnisse eines Verzeichnisses auf dem Webserver in die Liste schreiben
    Public Function SFTP_GetDirectoryContent(ByVal RemoteDir As String, ByRef FileList As String()) As Boolean
        Dim SFTP As New Sftp()
        If Not ConnectToServer(SFTP) Then Return False
        Try
            FileList = SFTP.ListDirectory(RemoteDir)
            Return True
        Catch
            Return False
        Finally
            SFTP.Disconnect()
        End Try
    End Function

    'Eine Internetseite im Standard-Browser öffnen (Mono öffnet keine Adresse selbst: unter Linux über den
    'Standard-Öffner des Systems, xdg-open)
    Public Sub Open_Website(ByVal URL As String)
        Try
            If Environment.OSVersion.Platform = PlatformID.Unix Then
                Process.Start("xdg-open", """" & URL & """")
            Else
                Process.Start(URL)
            End If
        Catch ex As Exception
            MsgBox("Die Internetseite konnte nicht geöffnet werden:" & vbNewLine & URL & vbNewLine & ex.Message,
                   MsgBoxStyle.Information, C_CONNECTION_ERROR)
        End Try
    End Sub

End Module
