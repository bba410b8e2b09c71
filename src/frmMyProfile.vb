''' <summary>
''' Shows a read-only profile for the employee in gl_EmpID: the load handler checks a module right,
''' fills labels with the reporting manager, the empLOB, empLOC and empCC values and the
''' designation, lists the employee's projects and tasks, and builds a leave summary grid. Every
''' query is built from gl_EmpID and runs through Access.FillStatement or Access.GetSingleValue. The
''' IMaster members have empty Try blocks and do no work. Each method catches its own exceptions and
''' shows them in a message box, so one failing load step does not stop the later ones.
''' </summary>
Public Class frmMyProfile
    Implements IMaster

    ''' <summary>
    ''' Filled by gp_CheckModuleRights in wp_CheckRightsOnLoad; none of the shown code reads it
    ''' afterwards.
    ''' </summary>
    Dim wb_Export As Boolean

#Region "EVENTS"

    ''' <summary>
    ''' With an empty Try body, the function returns the Boolean default, False.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Function

    Private Sub wp_Add() Implements IMaster.wp_Add
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Clear() Implements IMaster.wp_Clear
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Delete() Implements IMaster.wp_Delete
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Edit() Implements IMaster.wp_Edit
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Fill() Implements IMaster.wp_Fill
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve
        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub frmMyProfile_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Drops the global reference to this form once it has closed.
            objfrmMyProfile = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")

        End Try
    End Sub

    Private Sub frmMyProfile_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' The order matters: wp_AddTblStyles must come after wp_GetLeaves, because it styles
            ' the grid columns that wp_GetLeaves creates by binding its table.
            wp_CheckRightsOnLoad()
            wp_GetEmpDetails()
            wp_FillProjectList()
            wp_FillTaskList()
            wp_GetLeaves()
            wp_AddTblStyles()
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

    Private Sub wp_GetEmpDetails()
        Dim dt As New DataTable
        Dim lc_str As String
        Try
            ' Emp2 is the employee and Emp1 is the reporting manager, so empName here is the
            ' manager's name. The LEFT JOINs keep the row when there is no manager or no
            ' designation, and those columns then come back as DBNull.
            lc_str = "SELECT Emp1.empName,Emp2.empLOB,Emp2.empLOC,Emp2.empCC,usrChild.usrcName" & _
                     "  FROM (Employee AS Emp2 " & _
                     " LEFT JOIN Employee AS Emp1 ON Emp2.empReportingMngr_empID = Emp1.empID) " & _
                     " LEFT JOIN usrChild ON usrChild.usrcID = emp2.empDesig_usrcID " & _
                     " WHERE Emp2.empID = " & gl_EmpID
            Access.FillStatement(lc_str, dt)
            ' If no employee row matches, the labels keep whatever text they already had.
            If dt.Rows.Count > 0 Then
                ' Each column is checked for DBNull first, because converting DBNull to a String
                ' throws and would skip the remaining labels.
                If dt.Rows(0).IsNull("empName") Then
                    Me.lblRM.Text = ""
                Else
                    Me.lblRM.Text = dt.Rows(0).Item("empName")
                End If
                If dt.Rows(0).IsNull("empLOB") Then
                    Me.lblLB.Text = ""
                Else
                    Me.lblLB.Text = dt.Rows(0).Item("empLOB")
                End If
                If dt.Rows(0).IsNull("empLOC") Then
                    Me.lblLC.Text = ""
                Else
                    Me.lblLC.Text = dt.Rows(0).Item("empLOC")
                End If
                If dt.Rows(0).IsNull("empCC") Then
                    Me.lblC.Text = ""
                Else
                    Me.lblC.Text = dt.Rows(0).Item("empCC")
                End If
                If dt.Rows(0).IsNull("usrcName") Then
                    Me.lblDesing.Text = ""
                Else
                    Me.lblDesing.Text = dt.Rows(0).Item("usrcName")
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            dt = Nothing
            lc_str = Nothing
        End Try

    End Sub

    Private Sub wp_FillProjectList()
        Dim lc_Str As String
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim ll_EmpID As Long
        Try
            ' UNION keeps one row for a project the employee is both assigned to and manages;
            ' ORDER BY sorts the combined result.
            lc_Str = "SELECT EmployeeProject.PMID,Project.PMName " & _
                     " FROM EmployeeProject " & _
                     " LEFT JOIN Project ON Project.PMID = EmployeeProject.PMID " & _
                     " WHERE EmployeeProject.empID = " & gl_EmpID & _
                     " UNION " & _
                     " SELECT Project.PMID,Project.PMName" & _
                     " FROM Project " & _
                     " WHERE Project.empID = " & gl_EmpID & _
                     " ORDER BY PMName"

            ' This overload returns a new table instead of filling the one passed in.
            dt = Access.FillStatement(lc_Str)
            ' One query per row looks up the project's manager; every row whose manager is this
            ' employee gets the suffix.
            For Each dr In dt.Rows
                lc_Str = "SELECT empID FROM Project WHERE PMID = " & dr.Item("PMID")
                ll_EmpID = Access.GetSingleValue(lc_Str)
                If ll_EmpID = gl_EmpID Then
                    dr.Item("PMName") = dr.Item("PMName") & " (Project Manager)"
                End If
            Next

            ' Binding happens after the loop, so the list shows the suffixed names.
            Me.lstProjectList.DataSource = dt
            Me.lstProjectList.DisplayMember = "PMName"
            Me.lstProjectList.ValueMember = "PMID"
            If Me.lstProjectList.Items.Count > 0 Then
                ' Binding selects the first item automatically; -1 clears that so no project
                ' starts selected.
                Me.lstProjectList.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            lc_Str = Nothing
        End Try
    End Sub


    Private Sub wp_FillTaskList()
        Dim lc_str As String
        Try
            ' The LEFT JOIN keeps task assignments that have no matching Task row, and those show
            ' with a blank name.
            lc_str = "SELECT EmployeeTask.tsID, Task.tsName" & _
                    " FROM EmployeeTask " & _
                    " LEFT JOIN Task ON Task.tsID = EmployeeTask.tsID" & _
                    " WHERE EmployeeTask.empID = " & gl_EmpID & _
                    " ORDER BY tsName"
            Me.lstTaskList.DataSource = Access.FillStatement(lc_str)
            Me.lstTaskList.DisplayMember = "tsName"
            Me.lstTaskList.ValueMember = "tsID"
            If Me.lstTaskList.Items.Count > 0 Then
                Me.lstTaskList.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            lc_str = Nothing
        End Try
    End Sub

    Private Sub wp_CheckRightsOnLoad()
        Try
            ' When gl_ProfileID is -1, the rights check is skipped and wb_Export keeps its
            ' default, False.
            If gl_ProfileID <> -1 Then
                '---EXPORT---
                modLogin.gp_CheckModuleRights(33, wb_Export)
                If wb_Export = False Then

                ElseIf wb_Export = True Then

                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_GetLeaves()
        Dim lc_str As String
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim ld_Total As Double
        Dim ld_Half As Double
        Try
            ' Taken and Outstanding start as constant placeholder columns that the loop below
            ' overwrites for each row.
            lc_str = "SELECT EmployeeLeave.lvID,Leave.lvName AS Leave,EmployeeLeave.elvDays AS Total," & _
                     "'0' AS Taken,'0' AS Outstanding " & _
                     " FROM EmployeeLeave" & _
                     " LEFT JOIN Leave ON EmployeeLeave.lvID = Leave.lvID" & _
                     " WHERE EmployeeLeave.empID = " & gl_EmpID & _
                     " ORDER BY lvName "

            Access.FillStatement(lc_str, dt)
            For Each dr In dt.Rows

                ' Adding 1 to the date difference counts both end days, so a request from the 3rd
                ' to the 5th counts as 3 days. Only approved requests of this leave type are
                ' summed, and SUM over no rows returns NULL.
                lc_str = "SELECT SUM(" & _
                         ClsFieldParser.datediffformat(ClsFieldParser.DateInterval.day, "rlFromDate", "rlToDate") & " + 1) " & _
                         "FROM RequestLeave" & _
                         " WHERE empID = " & gl_EmpID & _
                         " AND rlType_usrcID = " & dr.Item("lvID") & "" & _
                         " AND rlstatus_syscID = " & eSysChild.Approved
                ' IIf evaluates both of its arguments, so GetSingleValue runs the query twice:
                ' once for the null test and once for the value. A NULL sum becomes 0.
                ld_Total = IIf(IsDBNull(Access.GetSingleValue(lc_str)), 0, Access.GetSingleValue(lc_str))

                ' Timesheet leave entries that are not half-day count as one full day each.
                lc_str = "SELECT COUNT(lvID) FROM Timesheet" & _
                         " WHERE empID = " & gl_EmpID & _
                         " AND lvID = " & dr.Item("lvID") & "" & _
                         " AND lvType_syscID <> " & eSysChild.HalfDay

                ld_Total = ld_Total + IIf(IsDBNull(Access.GetSingleValue(lc_str)), 0, Access.GetSingleValue(lc_str))

                ' Half-day entries are counted separately and halved. For example, 4 approved
                ' request days, 2 full-day entries and 3 half-day entries give 4 + 2 + 1.5 = 7.5
                ' days taken.
                lc_str = "SELECT COUNT(lvID) FROM Timesheet" & _
                         " WHERE empID = " & gl_EmpID & "" & _
                         " AND lvID = " & dr.Item("lvID") & _
                         " AND lvType_syscID = " & eSysChild.HalfDay
                ld_Half = IIf(IsDBNull(Access.GetSingleValue(lc_str)), 0, Access.GetSingleValue(lc_str))
                ld_Half = Math.Round(ld_Half / 2, 2)
                ld_Total = ld_Total + ld_Half

                dr.Item("Taken") = ld_Total
                ' With a Total of 10 and 7.5 days taken, Outstanding is 2.5.
                dr.Item("Outstanding") = (dr.Item("Total") - dr.Item("Taken"))
            Next
            ' The grid is bound only after every row has its computed values.
            Me.grdLeaveSummary.DataSource = dt

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_AddTblStyles()
        Try
            With Me.grdLeaveSummary
                ' The column indexes follow the order of the SELECT in wp_GetLeaves, with column 0
                ' being lvID, which is hidden here. Reordering that query means changing these
                ' indexes. If the grid was never bound, this line throws and the error is shown in
                ' a message box.
                .Columns.Item(0).Visible = False

                .Columns.Item(1).HeaderText = "Leave"
                .Columns.Item(1).Width = 100
                .Columns.Item(1).Resizable = DataGridViewTriState.True
                .Columns.Item(1).ReadOnly = True
                .Columns.Item(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(2).HeaderText = "Total"
                .Columns.Item(2).Width = 100
                .Columns.Item(2).Resizable = DataGridViewTriState.True
                .Columns.Item(2).ReadOnly = True
                .Columns.Item(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(3).HeaderText = "Taken"
                .Columns.Item(3).Width = 100
                .Columns.Item(3).Resizable = DataGridViewTriState.True
                .Columns.Item(3).ReadOnly = True
                .Columns.Item(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Item(4).HeaderText = "Outstanding"
                .Columns.Item(4).Width = 100
                .Columns.Item(4).Resizable = DataGridViewTriState.True
                .Columns.Item(4).ReadOnly = True
                .Columns.Item(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

End Class
