' Creates and restores backups in two forms. A full backup zips the Userdata folder under
' InstallPath, and a full restore unpacks such a zip back into InstallPath. A project backup
' writes each section of one project to its own text file in a fresh working folder under
' ExportPath, zips that folder and then deletes it. A project restore reverses this: it unpacks
' into ExportPath's Importdata folder, reads Projekt.txt first to get the new project ID, and then
' hands each other file to the matching Restore_ routine. CopyTable is cleared before both export
' and import, and Form_Schreibtisch shows a wait cursor while the work runs.
Imports System.IO
Imports System.IO.Compression

Module S1_Sicherung
    ''' <summary>
    ''' Set by Backup_Projekt to its temporary working folder. Restore_Projekt has a parameter with
    ''' the same name that shadows this field and holds a zip file path.
    ''' </summary>
    Public BackupRootPath As String  'Arbeitsordner für Projektbackup
    Private BackupBaseName As String = "S1_Projektbackup_"
    '____________________________________________________________
    Public Sub Backup_Complete(ByVal DestPath As String)
        'Zip komplettes UserData-Verzeichnis und kopieren nach ZIP-Ordner 
        Dim Stunde, Minute, Sekunde As String

        ' Two-digit formatting keeps the time part at a fixed width, so hour 9 becomes "09".
        Stunde = Format(Now.Hour, "00")
        Minute = Format(Now.Minute, "00")
        Sekunde = Format(Now.Second, "00")

        ' Example: DestPath "D:\Sich" at 9:05:07 gives "D:\Sich\Seite1_Backup_<short
        ' date>=09-05-07.zip", with the date part in the current culture's short date format.
        DestPath = DestPath & "\Seite1_Backup_" & Today.ToShortDateString() & "=" & Stunde & "-" & Minute & "-" & Sekunde & ".zip"
        Form_Schreibtisch.Cursor = Cursors.WaitCursor
        Try
            ' With includeBaseDirectory True, the archive holds a top-level Userdata folder, which
            ' is why Restore_Complete extracts into InstallPath itself. Errors, including an
            ' existing target file, are caught and shown in a message box.
            ZipFile.CreateFromDirectory(InstallPath & "Userdata", DestPath, CompressionLevel.Fastest, True)
            MsgBox("Komplettsicherung wurde erfolgreich erstellt.", MsgBoxStyle.OkOnly, "Datensicherung abgeschlossen")
        Catch ex As Exception
            MsgBox("Erstellen der Komplettsicherung ist fehlgeschlagen", MsgBoxStyle.OkOnly, ex.Message)
        End Try
        ' This line is reached after both success and failure, because the Catch does not rethrow.
        Form_Schreibtisch.Cursor = Cursors.Arrow
    End Sub
    '____________________________________________________________
    Public Sub Backup_Projekt(ByVal PRJ_ID As Long, ByVal Projektbezeichnung As String, ByVal DestPath As String)
        'Zip Projektlaufwerk und kopieren nach ZIP-Ordner

        Dim Cnt As Integer = 0
        Dim W_File As StreamWriter
        Dim DirInfo As DirectoryInfo

        Form_Schreibtisch.Cursor = Cursors.WaitCursor

        'Backup nach Exportverzeichnis kopieren
        BackupRootPath = ExportPath & BackupBaseName & Clean_Filename(Projektbezeichnung)

        ' A counter is appended until an unused name is found. If "..._X" exists, it tries
        ' "..._X1"; if that also exists, Cnt 2 is appended to the already extended name, giving
        ' "..._X12".
        DirInfo = New DirectoryInfo(BackupRootPath)
        While DirInfo.Exists
            Cnt = Cnt + 1
            BackupRootPath = BackupRootPath & Cnt.ToString
            DirInfo = New DirectoryInfo(BackupRootPath)
        End While
        DirInfo.Create()

        ' Datenexport starten
        CopyTable.Clear()

        ' Each section file is created, filled and closed in turn. Routines that receive
        ' BackupRootPath are passed the folder itself, not only a writer.
        W_File = File.CreateText(BackupRootPath & "\Projekt.txt")
        Backup_Projektdata(PRJ_ID, W_File)
        W_File.Close()

        W_File = File.CreateText(BackupRootPath & "\Kapitel.txt")
        Backup_Kapitel(PRJ_ID, W_File, BackupRootPath)
        W_File.Close()

        W_File = File.CreateText(BackupRootPath & "\Charaktere.txt")
        Backup_Personen(PRJ_ID, W_File, BackupRootPath)
        W_File.Close()

        W_File = File.CreateText(BackupRootPath & "\Orte.txt")
        Backup_Orte(PRJ_ID, W_File, BackupRootPath)
        W_File.Close()

        W_File = File.CreateText(BackupRootPath & "\Objekte.txt")
        Backup_Objekte(PRJ_ID, W_File, BackupRootPath)
        W_File.Close()

        W_File = File.CreateText(BackupRootPath & "\Beziehungen.txt")
        Backup_Beziehungen(PRJ_ID, W_File)
        W_File.Close()

        W_File = File.CreateText(BackupRootPath & "\Plotboards.txt")
        Backup_Plotboards(PRJ_ID, W_File)
        W_File.Close()

        W_File = File.CreateText(BackupRootPath & "\Recherchen.txt")
        Backup_Recherchen(PRJ_ID, W_File, BackupRootPath)
        W_File.Close()

        W_File = File.CreateText(BackupRootPath & "\Welt.txt")
        Backup_Welt(PRJ_ID, W_File, BackupRootPath)
        W_File.Close()

        W_File = File.CreateText(BackupRootPath & "\Karten.txt")
        Backup_Karten(PRJ_ID, W_File, BackupRootPath)
        W_File.Close()

        W_File = File.CreateText(BackupRootPath & "\Kalender.txt")
        Backup_Kalender(PRJ_ID, W_File)
        W_File.Close()

        ' The name holds the date but no time, so a second backup of the same project on the same
        ' day replaces the earlier zip. The old file is deleted first because CreateFromDirectory
        ' will not overwrite.
        DestPath = DestPath & "\" & BackupBaseName & Today.ToShortDateString & "_" & Clean_Filename(Projektbezeichnung) & ".zip"
        Dim ZIP_FileInfo As New FileInfo(DestPath)
        If ZIP_FileInfo.Exists = True Then ZIP_FileInfo.Delete()

        Try
            ' With includeBaseDirectory False, the text files sit at the archive root, matching
            ' Restore_Projekt, which opens them directly inside Importdata.
            ZipFile.CreateFromDirectory(BackupRootPath, DestPath, CompressionLevel.Fastest, False)
            MsgBox("Projektbackup erfolgreich abgeschlossen", MsgBoxStyle.Information, "Backup von Projekt: " & Projektbezeichnung)
        Catch ex As Exception
            MsgBox("Projektbackup ist fehlgeschlagen", MsgBoxStyle.OkOnly, ex.Message)
        End Try

        ' The working folder is removed whether or not zipping succeeded.
        DirInfo.Delete(True)

        Form_Schreibtisch.Cursor = Cursors.Arrow
    End Sub

    '____________________________________________________________
    Public Sub Restore_Complete(ByVal Filename As String)
        ' The restore refuses to run while Userdata exists, so it never extracts on top of current
        ' data.
        Dim Userdatadirinfo As DirectoryInfo = New DirectoryInfo(InstallPath & "Userdata")
        If Userdatadirinfo.Exists Then
            MsgBox("Das Verzeichnis <" & InstallPath & "Userdata> existiert bereits!" & vbCrLf &
                   " Bitte vor dem Restore umbenennen, verschieben oder löschen.", MsgBoxStyle.OkOnly, "Restore abgebrochen")
            Exit Sub
        End If

        Form_Schreibtisch.Cursor = Cursors.WaitCursor
        Try
            ZipFile.ExtractToDirectory(Filename, InstallPath)    'Wird im Basisverzeichnis entpackt
            ' After this message, End terminates the program so it restarts with the restored
            ' data, and the cursor reset below is only reached on failure.
            MsgBox("Seite 1 Datenbestand wurde erfolgreich wiederhergestellt." & vbCrLf &
                   "Das Programm muss jetzt neu gestartet werden", MsgBoxStyle.OkOnly, "Wiederherstellung abgeschlossen")
            End
        Catch ex As Exception
            MsgBox("Wiederherstellung ist fehlgeschlagen", MsgBoxStyle.OkOnly, ex.Message)
        End Try

        Form_Schreibtisch.Cursor = Cursors.Arrow
    End Sub

    '____________________________________________________________
    Public Sub Restore_Projekt(ByVal BackupRootPath As String)
        Dim R_File As StreamReader = Nothing
        Dim NeuProjektID, OldProjektID As Long
        Dim PRJ_Importdir As String
        Dim ImportInfo As FileInfo

        PRJ_Importdir = ExportPath & "Importdata"

        ' Both objects refer to the same folder. Archivinfo clears leftovers from an earlier run
        ' before extracting, and Importdirinfo removes the folder after a successful restore.
        Dim Importdirinfo As DirectoryInfo = New DirectoryInfo(PRJ_Importdir)
        Dim Archivinfo As DirectoryInfo = New DirectoryInfo(PRJ_Importdir)

        Form_Schreibtisch.Cursor = Cursors.WaitCursor

        'Temporären Importordner löschen falls vorhanden
        If Archivinfo.Exists Then Archivinfo.Delete(True)

        'Zip-Archiv nach Importverzeichnis entpacken
        Try
            ' Here BackupRootPath is the chosen zip file, not the module's working folder.
            ZipFile.ExtractToDirectory(BackupRootPath, PRJ_Importdir)
        Catch ex As Exception
            MsgBox("Entpacken der Projektdatei ist fehlgeschlagen", MsgBoxStyle.OkOnly, ex.Message)
            Form_Schreibtisch.Cursor = Cursors.Arrow
            Exit Sub
        End Try

        ' Archiv erfolgreich Entpackt -> mit Restore beginnen
        CopyTable.Clear()
        Try
            R_File = File.OpenText(PRJ_Importdir & "\Projekt.txt")
            ' Returns the ID under which the project was recreated. A result of 0 marks a broken
            ' project file and stops before any other section is read, leaving Importdata in place
            ' until the next restore clears it.
            NeuProjektID = Restore_Projektdata(R_File, OldProjektID)
            R_File.Close()

            If NeuProjektID = 0 Then
                MsgBox("Restore fehlgeschlagen, Projektdatei fehlerhaft.", MsgBoxStyle.Exclamation, " # SYSTEMFEHLER # ")
                Form_Schreibtisch.Cursor = Cursors.Arrow
                Exit Sub
            End If

            ' The remaining sections receive NeuProjektID so their records attach to the new
            ' project, and they are read in the same order the backup wrote them. If one file is
            ' missing, OpenText throws, the Finally block runs, and the cleanup and success
            ' message below are skipped.
            R_File = File.OpenText(PRJ_Importdir & "\Kapitel.txt")
            Restore_Kapitel(NeuProjektID, R_File, PRJ_Importdir)
            R_File.Close()

            R_File = File.OpenText(PRJ_Importdir & "\Charaktere.txt")
            Restore_Personen(NeuProjektID, R_File, PRJ_Importdir)
            R_File.Close()

            R_File = File.OpenText(PRJ_Importdir & "\Orte.txt")
            Restore_Orte(NeuProjektID, R_File, PRJ_Importdir)
            R_File.Close()

            R_File = File.OpenText(PRJ_Importdir & "\Objekte.txt")
            Restore_Objekte(NeuProjektID, R_File, PRJ_Importdir)
            R_File.Close()

            R_File = File.OpenText(PRJ_Importdir & "\Beziehungen.txt")
            Restore_Beziehungen(R_File)
            R_File.Close()

            R_File = File.OpenText(PRJ_Importdir & "\Plotboards.txt")
            Restore_Plotboards(NeuProjektID, R_File)
            R_File.Close()

            R_File = File.OpenText(PRJ_Importdir & "\Recherchen.txt")
            Restore_Recherchen(NeuProjektID, R_File, PRJ_Importdir)
            R_File.Close()

            R_File = File.OpenText(PRJ_Importdir & "\Welt.txt")
            Restore_Welt(NeuProjektID, R_File, PRJ_Importdir)
            R_File.Close()

            R_File = File.OpenText(PRJ_Importdir & "\Karten.txt")
            Restore_Karten(NeuProjektID, R_File, PRJ_Importdir)
            R_File.Close()

            R_File = File.OpenText(PRJ_Importdir & "\Kalender.txt")
            Restore_Kalender(NeuProjektID, R_File)
            R_File.Close()
        Finally
            ' On the normal path, the reader was already closed and closing it again has no
            ' effect. This line matters when an exception left a reader open.
            If R_File IsNot Nothing Then R_File.Close()
            Form_Schreibtisch.Cursor = Cursors.Arrow
        End Try

        'Aufräumen
        ImportInfo = New FileInfo(BackupRootPath)
        ' Only the extracted folder is removed, and the chosen zip file is left in place.
        Importdirinfo.Delete(True)

        Form_Schreibtisch.Cursor = Cursors.Arrow

        MsgBox("Restore Projekt erfolgreich abgeschlossen", MsgBoxStyle.OkOnly, " + INFORMATION + ")
    End Sub
End Module
