''' <summary>
''' Lets the user tick employees in a checked list and append them to a table the caller hands in
''' through Employee. On load, wp_Fill builds odt_Employee with an IsAdded flag per employee and
''' binds it to the list; ticking an item flips that flag. Save runs wf_Isvalid and then, when
''' StaticID is 0, wp_Add copies every flagged employee not already present into the caller's table
''' and closes the form. Closing clears the shared ObjectForm slot so that another instance can be
''' opened later.
''' </summary>
Public Class frmAdhEmployee
    Implements IMaster
    ''' <summary>
    ''' Mode switch for Save: 0 sends it to wp_Add, and any other value to wp_Edit, which has an
    ''' empty body.
    ''' </summary>
    Private wl_AhcEmpID As Long
    ''' <summary>
    ''' Caller-owned table that wp_Add writes into directly; it must be set through Employee before
    ''' Save is pressed, or wf_Isvalid and wp_Add fault on Nothing.
    ''' </summary>
    Private odt_AhcEmployee As DataTable
    ''' <summary>
    ''' Candidate list built by wp_Fill; its row order matches the list box items, which ItemCheck
    ''' relies on to index rows.
    ''' </summary>
    Private odt_Employee As New DataTable
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            If wf_Isvalid() = True Then
                If wl_AhcEmpID = 0 Then
                    wp_Add()
                Else
                    wp_Edit()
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
    Public Property StaticID() As Long
        Get
            Return wl_AhcEmpID
        End Get
        Set(ByVal iValue As Long)
            wl_AhcEmpID = iValue
        End Set
    End Property
    Public Property Employee() As DataTable
        Get
            Return Me.odt_AhcEmployee
        End Get
        Set(ByVal odt_Value As DataTable)
            Me.odt_AhcEmployee = odt_Value
        End Set
    End Property
    ''' <summary>
    ''' Valid only when at least one list item is checked; the error provider shows or clears the
    ''' message on the list. An exception is reported and makes the result False.
    ''' </summary>
    Private Function wf_Isvalid() As Boolean Implements IMaster.wf_Isvalid
        Dim lb_Valid As Boolean
        Try
            lb_Valid = True
            If clbAdhEmployee.CheckedItems.Count = 0 Then
                lb_Valid = False
                epAdhEmployee.SetError(clbAdhEmployee, "Please select the items to add")
            Else
                epAdhEmployee.SetError(clbAdhEmployee, "")
            End If

            For Each orowAdhEmployee As DataRow In Me.odt_AhcEmployee.Rows
                If orowAdhEmployee("IsDeleted") = False Then
                    For Each orowEmp As DataRow In Me.odt_Employee.Rows
                        If orowEmp("IsAdded") = True Then
                            If orowAdhEmployee("empID") = orowEmp("empID") Then
                                Exit For
                            End If
                        End If
                    Next
                End If
            Next

            If Not lb_Valid Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            lb_Valid = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
        Return lb_Valid
    End Function
    
    Private Sub wp_Add() Implements IMaster.wp_Add
        Try
            Dim odt_Temp As New DataTable
            Dim lb_IsExisted As Boolean = True
            Dim ll_Count As Long
            ' The loop below enumerates this snapshot while adding rows to odt_AhcEmployee, so the
            ' collection being enumerated is never modified mid-loop.
            odt_Temp = Me.odt_AhcEmployee.Copy
            For Each orowEmp As DataRow In Me.odt_Employee.Rows
                ' lb_IsExisted is True when the employee should be added. Example: snapshot holds
                ' a live row for empID 5; employee 5 finds a match and is skipped, and employee 7
                ' finds none and stays True.
                If odt_Temp.Rows.Count > 0 Then
                    For Each orowAdhEmployee As DataRow In odt_Temp.Rows
                        ' Rows marked IsDeleted are ignored, so a deleted employee can be added
                        ' again. When every row is deleted, the flag keeps its value from the
                        ' previous employee.
                        If orowAdhEmployee("IsDeleted") = False Then
                            If orowEmp("empID") = orowAdhEmployee("empID") Then
                                lb_IsExisted = False
                                Exit For
                            Else
                                lb_IsExisted = True
                            End If
                        End If
                    Next
                Else
                    lb_IsExisted = True
                End If

                ' Only employees both absent from the live rows and ticked (IsAdded) are appended.
                ' Only empID and empName are set; other columns take the table's defaults.
                If lb_IsExisted Then
                    If orowEmp("IsAdded") = True Then
                        Dim newRowAhcEmployee As DataRow = Me.odt_AhcEmployee.NewRow
                        newRowAhcEmployee("empID") = orowEmp("empID")
                        newRowAhcEmployee("empName") = orowEmp("empName")
                        Me.odt_AhcEmployee.Rows.Add(newRowAhcEmployee)
                        ll_Count = ll_Count + 1
                    End If
                End If
            Next
            ' The count covers new rows only, so ticking two employees where one already exists
            ' reports "1 item(s) added".
            MsgBox(CStr(ll_Count) & " item(s) added", MsgBoxStyle.Information, "TimeTracker")
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    Private Sub wp_Clear() Implements IMaster.wp_Clear
    End Sub
    Private Sub wp_Delete() Implements IMaster.wp_Delete
    End Sub
    Private Sub wp_Edit() Implements IMaster.wp_Edit
    End Sub
    Private Sub wp_Fill() Implements IMaster.wp_Fill
        Dim ls_SQLStmt As String
        Try
            ' Columns are defined before the fill so IsAdded exists with a False default. The
            ' query returns only EmpID and EmpName, so every loaded row starts unticked. Column
            ' lookups elsewhere use "empID", which resolves here because DataTable column names
            ' match case-insensitively.
            Me.odt_Employee.Columns.Add().ColumnName = "EmpID"
            Me.odt_Employee.Columns("EmpID").DataType = GetType(Long)
            Me.odt_Employee.Columns("EmpID").DefaultValue = 0
            Me.odt_Employee.Columns.Add().ColumnName = "EmpName"
            Me.odt_Employee.Columns("EmpName").DataType = GetType(String)
            Me.odt_Employee.Columns("EmpName").DefaultValue = ""
            Me.odt_Employee.Columns.Add().ColumnName = "IsAdded"
            Me.odt_Employee.Columns("IsAdded").DataType = GetType(Boolean)
            Me.odt_Employee.Columns("IsAdded").DefaultValue = False
            ' Lists only active employees with no leave date, sorted by name, so list order is
            ' alphabetical. The boolean literal is concatenated into the SQL text.
            ls_SQLStmt = "SELECT EmpID,EmpName FROM Employee " & _
                        " WHERE empLeaveDate IS NULL AND empIsActive = " & ClsValueParser.BooleanValue(True) & "" & _
                        " ORDER BY EmpName"
            clsDataStore.Access.FillStatement(ls_SQLStmt, Me.odt_Employee)
            clbAdhEmployee.DataSource = Me.odt_Employee
            clbAdhEmployee.DisplayMember = "EmpName"
            clbAdhEmployee.ValueMember = "EmpID"
            If clbAdhEmployee.Items.Count > 0 Then
                ' Clears the default selection so ItemCheck does not act on an item the user never
                ' chose.
                clbAdhEmployee.SelectedIndex = -1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ls_SQLStmt = Nothing
        End Try
    End Sub
    Private Sub wp_Retrieve() Implements IMaster.wp_Retrieve
    End Sub
    Private Sub frmAdhEmployee_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    Private Sub frmAdhEmployee_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Releasing the shared reference lets the menu code create a fresh instance next time
            ' instead of focusing a disposed form.
            ObjectForm.objfrmAhcEmployee = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    Private Sub btnEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmployee.Click
        Try
            ' Closes this form first, then reuses the existing employee form if one is open or
            ' creates one as an MDI child of ow_Main.
            If MessageBox.Show("This will close the current form?", "About to Close", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                Me.Close()
                If IsNothing(ObjectForm.objfrmEmployee) Then
                    ObjectForm.objfrmEmployee = New frmEmployee
                    ObjectForm.objfrmEmployee.MdiParent = ow_Main
                    ObjectForm.objfrmEmployee.Show()
                Else
                    ObjectForm.objfrmEmployee.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Dim ls_Empl As String
        Try
            ls_Empl = "SELECT EmpID,EmpName FROM Employee ORDER BY EmpName"
            ' Unlike wp_Fill, this query has no active or leave-date filter, so the combo lists
            ' every employee.
            cboAhcEmployee.DataSource = clsDataStore.Access.FillStatement(ls_Empl)
            cboAhcEmployee.DisplayMember = "EmpName"
            cboAhcEmployee.ValueMember = "EmpID"
            If cboAhcEmployee.Items.Count > 0 Then
                cboAhcEmployee.SelectedIndex = -1
            End If
            cboAhcEmployee.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ls_Empl = Nothing
        End Try
    End Sub
    Private Sub clbAdhEmployee_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles clbAdhEmployee.ItemCheck
        Try
            Dim ll_Index As Long
            ' The row is chosen by the list's SelectedIndex rather than the index carried in the
            ' event arguments; the two agree when a click both selects and checks an item.
            ll_Index = clbAdhEmployee.SelectedIndex
            If ll_Index <> -1 Then
                ' ItemCheck fires before the check state changes, so a currently Checked item is
                ' being unticked (IsAdded False) and an Unchecked one is being ticked (IsAdded
                ' True).
                If clbAdhEmployee.GetItemCheckState(clbAdhEmployee.SelectedIndex) = System.Windows.Forms.CheckState.Checked Then
                    Me.odt_Employee.Rows(CInt(ll_Index)).Item("IsAdded") = False
                ElseIf clbAdhEmployee.GetItemCheckState(clbAdhEmployee.SelectedIndex) = System.Windows.Forms.CheckState.Unchecked Then
                    Me.odt_Employee.Rows(CInt(ll_Index)).Item("IsAdded") = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub
End Class
