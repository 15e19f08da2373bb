Option Explicit On
Option Infer Off
Imports System.ComponentModel

''' <summary>
''' Shows and edits the settings of the shared spell checker Form_Schreibtisch.TxSpellCheck. On
''' load, its ignore-case and ignore-word flags and its first hyphenation list are copied into the
''' controls, with numbers clamped to each spin box's range. On save, the same values are written
''' back, Save_RechtschreibOptionen stores them, the project metadata and background are reloaded,
''' and the dialog closes. CaseWerte maps combo box positions to case settings in both directions,
''' so its order must match the items of cb_CaseOptionen. Escape and Cancel close the dialog without
''' writing anything back to the checker.
''' </summary>
Public Class Form_RechtschreibOptionen
#Region "Load"
    ' Einträge von cb_CaseOptionen der Reihe nach
    Private ReadOnly CaseWerte() As NorvoZo.Proofing.TXSpell.IgnoreCaseSettings = {NorvoZo.Proofing.TXSpell.IgnoreCaseSettings.Uppercase,
                                                                               NorvoZo.Proofing.TXSpell.IgnoreCaseSettings.MixedCase,
                                                                               NorvoZo.Proofing.TXSpell.IgnoreCaseSettings.NumbersWithLetter}

    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim CurCategory As Byte = S1_Definitions.ProgramCategory
        Dim SCO As NorvoZo.Proofing.TXSpellChecker = Form_Schreibtisch.TxSpellCheck

        ' Optionen der Rechtschreibprüfung (vorher aus dem Projekt übernommen) anzeigen
        ch_CaseSensitivity.Checked = (SCO.IgnoreCase <> 0)
        ' IndexOf returns -1 when IgnoreCase is none of the three CaseWerte values, for example 0
        ' when case handling is off, and Math.Max turns that into 0 (Uppercase); MixedCase gives
        ' index 1.
        cb_CaseOptionen.SelectedIndex = Math.Max(0, Array.IndexOf(CaseWerte, SCO.IgnoreCase))
        ' Each flag is tested on its own by masking with And, so a non-zero result means that bit
        ' is set whatever the other bits are.
        ch_WortWiederholung.Checked = (SCO.IgnoreWord And NorvoZo.Proofing.TXSpell.IgnoreWordSettings.RepeatedWords) <> 0
        ch_Email.Checked = (SCO.IgnoreWord And NorvoZo.Proofing.TXSpell.IgnoreWordSettings.EMailAddress) <> 0
        ch_Internet.Checked = (SCO.IgnoreWord And NorvoZo.Proofing.TXSpell.IgnoreWordSettings.InternetWebAddress) <> 0

        ' Silbentrennung
        cb_Sprache.SelectedIndex = If(RSOptionen.T44_Sprache = 0, 0, 1)
        ' Only the first hyphenation list is shown; with no list, the hyphenation controls keep
        ' their designer values.
        If SCO.HyphenationLists.Count > 0 Then
            With SCO.HyphenationLists(0)
                ' Setting NumericUpDown.Value outside Minimum..Maximum throws, so the stored value
                ' is clamped first; a stored 12 with Maximum 10 shows as 10.
                nud_ZeichenWortanfang.Value = Math.Max(nud_ZeichenWortanfang.Minimum, Math.Min(nud_ZeichenWortanfang.Maximum, .MinCharsAtWordBegin))
                nud_ZeichenWortende.Value = Math.Max(nud_ZeichenWortende.Minimum, Math.Min(nud_ZeichenWortende.Maximum, .MinCharsAtWordEnd))
                ch_TrennenGrossbuchstaben.Checked = .HyphenateCapitalizedWords
                nud_SilbenVor.Value = Math.Max(nud_SilbenVor.Minimum, Math.Min(nud_SilbenVor.Maximum, .MinSyllablesBeforeCompoundHyphenationPoint))
                nud_SilbenNach.Value = Math.Max(nud_SilbenNach.Minimum, Math.Min(nud_SilbenNach.Maximum, .MinSyllablesAfterCompoundHyphenationPoint))
                CheckBox1.Checked = .UseOnlyCompoundHyphenationPoints
            End With
        End If
    End Sub
#End Region

#Region "Close"
    Private Sub Form_Export_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing

    End Sub
#End Region

#Region "Paint"
    Private Sub Form_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint

    End Sub
#End Region

#Region "ESC"
    Private Sub Form_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' KeyPreview is set in the designer, so the form gets this key before the focused control
        ' and Escape closes the dialog from any tab.
        If e.KeyChar = ChrW(Keys.Escape) Then Close()
    End Sub
    ''' <summary>
    ''' Closes without touching the checker, so it keeps the values it had on load.
    ''' </summary>
    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Close()
    End Sub
#End Region

