' Stand-in for the Jet OLE DB provider: the Jet SQL the program sends, run on SQLite. Translate rewrites
' only the Jet forms SQLite lacks: #date# literals, & concatenation, isnull(x) (a keyword in SQLite),
' SELECT TOP n, DELETE * FROM, @@IDENTITY, and ? / @name parameters (positional, as in OLE DB). The
' Jet functions the SQL calls (Format, DateAdd, DateDiff, DatePart, Month, Year, Date) are SQLite
' functions here; SQLite has IIf, True/False, [names] and parenthesised joins itself.
' Dates are stored as text 'yyyy-MM-dd HH:mm:ss', a time alone on Jet's day 0 (1899-12-30), so text
' comparison orders them: a quoted literal or a parameter that reads as a date is written in that form,
' as Jet converts such text when it meets a date. Booleans are stored as SQLite's True, 1.
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend NotInheritable Class JetSql
        Private Const cs_DateFormat As String = "yyyy-MM-dd HH:mm:ss"
        Private Shared ReadOnly wo_Invariant As CultureInfo = CultureInfo.InvariantCulture
        Private Shared ReadOnly wo_DateText As New Regex("^\s*(\d{4}[-/]\d{1,2}[-/]\d{1,2}|\d{1,2}[-/.]\d{1,2}[-/.]\d{4})?\s*(\d{1,2}:\d{2}(:\d{2}(\.\d+)?)?\s*([AaPp][Mm])?)?\s*$")
        Private Shared ReadOnly wo_Stored As New Regex("^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d$")
        Private Shared ReadOnly wo_Top As New Regex("^(\s*SELECT\s+(?:DISTINCT\s+)?)TOP\s+(\d+)\s+", RegexOptions.IgnoreCase)
        Private Shared ReadOnly wo_DeleteStar As New Regex("^(\s*DELETE\s+)\*\s*(?=FROM\b)", RegexOptions.IgnoreCase)
        Private Shared wb_Registered As Boolean

        ''' <summary>
        ''' The "data source" of the Jet connection string. Off Windows its backslashes become slashes,
        ''' as MONO_IOMAP does for the program's own file calls.
        ''' </summary>
        Public Shared Function DataSourceFile(ByVal connectionString As String) As String
            Dim lo_Builder As New Common.DbConnectionStringBuilder()
            lo_Builder.ConnectionString = connectionString
            Dim ls_File As String = CStr(lo_Builder("data source"))
            If IO.Path.DirectorySeparatorChar = "/"c Then ls_File = ls_File.Replace("\"c, "/"c)
            Return ls_File
        End Function

        Public Shared Function Translate(ByVal sql As String) As String
            Dim ls_Limit As String = ""
            Dim lo_Top As Match = wo_Top.Match(sql)
            If lo_Top.Success Then
                ls_Limit = " LIMIT " & lo_Top.Groups(2).Value
                sql = lo_Top.Groups(1).Value & sql.Substring(lo_Top.Length)
            End If
            sql = wo_DeleteStar.Replace(sql, "$1")

            Dim lo_Sql As New StringBuilder()
            Dim i As Integer = 0
            While i < sql.Length
                Dim c As Char = sql(i)
                Dim j As Integer = i + 1
                If c = "'"c Then
                    ' a quoted literal; '' stands for one quote
                    While j < sql.Length AndAlso (sql(j) <> "'"c OrElse (j + 1 < sql.Length AndAlso sql(j + 1) = "'"c))
                        j += If(sql(j) = "'"c, 2, 1)
                    End While
                    lo_Sql.Append(Quote(StoredText(sql.Substring(i + 1, Math.Min(j, sql.Length) - i - 1).Replace("''", "'"), CultureInfo.CurrentCulture)))
                    j += 1
                ElseIf c = "["c OrElse c = """"c Then
                    j = sql.IndexOf(If(c = "["c, "]"c, """"c), j) + 1
                    If j = 0 Then j = sql.Length
                    lo_Sql.Append(sql, i, j - i)
                ElseIf c = "#"c AndAlso sql.IndexOf("#"c, j) > 0 Then
                    ' a Jet date literal, month first: #01/31/2015#
                    j = sql.IndexOf("#"c, j) + 1
                    lo_Sql.Append(Quote(StoredText(sql.Substring(i + 1, j - i - 2), wo_Invariant)))
                ElseIf c = "&"c Then
                    lo_Sql.Append("||")
                ElseIf c = "@"c AndAlso String.Compare(sql, i, "@@IDENTITY", 0, 10, True) = 0 Then
                    lo_Sql.Append("last_insert_rowid()")
                    j = i + 10
                ElseIf c = "@"c OrElse c = "?"c Then
                    ' a parameter, ? or @name
                    While c = "@"c AndAlso j < sql.Length AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse sql(j) = "_"c)
                        j += 1
                    End While
                    lo_Sql.Append("?")
                ElseIf Char.IsLetter(c) OrElse c = "_"c Then
                    While j < sql.Length AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse sql(j) = "_"c)
                        j += 1
                    End While
                    Dim ls_Word As String = sql.Substring(i, j - i)
                    lo_Sql.Append(If(String.Equals(ls_Word, "isnull", StringComparison.OrdinalIgnoreCase), "JetIsNull", ls_Word))
                Else
                    lo_Sql.Append(c)
                End If
                i = j
            End While
            If ls_Limit <> "" Then Return lo_Sql.ToString().TrimEnd(" "c, ";"c, ControlChars.Cr, ControlChars.Lf) & ls_Limit
            Return lo_Sql.ToString()
        End Function

        Private Shared Function Quote(ByVal text As String) As String
            Return "'" & text.Replace("'", "''") & "'"
        End Function

        ''' <summary>
        ''' Text that reads as a date or a time, in the stored form; other text as it is.
        ''' </summary>
        Private Shared Function StoredText(ByVal text As String, ByVal culture As CultureInfo) As String
            Dim ld_Date As Date
            If ToDate(text, culture, ld_Date) Then Return ld_Date.ToString(cs_DateFormat, wo_Invariant)
            Return text
        End Function

        Private Shared Function ToDate(ByVal value As Object, ByVal culture As CultureInfo, ByRef result As Date) As Boolean
            If TypeOf value Is Date Then
                result = CDate(value)
                Return True
            End If
            Dim ls_Text As String = TryCast(value, String)
            If ls_Text Is Nothing Then Return False
            Dim lo_Match As Match = wo_DateText.Match(ls_Text)
            If Not lo_Match.Success OrElse Not (lo_Match.Groups(1).Success OrElse lo_Match.Groups(2).Success) Then Return False
            If Not Date.TryParse(ls_Text, culture, DateTimeStyles.NoCurrentDateDefault, result) AndAlso
               Not Date.TryParse(ls_Text, wo_Invariant, DateTimeStyles.NoCurrentDateDefault, result) Then Return False
            If Not lo_Match.Groups(1).Success Then result = New Date(1899, 12, 30).Add(result.TimeOfDay)
            Return True
        End Function

        ''' <summary>
        ''' A parameter value as SQLite stores it.
        ''' </summary>
        Public Shared Function ToSqlite(ByVal value As Object) As Object
            If TypeOf value Is Date Then Return CDate(value).ToString(cs_DateFormat, wo_Invariant)
            If TypeOf value Is String Then Return StoredText(CStr(value), CultureInfo.CurrentCulture)
            Return value
        End Function

        ''' <summary>
        ''' A value SQLite returns untyped: stored date text becomes a Date, as Jet returns it.
        ''' </summary>
        Public Shared Function FromSqlite(ByVal value As Object) As Object
            If TypeOf value Is String AndAlso wo_Stored.IsMatch(CStr(value)) Then Return Date.ParseExact(CStr(value), cs_DateFormat, wo_Invariant)
            Return value
        End Function

        ''' <summary>
        ''' A column the fill added as Object (an expression SQLite types by its first row, such as a SUM that
        ''' is null there) gets the type Jet gives the expression: that of its values, Double for numbers of
        ''' both kinds or for no value at all (an empty SUM).
        ''' </summary>
        Public Shared Sub TypeObjectColumns(ByVal table As DataTable, ByVal firstColumn As Integer)
            For li_Column As Integer = firstColumn To table.Columns.Count - 1
                Dim lo_Column As DataColumn = table.Columns(li_Column)
                If lo_Column.DataType IsNot GetType(Object) Then Continue For
                Dim lo_Types As List(Of Type) = table.Rows.Cast(Of DataRow).Where(Function(r) Not r.IsNull(lo_Column)).Select(Function(r) r(lo_Column).GetType()).Distinct().ToList()
                Dim lo_Type As Type = GetType(Double)
                If lo_Types.Count = 1 Then
                    lo_Type = lo_Types(0)
                ElseIf lo_Types.Any(Function(t) Not (t Is GetType(Long) OrElse t Is GetType(Double))) Then
                    Continue For
                End If
                Dim lo_Typed As DataColumn = table.Columns.Add(Guid.NewGuid().ToString(), lo_Type)
                For Each lo_Row As DataRow In table.Rows
                    Dim lb_Unchanged As Boolean = lo_Row.RowState = DataRowState.Unchanged
                    If Not lo_Row.IsNull(lo_Column) Then lo_Row(lo_Typed) = Convert.ChangeType(lo_Row(lo_Column), lo_Type)
                    If lb_Unchanged Then lo_Row.AcceptChanges()
                Next
                Dim ls_Name As String = lo_Column.ColumnName
                table.Columns.Remove(lo_Column)
                lo_Typed.ColumnName = ls_Name
                lo_Typed.SetOrdinal(li_Column)
            Next
        End Sub

        ''' <summary>
        ''' A text column the fill added whose every value is stored date text (an expression such as
        ''' MAX(tmDate), which SQLite types by its value) becomes a Date column.
        ''' </summary>
        Public Shared Sub TypeDateColumns(ByVal table As DataTable, ByVal firstColumn As Integer)
            For li_Column As Integer = firstColumn To table.Columns.Count - 1
                Dim lo_Column As DataColumn = table.Columns(li_Column)
                Dim lb_Dates As Boolean = False
                If lo_Column.DataType Is GetType(String) Then
                    For Each lo_Row As DataRow In table.Rows
                        If Not lo_Row.IsNull(lo_Column) Then
                            lb_Dates = wo_Stored.IsMatch(CStr(lo_Row(lo_Column)))
                            If Not lb_Dates Then Exit For
                        End If
                    Next
                End If
                If lb_Dates Then
                    Dim lo_Dates As DataColumn = table.Columns.Add(Guid.NewGuid().ToString(), GetType(Date))
                    For Each lo_Row As DataRow In table.Rows
                        Dim lb_Unchanged As Boolean = lo_Row.RowState = DataRowState.Unchanged
                        lo_Row(lo_Dates) = FromSqlite(lo_Row(lo_Column))
                        If lb_Unchanged Then lo_Row.AcceptChanges()
                    Next
                    Dim ls_Name As String = lo_Column.ColumnName
                    table.Columns.Remove(lo_Column)
                    lo_Dates.ColumnName = ls_Name
                    lo_Dates.SetOrdinal(li_Column)
                End If
            Next
        End Sub

        Public Shared Sub RegisterFunctions()
            If wb_Registered Then Return
            For Each lo_Type As Type In New Type() {GetType(JetFormat), GetType(JetDateAdd), GetType(JetDateDiff), GetType(JetDatePart),
                                                    GetType(JetMonth), GetType(JetYear), GetType(JetDate), GetType(JetIsNull), GetType(JetCDbl)}
                SqliteFunction.RegisterFunction(lo_Type)
            Next
            wb_Registered = True
        End Sub

        ''' <summary>
        ''' The date a Jet function gets: stored text, or other date text.
        ''' </summary>
        Private Shared Function ArgDate(ByVal value As Object, ByRef result As Date) As Boolean
            Return ToDate(value, wo_Invariant, result)
        End Function

        Friend Shared Function FormatValue(ByVal value As Object, ByVal format As String) As Object
            Dim ld_Date As Date
            If IsDBNull(value) Then Return DBNull.Value
            If ArgDate(value, ld_Date) Then Return FormatDate(ld_Date, format)
            Return Strings.Format(value, format)
        End Function

        ''' <summary>
        ''' Jet's date format: letters in either case; m is the minute after an h or before an s, else
        ''' the month; n the minute; h the 24-hour hour unless AM/PM is given.
        ''' </summary>
        Private Shared Function FormatDate(ByVal value As Date, ByVal format As String) As String
            Dim lo_Text As New StringBuilder()
            Dim lb_AmPm As Boolean = format.ToUpperInvariant().Contains("AM/PM")
            Dim lb_AfterHour As Boolean = False
            Dim i As Integer = 0
            While i < format.Length
                If String.Compare(format, i, "AM/PM", 0, 5, True) = 0 Then
                    lo_Text.Append(value.ToString("tt", wo_Invariant))
                    i += 5
                    Continue While
                End If
                Dim c As Char = Char.ToLowerInvariant(format(i))
                Dim n As Integer = 1
                While i + n < format.Length AndAlso Char.ToLowerInvariant(format(i + n)) = c
                    n += 1
                End While
                Dim ls_Token As String = Nothing
                Select Case c
                    Case "y"c : ls_Token = If(n >= 4, "yyyy", "yy")
                    Case "d"c : ls_Token = New String("d"c, Math.Min(n, 4))
                    Case "m"c
                        Dim li_Next As Integer = i + n
                        While li_Next < format.Length AndAlso Not Char.IsLetter(format(li_Next))
                            li_Next += 1
                        End While
                        Dim lb_Minute As Boolean = n <= 2 AndAlso (lb_AfterHour OrElse (li_Next < format.Length AndAlso Char.ToLowerInvariant(format(li_Next)) = "s"c))
                        ls_Token = New String(If(lb_Minute, "m"c, "M"c), Math.Min(n, 4))
                    Case "n"c : ls_Token = New String("m"c, Math.Min(n, 2))
                    Case "h"c : ls_Token = New String(If(lb_AmPm, "h"c, "H"c), Math.Min(n, 2))
                    Case "s"c : ls_Token = New String("s"c, Math.Min(n, 2))
                End Select
                If ls_Token Is Nothing Then
                    lo_Text.Append(format, i, n)
                Else
                    lo_Text.Append(value.ToString(If(ls_Token.Length = 1, "%" & ls_Token, ls_Token), wo_Invariant))
                    lb_AfterHour = (c = "h"c)
                End If
                i += n
            End While
            Return lo_Text.ToString()
        End Function

        Friend Shared Function DatePart(ByVal interval As Object, ByVal value As Object) As Object
            Dim ld_Date As Date
            If Not ArgDate(value, ld_Date) Then Return DBNull.Value
            Return DateAndTime.DatePart(CStr(interval), ld_Date)
        End Function

        Friend Shared Function DateAdd(ByVal interval As Object, ByVal number As Object, ByVal value As Object) As Object
            Dim ld_Date As Date
            If IsDBNull(number) OrElse Not ArgDate(value, ld_Date) Then Return DBNull.Value
            Return DateAndTime.DateAdd(CStr(interval), CDbl(number), ld_Date).ToString(cs_DateFormat, wo_Invariant)
        End Function

        Friend Shared Function DateDiff(ByVal interval As Object, ByVal value1 As Object, ByVal value2 As Object) As Object
            Dim ld_Date1, ld_Date2 As Date
            If Not ArgDate(value1, ld_Date1) OrElse Not ArgDate(value2, ld_Date2) Then Return DBNull.Value
            Return DateAndTime.DateDiff(CStr(interval), ld_Date1, ld_Date2)
        End Function

        Friend Shared Function Today() As Object
            Return Date.Today.ToString(cs_DateFormat, wo_Invariant)
        End Function
    End Class

#Region "The Jet functions, as SQLite functions"
    <SqliteFunction(Name:="Format", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class JetFormat
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return JetSql.FormatValue(args(0), CStr(args(1)))
        End Function
    End Class

    <SqliteFunction(Name:="DateAdd", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Friend Class JetDateAdd
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return JetSql.DateAdd(args(0), args(1), args(2))
        End Function
    End Class

    <SqliteFunction(Name:="DateDiff", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Friend Class JetDateDiff
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return JetSql.DateDiff(args(0), args(1), args(2))
        End Function
    End Class

    <SqliteFunction(Name:="DatePart", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class JetDatePart
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return JetSql.DatePart(args(0), args(1))
        End Function
    End Class

    <SqliteFunction(Name:="Month", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetMonth
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return JetSql.DatePart("m", args(0))
        End Function
    End Class

    <SqliteFunction(Name:="Year", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetYear
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return JetSql.DatePart("yyyy", args(0))
        End Function
    End Class

    ''' <summary>
    ''' Date() with no argument, today at midnight; SQLite's own date(x, ...) stays.
    ''' </summary>
    <SqliteFunction(Name:="Date", Arguments:=0, FuncType:=FunctionType.Scalar)>
    Friend Class JetDate
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return JetSql.Today()
        End Function
    End Class

    <SqliteFunction(Name:="JetIsNull", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetIsNull
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return If(IsDBNull(args(0)), 1L, 0L)
        End Function
    End Class

    <SqliteFunction(Name:="CDbl", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetCDbl
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return If(IsDBNull(args(0)), DBNull.Value, CObj(CDbl(args(0))))
        End Function
    End Class
#End Region

End Namespace
