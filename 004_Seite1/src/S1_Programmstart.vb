Imports System.IO
Imports ComponentPro.IO

Module S1_Programmstart

    '----------------------------------------------------------------------------
    ' Startoptionen (Kommandozeile):  ADMIN  CREATOR  RESET
    '----------------------------------------------------------------------------
    Public Const C_StartAdmin As String = "ADMIN"
    Public Const C_StartCreator As String = "CREATOR"
    Public Const C_StartReset As String = "RESET"

    ''' <summary>
    ''' Installationsverzeichnis: die Umgebungsvariable S1_InstallPath (ein absolutes Verzeichnis),
    ''' sonst Standard. Das Ergebnis endet immer mit einem Trennzeichen.
    ''' </summary>
    Public Function Get_InstallPath(ByVal Standard As String) As String
        Dim Pfad As String = Environment.GetEnvironmentVariable("S1_InstallPath")

        If Pfad Is Nothing OrElse Pfad.Trim = "" Then Return Standard
        If Not (Pfad.EndsWith("\") Or Pfad.EndsWith("/")) Then Pfad &= "/"
        Return Pfad
    End Function

    ''' <summary>
    ''' Vergleicht die installierte Version (Version.txt, mit der Umgebungsvariablen S1_VersionPath
    ''' Testversion.txt) mit der Version auf dem Update-Server. Ist dort eine andere Version und will
    ''' der Anwender aktualisieren, wird der Updater gestartet und True geliefert (Programm endet).
    ''' Ohne Versionsdatei oder Server-Verbindung gibt es kein Update.
    ''' </summary>
    Public Function UpdateAvailable() As Boolean
        Dim VersionFile As String = "Version.txt"
        Dim ActVersion As String
        Dim NewVersion As String
        Dim ClientVersionPath As String = DownloadPath & "ActVersion.txt"

        If Environment.GetEnvironmentVariable("S1_VersionPath") IsNot Nothing Then VersionFile = "Testversion.txt"
        If Not File.Exists(InstallPath & VersionFile) Then Return False

        ActVersion = File.ReadAllText(InstallPath & VersionFile).Trim
        If Not Directory.Exists(DownloadPath) Then Return False
        If Not SFTP_DownloadFile(ClientVersionPath, FTP_DownloadPath & VersionFile, FileTransferType.Ascii) Then Return False
        NewVersion = File.ReadAllText(ClientVersionPath).Trim
        If NewVersion = "" Or NewVersion = ActVersion Then Return False

        If MsgBox("Es gibt eine neue Version von Seite-1 (" & NewVersion & ")." & vbNewLine &
                  "Installiert ist die Version " & ActVersion & "." & vbNewLine & vbNewLine &
                  "Soll die neue Version jetzt installiert werden?",
                  MsgBoxStyle.YesNo Or MsgBoxStyle.Information, "Neue Programmversion") = MsgBoxResult.No Then Return False

        Try
            Process.Start(Path.GetFullPath(BinPath & "Updater.exe"), "SEITE1")
        Catch ex As Exception
            MsgBox("Der Updater konnte nicht gestartet werden:" & vbNewLine & ex.Message,
                   MsgBoxStyle.Exclamation, C_SYSTEM_ERROR)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Programmstart: Ländereinstellung, Startoptionen, Verzeichnisse, Datenbank (wird beim ersten
    ''' Zugriff angelegt) und ihre Version, Lizenz und Programmkategorie, zuletzt bearbeitetes Projekt.
    ''' Liefert 0, oder -1 wenn das Programm nicht starten kann.
    ''' </summary>
    Public Function ProgrammStart() As Integer
        Dim LastProjekt As Long

        ' Datums- und Zahlenformate des Programms sind deutsch
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo("de-DE")

        For Each Para As String In Environment.GetCommandLineArgs().Skip(1)
            Select Case Para.ToUpper
                Case C_StartAdmin : AdminMode = True
                Case C_StartCreator : CreatorMode = True
                Case C_StartReset : S1Reset = True
            End Select
        Next

        ' F1 öffnet in jedem Formular seine Hilfeseite (HelpRequested)
        Application.AddMessageFilter(New F1HelpFilter)

        ' Verzeichnisse des Programms anlegen
        Try
            For Each Ordner As String In {InstallPath, BinPath, UserdataPath, BGPicturesPath, DataBasePath, AlbumPath,
                                          WortlistenPath, RecherchePath, RechPDFPath, WeltPath, WeltPDFPath, KartenPath,
                                          SpellcheckPath, DictionaryPath, UpdatePath, HelpDBPath, LicensePath,
                                          DownloadPath, GraphicsPath, ExportPath}
                If Not Directory.Exists(Ordner) Then Directory.CreateDirectory(Ordner)
            Next
        Catch ex As Exception
            MsgBox("Das Programmverzeichnis " & InstallPath & " konnte nicht angelegt werden:" & vbNewLine & ex.Message,
                   MsgBoxStyle.Critical, C_SYSTEM_ERROR)
            Return -1
        End Try

        ' Datenbank öffnen (eine fehlende wird angelegt, dann ist NewDB gesetzt)
        Try
            DB_OpenForReading(False, False)
        Catch ex As Exception
            MsgBox("Die Datenbank konnte nicht geöffnet werden:" & vbNewLine & ex.Message, MsgBoxStyle.Critical, C_DB_ERROR)
            Return -1
        End Try
        CloseDBCon()

        '=====================================================================
        ' DATENBANK-VERSION: fehlende Update-Schritte ausführen (S1_DBMaintenance)
        '=====================================================================
        If Update_Datenbank() < 0 Then
            MsgBox("Die Datenbank konnte nicht auf die Version " & DBVersion.ToString & " gebracht werden." & vbNewLine &
                   "Das Programm wird beendet.", MsgBoxStyle.Critical, C_DB_ERROR)
            Return -1
        End If

        ' Lizenz: ohne registrierte Lizenz läuft das Programm als Testversion
        S1_Lock_Init()
        DB_OpenForReading(False, False)
        ProgramCategory = CByte(GetDBTableValue("T00_System", 1, "T00_Category"))
        If Not S1_Lock.IsRegistered Then ProgramCategory = MyCategory.TESTVERSION

        ' Noch kein Projekt und kein Kalender geladen
        Form_Schreibtisch.t_PRJ_ID.Text = "0"
        Form_Schreibtisch.t_CAL_ID.Text = "0"

        ' Zuletzt bearbeitetes Projekt (noch vorhanden und nicht gelöscht)
        LastProjekt = CLng(Val(GetDBTableValue("T00_System", 1, "T00_LastProjekt").ToString))
        With Form_Schreibtisch.tsbtn_Open_LastProject
            .Enabled = False
            .Tag = "0"
            If LastProjekt > 0 AndAlso Val(If(GetDBTableValue("T01_Projekt", LastProjekt, "T01_Filter"), 1).ToString) = 0 Then
                .Tag = LastProjekt.ToString
                .Enabled = True
            End If
        End With
        CloseDBCon()

        Load_Papierformate()
        SetControlsVisibility()
        Set_ID_Visibility()

        Return 0
    End Function

    ''' <summary>
    ''' Speichert die Besitzerdaten aus Form_System in T00_System. Liefert 0 wenn gespeichert,
    ''' 1 bei einem Fehler.
    ''' </summary>
    Public Function SaveProgramSettings() As Integer
        With Form_System
            Try
                DB_OpenForWriting(False)
                SetDBTableValues("T00_System", 1, "T00_Besitzer", .t_ED_Besitzer.Text, "T00_Strasse", .t_ED_Strasse.Text)
                SetDBTableValues("T00_System", 1, "T00_PLZ", .t_ED_PLZ.Text, "T00_Ort", .t_ED_Wohnort.Text)
                SetDBTableValue1("T00_System", 1, "T00_Email", .t_ED_Email.Text, False)
                CloseDBCon()
            Catch ex As Exception
                CloseDBCon()
                MsgBox("Die Systemdaten konnten nicht gespeichert werden:" & vbNewLine & ex.Message,
                       MsgBoxStyle.Exclamation, C_DB_ERROR)
                Return 1
            End Try
            .btn_Save_System.Enabled = False
        End With
        Return 0
    End Function

    ''' <summary>
    ''' Unter Windows wird die Taste F1 zur Hilfe-Anforderung (WM_HELP) an das Control mit dem Fokus, die zu seinen
    ''' Eltern weitergeht, bis eines HelpRequested behandelt. Mono tut das nicht; dieser Filter ruft dort den
    ''' HelpRequested-Handler des nächsten Controls auf, das einen hat (unter Windows heißt der Schlüssel anders: der
    ''' Filter bleibt untätig).
    ''' </summary>
    Private Class F1HelpFilter
        Implements IMessageFilter

        Private Const WM_KEYDOWN As Integer = &H100
        Private Shared ReadOnly HelpKey As Object = GetType(Control).GetField("HelpRequestedEvent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)?.GetValue(Nothing)
        Private Shared ReadOnly EventsOf As Reflection.PropertyInfo = GetType(ComponentModel.Component).GetProperty("Events", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)

        Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
            If m.Msg <> WM_KEYDOWN OrElse m.WParam.ToInt32 <> Keys.F1 OrElse HelpKey Is Nothing Then Return False
            Dim Ctl As Control = Control.FromChildHandle(m.HWnd)
            Do Until Ctl Is Nothing
                Dim Handler As HelpEventHandler = CType(CType(EventsOf.GetValue(Ctl), ComponentModel.EventHandlerList)(HelpKey), HelpEventHandler)
                If Handler IsNot Nothing Then
                    Handler(Ctl, New HelpEventArgs(Control.MousePosition))
                    Return True
                End If
                Ctl = Ctl.Parent
            Loop
            Return False
        End Function
    End Class

End Module
