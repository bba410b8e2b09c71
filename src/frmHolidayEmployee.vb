''' <summary>
''' Lets the user tick active employees in a checked list and appends the ticked ones to a
''' holiday-employee DataTable that the caller supplies through odt_HolidayEmployee. On load,
''' wp_Fill builds odt_Employee with an extra IsAdded flag, fills it from the Employee table and
''' binds it to clbEmployee. clbEmployee_ItemCheck keeps IsAdded in step with the ticks. Save runs
''' wf_Isvalid and then, when StaticID is zero, wp_Add, which copies each ticked employee not
''' already present in the caller's table and closes the form. The caller's table must be set before
''' Save, since both wf_Isvalid and wp_Add read its rows.
''' </summary>
Public Class frmHolidayEmployee
    Implements ITransaction

    ''' <summary>
    ''' Employee picklist with EmpID, EmpName and an IsAdded flag that records the ticks; its rows
    ''' come from wp_Fill, not from the caller.
    ''' </summary>
    Private odt_Employee As New DataTable
    ''' <summary>
    ''' Holiday-employee rows owned by the caller; wp_Add appends to this same table object, so the
    ''' caller sees the new rows after the form closes.
    ''' </summary>
    Private odt_HldEmployee As DataTable
    ''' <summary>
    ''' Zero sends Save to wp_Add; any other value sends it to wp_Edit, which does nothing in this
    ''' form.
    ''' </summary>
    Private wl_EmpHlID As Long

    Property StaticID() As Long
        Get
            Return wl_EmpHlID
        End Get
        Set(ByVal value As Long)
            wl_EmpHlID = value
        End Set
    End Property

    Property odt_HolidayEmployee() As DataTable
        Get
            Return odt_HldEmployee
        End Get
        Set(ByVal value As DataTable)
            odt_HldEmployee = value
        End Set
    End Property

    Private Function wf_Isvalid() As Boolean Implements ITransaction.wf_Isvalid
        Try
            ' Starts true, and only the empty-selection check turns it false: with nothing ticked,
            ' the error provider marks clbEmployee and Save does nothing.
            wf_Isvalid = True
            If clbEmployee.CheckedItems.Count = 0 Then
                wf_Isvalid = False
                epHlEmp.SetError(clbEmployee, "Please select the items to add")
            Else
                ' Empty text clears any earlier error marker on the list.
                epHlEmp.SetError(clbEmployee, "")
            End If
            For Each dr As DataRow In odt_HldEmployee.Rows()
                With dr
                    If .Item("IsDeleted") = False Then
                        For Each empDr As DataRow In odt_Employee.Rows()
                            If empDr.Item("IsAdded") = True Then
                                If dr.Item("empID") = empDr.Item("empID") Then Exit For
                            End If
                        Next
                    End If
                End With
            Next
            If wf_Isvalid = True Then
                wf_Isvalid = True
            Else
                wf_Isvalid = False
            End If
        Catch ex As Exception
            ' Any failure, such as odt_HolidayEmployee never having been set, counts as invalid.
            wf_Isvalid = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Function

    Private Sub wp_Add() Implements ITransaction.wp_Add
        Dim odt_Temp As New DataTable
        Dim lb_Add As Boolean = True
        Dim lw_Count As Long
        Try
            ' Duplicates are checked against a snapshot taken before this pass, so rows appended
            ' below are not rescanned.
            odt_Temp = odt_HldEmployee.Copy
            For Each dr As DataRow In odt_Employee.Rows()
                With dr
                    If odt_Temp.Rows.Count > 0 Then
                        For Each drTemp As DataRow In odt_Temp.Rows()
                            If drTemp.Item("IsDeleted") = False Then
                                ' A match on a non-deleted row stops the scan and skips the
                                ' employee, and rows flagged IsDeleted are ignored. For example,
                                ' if the caller's table holds a live empID 5 and employees 5 and 7
                                ' are ticked, only 7 is appended and the message reads "1 item(s)
                                ' added". DataRow name lookups are case-insensitive, so empID
                                ' reaches the EmpID column.
                                If dr.Item("empID") = drTemp.Item("empID") Then
                                    lb_Add = False
                                    Exit For
                                Else
                                    lb_Add = True
                                End If
                            End If
                        Next
                    Else
                        lb_Add = True
                    End If

                    If lb_Add = True Then
                        If .Item("IsAdded") = True Then
                            Dim dr_Temp As DataRow
                            ' Only empID and empName are set; the row's other columns keep
                            ' whatever defaults the caller's table defines.
                            dr_Temp = odt_HldEmployee.NewRow
                            dr_Temp.Item("empID") = dr.Item("empID")
                            dr_Temp.Item("empName") = dr.Item("empName")
                            odt_HldEmployee.Rows.Add(dr_Temp)
                            lw_Count = lw_Count + 1
                        End If
                    End If
                End With
            Next

            MsgBox(lw_Count & " item(s) added", MsgBoxStyle.Information, "TimeTracker")
            ' The form closes even when no rows were added.
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub wp_Clear() Implements ITransaction.wp_Clear
        'NOT APPLICABLE
    End Sub

    Private Sub wp_Delete() Implements ITransaction.wp_Delete
        'NOT APPLICABLE
    End Sub

    Private Sub wp_Edit() Implements ITransaction.wp_Edit
        'NOT APPLICABLE
    End Sub

    Private Sub wp_Fill() Implements ITransaction.wp_Fill
        Dim ls_SQL As String
        Try
            ' The schema is built by hand before the fill so that IsAdded, which the query does
            ' not return, exists with the value False on every loaded row.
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
            ' Only active employees with no leave date, sorted by name; the active literal comes
            ' from ClsValueParser.BooleanValue.
            ls_SQL = "SELECT empID,empName FROM Employee  WHERE empLeaveDate IS NULL AND empIsActive = " & ClsValueParser.BooleanValue(True) & _
                            "" & " ORDER BY empName"
            clsDataStore.Access.FillStatement(ls_SQL, odt_Employee)
            clbEmployee.DataSource = odt_Employee
            clbEmployee.DisplayMember = "EmpName"
            clbEmployee.ValueMember = "EmpID"
            ' Clearing the selection leaves SelectedIndex at -1, which clbEmployee_ItemCheck
            ' treats as nothing to record.
            If clbEmployee.Items.Count > 0 Then clbEmployee.SelectedIndex = -1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        Finally
            ls_SQL = Nothing
        End Try
    End Sub

    Private Sub wp_Retrieve() Implements ITransaction.wp_Retrieve
        'NOT APPLICABLE
    End Sub

    Private Sub frmHolidayEmployee_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            wp_Fill()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            If wf_Isvalid() Then
                If wl_EmpHlID = 0 Then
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

    Private Sub btnAddEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddEmployee.Click
        Try
            If MessageBox.Show("This will close the current form?", "About to Close", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                ' This form closes first. The shared frmEmployee instance is focused if it exists;
                ' otherwise a new one is created as an MDI child of ow_Main in Add state.
                Me.Close()

                If IsNothing(ObjectForm.objfrmEmployee) Then
                    ObjectForm.objfrmEmployee = New frmEmployee
                    ObjectForm.objfrmEmployee.MdiParent = ow_Main
                    ObjectForm.objfrmEmployee.LoadEmployee = FormInitState.Add
                    ObjectForm.objfrmEmployee.Show()
                Else
                    ObjectForm.objfrmEmployee.Focus()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    Private Sub btnRefreshEmp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshEmp.Click
        Try
            wp_Fill()
            cboHolidayEmployee.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the new state applies, so an item that is currently Checked is being
    ''' unticked (IsAdded becomes False), and one that is Unchecked is being ticked (IsAdded becomes
    ''' True). The selected index is used directly as a row position in odt_Employee, which relies
    ''' on the bound list showing the table's rows in their own order.
    ''' </summary>
    Private Sub clbEmployee_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles clbEmployee.ItemCheck
        Try
            Dim lw_Index As Long
            lw_Index = clbEmployee.SelectedIndex

            If lw_Index = -1 Then Exit Sub
            If clbEmployee.GetItemCheckState(clbEmployee.SelectedIndex) = CheckState.Checked Then
                odt_Employee.Rows(lw_Index).Item("IsAdded") = False
            ElseIf clbEmployee.GetItemCheckState(clbEmployee.SelectedIndex) = CheckState.Unchecked Then
                odt_Employee.Rows(lw_Index).Item("IsAdded") = True
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "TimeTracker")
        End Try
    End Sub

End Class
