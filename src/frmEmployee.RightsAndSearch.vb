Partial Public Class frmEmployee
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region " Login ID "

    ''' <summary>
    ''' True when the query the caller built finds an employee with the login ID.
    ''' </summary>
    Private Function wf_CheckLoginIdExist(ByVal ls_SQL As String) As Boolean
        ' Only the row count is tested, so zero rows gives False and one or more gives True,
        ' whatever columns the caller's query selects.
        Return clsDataStore.Access.FillStatement(ls_SQL).Rows.Count > 0
    End Function

#End Region

#Region " Rights Permission "

    ''' <summary>
    ''' A gl_ProfileID of -1 skips every check below and leaves the toolbar buttons as they already
    ''' are.
    ''' </summary>
    Private Sub wp_CheckRightsOnLoad()
        Try
            If Not gl_ProfileID = -1 Then
                gp_CheckModuleRights(wl_ModID, wb_Add, wb_Modify, wb_Delete)

                ''Check for Add
                If wb_Add = False Then
                    ' Toolbar buttons are addressed by position, with 0 as New, 2 as Save and 4 as
                    ' Delete, so inserting an item ahead of them shifts which button each line
                    ' turns on or off.
                    TlStrip.Items(0).Enabled = False ''New
                    TlStrip.Items(2).Enabled = False ''Save
                ElseIf wb_Add = True Then
                    TlStrip.Items(0).Enabled = True ''New
                    TlStrip.Items(2).Enabled = True ''Save
                End If

                ''Check>> for Modify has Add or Not.
                If wb_Modify = False And wb_Add = False Then
                    ' Each branch here only repeats what the Add block set, and mixed flags match
                    ' neither branch, so on load Save follows wb_Add alone: Add False with Modify
                    ' True leaves Save off, and Add True with Modify False leaves it on.
                    TlStrip.Items(2).Enabled = False
                ElseIf wb_Modify = True And wb_Add = True Then
                    TlStrip.Items(2).Enabled = True
                End If

                ''Check>> for Delete.
                If wb_Delete = False Then
                    TlStrip.Items(4).Enabled = False
                ElseIf wb_Delete = True Then
                    TlStrip.Items(4).Enabled = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_CheckRightsOnGridClick()
        Try
            If Not gl_ProfileID = -1 Then
                If wb_Modify = True Then
                    ' On a grid click, Save follows wb_Modify alone, replacing whatever state the
                    ' load check gave it.
                    TlStrip.Items(2).Enabled = True
                ElseIf wb_Modify = False Then
                    TlStrip.Items(2).Enabled = False
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

#Region " Search and Show All "

    ''' <summary>
    ''' The employees this module lists, as wp_Fill reads them; values go into lo_Params.
    ''' </summary>
    Private Function wf_EmployeeQuery(ByVal lo_Params As List(Of Object)) As String
        ' Modules 11 and 49 each add exactly one value for their single ? placeholder, and any
        ' other module adds none. Since the caller appends its own filters after this, each
        ' module's value must come first in lo_Params.
        Select Case wl_ModID
            Case 11
                lo_Params.Add(gl_EmpID)
                Return "SELECT DISTINCT(EmployeeProject.empID),Employee.empName, empAddress, empMobileNo, empEmail  " & _
                       "FROM (EmployeeProject  LEFT JOIN Employee ON Employee.empID = EmployeeProject.empID) " & _
                       "LEFT JOIN Project ON Project.PMID = EmployeeProject.PMID " & _
                       "WHERE Project.empID = ?"
            Case 49
                lo_Params.Add(gl_EmpID)
                Return "SELECT empID,empName,empAddress,empMobileNo,empEmail FROM Employee " & _
                       "WHERE empReportingMngr_empID = ?"
            Case Else
                ' WHERE 1 = 1 gives this query a WHERE clause like the other two cases, so
                ' wp_Search can append every filter with AND in every module.
                Return "SELECT empID,empName,empAddress,empMobileNo,empEmail FROM Employee WHERE 1 = 1"
        End Select
    End Function

    Private Sub wp_Search()
        Dim lo_Params As New List(Of Object)
        Dim ls_SQL As String
        Try
            ls_SQL = wf_EmployeeQuery(lo_Params)

            ' Placeholders are positional, so each filter's value is added in the same order as
            ' its ? clause. For example, module 49 with the name "ann" gives parameters gl_EmpID
            ' then "%ann%".
            If Trim(txtEName_Search.Text) <> "" Then
                ls_SQL = ls_SQL & " AND Employee.empName LIKE ?"
                lo_Params.Add("%" & Trim(txtEName_Search.Text) & "%")
            End If
            ' A combo with nothing selected returns Nothing, so its filter and value are both left
            ' out.
            If IsNothing(cboSDesignation.SelectedValue) = False Then
                ls_SQL = ls_SQL & " AND Employee.empDesig_usrcID = ?"
                lo_Params.Add(cboSDesignation.SelectedValue)
            End If
            If IsNothing(cboSRM.SelectedValue) = False Then
                ls_SQL = ls_SQL & " AND Employee.empReportingMngr_empID = ?"
                lo_Params.Add(cboSRM.SelectedValue)
            End If

            ' ORDER BY is appended only after every filter. The grid must be bound before
            ' wp_AddTableStyles runs, because that method looks up the new columns.
            grdEmployee.DataSource = clsDataStore.Access.FillStatement(ls_SQL & " ORDER BY empName", Nothing, lo_Params.ToArray())
            wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_FillGridEmployee()
        Dim lo_Params As New List(Of Object)
        Try
            ' Uses the same module query with no search filters, so lo_Params holds only the
            ' module's own value, if it has one.
            grdEmployee.DataSource = clsDataStore.Access.FillStatement(wf_EmployeeQuery(lo_Params) & " ORDER BY empName", Nothing, lo_Params.ToArray())
            wp_AddTableStyles()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

