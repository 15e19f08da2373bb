' Stand-in for ComponentPro.Net.Sftp (outside library, not available here): an SFTP client with only
' what the callers use (New, Disconnect) and what the project's CS_WebAccess needs (connect with
' host-key check, download, directory listing). The SFTP work is done by SSH.NET (Renci.SshNet).
Imports Renci.SshNet

Namespace ComponentPro.Net

    Public Class Sftp

        Private Client As SftpClient

        ' Connects and logs in. Offers the private key (if a key file is given) and the password;
        ' the server's host key must match the fingerprint ("SHA256:..." as ssh-keygen -l prints it, or MD5 "xx:xx:...").
        Public Sub Connect(ByVal serverName As String, ByVal serverPort As Integer, ByVal userName As String, ByVal password As String, ByVal privateKeyFile As String, ByVal fingerprint As String)
            Dim methods As New List(Of AuthenticationMethod)
            If privateKeyFile <> "" Then methods.Add(New PrivateKeyAuthenticationMethod(userName, New PrivateKeyFile(privateKeyFile)))
            If password IsNot Nothing Then methods.Add(New PasswordAuthenticationMethod(userName, password))

            Disconnect()
            Client = New SftpClient(New ConnectionInfo(serverName, serverPort, userName, methods.ToArray()))
            AddHandler Client.HostKeyReceived,
                Sub(sender, e)
                    Dim fp As String = If(fingerprint, "").Trim()
                    e.CanTrust = (fp.TrimEnd("="c) = "SHA256:" & e.FingerPrintSHA256.TrimEnd("="c)) OrElse
                                 String.Equals(fp, e.FingerPrintMD5, StringComparison.OrdinalIgnoreCase)
                End Sub
            Try
                Client.Connect()
            Catch
                Disconnect()
                Throw
            End Try
        End Sub

        ' Downloads remoteFile and writes it to localFile (overwritten); the local file is only touched once the whole file is read.
        Public Sub DownloadFile(ByVal remoteFile As String, ByVal localFile As String)
            Using ms As New System.IO.MemoryStream()
                Client.DownloadFile(remoteFile, ms)
                System.IO.File.WriteAllBytes(localFile, ms.ToArray())
            End Using
        End Sub

        ' Names (without path) of the files and folders in remoteDir, without "." and "..".
        Public Function ListDirectory(ByVal remoteDir As String) As String()
            Return Client.ListDirectory(remoteDir).Select(Function(f) f.Name).Where(Function(n) n <> "." AndAlso n <> "..").ToArray()
        End Function

        ' Uploads localFile to remoteFile (an existing remote file is overwritten).
        Public Sub UploadFile(ByVal localFile As String, ByVal remoteFile As String)
            Using fs As System.IO.FileStream = System.IO.File.OpenRead(localFile)
                Client.UploadFile(fs, remoteFile, True)
            End Using
        End Sub

        Public Sub Disconnect()
            If Client IsNot Nothing Then
                Client.Dispose()
                Client = Nothing
            End If
        End Sub

    End Class

End Namespace
