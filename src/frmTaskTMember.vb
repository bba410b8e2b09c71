Imports System.ComponentModel

''' <summary>
''' Form that lets the user tick employees and adds them as rows to the team table given through
''' odt_TeamMembers. When StaticID is nonzero, it instead replaces the employee on the one team row
''' with that key.
''' </summary>
Public Class frmTaskTMember
    Implements ITransaction

    ''' <summary>
    ''' Holds the active employees loaded by wp_Fill, plus an IsAdded flag per row.
    ''' clbEmployee_ItemCheck keeps that flag in step with the check boxes, and wp_Add reads it to
    ''' decide which employees to append.
    ''' </summary>
    Private odt_Employee As New DataTable

#Region "Properties"

    ''' <summary>
    ''' Key of the team row being edited. Zero means add mode in btnSave_Click; a value above zero
    ''' makes the Load handler call wp_Retrieve.
    ''' </summary>
    Private wl_TMemberID As Long

    Public Property StaticID() As Long
        Get
            Return wl_TMemberID
        End Get
        Set(ByVal _TMemberID As Long)
            wl_TMemberID = _TMemberID
        End Set
    End Property

    ''' <summary>
    ''' The team table is held by reference, so rows that wp_Add appends and values that wp_Edit
    ''' changes are seen by whoever set odt_TeamMembers. If it was never set, the loop in wf_Isvalid
    ''' throws, and the catch reports it and returns False.
    ''' </summary>
    Private odt_Team As DataTable

    Public Property odt_TeamMembers() As DataTable
        Get
            Return odt_Team
        End Get
        Set(ByVal _odt_TeamMembers As DataTable)
            odt_Team = _odt_TeamMembers
        End Set
    End Property

#End Region

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            ' Nothing is written unless validation passes. Then wl_TMemberID picks the path: zero
            ' adds every checked employee, and any other value edits the single row with that key.
            If CType(Me, ITransaction).wf_Isvalid Then
                If wl_TMemberID = 0 Then
                    CType(Me, ITransaction).wp_Add()
                Else
                    CType(Me, ITransaction).wp_Edit()
                End If
            End If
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

    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Try
            wf_Isvalid = True

            ' At least one ticked employee is required. On success the error provider is cleared,
            ' so a message from an earlier failed save does not stay on the list.
            If clbEmployee.CheckedItems.Count = 0 Then
                wf_Isvalid = False
                epTeamMember.SetError(clbEmployee, "Please select the items to add")
            Else
                epTeamMember.SetError(clbEmployee, "")
            End If

            For Each dr As DataRow In odt_Team.Rows
                If dr("IsDeleted") = False Then
                    For Each drEM As DataRow In odt_Employee.Rows
                        If drEM("IsAdded") = True Then
                            If dr("empID") = drEM("empID") Then Exit For
                        End If
                    Next
                End If
            Next

            If wf_Isvalid = True Then
                wf_Isvalid = True
            Else
                wf_Isvalid = False
            End If
        Catch ex As Exception
            ' Any exception during validation counts as invalid, so btnSave_Click then neither
            ' adds nor edits.
            wf_Isvalid = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Function

    Private Sub wp_Add() Implements ITransaction.wp_Add
        Dim lb_valid As Boolean
        Dim li_count As Long
        Dim odt_Copy As New DataTable
        Dim ldr_Row As DataRow

        lb_valid = True

        Try
            ' Existing members are compared against a copy taken before anything is appended.
            ' Example: the team holds empID 5 and the employees 5 and 7 are ticked. 5 matches a
            ' copy row and is skipped; 7 matches none, so it is added and the count becomes 1.
            odt_Copy = odt_Team.Copy

            For Each dr As DataRow In odt_Employee.Rows
                If odt_Copy.Rows.Count > 0 Then

                    'Checking empID
                    For Each drCopy As DataRow In odt_Copy.Rows
                        ' Team rows flagged IsDeleted are ignored. An employee whose only team row
                        ' is marked deleted can therefore be added again as a new row.
                        If drCopy("IsDeleted") = False Then
                            If dr("empID") = drCopy("empID") Then
                                lb_valid = False
                                Exit For
                            Else
                                lb_valid = True
                            End If
                        End If
                    Next
                Else
                    lb_valid = True
                End If


                ' A row is appended only when the employee is both absent from the team and
                ' ticked. Only empID and empName are set, so any other column of odt_Team takes
                ' its default.
                If lb_valid = True Then
                    If dr("IsAdded") = True Then
                        ldr_Row = odt_Team.NewRow
                        ldr_Row("empID") = dr("empID")
                        ldr_Row("empName") = dr("empName")
                        odt_Team.Rows.Add(ldr_Row)
                        li_count += 1
                    End If
                End If
            Next

            ' The count covers appended rows only. Ticked employees who were already on the team
            ' are left out without a separate message.
            MsgBox(CStr(li_count) & " item(s) added", MsgBoxStyle.Information, "TimeTracker")

            Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear

    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete

    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim ldr_Row As DataRow
        Dim ll_count As Long
        Try
            ' Rows.Find needs a primary key on odt_Team and looks the row up by wl_TMemberID. A
            ' failed lookup leads to an exception that the catch reports, and the form then stays
            ' open.
            ldr_Row = odt_Team.Rows.Find(wl_TMemberID)
            ll_count = odt_Team.Rows.IndexOf(ldr_Row)

            ' Only the first ticked employee is used. Any further ticks are ignored in edit mode.
            odt_Team.Rows(ll_count)("empID") = CType(clbEmployee.CheckedItems(0), DataRowView)("EmpID")
            odt_Team.Rows(ll_count)("empName") = CType(clbEmployee.CheckedItems(0), DataRowView)("EmpName")

            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Dim ls_SQLString As String
        Try

            ' The columns are defined before filling. IsAdded is not selected by the query, so its
            ' default of False is the starting state that clbEmployee_ItemCheck later flips.
            With odt_Employee
                .Columns.Add.ColumnName = "EmpID"
                .Columns("EmpID").DataType = GetType(System.Int64)
                .Columns("EmpID").DefaultValue = 0

                .Columns.Add.ColumnName = "EmpName"
                .Columns("EmpName").DataType = GetType(System.String)
                .Columns("EmpName").DefaultValue = ""

                .Columns.Add.ColumnName = "IsAdded"
                .Columns("IsAdded").DataType = GetType(System.Boolean)
                .Columns("IsAdded").DefaultValue = False

            End With

            ' Only employees with no leave date and flagged active are offered in the checked
            ' list.
            ls_SQLString = " SELECT empID, empName" & _
                            " FROM Employee " & _
                            " WHERE empLeaveDate IS NULL AND empIsActive = " & ClsValueParser.BooleanValue(True) & "" & _
                            " ORDER BY empName"

            clsDataStore.Access.FillStatement(ls_SQLString, odt_Employee)

            clbEmployee.DataSource = odt_Employee
            clbEmployee.DisplayMember = "EmpName"
            clbEmployee.ValueMember = "EmpID"

            ' Starting with no selection matters because clbEmployee_ItemCheck changes a flag only
            ' when an item is selected.
            If clbEmployee.Items.Count > 0 Then clbEmployee.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        Dim ldr_Row As DataRow
        ' This lookup sits outside the Try, so an error here reaches the catch in
        ' frmTaskTMember_Load rather than this one.
        ldr_Row = odt_Team.Rows.Find(wl_TMemberID)
        Try
            ' The combo box list is reloaded before setting SelectedValue so the value can match
            ' an item. That query omits the active filter, so it may list more employees than
            ' clbEmployee.
            btnRefresh_Click(btnRefresh, EventArgs.Empty)
            Cboemployee.SelectedValue = ldr_Row("empID")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub


    Private Sub frmTaskTMember_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            CType(Me, ITransaction).wp_Fill()
            ' wp_Fill must run first, since wp_Retrieve works against the lists it sets up.
            If wl_TMemberID > 0 Then CType(Me, ITransaction).wp_Retrieve()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTask.Click
        Try
            ' After the user confirms, this form closes. The shared objfrmEmployee instance is
            ' then created under ow_Main if it does not exist, or focused if it does.
            If MessageBox.Show("This will close the current form?", "About to Close", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                Me.Close()


                If IsNothing(objfrmEmployee) Then
                    objfrmEmployee = New frmEmployee
                    objfrmEmployee.MdiParent = ow_Main
                    objfrmEmployee.Show()
                Else
                    objfrmEmployee.Focus()
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Try
            Dim ls_SQLString As String
            ls_SQLString = " SELECT empID, empName" & _
                                " FROM Employee" & _
                                " WHERE empLeaveDate is null" & _
                                " ORDER BY empName"
            Cboemployee.DataSource = clsDataStore.Access.FillStatement(ls_SQLString)
            Cboemployee.DisplayMember = "empName"
            Cboemployee.ValueMember = "empID"

            If Cboemployee.Items.Count > 0 Then Cboemployee.SelectedIndex = -1
            Cboemployee.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub clbEmployee_ItemCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles clbEmployee.ItemCheck
        Dim ll_SelectedIndex As Long
        Try
            ' ItemCheck fires before the new state is applied, so the state read here is the old
            ' one and the flag is set to its opposite: Checked gives False. The selected index is
            ' used as the row index, which relies on the list keeping odt_Employee's row order
            ' from the binding in wp_Fill.
            ll_SelectedIndex = clbEmployee.SelectedIndex
            If ll_SelectedIndex <> -1 Then
                If clbEmployee.GetItemCheckState(clbEmployee.SelectedIndex) = CheckState.Checked Then
                    odt_Employee.Rows(ll_SelectedIndex)("IsAdded") = False
                ElseIf clbEmployee.GetItemCheckState(clbEmployee.SelectedIndex) = CheckState.Unchecked Then
                    odt_Employee.Rows(ll_SelectedIndex)("IsAdded") = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

End Class
