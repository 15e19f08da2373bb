' Stand-in for ADODB (Microsoft ActiveX Data Objects), which can't be had here (COM, Jet): the Recordset,
' its Fields and Field, working on SQLite through Mono.Data.Sqlite.
'
' A recordset reads all rows of its query when it opens (a static snapshot: rows written meanwhile do not
' show up in it). Values set on the current row are written back when the record is left (MoveNext,
' MoveFirst), by Update, UpdateBatch or Close, as ADO does with an optimistic lock. Each changed column goes
' to its own table by that table's key, which the query must return, so rows of a join can be written too.
' Opened by a bare table name, the recordset reads its rows only when it is moved through; AddNew and Update
' need none of them.
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace ADODB

    Public Interface _Recordset
        ReadOnly Property Fields As Fields
        Sub Open(Optional ByVal Source As Object = Nothing, Optional ByVal ActiveConnection As Object = Nothing,
                 Optional ByVal CursorType As CursorTypeEnum = CursorTypeEnum.adOpenUnspecified,
                 Optional ByVal LockType As LockTypeEnum = LockTypeEnum.adLockUnspecified, Optional ByVal Options As Integer = -1)
        Sub AddNew()
        Sub Update()
        Sub Close()
    End Interface

    Friend Class ColumnInfo
        Public Name As String
        Public AdoType As DataTypeEnum
        Public BaseTable As String
        Public BaseColumn As String
        Public IsKey As Boolean
    End Class

    Public Class Recordset
        Implements _Recordset

        Private Conn As Connection
        Friend ReadOnly Cols As New List(Of ColumnInfo)
        Private Rows As New List(Of Object())
        Private Pos As Integer
        Private ReadOnly Changed As New List(Of Integer)
        Private NewRow As Object()
        Private TableName As String
        Private SourceCmd As Command
        Private RowsRead As Boolean
        Private BaseRead As Boolean
        Private IsOpen As Boolean
        Private ReadOnly FieldList As Fields

        Public Sub New()
            FieldList = New Fields(Me)
        End Sub

        Public ReadOnly Property Fields As Fields Implements _Recordset.Fields
            Get
                CheckOpen()
                Return FieldList
            End Get
        End Property

        ''' <summary>rs("Name") is rs.Fields("Name").</summary>
        Default Public ReadOnly Property Item(ByVal Index As Object) As Field
            Get
                Return Fields(Index)
            End Get
        End Property

        ''' <summary>
        ''' Source is a table name, SQL text or a Command. Anything but a SELECT runs as a command and
        ''' leaves the recordset closed. An open recordset is closed first.
        ''' </summary>
        Public Sub Open(Optional ByVal Source As Object = Nothing, Optional ByVal ActiveConnection As Object = Nothing,
                        Optional ByVal CursorType As CursorTypeEnum = CursorTypeEnum.adOpenUnspecified,
                        Optional ByVal LockType As LockTypeEnum = LockTypeEnum.adLockUnspecified,
                        Optional ByVal Options As Integer = -1) Implements _Recordset.Open
            Close()
            Dim Cmd As Command = TryCast(Source, Command)
            If Cmd Is Nothing Then Cmd = New Command With {.ActiveConnection = CType(ActiveConnection, Connection), .CommandText = CStr(Source)}
            If Cmd.ActiveConnection Is Nothing Then Throw New InvalidOperationException("The connection cannot be used to perform this operation.")
            Dim Text As String = Cmd.CommandText.Trim()
            Conn = Cmd.ActiveConnection
            TableName = Nothing
            BaseRead = False
            If Options <> 1 AndAlso Cmd.Parameters.Count = 0 AndAlso Regex.IsMatch(Text, "^\w+$") Then
                TableName = Text
                SourceCmd = New Command With {.ActiveConnection = Conn, .CommandText = "Select * from " & Text & " where 0 = 1"}
                Read(SourceCmd)
                RowsRead = False
            ElseIf Regex.IsMatch(Text, "^\(*\s*select\b", RegexOptions.IgnoreCase) Then
                SourceCmd = Cmd
                Read(SourceCmd)
                RowsRead = True
            Else
                Conn.Run(Function(Db)
                             Using SC As SqliteCommand = Cmd.NewSqliteCommand(Db)
                                 Return SC.ExecuteNonQuery()
                             End Using
                         End Function)
                Exit Sub
            End If
            Pos = 0
            IsOpen = True
        End Sub

        Private Sub Read(ByVal Cmd As Command)
            Conn.Run(Function(Db) ReadWith(Db, Cmd))
        End Sub

        Private Function ReadWith(ByVal Db As SqliteConnection, ByVal Cmd As Command) As Integer
            Using SC As SqliteCommand = Cmd.NewSqliteCommand(Db), R As SqliteDataReader = SC.ExecuteReader()
                Cols.Clear()
                For i As Integer = 0 To R.FieldCount - 1
                    Cols.Add(New ColumnInfo With {.Name = R.GetName(i), .AdoType = JetSql.AdoTypeOf(R.GetDataTypeName(i))})
                Next
                Rows = New List(Of Object())
                While R.Read()
                    Dim Row(Cols.Count - 1) As Object
                    For i As Integer = 0 To Cols.Count - 1
                        Row(i) = JetSql.FromStorage(RawValue(R, i), Cols(i).AdoType)
                    Next
                    Rows.Add(Row)
                End While
                Return Rows.Count
            End Using
        End Function

        ''' <summary>
        ''' Table, column and key of each result column, needed only to write rows back. SQLite's
        ''' metadata for this is slow, so it is fetched once per recordset at its first write.
        ''' </summary>
        Private Sub ReadBaseInfo()
            If BaseRead Then Exit Sub
            Conn.Run(Function(Db)
                         Using SC As SqliteCommand = SourceCmd.NewSqliteCommand(Db),
                               R As SqliteDataReader = SC.ExecuteReader(CommandBehavior.SchemaOnly Or CommandBehavior.KeyInfo)
                             Dim Schema As DataTable = R.GetSchemaTable()
                             For i As Integer = 0 To Cols.Count - 1
                                 Dim SR As DataRow = Schema.Rows(i)
                                 Cols(i).BaseTable = SR("BaseTableName").ToString()
                                 Cols(i).BaseColumn = SR("BaseColumnName").ToString()
                                 Cols(i).IsKey = SR("IsKey") IsNot DBNull.Value AndAlso CBool(SR("IsKey"))
                             Next
                         End Using
                         Return 0
                     End Function)
            BaseRead = True
        End Sub

        Private Shared Function RawValue(ByVal R As SqliteDataReader, ByVal i As Integer) As Object
            If R.IsDBNull(i) Then Return DBNull.Value
            Try
                Return R.GetValue(i)
            Catch
                ' A DATE column holding text that is no ISO date: hand over the text itself.
                Return R.GetString(i)
            End Try
        End Function

        Private Sub ReadTableRows()
            If RowsRead Then Exit Sub
            Read(New Command With {.ActiveConnection = Conn, .CommandText = "Select * from " & TableName})
            RowsRead = True
            BaseRead = False
            Pos = 0
        End Sub

        Public ReadOnly Property State As ObjectStateEnum
            Get
                Return If(IsOpen, ObjectStateEnum.adStateOpen, ObjectStateEnum.adStateClosed)
            End Get
        End Property

        Public ReadOnly Property EOF As Boolean
            Get
                If Not IsOpen Then Return True
                If NewRow IsNot Nothing Then Return False
                If Pos >= Rows.Count Then ReadTableRows()
                Return Pos >= Rows.Count
            End Get
        End Property

        Public ReadOnly Property RecordCount As Integer
            Get
                CheckOpen()
                ReadTableRows()
                Return Rows.Count
            End Get
        End Property

        Public Sub MoveFirst()
            CheckOpen()
            Flush()
            ReadTableRows()
            Pos = 0
        End Sub

        Public Sub MoveNext()
            CheckOpen()
            Flush()
            ReadTableRows()
            If Pos >= Rows.Count Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted.")
            Pos += 1
        End Sub

        Public Sub AddNew() Implements _Recordset.AddNew
            CheckOpen()
            Flush()
            NewRow = New Object(Cols.Count - 1) {}
            For i As Integer = 0 To Cols.Count - 1
                NewRow(i) = DBNull.Value
            Next
        End Sub

        Public Sub Update() Implements _Recordset.Update
            CheckOpen()
            Flush()
        End Sub

        Public Sub UpdateBatch(Optional ByVal AffectRecords As AffectEnum = AffectEnum.adAffectAll)
            CheckOpen()
            Flush()
        End Sub

        ''' <summary>Writes what is pending and closes; closing a closed recordset does nothing.</summary>
        Public Sub Close() Implements _Recordset.Close
            If Not IsOpen Then Exit Sub
            Flush()
            IsOpen = False
            Rows = New List(Of Object())
            Cols.Clear()
        End Sub

        Private Sub CheckOpen()
            If Not IsOpen Then Throw New InvalidOperationException("Operation is not allowed when the object is closed.")
        End Sub

        Friend Function GetValue(ByVal i As Integer) As Object
            Return CurrentRow()(i)
        End Function

        Friend Sub SetValue(ByVal i As Integer, ByVal Value As Object)
            CurrentRow()(i) = JetSql.ToJet(Value, Cols(i).AdoType)
            If Not Changed.Contains(i) Then Changed.Add(i)
        End Sub

        Private Function CurrentRow() As Object()
            CheckOpen()
            If NewRow IsNot Nothing Then Return NewRow
            If EOF Then Throw New InvalidOperationException("Either BOF or EOF is True, or the current record has been deleted.")
            Return Rows(Pos)
        End Function

        Private Shared Function Quote(ByVal Name As String) As String
            Return """" & Name & """"
        End Function

        ''' <summary>Writes the pending new row or the changed columns of the current row.</summary>
        Private Sub Flush()
            If NewRow IsNot Nothing Then
                InsertNewRow()
            ElseIf Changed.Count > 0 Then
                ReadBaseInfo()
                Dim Row As Object() = Rows(Pos)
                For Each Tbl As String In Changed.Select(Function(i) Cols(i).BaseTable).Distinct().ToList()
                    Dim KeyIx As Integer = Cols.FindIndex(Function(C) C.IsKey AndAlso C.BaseTable = Tbl)
                    If Tbl = "" OrElse KeyIx < 0 Then Throw New InvalidOperationException("Insufficient key column information for updating or refreshing.")
                    Dim Cmd As New Command With {.ActiveConnection = Conn}
                    Dim Sets As New List(Of String)
                    For Each i As Integer In Changed.Where(Function(c) Cols(c).BaseTable = Tbl)
                        Sets.Add(Quote(Cols(i).BaseColumn) & " = ?")
                        Cmd.Parameters.Append(Cmd.CreateParameter("", Cols(i).AdoType, ParameterDirectionEnum.adParamInput, 0, Row(i)))
                    Next
                    Cmd.Parameters.Append(Cmd.CreateParameter("", Cols(KeyIx).AdoType, ParameterDirectionEnum.adParamInput, 0, Row(KeyIx)))
                    Cmd.CommandText = "Update " & Quote(Tbl) & " set " & String.Join(", ", Sets) & " where " & Quote(Cols(KeyIx).BaseColumn) & " = ?"
                    Cmd.Execute()
                Next
                Changed.Clear()
            End If
        End Sub

        ''' <summary>INSERT of the AddNew row, then the stored row (key, defaults) becomes the current record.</summary>
        Private Sub InsertNewRow()
            Dim Tbl As String = TableName
            If Tbl Is Nothing Then
                ReadBaseInfo()
                Tbl = Cols.Select(Function(C) C.BaseTable).FirstOrDefault(Function(T) T <> "")
                If Tbl Is Nothing OrElse Cols.Any(Function(C) C.BaseTable <> Tbl) Then
                    Throw New InvalidOperationException("AddNew needs a recordset on the columns of one table.")
                End If
            End If
            Dim Cmd As New Command With {.ActiveConnection = Conn}
            Dim Names As New List(Of String)
            For Each i As Integer In Changed
                Names.Add(Quote(If(TableName Is Nothing, Cols(i).BaseColumn, Cols(i).Name)))
                Cmd.Parameters.Append(Cmd.CreateParameter("", Cols(i).AdoType, ParameterDirectionEnum.adParamInput, 0, NewRow(i)))
            Next
            If Names.Count = 0 Then
                Cmd.CommandText = "Insert into " & Quote(Tbl) & " default values"
            Else
                Cmd.CommandText = "Insert into " & Quote(Tbl) & " (" & String.Join(", ", Names) & ") values (" &
                                  String.Join(", ", Enumerable.Repeat("?", Names.Count)) & ")"
            End If
            Dim Stored As New Recordset
            Conn.Run(Function(Db)
                         Using SC As SqliteCommand = Cmd.NewSqliteCommand(Db)
                             SC.ExecuteNonQuery()
                         End Using
                         ' Read back in the same connection: last_insert_rowid belongs to it.
                         Dim Again As New Command With {.ActiveConnection = Conn, .CommandText = "Select * from " & Quote(Tbl) & " where rowid = last_insert_rowid()"}
                         Return Stored.ReadWith(Db, Again)
                     End Function)
            Dim Row As Object() = NewRow
            For i As Integer = 0 To Cols.Count - 1
                Dim Column As String = If(TableName Is Nothing, Cols(i).BaseColumn, Cols(i).Name)
                Dim j As Integer = Stored.Cols.FindIndex(Function(C) String.Equals(C.Name, Column, StringComparison.OrdinalIgnoreCase))
                If j >= 0 AndAlso Stored.Rows.Count > 0 Then Row(i) = Stored.Rows(0)(j)
            Next
            NewRow = Nothing
            Changed.Clear()
            Rows.Add(Row)
            Pos = Rows.Count - 1
        End Sub
    End Class

    Public Class Fields
        Implements IEnumerable

        Private ReadOnly RS As Recordset

        Friend Sub New(ByVal Owner As Recordset)
            RS = Owner
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return RS.Cols.Count
            End Get
        End Property

        ''' <summary>By name (case does not matter) or by position.</summary>
        Default Public ReadOnly Property Item(ByVal Index As Object) As Field
            Get
                Dim i As Integer
                If TypeOf Index Is String Then
                    Dim Name As String = CStr(Index)
                    i = RS.Cols.FindIndex(Function(C) String.Equals(C.Name, Name, StringComparison.OrdinalIgnoreCase))
                Else
                    i = CInt(Index)
                End If
                If i < 0 OrElse i >= RS.Cols.Count Then
                    Throw New ArgumentException("Item cannot be found in the collection corresponding to the requested name or ordinal: " & CStr(Index))
                End If
                Return New Field(RS, i)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Enumerable.Range(0, RS.Cols.Count).Select(Function(i) New Field(RS, i)).GetEnumerator()
        End Function
    End Class

    Public Class Field
        Private ReadOnly RS As Recordset
        Private ReadOnly Ix As Integer

        Friend Sub New(ByVal Owner As Recordset, ByVal Index As Integer)
            RS = Owner
            Ix = Index
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return RS.Cols(Ix).Name
            End Get
        End Property

        Public ReadOnly Property Type As DataTypeEnum
            Get
                Return RS.Cols(Ix).AdoType
            End Get
        End Property

        ''' <summary>DBNull.Value for NULL. A set value is converted to the column's type at once.</summary>
        Public Property Value As Object
            Get
                Return RS.GetValue(Ix)
            End Get
            Set(ByVal V As Object)
                RS.SetValue(Ix, V)
            End Set
        End Property
    End Class

End Namespace
