' A maintenance form with three jobs: a generic record editor, a free SQL query tab and an editor
' for help pages. The record editor finds a table's ID column by taking the first four characters
' of the table name and adding "ID". Choosing a table in cb_Tabelle creates the text box and label
' pairs and fills them from that table's lowest-ID record. Load_Data and Save_Data then move one
' record between those boxes and the database by field position. Each database action opens a
' connection through DB_OpenForReading or DB_OpenForWriting and ends with CloseDBCon.
Option Explicit On
Imports System.IO.Path
Imports ADODB
Imports NorvoZo
Imports ComponentPro.FileSystem

Public Class Form_SystemSupport

    ''' <summary>
    ''' TextBoxArray(50) declares 51 slots, indexes 0 to 50. Slot k shows record field k+1, because
    ''' field 0 holds the ID, which is shown in t_DB_ID instead. Both arrays stay Nothing until a
    ''' table is chosen in cb_Tabelle, so Load_Data and Save_Data depend on that selection having
    ''' happened first.
    ''' </summary>
    Public TextBoxArray(50) As TextBox
    Public LabelArray(50) As Label
    ''' <summary>
    ''' Zoom state that is passed to Form_Resize_DPI on each Ctrl+PageUp or Ctrl+PageDown.
    ''' </summary>
    Public ZoomSteps As Integer = 0
    Public ZoomBorder As Single = 10

    Private Sub Form_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' The handler is bound to Me.KeyDown, so sender is the form itself, and the test passes
        ' because "Form_SystemSupport" starts with "Form". Keys pressed without Ctrl are ignored.
        If Strings.Left(CType(sender, Control).Name, 4) = "Form" Then
            If My.Computer.Keyboard.CtrlKeyDown Then
                Select Case e.KeyCode
                    Case Keys.PageUp     ' Bild auf
                        ' The last argument gives the direction: 1 for Ctrl+PageUp, -1 for
                        ' Ctrl+PageDown.
                        Form_Resize_DPI(Me, ZoomSteps, ZoomBorder, 1)
                    Case Keys.PageDown   ' Bild ab
                        Form_Resize_DPI(Me, ZoomSteps, ZoomBorder, -1)
                End Select
            End If
        End If
    End Sub

    Private Sub Form_SystemSupport_Load(sender As Object, e As EventArgs) Handles Me.Load
        Load_Tables()
    End Sub
    ''' <summary>
    ''' Reads the record whose ID is typed in t_DB_ID from the table chosen in cb_Tabelle. Each
    ''' field after the ID goes into the text box one position lower, so field 3 lands in
    ''' TextBoxArray(2).
    ''' </summary>
    Public Sub Load_Data()
        Dim FeldNamen As String
        Dim GeleseneID As Long
        Dim TableColumn As String
        Dim ColumnCounter As Integer
        Dim fld As ADODB.Field
        Dim rs_DB As Recordset
        Dim sTabellenname As String

        Try
            ' CLng throws on text that is not numeric. The Catch reports this and leaves before
            ' any connection is opened.
            GeleseneID = CLng(t_DB_ID.Text)
        Catch
            Microsoft.VisualBasic.MsgBox("Eingegebene ID ist nicht numerisch oder hat ein ungültiges Format", MsgBoxStyle.Exclamation, " ! ! WARNUNG ! !")
            Exit Sub
        End Try

        sTabellenname = cb_Tabelle.Text
        ' Example: table "T10_Person" gives column "T10_ID". With ID 7 the query becomes "Select *
        ' from T10_Person where T10_ID = 7".
        TableColumn = Strings.Mid(sTabellenname, 1, 4) & "ID"

        DB_OpenForReading(False, False)
        rs_DB = New Recordset
        ' Only a return value of 1 counts as a hit. Any other value ends in the not-found message.
        If ACC_ExecSelect("Select * from " & sTabellenname & " where " & TableColumn & " = " & GeleseneID, rs_DB) = 1 Then
            ColumnCounter = 0
            For Each fld In rs_DB.Fields
                ' At counter 0 (the ID field) the Else branch only advances the counter. Fields 1
                ' to 50 fill boxes 0 to 49, and a 51st field after the ID triggers the abort
                ' below.
                If ColumnCounter > 0 And ColumnCounter <= 50 Then
                    If Not IsDBNull(fld.Value) Then
                        TextBoxArray(ColumnCounter - 1).Text = fld.Value.ToString
                    Else
                        ' A NULL field is reported to the user and then shown as a default for its
                        ' type. Only the box changes here, so the database row keeps its NULL
                        ' until Save_Data writes the default back.
                        FeldNamen = fld.Name.ToString
                        Microsoft.VisualBasic.MsgBox("NULL-Wert in " & FeldNamen & " wird initialisiert", MsgBoxStyle.Information, " * HINWEIS *")
                        Select Case fld.Type
                            Case DataTypeEnum.adUnsignedTinyInt
                                TextBoxArray(ColumnCounter - 1).Text = "0"
                            Case DataTypeEnum.adSmallInt
                                TextBoxArray(ColumnCounter - 1).Text = "0"
                            Case DataTypeEnum.adInteger
                                TextBoxArray(ColumnCounter - 1).Text = "0"
                            Case DataTypeEnum.adDouble
                                TextBoxArray(ColumnCounter - 1).Text = "0"
                            Case DataTypeEnum.adCurrency
                                TextBoxArray(ColumnCounter - 1).Text = "0"
                            Case DataTypeEnum.adDate
                                TextBoxArray(ColumnCounter - 1).Text = CDate("01.01.2019").ToShortDateString
                            Case DataTypeEnum.adBoolean
                                TextBoxArray(ColumnCounter - 1).Text = "False"
                            Case DataTypeEnum.adVarWChar
                                TextBoxArray(ColumnCounter - 1).Text = ""
                            Case DataTypeEnum.adLongVarWChar
                                TextBoxArray(ColumnCounter - 1).Text = ""
                            ' Types not listed leave the box holding whatever text it had before,
                            ' for example a value from an earlier record.
                            Case Else

                        End Select
                    End If
                    ColumnCounter = ColumnCounter + 1
                Else
                    If ColumnCounter > 50 Then
                        Microsoft.VisualBasic.MsgBox("Mehr als " & 50 & " Felder im Datensatz !", MsgBoxStyle.Exclamation, " ! ! WARNUNG ! !")
                        ' Leaves the record without copying any further fields. Boxes filled
                        ' before this point keep their new values.
                        CloseDBCon()
                        Exit Sub
                    Else
                        ColumnCounter += 1
                    End If
                End If
            Next
        Else
            Microsoft.VisualBasic.MsgBox("Datensatz mit ID " & GeleseneID & " nicht gefunden !", MsgBoxStyle.Exclamation, " ! ! WARNUNG ! !")
        End If
        rs_DB.Close()
        CloseDBCon()
    End Sub

    ''' <summary>
    ''' Writes the box contents back into the record with the ID in t_DB_ID, using the same table,
    ''' ID column and position mapping as Load_Data. Field i is filled from TextBoxArray(i - 1).
    ''' </summary>
    Public Sub Save_Data()
        Dim GeleseneID As Long
        Dim sTabellenname As String
        Dim TableColumn As String
        Dim ColumnCounter As Integer
        Dim rs_DB As Recordset

        Try
            GeleseneID = CLng(t_DB_ID.Text)
        Catch
            Microsoft.VisualBasic.MsgBox("Eingegebene ID ist nicht numerisch oder hat ein ungültiges Format", MsgBoxStyle.Exclamation, " ! ! WARNUNG ! !")
            Exit Sub
        End Try

        sTabellenname = cb_Tabelle.Text
        TableColumn = Strings.Mid(sTabellenname, 1, 4) & "ID"

        ' Opens the connection for writing, because the recordset is changed and updated below.
        DB_OpenForWriting(False)
        rs_DB = New Recordset
        If ACC_ExecSelect("Select * from " & sTabellenname & " where " & TableColumn & " = " & GeleseneID, rs_DB) = 1 Then
            ColumnCounter = 0
            Try
                ' The loop starts at 1, so the ID field is never written.
                For i As Integer = 1 To rs_DB.Fields.Count - 1
                    If ColumnCounter <= 50 Then
                        ' Each box text is converted to the field's type with CType. Text that
                        ' does not fit, such as "abc" for an adInteger field, throws and jumps to
                        ' the Catch before Update runs. Boolean fields accept "True" and "False",
                        ' which are the same strings Load_Data puts in for NULL.
                        Select Case rs_DB.Fields.Item(i).Type
                            Case ADODB.DataTypeEnum.adUnsignedTinyInt
                                rs_DB.Fields.Item(i).Value = CType(TextBoxArray(ColumnCounter).Text, Byte)
                            Case DataTypeEnum.adSmallInt
                                rs_DB.Fields.Item(i).Value = CType(TextBoxArray(ColumnCounter).Text, Integer)
                            Case DataTypeEnum.adBigInt
                                rs_DB.Fields.Item(i).Value = CType(TextBoxArray(ColumnCounter).Text, Long)
                            Case DataTypeEnum.adSingle
                                rs_DB.Fields.Item(i).Value = CType(TextBoxArray(ColumnCounter).Text, Single)
                            Case DataTypeEnum.adDouble
                                rs_DB.Fields.Item(i).Value = CType(TextBoxArray(ColumnCounter).Text, Double)
                            Case DataTypeEnum.adDate, DataTypeEnum.adDBDate
                                rs_DB.Fields.Item(i).Value = CType(TextBoxArray(ColumnCounter).Text, Date)
                            Case DataTypeEnum.adCurrency
                                rs_DB.Fields.Item(i).Value = CType(TextBoxArray(ColumnCounter).Text, Decimal)
                            Case DataTypeEnum.adBoolean
                                rs_DB.Fields.Item(i).Value = CType(TextBoxArray(ColumnCounter).Text, Boolean)
                            Case DataTypeEnum.adInteger
                                rs_DB.Fields.Item(i).Value = CType(TextBoxArray(ColumnCounter).Text, Integer)
                            Case DataTypeEnum.adVarWChar
                                rs_DB.Fields.Item(i).Value = TextBoxArray(ColumnCounter).Text
                            Case DataTypeEnum.adVarChar
                                rs_DB.Fields.Item(i).Value = TextBoxArray(ColumnCounter).Text
                            Case DataTypeEnum.adLongVarWChar
                                rs_DB.Fields.Item(i).Value = TextBoxArray(ColumnCounter).Text
                            Case Else
                                ' An unlisted type only produces a message. The field keeps its
                                ' read value, and the counter still advances, so the fields after
                                ' it stay aligned with their boxes.
                                Microsoft.VisualBasic.MsgBox("Unbekannter Datentyp " & rs_DB.Fields.Item(i).Type)
                        End Select
                        ColumnCounter += 1
                    Else
                        Microsoft.VisualBasic.MsgBox("Mehr als " & 50 & " Felder im Datensatz !", MsgBoxStyle.Exclamation, " ! ! WARNUNG ! !")
                        CloseDBCon()
                        Exit Sub
                    End If
                Next
                ' Update runs only after every field has been assigned, so the record is written
                ' in one step or not at all.
                rs_DB.Update()
            Catch ex As Exception
                ' Text that does not fit its field's type: nothing of this record is written.
                Microsoft.VisualBasic.MsgBox("Eingabe passt nicht zum Datentyp des Feldes: " & ex.Message, MsgBoxStyle.Exclamation, " ! ! WARNUNG ! !")
            End Try
        Else
            Microsoft.VisualBasic.MsgBox("Datensatz mit ID " & GeleseneID & " nicht gefunden !", MsgBoxStyle.Exclamation, " ! ! WARNUNG ! !")
        End If
        rs_DB.Close()
        CloseDBCon()
    End Sub

    Private Sub btn_LoadDBSet_Click(sender As Object, e As EventArgs) Handles btn_LoadDBSet.Click
        Load_Data()
    End Sub

    Private Sub btn_SaveDBSet_Click(sender As Object, e As EventArgs) Handles btn_SaveDBSet.Click
        Save_Data()
    End Sub

    ''' <summary>
    ''' Runs the SQL in t_SQL_Check twice: first into dgv_ManualSQL to show the rows, then into a
    ''' recordset to read the column names.
    ''' </summary>
    Private Sub btn_ManualSQL_Click(sender As Object, e As EventArgs) Handles btn_ManualSQL.Click
        Dim RecordsAffected As Long
        Dim rs_DB As New Recordset
        DB_OpenForReading(False, False)
        RecordsAffected = ACC_ExecSelect(t_SQL_Check.Text, dgv_ManualSQL, Nothing)
        RecordsAffected = ACC_ExecSelect(t_SQL_Check.Text, rs_DB)
        ' The count returned by the second run is shown as text.
        lbl_RecsFound.Text = RecordsAffected
        If RecordsAffected > 0 Then
            ' Sets grid column i from recordset field i, which relies on both runs of the same
            ' statement returning columns in the same order. Every column gets a fixed width of
            ' 250.
            For i As Integer = 0 To rs_DB.Fields.Count - 1
                dgv_ManualSQL.Columns(i).HeaderText = rs_DB.Fields(i).Name
                dgv_ManualSQL.Columns(i).Width = 250
            Next
        Else
            Microsoft.VisualBasic.MsgBox("Ergebnismenge der Abfrage ist leer!", MsgBoxStyle.Exclamation, " ! ! WARNUNG ! !")
        End If
        CloseDBCon()
    End Sub

    ''' <summary>
    ''' Expands a trailing three-character table code into the full table name while the user types
    ''' a query.
    ''' </summary>
    Private Sub t_SQL_Check_TextChanged(sender As Object, e As EventArgs) Handles t_SQL_Check.TextChanged
        Dim TableCode As String = ""
        Dim TableName As String = Strings.Right(t_SQL_Check.Text, 3)
        Select Case TableName
            Case "T01"
                TableCode = "T01_Projekt"
            Case "T02"
                TableCode = "T02_Kapitel"
            Case "T03"
                TableCode = "T03_Szene"
            Case "T04"
                TableCode = "T04_Kalender"
            Case "T05"
                TableCode = "T05_Ereignis"
            Case "T06"
                TableCode = "T06_Wiederholung"
            Case "T07"
                TableCode = "T07_Beziehung"
            Case "T08"
                TableCode = "T08_Aliasname"
            Case "T09"
                TableCode = "T09_Notiz"
            Case "T10"
                TableCode = "T10_Person"
            Case "T11"
                TableCode = "T11_PersonAlias"
            Case "T20"
                TableCode = "T20_Ort"
            Case "T21"
                TableCode = "T21_OrtAlias"
            Case "T30"
                TableCode = "T30_Objekt"
            Case "T31"
                TableCode = "T31_ObjektAlias"
            Case "T40"
                TableCode = "T40_Formatvorlage"
            Case "T41"
                TableCode = "T41_Album"
            Case "T42"
                TableCode = "T42_Papierformat"
            Case "T43"
                TableCode = "T43_Kalendertag"
            Case "T44"
                TableCode = "T44_SilbentrennungsOptionen"
            Case "T50"
                TableCode = "T50_GUI_Profil"
        End Select
        ' TableCode > "" is a non-empty test, true only when the code matched one of the cases
        ' above.
        If TableCode > "" Then
            ' Example: "Select * from T03" becomes "Select * from T03_Szene". Setting Text raises
            ' this event again, but the new last three characters "ene" match no case, so the
            ' expansion happens only once.
            t_SQL_Check.Text = Strings.Left(t_SQL_Check.Text, Strings.Len(t_SQL_Check.Text) - 3) & TableCode
            ' Puts the caret at the end so typing can continue after the inserted name.
            t_SQL_Check.Select(Strings.Len(t_SQL_Check.Text), 0)
        End If
    End Sub

    Private Sub cb_PredefSelects_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb_PredefSelects.SelectedIndexChanged
        ' Copying the chosen statement into t_SQL_Check also runs its TextChanged expansion.
        t_SQL_Check.Text = cb_PredefSelects.Text
    End Sub

    ''' <summary>
    ''' Builds or refreshes the field editor for the chosen table, showing the record with the
    ''' lowest ID as a sample.
    ''' </summary>
    Private Sub cb_Tabelle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb_Tabelle.SelectedIndexChanged
        Dim rs_DB As New Recordset
        Dim sFeldname As String
        Dim sValue As String
        Dim iYPos, iXPos As Integer
        Dim sTabelle, sTabellenSpalte As String
        Dim iSpaltenZähler As Short = 0

        DB_OpenForReading(False, False)
        sTabelle = cb_Tabelle.SelectedItem.ToString
        sTabellenSpalte = Strings.Left(sTabelle, 4) & "ID"

        ' The record with the lowest ID is used as a sample to get field names and first values.
        If ACC_ExecSelect("Select * from " & sTabelle & " where " & sTabellenSpalte & " = (Select min(" & sTabellenSpalte & ") from " & sTabelle & ")", rs_DB) = 1 Then
            ' The sample record's ID goes into t_DB_ID, so Load_Data and Save_Data start on that
            ' record.
            t_DB_ID.Text = rs_DB.Fields(0).Value.ToString
            For iSpaltenZähler = 0 To 50
                ' Slot k is used only when field k+1 exists. Example: a table with 6 fields (ID
                ' plus 5) fills and shows slots 0 to 4 and blanks and hides the rest.
                If iSpaltenZähler <= rs_DB.Fields.Count - 2 Then
                    sFeldname = rs_DB.Fields(iSpaltenZähler + 1).Name
                    sValue = rs_DB.Fields(iSpaltenZähler + 1).Value.ToString
                Else
                    sFeldname = ""
                    sValue = ""
                End If
                ' Slots are laid out in columns of ten, 200 pixels apart starting at x = 10, with
                ' rows 50 pixels apart starting at y = 100. Example: slot 23 goes to x 410, y 100
                ' + 3 * 50 = 250.
                If iSpaltenZähler < 10 Then
                    iXPos = 10
                    iYPos = 100 + iSpaltenZähler * 50
                ElseIf iSpaltenZähler < 20 Then
                    iXPos = 210
                    iYPos = 100 + (iSpaltenZähler Mod 10) * 50
                ElseIf iSpaltenZähler < 30 Then
                    iXPos = 410
                    iYPos = 100 + (iSpaltenZähler Mod 10) * 50
                ElseIf iSpaltenZähler < 40 Then
                    iXPos = 610
                    iYPos = 100 + (iSpaltenZähler Mod 10) * 50
                ElseIf iSpaltenZähler < 50 Then
                    iXPos = 810
                    iYPos = 100 + (iSpaltenZähler Mod 10) * 50
                End If
                ' Textboxen generieren und platzieren
                If IsNothing(TextBoxArray(iSpaltenZähler)) Then
                    ' Controls are created only on the first selection. The label is created in
                    ' the same branch, so LabelArray(k) exists exactly when TextBoxArray(k) does.
                    TextBoxArray(iSpaltenZähler) = New TextBox
                    With (TextBoxArray(iSpaltenZähler))
                        .Parent = frm_DBMaintenance
                        .Parent.Controls.Add(TextBoxArray(iSpaltenZähler))
                        .Name = "t_FieldData" & iSpaltenZähler
                        .TabIndex = iSpaltenZähler
                        .AutoSize = True
                        .Location = New System.Drawing.Point(iXPos, iYPos)
                        ' Visibility uses the same field-count rule as the fill above.
                        .Visible = (iSpaltenZähler <= rs_DB.Fields.Count - 2)
                        .Font = New Font("Calibri", 10, FontStyle.Regular)
                        .ForeColor = System.Drawing.Color.Blue
                        .Text = sValue
                    End With
                    ' Labels generieren und platzieren
                    LabelArray(iSpaltenZähler) = New Label
                    With (LabelArray(iSpaltenZähler))
                        .Parent = frm_DBMaintenance
                        .Parent.Controls.Add(LabelArray(iSpaltenZähler))
                        .Name = "lbl_FieldData" & iSpaltenZähler
                        ' Labels get tab positions after all the text boxes of the current table.
                        .TabIndex = rs_DB.Fields.Count + iSpaltenZähler
                        .AutoSize = True
                        ' Each label sits 2 pixels left of and 16 pixels above its box.
                        .Location = New Point(iXPos - 2, iYPos - 16)
                        .Visible = (iSpaltenZähler <= rs_DB.Fields.Count - 2)
                        .Font = New Font("Tahoma", 8, FontStyle.Regular)
                        .Text = sFeldname
                    End With
                Else
                    ' On later selections only text and visibility change. Position, name and tab
                    ' index stay as set on first creation.
                    With (TextBoxArray(iSpaltenZähler))
                        .Text = sValue
                        .Visible = (iSpaltenZähler <= rs_DB.Fields.Count - 2)
                    End With
                    With (LabelArray(iSpaltenZähler))
                        .Text = sFeldname
                        .Visible = (iSpaltenZähler <= rs_DB.Fields.Count - 2)
                    End With
                End If
            Next
            rs_DB.Close()
            rs_DB = Nothing
        Else
            ' For an empty table the boxes are left as they were, and t_DB_ID is not changed.
            Microsoft.VisualBasic.MsgBox("Tabelle " & sTabelle & " ist noch leer", MsgBoxStyle.Information, " * HINWEIS *")
        End If
        CloseDBCon()

    End Sub

    Private Sub btn_New_HelpPage_Click(sender As Object, e As EventArgs) Handles btn_New_HelpPage.Click
        ' "0" is the ID that marks a page that has not been saved yet.
        t_Help_ID.Text = "0"
        t_Help_Title.Text = ""
        t_Help_Text.Text = ""
        t_Help_Title.Focus()
    End Sub

    Private Sub btn_Edit_HelpPage_Click(sender As Object, e As EventArgs) Handles btn_Edit_HelpPage.Click
        ' Editing needs a real ID, so both "0" and an empty box are refused.
        If t_Help_ID.Text = "0" Or t_Help_ID.Text = "" Then
            Microsoft.VisualBasic.MsgBox("Keine gültige Help-ID vorhanden", MsgBoxStyle.Exclamation, " > FEHLENDE ODER FALSCHE EINGABE <")
            Exit Sub
        Else
            EditHelpPage(t_Help_ID.Text)
        End If
    End Sub
    Private Sub btn_Save_HelpPage_Click(sender As Object, e As EventArgs) Handles btn_Save_Helppage.Click
        ' Only an empty ID is refused, so the "0" set by btn_New_HelpPage reaches SaveHelpPage.
        If t_Help_ID.Text = "" Then
            Microsoft.VisualBasic.MsgBox("Keine gültige Help-ID vorhanden", MsgBoxStyle.Exclamation, " > FEHLENDE ODER FALSCHE EINGABE <")
            Exit Sub
        Else
            SaveHelpPage(t_Help_ID.Text)
        End If
    End Sub

    Private Sub btn_Insert_Link_Click(sender As Object, e As EventArgs) Handles btn_Insert_Link.Click
        ' Each formatting button passes a fixed keyword to InsertCtrlCode. Only the graphic button
        ' also passes a value.
        InsertCtrlCode("link", "")
    End Sub

    Private Sub btn_Insert_Comment_Click(sender As Object, e As EventArgs) Handles btn_Insert_Comment.Click
        InsertCtrlCode("comment", "")
    End Sub

    Private Sub btn_Insert_Button_Click(sender As Object, e As EventArgs) Handles btn_Insert_Button.Click
        InsertCtrlCode("button", "")
    End Sub

    Private Sub btn_Insert_Graphic_Click(sender As Object, e As EventArgs) Handles btn_Insert_Graphic.Click
        Dim sImage As String
        OpenFileDialog.InitialDirectory = GraphicsPath
        ' The graphic is inserted only when the dialog is confirmed. The full path of the chosen
        ' file is passed on.
        If OpenFileDialog.ShowDialog() = DialogResult.OK Then
            sImage = OpenFileDialog.FileName
            InsertCtrlCode("graphic", sImage)
        End If
    End Sub

    Private Sub btn_Normal_Click(sender As Object, e As EventArgs) Handles btn_Normal.Click
        InsertCtrlCode("normal", "")
    End Sub

    Private Sub btn_Bold_Click(sender As Object, e As EventArgs) Handles btn_Bold.Click
        InsertCtrlCode("bold", "")
    End Sub

    Private Sub btn_Italic_Click(sender As Object, e As EventArgs) Handles btn_Italic.Click
        InsertCtrlCode("italic", "")
    End Sub

    Private Sub btn_Underline_Click(sender As Object, e As EventArgs) Handles btn_Underline.Click
        InsertCtrlCode("underline", "")
    End Sub

    Private Sub btn_12Point_Click(sender As Object, e As EventArgs) Handles btn_12Point.Click
        InsertCtrlCode("FS12", "")
    End Sub

    Private Sub btn_14Point_Click(sender As Object, e As EventArgs) Handles btn_14Point.Click
        InsertCtrlCode("FS14", "")
    End Sub

    Private Sub btn_List_Click(sender As Object, e As EventArgs) Handles btn_List.Click
        InsertCtrlCode("List", "")
    End Sub

    Private Sub btn_NrList_Click(sender As Object, e As EventArgs) Handles btn_NrList.Click
        InsertCtrlCode("Numbers", "")
    End Sub

    Private Sub TAB_DBService_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TAB_DBService.SelectedIndexChanged
        ' The help page list is reloaded every time tab 3 is selected, so it reflects saves made
        ' on tab 2.
        If TAB_DBService.SelectedIndex = 3 Then
            LoadHilfeseiten()
        End If
    End Sub

    Private Sub dgv_Hilfeseiten_CellMouseUp(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dgv_Hilfeseiten.CellMouseUp
        Dim MyHelpID As Long
        Dim RowNumber As Integer = e.RowIndex
        With dgv_Hilfeseiten
            ' A click on the header row has RowIndex -1 and is skipped.
            If RowNumber >= 0 Then
                ' Cell 0 holds the help page ID. Its value is converted implicitly to Long.
                MyHelpID = .Rows(RowNumber).Cells(0).Value
                EditHelpPage(MyHelpID.ToString)
                ' After the page is loaded, the view switches to tab 2, where the page can be
                ' edited.
                TAB_DBService.SelectedIndex = 2
            End If
        End With
    End Sub

    Private Sub btn_CheckGraphics_Click(sender As Object, e As EventArgs) Handles btn_CheckGraphics.Click
        ' The whole check is handed to CheckGraphicsExistence; this handler reads and changes
        ' nothing on the form.
        CheckGraphicsExistence()
    End Sub
End Class
