Imports System.Globalization
Imports System.Text.RegularExpressions

''' <summary>
''' Adds conditions to the WHERE clause of BaseQuery. The first condition opens a WHERE when the base
''' query has none; when it has one (even the bare "WHERE " placeholder), every condition is joined
''' with AND. GROUP BY and ORDER BY must therefore be appended to GetQuery's result, not to the base.
''' Values are written in the SQL of the running edition: dates as #MM/dd/yyyy# for the Jet editions
''' and 'yyyy-MM-dd' for SQL Server (3, 7), strings quoted as given (callers double their quotes),
''' numbers as they are.
''' </summary>
Public Class ClsConditionBuilder
#Region "Enums"
    Public Enum DataType
        DateType = 1
        NumericType
        StringType
    End Enum

    ''' <summary>
    ''' The spellings the screens use for the same test all mean the same operator.
    ''' </summary>
    Public Enum ComparisionOperator
        Equals = 1
        NotEquals
        GreaterThan
        GreaterThanEquals
        GreaterThanOrEquals
        LesserThanEquals
        LessThanEquals
        LessThanOrEquals
        Between
        Contains
    End Enum
#End Region

    Private ws_BaseQuery As String = ""
    Private wcol_Conditions As New List(Of String)
    Private wcol_Joins As New List(Of String)

    Public Property BaseQuery() As String
        Get
            Return ws_BaseQuery
        End Get
        Set(ByVal value As String)
            ws_BaseQuery = value
        End Set
    End Property

    ''' <summary>
    ''' value2 is the upper bound of Between. A False flag joins the condition with OR instead of AND.
    ''' For example, Add("tmDate", Between, DateType, #1/1/2015#, #1/31/2015#) gives
    ''' tmDate BETWEEN #01/01/2015# AND #01/31/2015#.
    ''' </summary>
    Public Sub Add(ByVal field As String, ByVal op As ComparisionOperator, ByVal type As DataType, ByVal value1 As Object, Optional ByVal value2 As Object = Nothing, Optional ByVal flag As Boolean = True)
        Dim ls_Condition As String = ""
        Select Case op
            Case ComparisionOperator.Equals : ls_Condition = field & " = " & wf_Value(type, value1)
            Case ComparisionOperator.NotEquals : ls_Condition = field & " <> " & wf_Value(type, value1)
            Case ComparisionOperator.GreaterThan : ls_Condition = field & " > " & wf_Value(type, value1)
            Case ComparisionOperator.GreaterThanEquals, ComparisionOperator.GreaterThanOrEquals : ls_Condition = field & " >= " & wf_Value(type, value1)
            Case ComparisionOperator.LesserThanEquals, ComparisionOperator.LessThanEquals, ComparisionOperator.LessThanOrEquals : ls_Condition = field & " <= " & wf_Value(type, value1)
            Case ComparisionOperator.Between : ls_Condition = field & " BETWEEN " & wf_Value(type, value1) & " AND " & wf_Value(type, value2)
            Case ComparisionOperator.Contains : ls_Condition = field & " LIKE '%" & CStr(value1) & "%'"
        End Select
        wcol_Joins.Add(IIf(flag, " AND ", " OR "))
        wcol_Conditions.Add(ls_Condition)
    End Sub

    Public Function GetQuery() As String
        Dim ls_Query As String = ws_BaseQuery
        Dim lb_HasWhere As Boolean = Regex.IsMatch(ws_BaseQuery, "\bWHERE\b", RegexOptions.IgnoreCase)
        For li_Index As Integer = 0 To wcol_Conditions.Count - 1
            If lb_HasWhere Then
                ls_Query &= wcol_Joins(li_Index) & wcol_Conditions(li_Index)
            Else
                ls_Query &= " WHERE " & wcol_Conditions(li_Index)
                lb_HasWhere = True
            End If
        Next
        Return ls_Query
    End Function

    ''' <summary>
    ''' Only the date part of a date is used, so Equals matches the whole day and Between includes
    ''' both end days. A date may come as a Date or as text such as "2015-01-31".
    ''' </summary>
    Private Function wf_Value(ByVal type As DataType, ByVal value As Object) As String
        Select Case type
            Case DataType.DateType
                Dim ld_Date As Date = CDate(value)
                Select Case lg_Edition
                    Case 3, 7
                        Return "'" & ld_Date.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture) & "'"
                    Case Else
                        Return "#" & ld_Date.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & "#"
                End Select
            Case DataType.StringType
                Return "'" & CStr(value) & "'"
            Case Else
                ' An enum such as eSysChild is written as its number.
                If TypeOf value Is [Enum] Then value = CLng(value)
                Return Convert.ToString(value, CultureInfo.InvariantCulture)
        End Select
    End Function
End Class
