' Hides panels and toolbar buttons of Form_Schreibtisch by program category, brings a chosen form
' forward on Alt+letter shortcuts, scales a form and its controls in 5 percent zoom steps, and
' opens Form_Sicherung_Auswahl. It also fills a ty_S1_ClientPC record from ECL and from system
' information, which WriteClientInfoToWebserver then writes to a text log under UpdatePath and
' uploads by SFTP. The zoom state lives in the caller's Steps counter, passed by reference.
' DeskButtonCount is the only module state that another method changes.
Imports System.IO
Imports System.Windows.Forms.Form
Imports sevSoft
Imports ComponentPro
Imports ComponentPro.Compression
Imports ComponentPro.IO
Imports ComponentPro.Sftp
Imports ComponentPro.Sftp.Constants
Imports ComponentPro.Crypto
Imports ComponentPro.Crypto.Keys


Module S1_SystemFunctions
    ''' <summary>
    ''' Set to 3 by SetControlsVisibility for program categories 0 and 1; any other category leaves
    ''' its current value unchanged.
    ''' </summary>
    Public DeskButtonCount As Byte
    Dim ZoomFontSize As Single = 11

    ''' <summary>
    ''' Always hides the seven side panels first. Only for categories 0 and 1 does it also hide six
    ''' toolbar buttons, the Welt box and picture, and the three number-sort buttons. Any other
    ''' category leaves those controls as they were.
    ''' </summary>
    Sub SetControlsVisibility()
        Dim frm As Form_Schreibtisch = My.Forms.Form_Schreibtisch

        With frm
            .pan_Charaktere.Visible = False
            .pan_Orte.Visible = False
            .pan_Objekte.Visible = False
            .pan_Recherche.Visible = False
            .pan_Welt.Visible = False
            .pan_Wiki.Visible = False
            .pan_Fortschritt.Visible = False
        End With

        Select Case ProgramCategory
            Case 0, 1     ' Book oder Trainer
                With frm
                    .tsbtn_Kalender.Visible = False
                    .tsbtn_Sammelbox.Visible = False
                    .tsbtn_Zeitstrahl.Visible = False
                    .tsbtn_Mindmap.Visible = False
                    .tsbtn_Pinnwand.Visible = False

                    .tsbtn_Storyboard.Visible = False

                    .bxx_Welt.Visible = False
                    .pic_Welt.Visible = False

                    .btn_SortNumber_Charaktere.Visible = False
                    .btn_SortNumber_Orte.Visible = False
                    .btn_SortNumber_Objekte.Visible = False
                    DeskButtonCount = 3
                End With
        End Select

        frm = Nothing
    End Sub

    ''' <summary>
    ''' Acts only while Alt is held. The key code picks a form, which is restored if minimized and
    ''' then brought to the front; codes with no Case do nothing. C must hold a key code within Byte
    ''' range, since CByte raises an OverflowException for larger values, such as a code combined
    ''' with modifier flags.
    ''' </summary>
    Sub ChangeActiveWindow(C As Keys)
        ' Kurzbefehle ausführen
        If My.Computer.Keyboard.AltKeyDown Then
            Select Case CByte(C)
                ' Key code 65 equals Keys.A, so Alt+A targets Form_Album.
                Case 65
                    If IsNothing(My.Forms.Form_Album) Then Exit Sub

                    With My.Forms.Form_Album
                        If .WindowState = FormWindowState.Minimized Then
                            .WindowState = FormWindowState.Normal
                        End If
                        .BringToFront()
                    End With

                Case 67     ' C
                    If IsNothing(My.Forms.Form_Charaktere) Then Exit Sub

                    With My.Forms.Form_Charaktere
                        If .WindowState = FormWindowState.Minimized Then
                            .WindowState = FormWindowState.Normal
                        End If
                        .BringToFront()
                    End With

                Case 68     ' D
                    If IsNothing(My.Forms.Form_Objekte) Then Exit Sub

                    With My.Forms.Form_Objekte
                        If .WindowState = FormWindowState.Minimized Then
                            .WindowState = FormWindowState.Normal
                        End If
                        .BringToFront()
                    End With

                Case 70     ' F
                    If IsNothing(My.Forms.Form_Farbauswahl) Then Exit Sub

                    With My.Forms.Form_Farbauswahl
                        If .WindowState = FormWindowState.Minimized Then
                            .WindowState = FormWindowState.Normal
                        End If
                        .BringToFront()
                    End With

                Case 71     ' G
                    If IsNothing(My.Forms.Form_Karte) Then Exit Sub

                    With My.Forms.Form_Karte
                        If .WindowState = FormWindowState.Minimized Then
                            .WindowState = FormWindowState.Normal
                        End If
                        .BringToFront()
                    End With

                ' Form_Handlungsstrang has priority for Alt+H. Form_Hilfe is brought forward only
                ' when the former is not shown.
                Case 72     ' H
                    ' Application.OpenForms is searched by name, so this test looks only at forms
                    ' that are already open. Visible must also be true, so a hidden open instance
                    ' falls through to Form_Hilfe.
                    If IsNothing(Application.OpenForms("Form_Handlungsstrang")) = False AndAlso Application.OpenForms("Form_Handlungsstrang").Visible Then
                        With My.Forms.Form_Handlungsstrang
                            If .WindowState = FormWindowState.Minimized Then
                                .WindowState = FormWindowState.Normal
                            End If
                            .BringToFront()
                        End With
                    Else
                        If IsNothing(My.Forms.Form_Hilfe) Then Exit Sub

                        With My.Forms.Form_Hilfe
                            If .WindowState = FormWindowState.Minimized Then
                                .WindowState = FormWindowState.Normal
                            End If
                            .BringToFront()
                        End With
                    End If

                Case 73     ' I
                    If IsNothing(My.Forms.Form_Kapitel) Then Exit Sub

                    With My.Forms.Form_Kapitel
                        If .WindowState = FormWindowState.Minimized Then
                            .WindowState = FormWindowState.Normal
                        End If
                        .BringToFront()
                    End With

                Case 74     ' J
                    If IsNothing(My.Forms.Form_Jahresübersicht) Then Exit Sub

                    With My.Forms.Form_Jahresübersicht
                        If .WindowState = FormWindowState.Minimized Then
                            .WindowState = FormWindowState.Normal
                        End If
                        .BringToFront()
                    End With

                Case 75     ' K
                    If IsNothing(My.Forms.Form_Kapitelmanager) Then Exit Sub

                    With My.Forms.Form_Kapitelmanager
                        If .WindowState = FormWindowState.Minimized Then
                            .WindowState = FormWindowState.Normal
                        End If
                        .BringToFront()
                    End With

                Case 77     ' M
                    If IsNothing(My.Forms.Form_Manuskript) Then Exit Sub

                    With My.Forms.Form_Manuskript
                        If .WindowState = FormWindowState.Minimized Then
                            .WindowState = FormWindowState.Normal
                        End If
                        .BringToFront()
                    End With

                Case 79     ' O
                    If IsNothing(My.Forms.Form_Orte) Then Exit Sub

                    With My.Forms.Form_Orte
                        If .WindowState = FormWindowState.Minimized Then
                            .WindowState = FormWindowState.Normal
                        End If
                        .BringToFront()
                    End With

                Case 80     ' P
                    If IsNothing(My.Forms.Form_Plotmaker) Then Exit Sub

                    With My.Forms.Form_Plotmaker
                        If .WindowState = FormWindowState.Minimized Then
                            .WindowState = FormWindowState.Normal
                        End If
                        .BringToFront()
                    End With

                Case 82     ' R
                    If IsNothing(My.Forms.Form_Recherche) Then Exit Sub

                    With My.Forms.Form_Recherche
                        If .WindowState = FormWindowState.Minimized Then
                            .WindowState = FormWindowState.Normal
                        End If
                        .BringToFront()
                    End With

                Case 83     ' S
                    ' Unlike the other cases, Form_Schreibtisch is used without a Nothing check.
                    With My.Forms.Form_Schreibtisch
                        If .WindowState = FormWindowState.Minimized Then
                            .WindowState = FormWindowState.Normal
                        End If
                        .BringToFront()
                    End With

                Case 84     ' T
                    If IsNothing(My.Forms.Form_Terminkalender) Then Exit Sub

                    With My.Forms.Form_Terminkalender
                        If .WindowState = FormWindowState.Minimized Then
                            .WindowState = FormWindowState.Normal
                        End If
                        .BringToFront()
                    End With

                Case 87     ' W
                    If IsNothing(My.Forms.Form_Welt) Then Exit Sub

                    With My.Forms.Form_Welt
                        If .WindowState = FormWindowState.Minimized Then
                            .WindowState = FormWindowState.Normal
                        End If
                        .BringToFront()
                    End With

                Case 90     ' Z
                    If IsNothing(My.Forms.Form_Zeitstrahl) = False Then
                        With My.Forms.Form_Zeitstrahl
                            If .WindowState = FormWindowState.Minimized Then
                                .WindowState = FormWindowState.Normal
                            End If
                            .BringToFront()
                        End With
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Fields are written straight into the function's return variable, which is returned at End
    ''' Function. T37_Netzwerk becomes 1 or 0 from SystemInformation.Network.
    ''' </summary>
    Function GetClientInformation(ECL As sevLock) As ty_S1_ClientPC
        Dim ParallelsFolder As New DirectoryInfo("C:\Program Files\Parallels")

        With GetClientInformation
            ' This drive-C value, as text, also becomes the first part of the log file name in
            ' WriteClientInfoToWebserver.
            .T37_HDSerialNumber = ECL.VolumeID("C").ToString    ' User-Tabelle
        End With

        With GetClientInformation
            .T37_InstallDate = ECL.InstallDate

            .T37_Firmenname = ECL.UserData(sevLock.sevLockUserData.Data2)
            ' VB string comparison treats Nothing as "", so an empty or missing Data2 value is
            ' stored as the marker text.
            If .T37_Firmenname = "" Then .T37_Firmenname = "++ TESTVERSION ++"

            .T37_KundenNrLocal = ECL.UserData(sevLock.sevLockUserData.Data7)   ' User-Tabelle
            .T37_ComputerName = SystemInformation.ComputerName.ToString   ' User-Tabelle
            .T37_MaschineName = System.Environment.MachineName   ' User-Tabelle
            If SystemInformation.Network Then .T37_Netzwerk = 1 Else .T37_Netzwerk = 0
            .T37_UserName = SystemInformation.UserName         ' User-Tabelle
            .T37_UserDomainName = SystemInformation.UserDomainName
            ' Left keeps at most the first 50 characters and returns shorter strings unchanged.
            .T37_Win_OS = Microsoft.VisualBasic.Left(System.Environment.OSVersion.ToString, 50)
            .T37_MonitorCount = SystemInformation.MonitorCount
            ' The host OS text depends only on whether the fixed folder held in ParallelsFolder
            ' exists on drive C; every other machine is reported as Windows.
            If ParallelsFolder.Exists Then
                .T37_Host_OS = "MacOS X"
            Else
                .T37_Host_OS = "Windows"
            End If
        End With
    End Function

    ''' <summary>
    ''' Returns 0 when the local log cannot be written, 1 when it was written but the upload failed,
    ''' and 2 when both steps succeeded. Each failure also shows a message box. The remote name
    ''' equals the local name: for example, serial 12345 and user name user1 give 12345-user1.log.
    ''' </summary>
    Function WriteClientInfoToWebserver(PC As ty_S1_ClientPC, UpdateText As String) As Int16
        Dim UpdateFileName As String = ""
        Dim LocalFile As String = ""
        Dim RemoteFile As String = ""

        UpdateFileName = PC.T37_HDSerialNumber & "-" & PC.T37_UserName & ".log"

        ' UpdatePath and FTP_Update_URI are joined to the file name without a separator, so each
        ' must already end with one.
        LocalFile = UpdatePath & UpdateFileName
        Try
            ' File.CreateText replaces any earlier log of the same name, so only the latest
            ' UpdateText per volume ID and user is kept.
            Dim DateiErzeugen As StreamWriter = File.CreateText(LocalFile)
            DateiErzeugen.WriteLine(UpdateText)
            DateiErzeugen.WriteLine("======================================")
            DateiErzeugen.WriteLine("Firmenname      : " & PC.T37_Firmenname)
            DateiErzeugen.WriteLine("KundenNr Client : " & PC.T37_KundenNrLocal)
            DateiErzeugen.WriteLine("Computername    : " & PC.T37_ComputerName)
            DateiErzeugen.WriteLine("MaschineName    : " & PC.T37_MaschineName)
            DateiErzeugen.WriteLine("HD-SerialNo     : " & PC.T37_HDSerialNumber)
            DateiErzeugen.WriteLine("PC im Netzwerk  : " & PC.T37_Netzwerk)
            DateiErzeugen.WriteLine("User-Name       : " & PC.T37_UserName)
            DateiErzeugen.WriteLine("UserDomainName  : " & PC.T37_UserDomainName)
            DateiErzeugen.WriteLine("Monitor-Count   : " & PC.T37_MonitorCount)
            DateiErzeugen.WriteLine("Install-Date    : " & PC.T37_InstallDate)
            DateiErzeugen.WriteLine("Betriebssystem  : " & PC.T37_Host_OS)
            DateiErzeugen.WriteLine("Win-OS-Version  : " & PC.T37_Win_OS)
            ' The writer must be closed before the upload below, so that the whole text is flushed
            ' into LocalFile.
            DateiErzeugen.Close()
        Catch
            MsgBox("Update-Info konnte nicht geschrieben werden",
                   MsgBoxStyle.Information,
                   " + INFORMATION + ")
            Return 0
        End Try

        RemoteFile = FTP_Update_URI & UpdateFileName
        ' This upload is reached only after a successful local write, because the Catch block has
        ' already returned 0.
        If SFTP_UploadFile(LocalFile, RemoteFile, CType(1, FileTransferType)) = False Then
            MsgBox("Update-Log konnte nicht geschrieben werden",
                   MsgBoxStyle.Information,
                   " + INFORMATION + ")
            Return 1
        End If

        Return 2
    End Function

    ''' <summary>
    ''' Scales the form and its controls by one factor X1, chosen from Direction and the caller's
    ''' Steps counter; Steps is ByRef so the caller sees the updated count. Widths, heights and
    ''' positions are integers, so each multiplication rounds, and zooming in and back out need not
    ''' restore the exact sizes.
    ''' </summary>
    Sub Form_Resize_DPI(ByRef S1Form As Form, ByRef Steps As Int32, ZoomBorder As Single, Direction As Int32)
        ' Nach Aufruf der Zoom-Taste wird die Maskengröße angepasst
        ' Direction -1 = kleiner zoomen
        ' Direction  1 = größer zoomen
        ' Direction  0 = Reset

        Dim ControlWidth As Single
        Dim X1 As Single = 1
        Dim TabC As TabControl
        Dim RemainBorderX As Int32 = 0

        ' These checks keep Steps within -5 and 5. From -4, one more step down reaches -5, and any
        ' further Direction -1 call exits here before any scaling; the same holds upward. These
        ' limits match the range of the factor table below.
        If Steps < -4 And Direction = -1 Then Exit Sub
        If Steps > 4 And Direction = 1 Then Exit Sub

        Select Case Direction
            ' Direction 0 leaves Steps unchanged and applies in one go 0.95 or 1.05 raised to the
            ' number of steps, rounded to four places. For example, Steps -3 gives 0.95^3 =
            ' 0.857375, stored as 0.8574. Steps 0, or any value outside -5 to 5, keeps X1 at 1.
            Case 0
                Select Case Steps
                    Case -1
                        X1 = 0.95
                    Case -2
                        X1 = 0.95 * 0.95
                    Case -3
                        X1 = 0.8574
                    Case -4
                        X1 = 0.8145
                    Case -5
                        X1 = 0.7738
                End Select

                Select Case Steps
                    Case 1
                        X1 = 1.05
                    Case 2
                        X1 = 1.05 * 1.05
                    Case 3
                        X1 = 1.1576
                    Case 4
                        X1 = 1.2155
                    Case 5
                        X1 = 1.2763
                End Select
            ' A single step changes sizes by 5 percent and moves the counter by one.
            Case -1
                X1 = 0.95
                Steps -= 1
            Case 1
                X1 = 1.05
                Steps += 1
        End Select

        ' ZoomBorder is passed by value, so scaling it here affects only the right margin used in
        ' this call, not the caller's value.
        ZoomBorder *= X1
        S1Form.Width *= X1
        S1Form.Height *= X1

        ' Only the form's direct child controls are scaled here. Nested controls change only
        ' inside pan_Buttons (font and layout) and on TabControl pages below.
        For Each Ctl As Control In S1Form.Controls
            Ctl.Width *= X1
            Ctl.Height *= X1
            Ctl.Left *= X1
            Ctl.Top *= X1
            ' Keeps each control's right edge at least ZoomBorder inside the form width. For
            ' example, form width 1050, ZoomBorder 21, Left 105 and Width 945 give 1050 - 21 -
            ' 1050 = -21, so Width shrinks to 924.
            RemainBorderX = S1Form.Width - ZoomBorder - (Ctl.Left + Ctl.Width)

            If RemainBorderX < 0 Then Ctl.Width += RemainBorderX

            ' The first three characters of the control's name choose the handling, so a dgv or
            ' Tab prefix on another control type fails the implicit cast below.
            Select Case Microsoft.VisualBasic.Left(Ctl.Name, 3)
                Case "dgv"
                    Dim Dgv As DataGridView = Ctl
                    ' The header font, explicitly set column fonts, column widths, header height
                    ' and the grid's default cell font all scale by X1. Columns whose
                    ' DefaultCellStyle.Font is Nothing inherit the scaled grid font instead.
                    Dgv.ColumnHeadersDefaultCellStyle.Font = New Drawing.Font(Dgv.ColumnHeadersDefaultCellStyle.Font.FontFamily, Dgv.ColumnHeadersDefaultCellStyle.Font.Size * X1)
                    For Each CT1 As DataGridViewColumn In Dgv.Columns
                        If IsNothing(CT1.DefaultCellStyle.Font) = False Then
                            ControlWidth = CT1.DefaultCellStyle.Font.Size
                            CT1.DefaultCellStyle.Font = New Drawing.Font(CT1.DefaultCellStyle.Font.FontFamily, ControlWidth * X1)
                        End If
                        CT1.Width *= X1
                    Next
                    ' The header height is kept at 4 pixels or more.
                    Dgv.ColumnHeadersHeight = Math.Max(Dgv.ColumnHeadersHeight * Math.Abs(X1), 4)
                    ControlWidth = Dgv.DefaultCellStyle.Font.Size
                    Dgv.DefaultCellStyle.Font = New Drawing.Font(Dgv.DefaultCellStyle.Font.FontFamily, ControlWidth * X1)

                Case "pan", "frm"
                    ' Buttons are laid out left to right from x = 2 with 2-pixel gaps and sized to
                    ' the panel height minus 4. For example, widths 80 and 100 give Left 2 and 84.
                    ' Their widths are not scaled, only their fonts, and other pan and frm
                    ' controls keep their fonts unchanged.
                    If Ctl.Name = "pan_Buttons" Then
                        Dim L1 As Int32 = 2
                        For Each CT1 As Control In Ctl.Controls
                            CT1.Height = Ctl.Height - 4
                            CT1.Left = L1
                            L1 += CT1.Width + 2
                            CT1.Font = New Drawing.Font(CT1.Font.FontFamily, CT1.Font.Size * X1)
                        Next
                    End If

                Case "Tab"
                    TabC = Ctl
                    TabC.Font = New Drawing.Font(TabC.Font.FontFamily, TabC.Font.Size * X1)
                    ' Page children are resized, moved and given scaled fonts without the
                    ' right-margin clamp applied to top-level controls.
                    For Each CT1 As TabPage In TabC.TabPages
                        For Each CT2 As Control In CT1.Controls
                            CT2.Width *= X1
                            CT2.Height *= X1
                            CT2.Font = New Drawing.Font(CT2.Font.FontFamily, CT2.Font.Size * X1)
                            CT2.Left *= X1
                            CT2.Top *= X1
                        Next
                    Next

                Case Else
                    ' For example, an 11-point font becomes 11.55 after one step in and 10.45
                    ' after one step out.
                    Ctl.Font = New Drawing.Font(Ctl.Font.FontFamily, Ctl.Font.Size * X1)
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Shows the default instance of Form_Sicherung_Auswahl modelessly and returns at once, with no
    ''' result passed back.
    ''' </summary>
    Sub Datensicherung()
        Form_Sicherung_Auswahl.Show()
    End Sub

End Module
