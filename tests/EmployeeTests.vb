Imports System.Reflection

''' <summary>The employee master (Organization, Project Manager and Reporting Manager > Master > Employee) with its dialogs.</summary>
Public Class EmployeeTests

    ''' <summary>
    ''' Value passes its ParamArray on to GetSingleValue, so the values fill the query's `?` marks
    ''' in order.
    ''' </summary>
    Private Shared Function Value(ByVal sql As String, ParamArray values As Object()) As Object
        Return clsDataStore.Access.GetSingleValue(sql, values)
    End Function

    Private Shared Function Names(ByVal grid As DataGridView) As String
        ' Names joins the empName cells of every grid row, in grid order, with commas; an empty
        ' grid gives "".
        Return String.Join(",", grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("empName").Value)))
    End Function

    ''' <summary>Clicks the employee's row of the list as a user does (selects it and raises CellClick).</summary>
    Private Shared Sub ClickRow(ByVal form As frmEmployee, ByVal name As String)
        ' First throws if no row has that name, failing the test at once.
        Dim lo_Row As DataGridViewRow = form.grdEmployee.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells("empName").Value) = name)
        form.grdEmployee.CurrentCell = lo_Row.Cells("empName")
        ' Setting CurrentCell does not raise CellClick, and OnCellClick is not public, so it is
        ' invoked by reflection with that cell's column and row index.
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form.grdEmployee, New Object() {New DataGridViewCellEventArgs(lo_Row.Cells("empName").ColumnIndex, lo_Row.Index)})
        Pump()
    End Sub

    ''' <summary>Ticks the item of that text in a dialog's checked list, as a user does (select, then tick).</summary>
    Private Shared Sub Tick(ByVal list As CheckedListBox, ByVal text As String)
        ' Every item whose text matches is selected and then ticked, not only the first.
        For li_I As Integer = 0 To list.Items.Count - 1
            If list.GetItemText(list.Items(li_I)) = text Then
                list.SelectedIndex = li_I
                list.SetItemChecked(li_I, True)
            End If
        Next
    End Sub

    ''' <summary>Fills the General and Login Details tabs of a new employee.</summary>
    Private Shared Sub Enter(ByVal form As frmEmployee, ByVal name As String, ByVal login As String)
        ' btnNew is clicked first so the fields below belong to a new record; the Login Details
        ' tab is selected before its fields are filled, and profile index 0 takes the first entry.
        form.btnNew.PerformClick()
        form.txtEmpName.Text = name
        form.utcEmployee.Tabs("Login Details").Selected = True
        form.txtLogin.Text = login
        form.txtPassword.Text = "pw"
        form.cboProfile.SelectedIndex = 0
    End Sub

    <Fact>
    Public Sub AddEmployeeWithProjectAndLeave()
        OpenMain()
        ' The leave type carries 10 days, which is the elvDays value checked after the save.
        clsDataStore.Access.InsertStatement("INSERT INTO Leave (lvName, lvNoOfDays, lvIsActive) VALUES (?, ?, ?)", New Object() {"Casual", 10, True})
        ' The dialogs' own "item(s) added" box must open outside the catcher's tick, so they are filled a message later.
        OnForm = Sub(f) f.BeginInvoke(New Action(Sub()
                                                     If TypeOf f Is frmEmpProject Then
                                                         Tick(CType(f, frmEmpProject).clbEmpProject, "Test project")
                                                         CType(f, frmEmpProject).btnSave.PerformClick()
                                                     ElseIf TypeOf f Is frmEmpLeaves Then
                                                         Tick(CType(f, frmEmpLeaves).clbEmpLeave, "Casual")
                                                         CType(f, frmEmpLeaves).btnSave.PerformClick()
                                                     End If
                                                 End Sub))
        ' ClickMenu returns the form the menu item opened; IsType both checks the type and casts
        ' it.
        Dim lo_Form As frmEmployee = Assert.IsType(Of frmEmployee)(ClickMenu("tsmiMEmployee"))
        Enter(lo_Form, "Bob", "bob")
        lo_Form.utcEmployee.Tabs("Project").Selected = True
        lo_Form.btnEmpProAdd.PerformClick()
        lo_Form.utcEmployee.Tabs("Leave").Selected = True
        lo_Form.btnLeaveAdd.PerformClick()
        ' The leave row must be in the grid before Save, which shows the dialog's tick reached the
        ' form.
        Assert.Equal("Casual", CStr(lo_Form.grdLeave.Rows(0).Cells("lvName").Value))
        ' Clearing here leaves only the save's own messages for AllMessages to compare.
        Messages.Clear()
        lo_Form.btnSave.PerformClick()
        Pump()

        Assert.Equal("Record Saved!", AllMessages())
        ' Name, login and active flag are matched together, so all three must have been saved.
        Dim ll_ID As Long = CLng(Value("SELECT empID FROM Employee WHERE empName = ? AND empLoginID = ? AND empIsActive = ?", "Bob", "bob", True))
        Assert.Equal("Test project", Value("SELECT PMName FROM EmployeeProject INNER JOIN Project ON Project.PMID = EmployeeProject.PMID WHERE EmployeeProject.empID = ?", ll_ID))
        Assert.Equal(10L, CLng(Value("SELECT elvDays FROM EmployeeLeave INNER JOIN Leave ON Leave.lvID = EmployeeLeave.lvID WHERE empID = ? AND lvName = ?", ll_ID, "Casual")))
        Assert.Equal("Admin,Bob", Names(lo_Form.grdEmployee))
    End Sub

    <Fact>
    Public Sub DuplicateLoginIdRefusedOnAddAndEdit()
        OpenMain()
        ' Carl has his own login, so the duplicate check is hit by the login taken from the seed
        ' employee, both on a new record and when Carl is edited.
        clsDataStore.Access.InsertStatement("INSERT INTO Employee (empName, empLoginID, empPassword, profID, empIsActive) VALUES (?, ?, ?, ?, ?)", New Object() {"Carl", "carl", "pw", 1, True})
        Dim lo_Form As frmEmployee = Assert.IsType(Of frmEmployee)(ClickMenu("tsmiMEmployee"))
        Enter(lo_Form, "Bob", "galbetia")
        lo_Form.btnSave.PerformClick()
        Assert.Equal("Login ID already exist", lo_Form.epEmployee.GetError(lo_Form.txtLogin))
        Assert.Equal(0L, CLng(Value("SELECT COUNT(*) FROM Employee WHERE empName = ?", "Bob")))

        ClickRow(lo_Form, "Carl")
        lo_Form.txtLogin.Text = "galbetia"
        lo_Form.btnSave.PerformClick()
        Assert.Equal("Login ID already exist", lo_Form.epEmployee.GetError(lo_Form.txtLogin))
        ' The refused edit must leave Carl's stored login unchanged, not only show the error.
        Assert.Equal("carl", Value("SELECT empLoginID FROM Employee WHERE empName = ?", "Carl"))
    End Sub

    <Fact>
    Public Sub EmployeeInUseIsNotDeleted()
        OpenMain()
        clsDataStore.Access.InsertStatement("INSERT INTO Employee (empName, empLoginID, profID, empIsActive) VALUES (?, ?, ?, ?)", New Object() {"Carl", "carl", 1, True})
        Dim ll_ID As Long = CLng(Value("SELECT empID FROM Employee WHERE empName = ?", "Carl"))
        ' Linking Carl to the first Project row is what makes the delete refuse.
        clsDataStore.Access.InsertStatement("INSERT INTO EmployeeProject (empID, PMID) VALUES (?, ?)", New Object() {ll_ID, Value("SELECT PMID FROM Project")})
        Dim lo_Form As frmEmployee = Assert.IsType(Of frmEmployee)(ClickMenu("tsmiMEmployee"))
        ClickRow(lo_Form, "Carl")
        Messages.Clear()
        lo_Form.btnDelete.PerformClick()
        Pump()
        ' The confirmation text comes first, then the refusal; StartsWith allows for more text
        ' after it.
        Assert.StartsWith("Are you sure you want to Delete this Employee ?" & vbCrLf & "Employee cannot be deleted", AllMessages())
        Assert.Equal(1L, CLng(Value("SELECT COUNT(*) FROM Employee WHERE empID = ?", ll_ID)))

        ' Once the link is removed, the same delete goes through and the grid is left with Admin
        ' only.
        clsDataStore.Access.DeleteStatement("DELETE FROM EmployeeProject WHERE empID = ?", New Object() {ll_ID})
        ClickRow(lo_Form, "Carl")
        lo_Form.btnDelete.PerformClick()
        Pump()
        Assert.Equal(0L, CLng(Value("SELECT COUNT(*) FROM Employee WHERE empID = ?", ll_ID)))
        Assert.Equal("Admin", Names(lo_Form.grdEmployee))
    End Sub

    <Fact>
    Public Sub SearchByNameThenShowAll()
        OpenMain()
        For Each ls_Name As String In New String() {"Bob", "Carl"}
            clsDataStore.Access.InsertStatement("INSERT INTO Employee (empName, empIsActive) VALUES (?, ?)", New Object() {ls_Name, True})
        Next
        Dim lo_Form As frmEmployee = Assert.IsType(Of frmEmployee)(ClickMenu("tsmiMEmployee"))
        lo_Form.grpsearch.Expanded = True
        ' Only Carl contains "ar"; Show All then brings back all three, Admin included.
        lo_Form.txtEName_Search.Text = "ar"
        lo_Form.btnSearch.PerformClick()
        Assert.Equal("Carl", Names(lo_Form.grdEmployee))
        lo_Form.btnShowAll.PerformClick()
        Assert.Equal("Admin,Bob,Carl", Names(lo_Form.grdEmployee))
    End Sub

    <Fact>
    Public Sub ManagerMenusListOnlyTheirOwnEmployees()
        OpenMain()
        ' Bob reports to the logged-in employee, and Carl is on a project.
        clsDataStore.Access.InsertStatement("INSERT INTO Employee (empName, empReportingMngr_empID, empIsActive) VALUES (?, ?, ?)", New Object() {"Bob", gl_EmpID, True})
        clsDataStore.Access.InsertStatement("INSERT INTO Employee (empName, empIsActive) VALUES (?, ?)", New Object() {"Carl", True})
        clsDataStore.Access.InsertStatement("INSERT INTO EmployeeProject (empID, PMID) VALUES (?, ?)", New Object() {Value("SELECT empID FROM Employee WHERE empName = ?", "Carl"), Value("SELECT PMID FROM Project")})

        Dim lo_RM As frmEmployee = Assert.IsType(Of frmEmployee)(ClickMenu("tsmiRMMEmployee"))
        ' The reporting-manager list holds only Bob, and Show All keeps that scope rather than
        ' listing everyone.
        Assert.Equal("Bob", Names(lo_RM.grdEmployee))
        lo_RM.btnShowAll.PerformClick()
        Assert.Equal("Bob", Names(lo_RM.grdEmployee))
        Dim lo_PM As frmEmployee = Assert.IsType(Of frmEmployee)(ClickMenu("tsmiPEmployee"))
        Assert.Equal("Carl", Names(lo_PM.grdEmployee))
        lo_PM.grpsearch.Expanded = True
        lo_PM.txtEName_Search.Text = "b"
        lo_PM.btnSearch.PerformClick()
        ' The search for "b" finds nothing: Bob is outside the project-manager scope, and Carl has
        ' no "b".
        Assert.Equal("", Names(lo_PM.grdEmployee))
    End Sub

    <Fact>
    Public Sub CostPerHourWithDecimalsSavedWhereTheDecimalSeparatorIsAComma()
        OpenMain()
        WithCommaDecimals(Sub()
                              Dim lo_Form As frmEmployee = Assert.IsType(Of frmEmployee)(ClickMenu("tsmiMEmployee"))
                              Enter(lo_Form, "Bob", "bob")
                              ' Typed as 12,5 and stored as 12.5, so the form must read the cost
                              ' by the current culture; the edit to 13,25 checks the update path
                              ' the same way.
                              lo_Form.txtCost.Text = "12,5"
                              Messages.Clear()
                              lo_Form.btnSave.PerformClick()
                              Assert.Equal("Record Saved!", AllMessages())
                              Assert.Equal(12.5, CDbl(Value("SELECT empCostPerHr FROM Employee WHERE empName = ?", "Bob")))
                              ClickRow(lo_Form, "Bob")
                              lo_Form.txtCost.Text = "13,25"
                              lo_Form.btnSave.PerformClick()
                              Assert.Equal(13.25, CDbl(Value("SELECT empCostPerHr FROM Employee WHERE empName = ?", "Bob")))
                          End Sub)
    End Sub

End Class