#Region "Help"
    Private Sub Form_HelpRequested(sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        ' The help ID is saved here and written back after Show, which returns at once without
        ' waiting for the help window to close.
        S1_Definitions.LastHelp_ID = S1_Definitions.GlobalHelp_ID
        EC_Hilfe.LoadHelpPage(5, True, False)
        Form_Hilfe.Show()
        S1_Definitions.GlobalHelp_ID = S1_Definitions.LastHelp_ID
    End Sub

#End Region

    ''' <summary>
    ''' Order matters: flags and hyphenation values go into the checker first, then they are saved,
    ''' then project data is reloaded, then the dialog closes.
    ''' </summary>
    Private Sub btn_Save_Optionen_Click(sender As Object, e As EventArgs) Handles btn_Save_Optionen.Click
        Dim SCO As NorvoZo.Proofing.TXSpellChecker = Form_Schreibtisch.TxSpellCheck
        ' Großbuchstaben und Zahlen stehen nicht in diesem Dialog und bleiben, wie sie sind
        Dim WORD As NorvoZo.Proofing.TXSpell.IgnoreWordSettings = SCO.IgnoreWord And (NorvoZo.Proofing.TXSpell.IgnoreWordSettings.Uppercase Or NorvoZo.Proofing.TXSpell.IgnoreWordSettings.Numbers)

        ' WORD starts with only the preserved Uppercase and Numbers bits, so an unchecked box
        ' leaves its flag cleared; with IgnoreWord = Numbers Or EMailAddress and only ch_Internet
        ' checked, the result is Numbers Or InternetWebAddress.
        If ch_WortWiederholung.Checked Then WORD = WORD Or NorvoZo.Proofing.TXSpell.IgnoreWordSettings.RepeatedWords
        If ch_Email.Checked Then WORD = WORD Or NorvoZo.Proofing.TXSpell.IgnoreWordSettings.EMailAddress
        If ch_Internet.Checked Then WORD = WORD Or NorvoZo.Proofing.TXSpell.IgnoreWordSettings.InternetWebAddress
        SCO.IgnoreWord = WORD
        If ch_CaseSensitivity.Checked Then
            ' Math.Max guards against SelectedIndex -1 when nothing is selected, and falls back to
            ' Uppercase.
            SCO.IgnoreCase = CaseWerte(Math.Max(0, cb_CaseOptionen.SelectedIndex))
        Else
            ' Zero is read back on load as an unchecked ch_CaseSensitivity.
            SCO.IgnoreCase = 0
        End If

        ' Writes to the same first list that Form_Load read; with no list, the hyphenation
        ' controls are not stored.
        If SCO.HyphenationLists.Count > 0 Then
            With SCO.HyphenationLists(0)
                .MinCharsAtWordBegin = CInt(nud_ZeichenWortanfang.Value)
                .MinCharsAtWordEnd = CInt(nud_ZeichenWortende.Value)
                .HyphenateCapitalizedWords = ch_TrennenGrossbuchstaben.Checked
                .MinSyllablesBeforeCompoundHyphenationPoint = CInt(nud_SilbenVor.Value)
                .MinSyllablesAfterCompoundHyphenationPoint = CInt(nud_SilbenNach.Value)
                .UseOnlyCompoundHyphenationPoints = CheckBox1.Checked
            End With
        End If

        ' In Projekt- und Silbentrennungs-Datensatz speichern und neu laden (wie Save_Projekt)
        Save_RechtschreibOptionen()
        ' Runs after Save_RechtschreibOptionen and takes the project reference from RSOptionen as
        ' a string.
        Load_ProjektMetaData(RSOptionen.T44_ProjektRef.ToString)
        Set_ProjectBackground()
        Close()
    End Sub

    ''' <summary>
    ''' The sender is cast to Label and its name picks the help page, so this handler can serve
    ''' several labels.
    ''' </summary>
    Private Sub Tipps_Click(sender As Object, e As EventArgs) Handles lbl_Hilfe.Click

        Dim lbl_Tipp As Label = CType(sender, Label)
        S1_Definitions.LastHelp_ID = S1_Definitions.GlobalHelp_ID
        ' Any other label name loads no page but still shows the help form.
        Select Case lbl_Tipp.Name
            Case "lbl_Hilfe"
                EC_Hilfe.LoadHelpPage(5, True, False)
        End Select
        Form_Hilfe.Show()
        S1_Definitions.GlobalHelp_ID = S1_Definitions.LastHelp_ID
    End Sub

    Private Sub Tipps_MouseEnter(sender As Object, e As EventArgs) Handles lbl_Hilfe.MouseEnter
        ' The hand cursor marks the label as clickable.
        Cursor = Cursors.Hand
    End Sub
    Private Sub Tipps_MouseLeave(sender As Object, e As EventArgs) Handles lbl_Hilfe.MouseLeave
        ' Resets to Arrow, not to whatever cursor was set before the mouse entered.
        Cursor = Cursors.Arrow
    End Sub
End Class
