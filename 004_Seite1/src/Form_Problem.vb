''' <summary>
''' Lets the user report a problem, a piece of feedback or a wish by building a mailto link and
''' opening it in the default mail handler. On load, it reads the license data from T00_System into
''' the form's license fields. The three category buttons set IncidentType and the subject, and show
''' the matching instruction box. The send button builds a percent-encoded body from the
''' description, the license fields and, for problem reports only, system details, and picks the
''' recipient by IncidentType. IncidentType starts at 0, so sending without choosing a category
''' counts as a problem report.
''' </summary>
Public Class Form_Problem

    ''' <summary>
    ''' 0 means problem report, 1 feedback and 2 wish; only the category buttons change it, and
    ''' sending reads it.
    ''' </summary>
    Private IncidentType As Byte = 0

    Private Sub Form_Problem_Load(sender As Object, e As EventArgs) Handles Me.Load

        Dim ADODB As New ADODB.Recordset
        Dim WK_ClientName As String
        Dim WK_ClientAddress As String

        ' The connection is opened just for this read and closed at the end of the method, whether
        ' or not the select succeeded.
        Call DB_OpenForReading(False, False)

        ' The fields are filled only when the call returns 1; otherwise the boxes keep their
        ' designer values.
        If ACC_ExecSelect("Select * from T00_System", ADODB) = 1 Then
            t_LicenseKey.Text = ADODB.Fields("T00_LicenseKey").Value.ToString
            WK_ClientName = ADODB.Fields("T00_Besitzer").Value.ToString
            ' Address parts are joined with vbNewLine so the owner box shows one item per line;
            ' sending turns these breaks into %0D.
            WK_ClientAddress = ADODB.Fields("T00_Strasse").Value.ToString & vbNewLine & ADODB.Fields("T00_PLZ").Value.ToString & " " & ADODB.Fields("T00_Ort").Value.ToString & vbNewLine & ADODB.Fields("T00_Email").Value.ToString & vbNewLine
            t_Besitzer.Text = WK_ClientName & vbNewLine & WK_ClientAddress

            ' A category other than 0 or 1 leaves the license type box unchanged.
            Select Case CInt(ADODB.Fields("T00_Category").Value)
                Case 0
                    t_Lizenztyp.Text = "TESTVERSION"
                Case 1
                    t_Lizenztyp.Text = "LIZENZVERSION"
            End Select
        End If

        CloseDBCon()

    End Sub

    Private Sub Form_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint

    End Sub

    Private Sub Form_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress

        ' Chr(27) is Escape, which closes the form.
        If e.KeyChar = Chr(27) Then
            Me.Close()
        End If

    End Sub

    Private Sub Form_HelpRequested(ByVal sender As System.Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested

        ' The current help ID is saved and restored around showing page 74, so help opened here
        ' leaves the global help topic as it was.
        LastHelp_ID = GlobalHelp_ID
        LoadHelpPage(74, True, False)
        Form_Hilfe.Show()
        GlobalHelp_ID = LastHelp_ID

    End Sub

    Private Sub btn_SendMessage_Click(sender As Object, e As EventArgs) Handles btn_SendMessage.Click

        Dim My_ComputerInfo = My.Computer.Info

        Dim My_Mousewheel As Boolean = My.Computer.Mouse.WheelExists
        Dim WK_Message As String = ""
        Dim WK_Mailto As String = ""
        Dim WK_CC As String = "&CC=support@helpdesk.example"
        Dim WK_Besitzer As String = t_Besitzer.Text

        ' Each CRLF in the owner text becomes %0D so the mailto body keeps the owner's lines.
        WK_Besitzer = WK_Besitzer.Replace(vbNewLine, "%0D")

        ' IncidentType picks the heading and recipient; 1 and 2 share one address, and any other
        ' value leaves both empty.
        Select Case IncidentType
            Case 0
                WK_Message = "Fehlerbeschreibung:%0D"
                WK_Mailto = "support@contact.example"

            Case 1, 2
                WK_Message = "Anregung/Wunsch:%0D"
                WK_Mailto = "feedback@contact.example"

        End Select

        ' Percent must be encoded first, or the %26 and %23 added after it would be encoded again.
        ' For example, "50% & more" becomes "50%25 %26 more". The text box on Mono ends lines with LF alone.
        WK_Message &= t_Problembeschreibung.Text.Replace("%", "%25").Replace("&", "%26").Replace("#", "%23").Replace(vbNewLine, "%0D").Replace(vbLf, "%0D") & "%0DScreenshots bitte ggf. unter dieser Zeile einfügen...%0D%0D%0D"

        WK_Message &= "Lizenzinformationen:%0D"
        WK_Message &= WK_Besitzer & "%0D"
        WK_Message &= "Version : 1.4.7  Build 0270 vom 01.12.2023%0D"
        WK_Message &= "Lizenz-Typ: " & t_Lizenztyp.Text & "%0D"
        WK_Message &= "Lizenz-Key: " & t_LicenseKey.Text & "%0D%0D"

        If IncidentType = 0 Then
            WK_Message &= "Systeminformationen:%0D"
            WK_Message &= "Operating System :%09" & My_ComputerInfo.OSFullName & "%0D"
            WK_Message &= "OS-Version-No :%09%09" & My_ComputerInfo.OSVersion & "%0D"
            ' Dividing bytes by 2^30 and rounding gives whole gigabytes; for example, 17179869184
            ' bytes gives 16 GB.
            WK_Message &= "Physical Memory   :%09" & Math.Round(My_ComputerInfo.TotalPhysicalMemory / 1073741824).ToString & " GB%0D"
            WK_Message &= "Available Memory :%09" & Math.Round(My_ComputerInfo.AvailableVirtualMemory / 1073741824).ToString & " GB%0D"
            WK_Message &= "Screen-Resolution :%09" & My.Computer.Screen.Bounds.Width.ToString & " x " & My.Computer.Screen.Bounds.Height.ToString & "%0D"
            WK_Message &= "Mousewheel exists:%09" & My_Mousewheel.ToString & "%0D"
            WK_Message &= "Current User :%09%09" & My.User.Name & "%0D"
        End If

        If IncidentType = 0 Then
            ' Only problem reports append the CC parameter.
            Open_Website("mailto:" & WK_Mailto & "?subject=" & t_Betreff.Text & "&body=" & WK_Message & WK_CC)
        Else
            Open_Website("mailto:" & WK_Mailto & "?subject=" & t_Betreff.Text & "&body=" & WK_Message)
        End If
    End Sub

    Private Sub btn_Feedback_Click(sender As Object, e As EventArgs) Handles btn_Feedback.Click, btn_Wunschzettel.Click, btn_Problem.Click

        Dim WK_SenderName As String
        ' The three buttons share this handler and are told apart by the control's Name, so a
        ' renamed button would match no case and its click would do nothing.
        WK_SenderName = DirectCast(sender, Button).Name

        Select Case WK_SenderName

            Case "btn_Feedback"
                rtb_Feedback.Visible = True
                rtb_Feedback.Left = 10
                rtb_Feedback.Top = 95
                rtb_Wunsch.Visible = False
                rtb_Problem.Visible = False
                t_Betreff.Text = "Feedback/Wunsch"
                IncidentType = 1

            Case "btn_Wunschzettel"
                rtb_Wunsch.Visible = True
                rtb_Wunsch.Left = 10
                rtb_Wunsch.Top = 95
                rtb_Feedback.Visible = False
                rtb_Problem.Visible = False
                t_Betreff.Text = "Wunsch"
                IncidentType = 2

            Case "btn_Problem"
                rtb_Problem.Visible = True
                rtb_Problem.Left = 10
                rtb_Problem.Top = 95
                rtb_Feedback.Visible = False
                rtb_Wunsch.Visible = False
                t_Betreff.Text = "Fehlermeldung"
                IncidentType = 0

        End Select

    End Sub
End Class