#End Region

#Region " Assignment and Leave Grids "

    Private Sub wp_FillAhcTask()
        Try
            ' Same IsDeleted filter for the ad hoc employee rows.
            odt_AhcEmp.DefaultView.RowFilter = "IsDeleted = FALSE "
            grdAEmployee.DataSource = odt_AhcEmp
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_FillEmpLeave()
        Try
            ' Same IsDeleted filter for the employee leave rows.
            odt_EmpLeave.DefaultView.RowFilter = "IsDeleted = FALSE "
            grdLeave.DataSource = odt_EmpLeave
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Flags the current row of the grid IsDeleted by its StaticID key; the save deletes it from the
    ''' database, and the grid's filter hides it now.
    ''' </summary>
    Private Sub wp_DeleteRow(ByVal grd As DataGridView, ByVal odt As DataTable, ByVal ls_StaticID As String)
        ' Both checks are needed, because a grid can have rows while CurrentRow is still Nothing.
        If grd.RowCount = 0 OrElse grd.CurrentRow Is Nothing Then
            MsgBox("Please select a record to delete", MsgBoxStyle.Exclamation, "TimeTracker")
        Else
            ' The StaticID column is the table's primary key from wp_DataTable, so Rows.Find
            ' locates the row even while its database ID is still the default 0.
            odt.Rows.Find(CLng(grd.CurrentRow.Cells(ls_StaticID).Value))("IsDeleted") = True
        End If
    End Sub

    ''' <summary>
    ''' Each wrapper passes a key column name that must match the name given to that table's key in
    ''' wp_DataTable.
    ''' </summary>
    Private Sub wp_DeletePro()
        wp_DeleteRow(grdEmpProject, odt_Project, "ProStaticID")
    End Sub

    Private Sub wp_DeleteTask()
        wp_DeleteRow(grdEmpTask, odt_Task, "TskStaticID")
    End Sub

    Private Sub wp_DeleteAhcProject()
        wp_DeleteRow(grdAdProject, odt_AhcPro, "AhProStaticID")
    End Sub

    Private Sub wp_DeleteAhcEmployee()
        wp_DeleteRow(grdAEmployee, odt_AhcEmp, "AhEmpStaticID")
    End Sub

    Private Sub wp_DeleteEmpLeave()
        wp_DeleteRow(grdLeave, odt_EmpLeave, "EmpLvStaticID")
    End Sub

#End Region

End Class
