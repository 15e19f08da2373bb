Imports System.IO
Imports ADODB

''' <summary>
''' Data layer: the main database (Seite-1.ecc in DataBasePath) and the help database (Help.ecc in
''' HelpDBPath). A database file that does not exist yet is made at its first use with the schema of
''' S1_DBSchema; a new main database gets the settings row T00_ID = 1 and the paper formats of
''' T42_Papierformat, and NewDB is set.
''' Routines open and close the connection on their own and inside one another, so opening what is open
''' and closing what is closed do nothing, and every data call also works with no connection open (it then
''' reads and writes the main database).
''' </summary>
Module S1_Database

    Public Enum TableLockOption As Integer
        Closed = 0
        ForRead = 1
        ForWrite = 2
    End Enum

    ''' <summary>Schema version this program reads and writes, the last Update_DBVn step.</summary>
    Public Const DBVersion As Integer = 31

    ''' <summary>The connection opened last; the main database while none is open.</summary>
    Public DBConn As Connection
    Public DBConIsOpen As TableLockOption = TableLockOption.Closed
    ''' <summary>True from the creation of the main database until the first project is saved.</summary>
    Public NewDB As Boolean = False

    Private Const DBFileName As String = "Seite-1.ecc"
    Private Const HelpDBFileName As String = "Help.ecc"
    Private ReadOnly MainConn As New Connection
    Private ReadOnly HelpConn As New Connection

    '=========================================================================================
    ' VERBINDUNG
    '=========================================================================================

    ''' <summary>HelpDB True opens the help database. The first argument is not used.</summary>
    Public Sub DB_OpenForReading(Optional ByVal Reserved As Boolean = False, Optional ByVal HelpDB As Boolean = False)
        OpenDB(HelpDB)
        DBConIsOpen = TableLockOption.ForRead
    End Sub

    Public Sub DB_OpenForWriting(Optional ByVal HelpDB As Boolean = False)
        OpenDB(HelpDB)
        DBConIsOpen = TableLockOption.ForWrite
    End Sub

    Public Sub CloseDBCon()
        If DBConn IsNot Nothing Then DBConn.Close()
        DBConn = PrepareDB(False)
        DBConIsOpen = TableLockOption.Closed
    End Sub

    Private Sub OpenDB(ByVal HelpDB As Boolean)
        Dim Wanted As Connection = PrepareDB(HelpDB)
        If DBConn IsNot Nothing AndAlso DBConn IsNot Wanted Then DBConn.Close()
        DBConn = Wanted
        If DBConn.State = ObjectStateEnum.adStateClosed Then DBConn.Open()
    End Sub

    ''' <summary>The connection data calls use: the open one, else the (closed) main database.</summary>
    Private Function CurrentDB() As Connection
        If DBConIsOpen = TableLockOption.Closed OrElse DBConn Is Nothing Then Return PrepareDB(False)
        Return DBConn
    End Function

    ''' <summary>Points the connection at its file, made first if it does not exist.</summary>
    Private Function PrepareDB(ByVal HelpDB As Boolean) As Connection
        Dim Conn As Connection = If(HelpDB, HelpConn, MainConn)
        If Conn.State = ObjectStateEnum.adStateOpen Then Return Conn
        ' Backslashes in the path settings are folder separators on every system.
        Dim DBFile As String = If(HelpDB, HelpDBPath & HelpDBFileName, DataBasePath & DBFileName).Replace("\"c, Path.DirectorySeparatorChar)
        Conn.ConnectionString = "Data Source=" & DBFile
        If Not File.Exists(DBFile) Then CreateDB(Conn, DBFile, HelpDB)
        Return Conn
    End Function

    '=========================================================================================
    ' NEUE DATENBANK
    '=========================================================================================

    Private Sub CreateDB(ByVal Conn As Connection, ByVal DBFile As String, ByVal HelpDB As Boolean)
        Dim Cmd As New Command

        Directory.CreateDirectory(Path.GetDirectoryName(DBFile))
        Conn.Open()
        Cmd.ActiveConnection = Conn
        For Each Statement As String In If(HelpDB, Schema_Hilfe, Schema_Datenbank).Split(";"c)
            If Statement.Trim() <> "" Then
                Cmd.CommandText = Statement
                Cmd.Execute()
            End If
        Next
        If Not HelpDB Then
            CreateSystemRec(Conn)
            CreatePapierformate(Conn)
            NewDB = True
        End If
        Conn.Close()
        ' A new installation gets the help database along with the main one.
        If Not HelpDB Then PrepareDB(True)
    End Sub

    ''' <summary>
    ''' The settings row T00_ID = 1 with the values the update steps give it; the other columns start
    ''' at 0 or "".
    ''' </summary>
    Private Sub CreateSystemRec(ByVal Conn As Connection)
        Dim myRecordset As New Recordset

        myRecordset.Open("T00_System", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
        myRecordset.AddNew()
        myRecordset.Fields("T00_DB_Version").Value = DBVersion
        myRecordset.Fields("T00_LicenseKey").Value = "0000-0000-0000-0000"
        myRecordset.Fields("T00_DeskSizeX").Value = 1494
        myRecordset.Fields("T00_DeskSizeY").Value = 829
        myRecordset.Fields("T00_DeskZoom").Value = 1.0
        myRecordset.Fields("T00_Notiz_Fontname").Value = "Courier New"
        myRecordset.Fields("T00_Notiz_FontSize").Value = 10
        myRecordset.Fields("T00_SidebarOpacity").Value = 120
        myRecordset.Fields("T00_DashBoardFarbe").Value = DashboardCol6
        myRecordset.Update()
        myRecordset.Close()
    End Sub

    ''' <summary>The twelve paper formats of Update_DBV8, IDs 1 to 12 (10 = Din A4, the project default).</summary>
    Private Sub CreatePapierformate(ByVal Conn As Connection)
        Dim myRecordset As New Recordset
        Dim Formate(,) As Object = {{"", 125, 200}, {"", 130, 210}, {"Oktav", 114, 172}, {"Goldener Schnitt", 115, 185},
                                    {"ohne Namen", 120, 170}, {"Bibel", 120, 180}, {"Taschenbuch", 130, 190},
                                    {"ohne Namen", 130, 210}, {"Din A5", 148, 210}, {"Din A4", 210, 297},
                                    {"US Legal", 216, 356}, {"US Letter", 216, 280}}

        myRecordset.Open("T42_Papierformat", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
        For i As Integer = 0 To Formate.GetUpperBound(0)
            myRecordset.AddNew()
            myRecordset.Fields("T42_Bezeichnung").Value = Formate(i, 0)
            myRecordset.Fields("T42_Breite").Value = Formate(i, 1)
            myRecordset.Fields("T42_Laenge").Value = Formate(i, 2)
            myRecordset.Fields("T42_Filter").Value = 0
            myRecordset.Fields("T42_ChangedBy").Value = LoginUserId
            myRecordset.Fields("T42_ChangedOn").Value = Today
            myRecordset.Update()
        Next
        myRecordset.Close()
    End Sub

    '=========================================================================================
    ' ABFRAGEN UND BEFEHLE
    '=========================================================================================

    ''' <summary>
    ''' Opens RS on the query (an open RS is closed first) and returns the number of rows. RS stays
    ''' open with no rows too. A failing query is shown and gives -1.
    ''' </summary>
    Public Function ACC_ExecSelect(ByVal SQL As String, ByRef RS As Recordset) As Long
        If RS Is Nothing Then RS = New Recordset
        Try
            RS.Open(SQL, CurrentDB(), CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic, 1)
        Catch ex As Exception
            MsgBox("Die Datenbankabfrage ist fehlgeschlagen:" & vbCrLf & ex.Message & vbCrLf & vbCrLf & SQL,
                   MsgBoxStyle.Exclamation, C_DB_ERROR)
            Return -1
        End Try
        If RS.State = ObjectStateEnum.adStateClosed Then Return 0
        Return RS.RecordCount
    End Function

    ''' <summary>
    ''' Fills the grid with the rows of the query, value by value into the grid's columns in order;
    ''' a grid with fewer columns than the query gets the missing ones (shown only where the grid shows
    ''' all of its own, as the manual SQL grid does). A check box column gets the
    ''' CheckState of its 0/1 value (Mono draws a tick only for True or Checked). Returns the number
    ''' of rows. The third argument is not used.
    ''' </summary>
    Public Function ACC_ExecSelect(ByVal SQL As String, ByVal DGV As DataGridView, Optional ByVal Reserved As Object = Nothing) As Long
        Dim RS As New Recordset
        Dim Anzahl As Long

        Anzahl = ACC_ExecSelect(SQL, RS)
        DGV.Rows.Clear()
        If Anzahl > 0 AndAlso DGV.ColumnCount > 0 Then
            Dim Sichtbar As Boolean = DGV.Columns.Cast(Of DataGridViewColumn).All(Function(Spalte) Spalte.Visible)
            Do While DGV.ColumnCount < RS.Fields.Count
                DGV.Columns(DGV.Columns.Add(RS.Fields(DGV.ColumnCount).Name, RS.Fields(DGV.ColumnCount).Name)).Visible = Sichtbar
            Loop
            Dim Werte(Math.Min(DGV.ColumnCount, RS.Fields.Count) - 1) As Object
            Do Until RS.EOF
                For i As Integer = 0 To Werte.Length - 1
                    Werte(i) = RS.Fields(i).Value
                    If TypeOf DGV.Columns(i) Is DataGridViewCheckBoxColumn Then Werte(i) = CType(CInt(Werte(i)), CheckState)
                Next
                DGV.Rows.Add(Werte)
                RS.MoveNext()
            Loop
        End If
        RS.Close()
        Return Anzahl
    End Function

    ''' <summary>Runs a command (CREATE TABLE, INSERT ...). 0 = done, -1 = failed.</summary>
    Public Function ACC_ExecCommand(ByVal SQL As String) As Integer
        Dim Cmd As New Command

        Cmd.ActiveConnection = CurrentDB()
        Cmd.CommandText = SQL
        Try
            Cmd.Execute()
        Catch
            Return -1
        End Try
        Return 0
    End Function

    '=========================================================================================
    ' EINZELWERTE
    '=========================================================================================

    ''' <summary>
    ''' The row of Table whose key (first four characters of the table name & "ID", e.g. T00_ID) is ID,
    ''' with the key and the given fields.
    ''' </summary>
    Private Function OpenTableRow(ByVal Table As String, ByVal ID As Object, ByVal ParamArray Felder() As String) As Recordset
        Dim Key As String = Strings.Left(Table, 4) & "ID"
        Dim Cmd As New Command
        Dim RS As New Recordset

        Cmd.ActiveConnection = CurrentDB()
        Cmd.CommandText = "Select " & Key & ", " & String.Join(", ", Felder) & " from " & Table & " where " & Key & " = ?"
        Cmd.Parameters.Append(Cmd.CreateParameter("ID", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 0, CLng(ID)))
        RS.Open(Cmd, , CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        Return RS
    End Function

    ''' <summary>The field's value (DBNull for an empty field), or Nothing when there is no such row.</summary>
    Public Function GetDBTableValue(ByVal Table As String, ByVal ID As Object, ByVal Field As String) As Object
        Dim RS As Recordset = OpenTableRow(Table, ID, Field)

        GetDBTableValue = Nothing
        If Not RS.EOF Then GetDBTableValue = RS.Fields(Field).Value
        RS.Close()
    End Function

    ''' <summary>Writes one field of one row. The fifth argument is not used.</summary>
    Public Sub SetDBTableValue1(ByVal Table As String, ByVal ID As Object, ByVal Field As String, ByVal Value As Object,
                                Optional ByVal Reserved As Boolean = False)
        Dim RS As Recordset = OpenTableRow(Table, ID, Field)

        If Not RS.EOF Then
            RS.Fields(Field).Value = Value
            RS.Update()
        End If
        RS.Close()
    End Sub

    ''' <summary>Writes two fields of one row.</summary>
    Public Sub SetDBTableValues(ByVal Table As String, ByVal ID As Object, ByVal Field1 As String, ByVal Value1 As Object,
                                ByVal Field2 As String, ByVal Value2 As Object)
        Dim RS As Recordset = OpenTableRow(Table, ID, Field1, Field2)

        If Not RS.EOF Then
            RS.Fields(Field1).Value = Value1
            RS.Fields(Field2).Value = Value2
            RS.Update()
        End If
        RS.Close()
    End Sub

    '=========================================================================================
    ' PRUEFUNGEN UND LISTEN
    '=========================================================================================

    ''' <summary>
    ''' True when no other active row of Table in the current project carries the name Text (T10_Name for
    ''' persons, else TNN_Bezeichnung; case does not matter). Otherwise it says so and gives False.
    ''' ID is the row being saved (0 for a new one).
    ''' </summary>
    Public Function CheckForDuplicates(ByVal Text As String, ByVal Table As String, ByVal ID As Long) As Boolean
        Dim T As String = Strings.Left(Table, 4)
        Dim NameField As String = If(Table = "T10_Person", "T10_Name", T & "Bezeichnung")
        Dim Cmd As New Command
        Dim RS As Recordset

        Cmd.ActiveConnection = CurrentDB()
        Cmd.CommandText = "Select " & T & "ID from " & Table & " where (" & NameField & " = ?) and (" & T & "ProjektRef = ?) and (" &
                          T & "ID <> ?) and (" & T & "Filter = 0)"
        Cmd.Parameters.Append(Cmd.CreateParameter("Name", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, Text))
        Cmd.Parameters.Append(Cmd.CreateParameter("PRJ", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 0, CLng(Val(Form_Schreibtisch.t_PRJ_ID.Text))))
        Cmd.Parameters.Append(Cmd.CreateParameter("ID", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 0, ID))
        RS = Cmd.Execute()
        CheckForDuplicates = RS.EOF
        RS.Close()
        If Not CheckForDuplicates Then
            MsgBox("""" & Text & """ gibt es in diesem Projekt schon.", MsgBoxStyle.Exclamation, C_INPUT_ERROR)
        End If
    End Function

    ''' <summary>Fills the table list of Form_SystemSupport with the tables of the main database.</summary>
    Public Sub Load_Tables()
        Dim RS As Recordset = CurrentDB().OpenSchema(SchemaEnum.adSchemaTables)

        With Form_SystemSupport.cb_Tabelle
            .Items.Clear()
            Do Until RS.EOF
                If RS.Fields("TABLE_TYPE").Value.ToString = "TABLE" Then .Items.Add(RS.Fields("TABLE_NAME").Value.ToString)
                RS.MoveNext()
            Loop
        End With
        RS.Close()
    End Sub

End Module
