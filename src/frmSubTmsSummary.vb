''' <summary>
''' Shows a day-by-day timesheet summary for the employee in ObjectForm.gl_EmpID, covering FromDate
''' through ToDate. The caller must set both dates before the form loads, because Load builds the
''' grid once from the fields. wp_FillGrdSummDateWise runs these steps in order: it queries
''' timesheet rows and holiday dates, replaces Remarks with leave names, and adds a "Timesheet not
''' filled" row for each day that has no entry. It then puts holiday names over the Remarks and
''' binds the result to grdReports. wp_AddTblStyles then hides the id columns. The IMaster members
''' have empty bodies.
''' </summary>
Public Class frmSubTmsSummary
    Implements IMaster

    ''' <summary>
    ''' Inclusive date range read directly by the fill routine; both ends count as days.
    ''' </summary>
    Private wdt_FromDate As Date
    Private wdt_ToDate As Date
    Property FromDate() As Date
        Get
            Return wdt_FromDate
        End Get
        Set(ByVal Value As Date)
            wdt_FromDate = Value
        End Set
    End Property

    Property ToDate() As Date
        Get
            Return wdt_ToDate
        End Get
        Set(ByVal Value As Date)
            wdt_ToDate = Value
        End Set
    End Property

    ''' <summary>
    ''' With an empty body this returns the Boolean default, False.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid

    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add

    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit

    End Sub

    Private Sub wp_Fill() Implements IMaster.wp_Fill

    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve

    End Sub

    ''' <summary>
    ''' The grid is filled only here, so changing FromDate or ToDate after load does not refresh it.
    ''' </summary>
    Private Sub frmSubTmsSummary_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            wp_FillGrdSummDateWise()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#Region " other Methods"

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_FillGrdSummDateWise()
        Try
            Dim lo_Builder As ClsConditionBuilder = New ClsConditionBuilder
            Dim ls_Query As String
            Dim ldr_Row As DataRow
            Dim ldr_DtRow As DataRow

            Dim ldtbl_Summary As DataTable = New DataTable
            Dim ldtbl_Dates As DataTable = New DataTable
            Dim ldtbl_HLDates As DataTable = New DataTable

            ' rlID, lvID and lvType_syscID are selected only so the later loops can look up leave
            ' names. Remarks starts out as the joined holiday name, or null.
            ls_Query = " SELECT tmDate AS [Date],Employee.empName AS [Employee], tmNoOfHours AS [Total No of Hrs], tmOTHours AS [OT Hrs], HolidayList.hllName AS [Remarks],Timesheet.rlID,Timesheet.lvID,Timesheet.lvType_syscID " & _
            "FROM ((Timesheet  " & _
            "LEFT JOIN Employee ON Employee.empID = Timesheet.empID) " & _
            "LEFT JOIN HolidayList ON Timesheet.hllID = HolidayList.hllID) " & _
            "LEFT JOIN RequestLeave ON Timesheet.rlID = RequestLeave.rlID "

            lo_Builder.BaseQuery = ls_Query
            lo_Builder.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, wdt_FromDate, wdt_ToDate, True)
            lo_Builder.Add("Timesheet.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, ObjectForm.gl_EmpID, Nothing, True)

            ls_Query = lo_Builder.GetQuery()
            ' ORDER BY is appended after GetQuery so it follows the generated conditions.
            ls_Query &= " ORDER BY tmDate ASC"

            clsDataStore.Access.FillStatement(ls_Query, ldtbl_Summary)

            ' A fresh builder keeps the first query's conditions out of the holiday query.
            lo_Builder = New ClsConditionBuilder

            ' Holiday dates come through the holiday group linked to the employee's hlID.
            ls_Query = "SELECT hllDate,hllName FROM (HolidayList  " & _
            "LEFT JOIN Holiday ON Holiday.hlID = HolidayList.hlID) " & _
            "LEFT JOIN Employee ON Holiday.hlID = Employee.hlID "

            lo_Builder.BaseQuery = ls_Query

            lo_Builder.Add("Employee.empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, ObjectForm.gl_EmpID, Nothing, True)
            lo_Builder.Add("hllDate", ClsConditionBuilder.ComparisionOperator.Between, ClsConditionBuilder.DataType.DateType, wdt_FromDate, wdt_ToDate, True)

            ls_Query = lo_Builder.GetQuery()

            clsDataStore.Access.FillStatement(ls_Query, ldtbl_HLDates)

            'Fetching Leave Names

            For Each ldr_Row In ldtbl_Summary.Rows
                ' A row with a leave id gets the leave name in Remarks, replacing any holiday
                ' name. A half-day leave gets a suffix, so a leave named "Sick" shows as
                ' "Sick(h)".
                If Not IsDBNull(ldr_Row("lvID")) Then
                    Dim ls_LvName As String
                    ls_Query = "SELECT lvName FROM Leave WHERE lvID = " & CLng(ldr_Row("lvID"))
                    ls_LvName = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))
                    ' A missing leave name (DBNull mapped to "") leaves Remarks unchanged.
                    If ls_LvName <> "" Then
                        If ldr_Row("lvType_syscID") = eSysChild.HalfDay Then
                            ldr_Row("Remarks") = ls_LvName & "(h)"
                        Else : ldr_Row("Remarks") = ls_LvName
                        End If
                    End If
                End If
            Next

            'Fetching RL Type

            For Each ldr_Row In ldtbl_Summary.Rows
                If Not IsDBNull(ldr_Row("rlID")) Then
                    Dim ls_LvName As String
                    Dim llng_RLTypeID As Long

                    ' The request's type id is used as a Leave.lvID in the next query. A null type
                    ' becomes 0.
                    ls_Query = "SELECT rlType_usrcID FROM RequestLeave WHERE rlID = " & CLng(ldr_Row("rlID"))
                    llng_RLTypeID = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), 0, clsDataStore.Access.GetSingleValue(ls_Query))

                    lo_Builder = New ClsConditionBuilder

                    ls_Query = "SELECT lvName FROM (Timesheet LEFT JOIN RequestLeave ON RequestLeave.rlID = Timesheet.rlID) " & _
                    "LEFT JOIN Leave ON Leave.lvID = RequestLeave.rlType_usrcID WHERE rlType_usrcID = " & llng_RLTypeID & ""

                    lo_Builder.BaseQuery = ls_Query
                    ' Restricting to this row's date picks the leave name for this day's
                    ' timesheet.
                    lo_Builder.Add("tmDate", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.DateType, ldr_Row("Date"), Nothing, True)

                    ls_Query = lo_Builder.GetQuery()

                    ls_LvName = IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Query)), "", clsDataStore.Access.GetSingleValue(ls_Query))

                    ' The request leave name is written only when Remarks is null or empty, so
                    ' names set by the previous loop are kept.
                    If Not IsDBNull(ldr_Row("Remarks")) Then
                        If ldr_Row("Remarks") = "" Then
                            ldr_Row("Remarks") = ls_LvName
                        End If
                    Else : ldr_Row("Remarks") = ls_LvName
                    End If


                End If
            Next

            Dim llng_TotalDayCount As Long
            Dim lst_StartDate As Date
            Dim incr As Integer

            ' The day count is inclusive. For example, the 1st to the 7th gives DateDiff 6, plus 1
            ' = 7 rows. If ToDate is before FromDate, the count is 0 or less and no days are
            ' generated.
            llng_TotalDayCount = DateDiff(DateInterval.Day, wdt_FromDate, wdt_ToDate)
            llng_TotalDayCount += 1
            lst_StartDate = wdt_FromDate

            ' Helper calendar with an IsDeleted flag that marks days already covered by a
            ' timesheet row.
            ldtbl_Dates.Columns.Add().ColumnName = "Date"
            ldtbl_Dates.Columns("Date").DataType = GetType(Date)
            ldtbl_Dates.Columns.Add().ColumnName = "IsDeleted"
            ldtbl_Dates.Columns("IsDeleted").DataType = GetType(Boolean)
            ldtbl_Dates.Columns("IsDeleted").DefaultValue = False

            For incr = 0 To llng_TotalDayCount - 1
                Dim newRow As DataRow
                newRow = ldtbl_Dates.NewRow()
                newRow("Date") = lst_StartDate.AddDays(incr)
                ldtbl_Dates.Rows.Add(newRow)
            Next

            For Each ldr_DtRow In ldtbl_Dates.Rows
                For Each ldr_Row In ldtbl_Summary.Rows
                    ' Exit For stops at the first timesheet row with the same Date value.
                    If ldr_DtRow("Date") = ldr_Row("Date") Then
                        ldr_DtRow("IsDeleted") = True
                        Exit For
                    End If
                Next
            Next

            ' Each uncovered day gets a placeholder row. Only Date, Remarks and Employee are set,
            ' so the hours and id columns stay null.
            For Each ldr_DtRow In ldtbl_Dates.Rows
                If ldr_DtRow("IsDeleted") = False Then
                    Dim nDataRow As DataRow
                    nDataRow = ldtbl_Summary.NewRow
                    nDataRow("Date") = ldr_DtRow("Date")
                    nDataRow("Remarks") = "Timesheet not filled"
                    nDataRow("Employee") = ObjectForm.gs_EmpName
                    ldtbl_Summary.Rows.Add(nDataRow)
                End If
            Next

            ' The holiday overlay runs last, so a holiday name replaces any earlier Remarks,
            ' including leave names and "Timesheet not filled". There is no Exit For, so with two
            ' holidays on one date the later row wins.
            For Each ldr_DtRow In ldtbl_Summary.Rows
                For Each ldr_Row In ldtbl_HLDates.Rows
                    If ldr_DtRow("Date") = ldr_Row("hllDate") Then
                        ldr_DtRow("Remarks") = ldr_Row("hllName")
                    End If
                Next
            Next

            ' Placeholder rows were appended at the end of the table. Sorting the DefaultView,
            ' which data binding to a DataTable uses, puts them back in date order.
            ldtbl_Summary.DefaultView.Sort = "Date Asc"

            grdReports.DataSource = ldtbl_Summary
            ' Styling runs after binding because the grid's band columns exist only once
            ' DataSource is set.
            wp_AddTblStyles()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' The column keys must match the aliases in the first summary query. A missing key throws, and
    ''' the error is shown in a message box.
    ''' </summary>
    Private Sub wp_AddTblStyles()
        'Change Hidden Columns
        Try
            Me.grdReports.DisplayLayout.Bands(0).Columns("rlID").Hidden = True
            Me.grdReports.DisplayLayout.Bands(0).Columns("lvID").Hidden = True
            Me.grdReports.DisplayLayout.Bands(0).Columns("lvType_syscID").Hidden = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region


End Class
