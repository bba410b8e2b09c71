' Shows one employee's upcoming leave requests in a read-only grid, with the employee's name in a
' label. The caller sets EmpID and EmpName before the form loads. On Load, wp_Retrieve builds a
' query of leave requests for that employee starting after gdt_SQLDate and binds the result to the
' grid, then wp_Fill shows the stored name. The add, edit, delete, clear and validation members of
' IMaster do nothing here.
Imports System.Data.SqlClient
Public Class frmPlannedLeaves
    Implements IMaster

    ''' <summary>
    ''' Backing fields read during Load, so they must be set through the properties beforehand; if
    ''' EmpID is never set, the filter matches empID 0.
    ''' </summary>
    Private wl_EmpID As Long
    Private ws_EmpName As String

    Public Property EmpID() As Long
        Get
            Return wl_EmpID
        End Get
        Set(ByVal value As Long)
            wl_EmpID = value
        End Set
    End Property

    Public Property EmpName() As String
        Get
            Return ws_EmpName
        End Get
        Set(ByVal value As String)
            ws_EmpName = value
        End Set
    End Property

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
        Try
            lblempName.Text = ws_EmpName
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve
        Dim ldtb_Data As New DataTable
        Dim ls_Sql As String
        Dim lo_Qry As New ClsConditionBuilder
        Dim ls_Date As String

        Try
            ' Turns the date into a year-month-day string before it is passed to the condition
            ' builder as a DateType value.
            ls_Date = Format(gdt_SQLDate, "yyyy-MM-dd")

            ' Uses LEFT JOINs, so a request with no matching Leave or SysChild row still appears,
            ' with an empty Leave or Status column.
            ls_Sql = "SELECT rlFromDate AS [From Date],rlToDate AS [To Date], Leave.lvName AS [Leave],syschild.syscName AS [Status]" & _
                     " FROM (RequestLeave " & _
                     " LEFT JOIN Leave ON Leave.lvID = RequestLeave.rlType_usrcID) LEFT JOIN SysChild ON sysChild.syscID = RequestLeave.rlstatus_syscID"

            lo_Qry.BaseQuery = ls_Sql
            ' GreaterThan is strict, so a leave starting exactly on the formatted date is not
            ' listed.
            lo_Qry.Add("rlFromDate", ClsConditionBuilder.ComparisionOperator.GreaterThan, ClsConditionBuilder.DataType.DateType, ls_Date, Nothing, True)
            lo_Qry.Add("empID", ClsConditionBuilder.ComparisionOperator.Equals, ClsConditionBuilder.DataType.NumericType, wl_EmpID, Nothing, True)

            ls_Sql = lo_Qry.GetQuery
            clsDataStore.Access.FillStatement(ls_Sql, ldtb_Data)
            grdPlannedLeaves.DataSource = ldtb_Data
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub frmPlannedLeaves_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Each called method catches and reports its own errors, so a failed query still lets
            ' wp_Fill show the name.
            wp_Retrieve()
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
End Class
