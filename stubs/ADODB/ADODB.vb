' Stand-in for ADODB (Microsoft ActiveX Data Objects), which can't be had here: it is a COM library that
' reaches its Access/Jet databases through Windows-only OLE DB providers. This replacement keeps the
' members Seite-1 calls and hands the work to SQLite through Mono's Mono.Data.Sqlite. SQL text is run as
' sent; JetSql.vb rewrites only what SQLite reads differently from the Access dialect the program writes.
Imports Mono.Data.Sqlite

Namespace ADODB

    Public Enum CursorTypeEnum
        adOpenUnspecified = -1
        adOpenDynamic = 2
        adOpenStatic = 3
    End Enum

    Public Enum LockTypeEnum
        adLockUnspecified = -1
        adLockReadOnly = 1
        adLockPessimistic = 2
        adLockOptimistic = 3
    End Enum

    Public Enum AffectEnum
        adAffectAll = 3
    End Enum

    Public Enum ObjectStateEnum
        adStateClosed = 0
        adStateOpen = 1
    End Enum

    Public Enum SchemaEnum
        adSchemaTables = 20
    End Enum

    Public Enum ParameterDirectionEnum
        adParamInput = 1
    End Enum

    Public Enum DataTypeEnum
        adEmpty = 0
        adSmallInt = 2
        adInteger = 3
        adSingle = 4
        adDouble = 5
        adCurrency = 6
        adDate = 7
        adBoolean = 11
        adVariant = 12
        adUnsignedTinyInt = 17
        adBigInt = 20
        adDBDate = 133
        adVarChar = 200
        adVarWChar = 202
        adLongVarWChar = 203
    End Enum

    ''' <summary>
    ''' One database file ("Data Source=&lt;file&gt;"). Open and Close hold and release the SQLite
    ''' connection. A recordset or command that reaches a closed Connection opens the file for that one
    ''' call only, because the program closes its connection in nested routines while the caller still
    ''' works with its recordsets.
    ''' </summary>
    Public Class Connection
        Private Db As SqliteConnection

        Public Property ConnectionString As String = ""

        Shared Sub New()
            JetSql.RegisterFunctions()
        End Sub

        Public ReadOnly Property State As ObjectStateEnum
            Get
                If Db Is Nothing Then Return ObjectStateEnum.adStateClosed
                Return ObjectStateEnum.adStateOpen
            End Get
        End Property

        Public Sub Open(Optional ByVal ConnectionString As String = "")
            If ConnectionString <> "" Then Me.ConnectionString = ConnectionString
            If Db IsNot Nothing Then Throw New InvalidOperationException("Operation is not allowed when the object is open.")
            Db = NewSqlite()
        End Sub

        Public Sub Close()
            If Db Is Nothing Then Exit Sub
            Db.Close()
            Db.Dispose()
            Db = Nothing
        End Sub

        ''' <summary>adSchemaTables: one row per table, columns TABLE_NAME and TABLE_TYPE.</summary>
        Public Function OpenSchema(ByVal Schema As SchemaEnum) As Recordset
            Dim RS As New Recordset
            RS.Open("Select name as TABLE_NAME, case when substr(name, 1, 7) = 'sqlite_' then 'SYSTEM TABLE' else 'TABLE' end as TABLE_TYPE " &
                    "from sqlite_master where type = 'table' order by name", Me, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly, 1)
            Return RS
        End Function

        Private Function NewSqlite() As SqliteConnection
            Dim C As New SqliteConnection(ConnectionString)
            C.Open()
            Return C
        End Function

        ''' <summary>Runs Work on the open SQLite connection, or on one opened for this call.</summary>
        Friend Function Run(Of T)(ByVal Work As Func(Of SqliteConnection, T)) As T
            If Db IsNot Nothing Then Return Work(Db)
            Using C As SqliteConnection = NewSqlite()
                Return Work(C)
            End Using
        End Function
    End Class

    Public Class Parameter
        Public Property Name As String = ""
        Public Property Type As DataTypeEnum = DataTypeEnum.adEmpty
        Public Property Value As Object
    End Class

    Public Class Parameters
        Implements IEnumerable
        Private ReadOnly List As New List(Of Parameter)

        Public Sub Append(ByVal P As Parameter)
            List.Add(P)
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Index As Integer) As Parameter
            Get
                Return List(Index)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List.GetEnumerator()
        End Function
    End Class

    ''' <summary>SQL text with "?" placeholders, filled from Parameters in order.</summary>
    Public Class Command
        Public Property ActiveConnection As Connection
        Public Property CommandText As String = ""
        Public ReadOnly Property Parameters As New Parameters

        Public Function CreateParameter(Optional ByVal Name As String = "", Optional ByVal Type As DataTypeEnum = DataTypeEnum.adEmpty,
                                        Optional ByVal Direction As ParameterDirectionEnum = ParameterDirectionEnum.adParamInput,
                                        Optional ByVal Size As Integer = 0, Optional ByVal Value As Object = Nothing) As Parameter
            Return New Parameter With {.Name = Name, .Type = Type, .Value = Value}
        End Function

        ''' <summary>A SELECT gives an open recordset; anything else runs and gives a closed one.</summary>
        Public Function Execute() As Recordset
            Dim RS As New Recordset
            RS.Open(Me)
            Return RS
        End Function

        Friend Function NewSqliteCommand(ByVal Db As SqliteConnection) As SqliteCommand
            Dim Cmd As SqliteCommand = Db.CreateCommand()
            Cmd.CommandText = JetSql.Translate(CommandText)
            For Each P As Parameter In Parameters
                Cmd.Parameters.Add(New SqliteParameter With {.Value = JetSql.ToStorage(JetSql.ToJet(P.Value, P.Type))})
            Next
            Return Cmd
        End Function
    End Class

End Namespace
