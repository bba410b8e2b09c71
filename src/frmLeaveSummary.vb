Public Class frmLeaveSummary
    Implements IMaster

    ''' <summary>
    ''' Read by wp_Retrieve and wp_GetLeaves when the form loads. If EmpID is not set before then,
    ''' it stays at the Long default of 0, and every query filters on empID = 0.
    ''' </summary>
    Private wl_EmpID As Long
    ''' <summary>
    ''' Used only for display by wp_Fill. No query reads or checks it.
    ''' </summary>
    Private ws_EmpName As String

    Public Property EmpID() As Long
        Get
            EmpID = wl_EmpID
        End Get
        Set(ByVal Value As Long)
            wl_EmpID = Value
        End Set
    End Property
    Public Property EmpName() As String
        Get
            EmpName = ws_EmpName
        End Get
        Set(ByVal Value As String)
            ws_EmpName = Value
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

    ''' <summary>
    ''' The label gets the name given through EmpName, not a value from the database.
    ''' </summary>
    Private Sub wp_Fill() Implements IMaster.wp_Fill
        Try
            lblempName.Text = ws_EmpName
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' If no Employee row matches, the effective-date label keeps whatever text it already had. A
    ''' matching row with a null date blanks the label.
    ''' </summary>
    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve
        Dim ls_Statement As String
        Dim ldt_Dummy As New DataTable
        Try
            ls_Statement = "SELECT empLeaveEffectiveDate FROM Employee WHERE empID = " & CStr(wl_EmpID)
            clsDataStore.Access.FillStatement(ls_Statement, ldt_Dummy)
            If ldt_Dummy.Rows.Count > 0 Then
                If ldt_Dummy.Rows(0).IsNull("empLeaveEffectiveDate") Then
                    lblempEffectiveDate.Text = ""
                Else
                    ' CStr formats the stored date with the current culture's conventions.
                    lblempEffectiveDate.Text = CStr(ldt_Dummy.Rows(0).Item("empLeaveEffectiveDate"))
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try

    End Sub

    ''' <summary>
    ''' wp_GetLeaves must run before wp_AddTblStyles, because the grid has no columns to style until
    ''' its DataSource is set. Each of the four steps catches its own exceptions, so a failing step
    ''' shows a message and the later steps still run.
    ''' </summary>
    Private Sub frmLeaveSummary_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            wp_Retrieve()
            wp_Fill()
            wp_GetLeaves()
            wp_AddTblStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")

        End Try
    End Sub

    ''' <summary>
    ''' Builds one grid row per leave type assigned to the employee. Total comes from elvDays, Taken
    ''' is the sum of two timesheet counts, and Outstanding is Total minus Taken.
    ''' </summary>
    Private Sub wp_GetLeaves()
        Dim ls_Statement As String
        Dim lrow_dummy As DataRow
        Dim ldt_dummy1 As New DataTable
        Dim ldbl As Double
        Try
            ' Taken and Outstanding start as the text literal '0', so those table columns hold
            ' text. The LEFT JOIN keeps an assigned lvID even when no Leave row names it, which
            ' leaves Leave null.
            ls_Statement = "SELECT EmployeeLeave.lvID," & _
                                                "Leave.lvName AS Leave," & _
                                                "EmployeeLeave.elvDays AS Total," & _
                                                "'0' AS Taken," & _
                                                 "'0' AS Outstanding " & _
                            " FROM EmployeeLeave LEFT JOIN Leave ON EmployeeLeave.lvID = Leave.lvID" & _
                            " WHERE EmployeeLeave.empID = " & CStr(wl_EmpID) & _
                            " ORDER BY lvName "
            clsDataStore.Access.FillStatement(ls_Statement, ldt_dummy1)
            For Each lrow_dummy In ldt_dummy1.Rows
                ' First count: timesheet rows linked to a leave request whose rlType_usrcID equals
                ' this row's lvID.
                ls_Statement = "SELECT COUNT(Timesheet.rlID) FROM Timesheet " & _
                                " LEFT JOIN RequestLeave ON RequestLeave.rlID = Timesheet.rlID " & _
                                " WHERE rlType_usrcID = " & lrow_dummy.Item("lvID") & _
                                "" & " AND Timesheet.empID = " & CStr(wl_EmpID) & _
                                ""
                ldbl = CDbl(IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Statement)), _
                            0, clsDataStore.Access.GetSingleValue(ls_Statement)))
                ' Second count: timesheet rows that carry this lvID directly. Each matching
                ' timesheet row counts as one unit of leave taken.
                ls_Statement = "SELECT COUNT(lvID) FROM Timesheet" & _
                                " WHERE empID = " & CStr(wl_EmpID) & " AND " & _
                                "lvID = " & lrow_dummy.Item("lvID")
                ldbl += CDbl(IIf(IsDBNull(clsDataStore.Access.GetSingleValue(ls_Statement)), _
                            0, clsDataStore.Access.GetSingleValue(ls_Statement)))
                ' Example: 2 request-linked rows plus 1 direct row gives Taken 3.
                lrow_dummy.Item("Taken") = ldbl
                ' With Total 10 and Taken 3, Outstanding is 7. The subtraction relies on late
                ' binding to turn the stored text of Taken back into a number.
                lrow_dummy.Item("Outstanding") = (lrow_dummy.Item("Total") - lrow_dummy.Item("Taken"))
            Next
            ' Binding happens after the loop, so the grid shows the computed values. Column order
            ' follows the SELECT: lvID, Leave, Total, Taken, Outstanding. wp_AddTblStyles
            ' addresses the columns by these positions.
            grdLeaveSummary.DataSource = ldt_dummy1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try

    End Sub

    ''' <summary>
    ''' If wp_GetLeaves failed and no DataSource was bound, Columns(0) throws here, and the handler
    ''' shows the error message.
    ''' </summary>
    Private Sub wp_AddTblStyles()
        Try
            With grdLeaveSummary
                ' lvID is needed only for the per-row counts in wp_GetLeaves, so it is hidden from
                ' view.
                .Columns(0).Visible = False

                .Columns(1).HeaderText = "Leave"
                .Columns(1).Width = 100
                .Columns(1).Resizable = DataGridViewTriState.True
                .Columns(1).ReadOnly = True
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(2).HeaderText = "Total"
                .Columns(2).Width = 100
                .Columns(2).Resizable = DataGridViewTriState.True
                .Columns(2).ReadOnly = True
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(3).HeaderText = "Taken"
                .Columns(3).Width = 100
                .Columns(3).Resizable = DataGridViewTriState.True
                .Columns(3).ReadOnly = True
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns(4).HeaderText = "Outstanding"
                .Columns(4).Width = 100
                .Columns(4).Resizable = DataGridViewTriState.True
                .Columns(4).ReadOnly = True
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

End Class
