' Stand-in for ADODB (Microsoft ActiveX Data Objects), which can't be had here (COM, Jet): what SQLite
' reads differently from the Access/Jet dialect the program writes, and the Jet value types.
'
' SQL text: #m/d/yyyy# date literals become 'yyyy-MM-dd HH:mm:ss' text; in CREATE/ALTER TABLE a COUNTER
' column becomes SQLite's auto-number key (its PRIMARY KEY (x) clause is dropped), MEMO becomes TEXT, and text
' columns compare without regard to case as in Jet; INSERT IGNORE becomes INSERT OR IGNORE. YEAR, MONTH,
' DAY and CDATE are SQLite functions registered here; LIKE and the NOCASE collation are replaced by ones
' that also fold umlauts. Dates are stored as 'yyyy-MM-dd HH:mm:ss' text, so they sort and compare in order.
Imports System.Drawing
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace ADODB

    Friend Module JetSql

        Private Const DateFormat As String = "yyyy-MM-dd HH:mm:ss"
        Private ReadOnly StoredDateFormats As String() = {DateFormat, "yyyy-MM-dd HH:mm:ss.FFFFFFF", "yyyy-MM-dd", "yyyy-MM-ddTHH:mm:ss"}
        Private Registered As Boolean

        Friend Sub RegisterFunctions()
            If Registered Then Exit Sub
            Registered = True
            For Each T As Type In {GetType(YearFunction), GetType(MonthFunction), GetType(DayFunction), GetType(CDateFunction),
                                   GetType(LikeFunction), GetType(NoCaseCollation)}
                SqliteFunction.RegisterFunction(T)
            Next
        End Sub

        ''' <summary>Rewrites the Jet-only parts of SQL text; string literals are left alone.</summary>
        Friend Function Translate(ByVal SQL As String) As String
            Dim IsDDL As Boolean = Regex.IsMatch(SQL, "^\s*(create|alter)\s+table\b", RegexOptions.IgnoreCase)
            Dim Counters As New List(Of String)
            Dim Result As New StringBuilder
            ' Even-numbered pieces lie outside '...' literals (a doubled '' inside one leaves an empty piece between).
            Dim Pieces As String() = SQL.Split("'"c)
            For i As Integer = 0 To Pieces.Length - 1
                Dim P As String = Pieces(i)
                If i Mod 2 = 0 Then
                    P = Regex.Replace(P, "#(\d{1,2})/(\d{1,2})/(\d{4})(?:\s+(\d{1,2}):(\d{2})(?::(\d{2}))?)?#",
                                      Function(M) "'" & New DateTime(CInt(M.Groups(3).Value), CInt(M.Groups(1).Value), CInt(M.Groups(2).Value),
                                                                      CInt("0" & M.Groups(4).Value), CInt("0" & M.Groups(5).Value),
                                                                      CInt("0" & M.Groups(6).Value)).ToString(DateFormat, CultureInfo.InvariantCulture) & "'")
                    P = Regex.Replace(P, "^(\s*insert)\s+ignore\b", "$1 or ignore", RegexOptions.IgnoreCase)
                    If IsDDL Then
                        For Each M As Match In Regex.Matches(P, "(\w+)\s+counter\b", RegexOptions.IgnoreCase)
                            Counters.Add(M.Groups(1).Value.ToUpperInvariant())
                        Next
                        P = Regex.Replace(P, "\bcounter\b", "INTEGER PRIMARY KEY AUTOINCREMENT", RegexOptions.IgnoreCase)
                        P = Regex.Replace(P, ",\s*primary\s+key\s*\(\s*(\w+)\s*\)",
                                          Function(M) If(Counters.Contains(M.Groups(1).Value.ToUpperInvariant()), "", M.Value), RegexOptions.IgnoreCase)
                        P = Regex.Replace(P, "\bmemo\b", "TEXT COLLATE NOCASE", RegexOptions.IgnoreCase)
                        P = Regex.Replace(P, "\bvarchar\s*\(\s*(\d+)\s*\)", "VARCHAR($1) COLLATE NOCASE", RegexOptions.IgnoreCase)
                    End If
                End If
                If i > 0 Then Result.Append("'"c)
                Result.Append(P)
            Next
            Return Result.ToString()
        End Function

        ''' <summary>The ADO type of a declared column type (size and constraints ignored).</summary>
        Friend Function AdoTypeOf(ByVal DeclaredType As String) As DataTypeEnum
            Dim T As String = Regex.Replace(If(DeclaredType, "").ToUpperInvariant(), "\(.*$", "").Trim()
            Select Case T
                Case "" : Return DataTypeEnum.adEmpty
                Case "BYTE", "TINYINT" : Return DataTypeEnum.adUnsignedTinyInt
                Case "INTEGER", "INT", "COUNTER" : Return DataTypeEnum.adInteger
                Case "DOUBLE", "REAL" : Return DataTypeEnum.adDouble
                Case "DATE", "DATETIME" : Return DataTypeEnum.adDate
                Case "TEXT", "MEMO" : Return DataTypeEnum.adLongVarWChar
                Case "VARCHAR" : Return DataTypeEnum.adVarWChar
                Case Else : Return DataTypeEnum.adVariant
            End Select
        End Function

        ''' <summary>
        ''' A value the program assigns, converted to the column's type as Jet did: a Color as its ARGB
        ''' number, an enum as its number, text into numbers and dates by the current culture.
        ''' </summary>
        Friend Function ToJet(ByVal Value As Object, ByVal AdoType As DataTypeEnum) As Object
            If Value Is Nothing Then
                ' Nothing arrives in ADO as Empty: "" in text, 0 in numbers, no date.
                Select Case AdoType
                    Case DataTypeEnum.adVarWChar, DataTypeEnum.adLongVarWChar : Return ""
                    Case DataTypeEnum.adDate, DataTypeEnum.adEmpty, DataTypeEnum.adVariant : Return DBNull.Value
                    Case Else : Value = 0
                End Select
            End If
            If TypeOf Value Is DBNull Then Return DBNull.Value
            If TypeOf Value Is Color Then Value = CType(Value, Color).ToArgb()
            If TypeOf Value Is [Enum] Then Value = Convert.ChangeType(Value, [Enum].GetUnderlyingType(Value.GetType()))
            Select Case AdoType
                Case DataTypeEnum.adUnsignedTinyInt : Return CByte(Value)
                Case DataTypeEnum.adInteger : Return CInt(Value)
                Case DataTypeEnum.adDouble : Return CDbl(Value)
                Case DataTypeEnum.adDate
                    Dim D As Date = If(TypeOf Value Is String, CDate(Value), ParseDate(Value).Value)
                    Return D.AddTicks(-(D.Ticks Mod TimeSpan.TicksPerSecond))
                Case DataTypeEnum.adVarWChar, DataTypeEnum.adLongVarWChar : Return CStr(Value)
                Case Else : Return Value
            End Select
        End Function

        ''' <summary>The form handed to SQLite: dates as sortable text, True as -1.</summary>
        Friend Function ToStorage(ByVal Value As Object) As Object
            If TypeOf Value Is Date Then Return CDate(Value).ToString(DateFormat, CultureInfo.InvariantCulture)
            If TypeOf Value Is Boolean Then Return If(CBool(Value), -1, 0)
            Return Value
        End Function

        ''' <summary>A stored value as the Jet type of its column (Byte, Integer, Double, Date, String).</summary>
        Friend Function FromStorage(ByVal Raw As Object, ByVal AdoType As DataTypeEnum) As Object
            If Raw Is Nothing OrElse TypeOf Raw Is DBNull Then Return DBNull.Value
            Try
                Select Case AdoType
                    Case DataTypeEnum.adUnsignedTinyInt : Return CByte(Raw)
                    Case DataTypeEnum.adInteger : Return CInt(Raw)
                    Case DataTypeEnum.adDouble : Return CDbl(Raw)
                    Case DataTypeEnum.adDate
                        Dim D As Date? = ParseDate(Raw)
                        If D.HasValue Then Return D.Value
                    Case DataTypeEnum.adVarWChar, DataTypeEnum.adLongVarWChar : Return CStr(Raw)
                End Select
            Catch ex As Exception When TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
                ' Text in a number column stays text, as the program wrote it.
            End Try
            Return Raw
        End Function

        ''' <summary>Stored date text, a Date, or date text in the current, German or invariant culture.</summary>
        Friend Function ParseDate(ByVal Value As Object) As Date?
            If Value Is Nothing OrElse TypeOf Value Is DBNull Then Return Nothing
            If TypeOf Value Is Date Then Return CDate(Value)
            If TypeOf Value Is Double OrElse TypeOf Value Is Long OrElse TypeOf Value Is Integer Then Return Date.FromOADate(CDbl(Value))
            Dim S As String = Value.ToString().Trim()
            Dim D As Date
            If Date.TryParseExact(S, StoredDateFormats, CultureInfo.InvariantCulture, DateTimeStyles.None, D) Then Return D
            For Each C As CultureInfo In {CultureInfo.CurrentCulture, CultureInfo.GetCultureInfo("de-DE"), CultureInfo.InvariantCulture}
                If Date.TryParse(S, C, DateTimeStyles.None, D) Then Return D
            Next
            Return Nothing
        End Function

        Friend Function DateText(ByVal Value As Object) As Object
            Dim D As Date? = ParseDate(Value)
            If D.HasValue Then Return D.Value.ToString(DateFormat, CultureInfo.InvariantCulture)
            Return DBNull.Value
        End Function
    End Module

    <SqliteFunction(Name:="YEAR", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend NotInheritable Class YearFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal Args() As Object) As Object
            Dim D As Date? = JetSql.ParseDate(Args(0))
            If D.HasValue Then Return D.Value.Year
            Return DBNull.Value
        End Function
    End Class

    <SqliteFunction(Name:="MONTH", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend NotInheritable Class MonthFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal Args() As Object) As Object
            Dim D As Date? = JetSql.ParseDate(Args(0))
            If D.HasValue Then Return D.Value.Month
            Return DBNull.Value
        End Function
    End Class

    <SqliteFunction(Name:="DAY", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend NotInheritable Class DayFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal Args() As Object) As Object
            Dim D As Date? = JetSql.ParseDate(Args(0))
            If D.HasValue Then Return D.Value.Day
            Return DBNull.Value
        End Function
    End Class

    ''' <summary>CDate('01.01.1900') gives the stored date text, so it compares equal to a stored date.</summary>
    <SqliteFunction(Name:="CDATE", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend NotInheritable Class CDateFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal Args() As Object) As Object
            Return JetSql.DateText(Args(0))
        End Function
    End Class

    ''' <summary>x LIKE pattern with % and _, without regard to case (umlauts included), as in Jet.</summary>
    <SqliteFunction(Name:="LIKE", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend NotInheritable Class LikeFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal Args() As Object) As Object
            If Args(0) Is Nothing OrElse Args(1) Is Nothing OrElse TypeOf Args(0) Is DBNull OrElse TypeOf Args(1) Is DBNull Then Return DBNull.Value
            Dim Pattern As String = "^" & Regex.Escape(Args(0).ToString()).Replace("%", ".*").Replace("_", ".") & "$"
            Return If(Regex.IsMatch(Args(1).ToString(), Pattern, RegexOptions.IgnoreCase Or RegexOptions.Singleline), 1, 0)
        End Function
    End Class

    ''' <summary>NOCASE in the culture's order: "anna" = "ANNA", "Änne" sorts between "anna" and "Berta".</summary>
    <SqliteFunction(Name:="NOCASE", FuncType:=FunctionType.Collation)>
    Friend NotInheritable Class NoCaseCollation
        Inherits SqliteFunction
        Public Overrides Function Compare(ByVal X As String, ByVal Y As String) As Integer
            Return String.Compare(X, Y, CultureInfo.CurrentCulture, CompareOptions.IgnoreCase)
        End Function
    End Class

End Namespace
