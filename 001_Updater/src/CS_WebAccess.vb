Imports ComponentPro.IO
Imports ComponentPro.Net

'Zugriff auf den SFTP-Webserver (Update-Server) über ComponentPro.Net.Sftp.
'Die Server-Werte setzt das aufrufende Programm; die Umgebungsvariablen S1_ServerPath, S1_ServerPort, S1_FTP_USER,
'S1_FTP_PW, S1_FTP_KeyFile und S1_ServerFingerprint gehen vor (z.B. für einen Test-Server auf diesem Rechner).
Public Module CS_WebAccess
    Public ServerPath As String = ""             'Name des SFTP-Servers
    Public FTP_USER As String = ""               'Benutzer auf dem SFTP-Server
    Public FTP_PW As String = ""                 'Passwort des Benutzers
    Public ServerFingerprint As String = ""      'Fingerprint des Server-Schlüssels, z.B. "SHA256:..."
    Public FTP_LIC_URI As String = ""            'Lizenz-Verzeichnis auf dem Webserver
    Public FTP_Update_URI As String = ""         'Verzeichnis für die Rückmeldungen der aktualisierten Rechner
    Public FTP_Update_GRAPHICS As String = ""    'Verzeichnis der aktualisierten Hilfe-Grafiken
    Public FTP_Update_USERDATA As String = ""    'Verzeichnis der aktualisierten UserData

    'Wert aus der Umgebungsvariablen, sonst den Wert des Programms
    Private Function Setting(ByVal Name As String, ByVal Value As String) As String
        Dim EnvValue As String = System.Environment.GetEnvironmentVariable(Name)
        If EnvValue Is Nothing Then Return Value
        Return EnvValue
    End Function

    'SFTP-Verbindung aufbauen und anmelden (Port 22, wenn nichts anderes eingestellt ist).
    'SFTP kennt keinen Ascii-Modus: beide Übertragungsarten übertragen die Dateien unverändert.
    Public Function ConnectToServer(ByVal SFTP As Sftp, ByVal TransferType As FileTransferType) As Boolean
        Try
            SFTP.Connect(Setting("S1_ServerPath", ServerPath), CInt(Setting("S1_ServerPort", "22")),
                         Setting("S1_FTP_USER", FTP_USER), Setting("S1_FTP_PW", FTP_PW),
                         Setting("S1_FTP_KeyFile", ""), Setting("S1_ServerFingerprint", ServerFingerprint))
            Return True
        Catch
            Return False
        End Try
    End Function

    'Eine Datei vom Webserver holen, mit eigener Verbindung (LocalFile ist auf dem PC, RemoteFile auf dem Webserver)
    Public Function FTP_DownloadFile(ByVal LocalFile As String, ByVal RemoteFile As String, ByVal TransferType As FileTransferType) As Boolean
        Dim SFTP As New Sftp()
        If Not ConnectToServer(SFTP, TransferType) Then Return False
        Try
            Return FTP_DownloadFile(SFTP, LocalFile, RemoteFile)
        Finally
            SFTP.Disconnect()
        End Try
    End Function

    'Eine Datei über eine bestehende Verbindung vom Webserver holen
    Public Function FTP_DownloadFile(ByVal SFTP As Sftp, ByVal LocalFile As String, ByVal RemoteFile As String) As Boolean
        Try
            SFTP.DownloadFile(RemoteFile, LocalFile)
            Return True
        Catch
            Return False
        End Try
    End Function

    'Namen der Dateien und Unterverzeichnisse eines Verzeichnisses auf dem Webserver in die Liste schreiben
    Public Function SFTP_GetDirectoryContent(ByVal RemoteDir As String, ByRef FileList As String()) As Boolean
        Dim SFTP As New Sftp()
        If Not ConnectToServer(SFTP, FileTransferType.Binary) Then Return False
        Try
            FileList = SFTP.ListDirectory(RemoteDir)
            Return True
        Catch
            Return False
        Finally
            SFTP.Disconnect()
        End Try
    End Function

End Module
