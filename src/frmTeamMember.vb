''' <summary>
''' Lets the user add employees to a team member table held by the caller, or change the employee on
''' one existing member, without writing to the database itself. The caller supplies the table
''' through odt_TeamMembers and the member key through StaticID before the form loads. Load fills a
''' checked list of active employees and, in edit mode, a combo box of employees without a leave
''' date. Save then either appends checked employees that are not already live members, or rewrites
''' the selected member row. In both cases the form closes only if the change succeeds.
''' </summary>
Public Class frmTeamMember
    Implements ITransaction

    ''' <summary>
    ''' Key of the member being edited; zero means the form is in add mode, and any positive value
    ''' makes Load retrieve that member.
    ''' </summary>
    Private wl_TMemberID As Long

    Public Property StaticID() As Long
        Get
            Return wl_TMemberID
        End Get
        Set(ByVal Value As Long)
            wl_TMemberID = Value
        End Set
    End Property

    ''' <summary>
    ''' Local copy of the employee list; its IsAdded column tracks which checklist entries are
    ''' ticked.
    ''' </summary>
    Private odt_Employee As New DataTable
    ''' <summary>
    ''' Owned by the caller; rows must have empID, empName and IsDeleted columns, and edit mode
    ''' needs a primary key for Rows.Find.
    ''' </summary>
    Private odt_Team As DataTable
    Public Property odt_TeamMembers() As DataTable
        Get
            Return odt_Team
        End Get
        Set(ByVal Value As DataTable)
            odt_Team = Value
        End Set
    End Property

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            If CType(Me, ITransaction).wf_Isvalid = True Then
                ' A zero key routes to add, any other key to edit.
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
        Dim lb_Bool As Boolean
        Try
            lb_Bool = True
            ' At least one ticked employee is required; an empty message clears any earlier error
            ' icon.
            If clbEmployee.CheckedItems.Count = 0 Then
                lb_Bool = False
                epTeamMember.SetError(clbEmployee, "Please select the items to add")
            Else
                epTeamMember.SetError(clbEmployee, "")
            End If

            For Each ldr_AllTeam As DataRow In odt_Team.Rows
                If ldr_AllTeam.Item("IsDeleted") = False Then
                    For Each ldr_Team As DataRow In odt_Employee.Rows
                        If ldr_Team.Item("IsAdded") = True Then
                            If ldr_AllTeam.Item("empID") = ldr_Team.Item("empID") Then
                                Exit For
                            End If
                        End If
                    Next
                End If
            Next

            If lb_Bool = True Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            lb_Bool = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Return lb_Bool
    End Function

    Private Sub wp_Add() Implements ITransaction.wp_Add
        Dim llCount As Long
        Dim lb_Match As Boolean
        Dim odt_AllTeam As New DataTable
        lb_Match = True

        Try
            ' Duplicate checks scan a copy, so rows appended to odt_Team inside the loop do not
            ' change the collection being enumerated.
            odt_AllTeam = odt_Team.Copy

            For Each ldr_Team As DataRow In odt_Employee.Rows
                If odt_AllTeam.Rows.Count > 0 Then
                    For Each ldr_AllTeam As DataRow In odt_AllTeam.Rows
                        ' Rows flagged IsDeleted are ignored, so a removed member can be added
                        ' again.
                        If ldr_AllTeam.Item("IsDeleted") = False Then
                            ' Any live match stops the scan and blocks this employee; for example,
                            ' a ticked empID 5 is skipped when the team already holds a live row
                            ' with empID 5.
                            If ldr_Team.Item("empID") = ldr_AllTeam.Item("empID") Then
                                lb_Match = False
                                Exit For
                            Else
                                lb_Match = True
                            End If
                        End If
                    Next
                Else
                    lb_Match = True
                End If
                If lb_Match = True Then
                    ' Only employees whose IsAdded flag is set are appended, and only these are
                    ' counted in the message.
                    If ldr_Team.Item("IsAdded") = True Then
                        Dim lrow As DataRow
                        lrow = odt_Team.NewRow()
                        lrow.Item("empID") = ldr_Team.Item("empID")
                        lrow.Item("empName") = ldr_Team.Item("empName")
                        odt_Team.Rows.Add(lrow)
                        llCount = llCount + 1
                    End If
                End If
            Next
            MsgBox(llCount & " item(s) added", MsgBoxStyle.Information, "TimeTracker")
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear
    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete
    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        Dim llIndex As Long

        Try
            ' Rows.Find searches by the table's primary key and raises an error if none is
            ' defined, which the Catch reports while leaving the form open.
            Dim ldr_Team As DataRow = odt_Team.Rows.Find(wl_TMemberID)
            llIndex = odt_Team.Rows.IndexOf(ldr_Team)
            ' The member row is overwritten with whatever employee the combo box holds at save
            ' time.
            odt_Team.Rows(llIndex).Item("empID") = Cboemployee.SelectedValue
            odt_Team.Rows(llIndex).Item("empName") = Cboemployee.Text

            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Dim lsSQL As String

        Try
            ' Columns are defined before the fill, so every loaded row gets IsAdded with a default
            ' of False.
            odt_Employee.Columns.Add.ColumnName = "EmpID"
            odt_Employee.Columns.Item("EmpID").DataType = GetType(Long)
            odt_Employee.Columns.Item("EmpID").DefaultValue = 0
            odt_Employee.Columns.Add.ColumnName = "EmpName"
            odt_Employee.Columns.Item("EmpName").DataType = GetType(String)
            odt_Employee.Columns.Item("EmpName").DefaultValue = ""
            odt_Employee.Columns.Add.ColumnName = "IsAdded"
            odt_Employee.Columns.Item("IsAdded").DataType = GetType(Boolean)
            odt_Employee.Columns.Item("IsAdded").DefaultValue = False

            lsSQL = " SELECT empID, empName FROM Employee " & _
                    " WHERE empLeaveDate IS NULL AND empIsActive = " & ClsValueParser.BooleanValue(True) & "" & _
                    " ORDER BY empName"
            clsDataStore.Access.FillStatement(lsSQL, odt_Employee)

            clbEmployee.DataSource = odt_Employee
            clbEmployee.DisplayMember = "EmpName"
            clbEmployee.ValueMember = "EmpID"
            ' Clearing the selection means no employee starts highlighted.
            If clbEmployee.Items.Count > 0 Then clbEmployee.SelectedIndex = -1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        ' The lookup runs outside the Try, so a failure here reaches the Load handler's own Catch.
        Dim ldr_Team As DataRow = odt_Team.Rows.Find(wl_TMemberID)

        Try
            ' The combo box must be loaded first, or setting SelectedValue would have no item to
            ' match.
            btnRefresh_Click(btnRefresh, EventArgs.Empty)
            Cboemployee.SelectedValue = ldr_Team.Item("empID")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' Fill always runs first; retrieval follows only in edit mode, because it depends on the
    ''' controls Fill and Refresh populate.
    ''' </summary>
    Private Sub frmTeamMember_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            wp_Fill()
            If wl_TMemberID > 0 Then
                wp_Retrieve()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Try
            ' Unlike the checklist query, this query does not filter on empIsActive, so inactive
            ' employees without a leave date can still be chosen when editing.
            Dim lsSQL As String = " SELECT empID, empName" & _
                                  " FROM Employee" & _
                                  " WHERE empLeaveDate is null" & _
                                  " ORDER BY empName"

            Cboemployee.DataSource = clsDataStore.Access.FillStatement(lsSQL)
            Cboemployee.DisplayMember = "empName"
            Cboemployee.ValueMember = "empID"
            If Cboemployee.Items.Count > 0 Then Cboemployee.SelectedIndex = -1
            Cboemployee.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnEmp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmp.Click
        Try
            ' Closing needs confirmation, because leaving for the employee form discards this
            ' form's unsaved choices.
            If MessageBox.Show("This will close the current form?", "About to Close", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                Me.Close()
                ' Only one employee form is kept in the shared holder; an existing one is focused
                ' instead of being opened a second time.
                If IsNothing(ObjectForm.objfrmEmployee) = True Then
                    ObjectForm.objfrmEmployee = New frmEmployee
                    ObjectForm.objfrmEmployee.MdiParent = BasCommon.ow_Main
                    ObjectForm.objfrmEmployee.LoadEmployee = 11
                    ObjectForm.objfrmEmployee.Show()
                Else
                    ObjectForm.objfrmEmployee.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the check state changes, so the current state is the opposite of the
    ''' new one. An item that is Checked now is being unticked, and its IsAdded is set to False.
    ''' </summary>
    Private Sub clbEmployee_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles clbEmployee.ItemCheck
        Dim llIndex As Long
        Try
            llIndex = clbEmployee.SelectedIndex
            ' Nothing is recorded when no item is selected.
            If llIndex <> -1 Then
                If clbEmployee.GetItemCheckState(clbEmployee.SelectedIndex) = CheckState.Checked Then
                    odt_Employee.Rows(llIndex).Item("IsAdded") = False
                ElseIf clbEmployee.GetItemCheckState(clbEmployee.SelectedIndex) = CheckState.Unchecked Then
                    odt_Employee.Rows(llIndex).Item("IsAdded") = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

End Class
